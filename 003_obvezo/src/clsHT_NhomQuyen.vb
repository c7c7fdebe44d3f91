''' <summary>
''' Holds one row of tblHT_NhomQuyen: the strings Ma, Ten and MoTa. The properties are plain
''' pass-through wrappers with no checks.
''' </summary>
Public Class clsHT_NhomQuyen
    Inherits clsEntity
    Private m_Ma As String
    Private m_Ten As String
    Private m_MoTa As String
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always uses tblHT_NhomQuyen as the base table name.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_NhomQuyen")
    End Sub
    Public Property Ma() As String
        Get
            Return m_Ma
        End Get
        Set(ByVal Value As String)
            m_Ma = Value
        End Set
    End Property
    Public Property Ten() As String
        Get
            Return m_Ten
        End Get
        Set(ByVal Value As String)
            m_Ten = Value
        End Set
    End Property
    Public Property MoTa() As String
        Get
            Return m_MoTa
        End Get
        Set(ByVal Value As String)
            m_MoTa = Value
        End Set
    End Property

End Class
