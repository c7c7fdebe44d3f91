''' <summary>
''' Holds one tblKT_KC_Para_Detail record in five string properties that store and return values
''' unchanged; LoaiKC and Agent_Code share names with clsKT_KC_Para, but nothing here links the two
''' objects.
''' </summary>
Public Class clsKT_KC_Para_Detail
    Inherits clsEntity
    Private m_LoaiKC As string
    Private m_TaiKhoan As string
    ''' <summary>
    ''' NoCo1 and NoCo2 accept any text; no set of allowed values is enforced.
    ''' </summary>
    Private m_NoCo1 As string
    Private m_NoCo2 As string
    Private m_Agent_Code As String

    Public Property LoaiKC() As string
        Get
            Return m_LoaiKC
        End Get
        Set (ByVal Value As string)
            m_LoaiKC = Value
        End Set
    End Property
    Public Property TaiKhoan() As string
        Get
            Return m_TaiKhoan
        End Get
        Set (ByVal Value As string)
            m_TaiKhoan = Value
        End Set
    End Property
    Public Property NoCo1() As string
        Get
            Return m_NoCo1
        End Get
        Set (ByVal Value As string)
            m_NoCo1 = Value
        End Set
    End Property
    Public Property NoCo2() As string
        Get
            Return m_NoCo2
        End Get
        Set (ByVal Value As string)
            m_NoCo2 = Value
        End Set
    End Property
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblKT_KC_Para_Detail")
    End Sub
    ''' <summary>
    ''' Declared after the constructors; member order has no effect in VB, so it behaves like the
    ''' other properties.
    ''' </summary>
    Public Property Agent_Code() As String
        Get
            Return m_Agent_Code
        End Get
        Set(ByVal Value As String)
            m_Agent_Code = Value
        End Set
    End Property
End Class
