''' <summary>
''' Holds one row of tblDM_DanToc: the name TenDanToc, an integer TTSuDung, and the entry and change
''' audit fields. The class follows the same pattern as the other tblDM_ classes here, with plain
''' pass-through properties and no validation.
''' </summary>
Public Class clsDM_DanToc
    Inherits clsEntity
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date
    Private m_TTSuDung As Integer
    Private m_TenDanToc As String
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always hands clsEntity the table name tblDM_DanToc together with ID. The TableName parameter
    ''' has no effect.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblDM_DanToc")
    End Sub
    Public Property NguoiNhap() As String
        Get
            Return m_NguoiNhap
        End Get
        Set(ByVal Value As String)
            m_NguoiNhap = Value
        End Set
    End Property
    ''' <summary>
    ''' The audit dates default to Date.MinValue, so an object whose dates were never set can be
    ''' told apart by that value.
    ''' </summary>
    Public Property NgayNhap() As Date
        Get
            Return m_NgayNhap
        End Get
        Set(ByVal Value As Date)
            m_NgayNhap = Value
        End Set
    End Property
    Public Property NguoiSua() As String
        Get
            Return m_NguoiSua
        End Get
        Set(ByVal Value As String)
            m_NguoiSua = Value
        End Set
    End Property
    Public Property NgaySua() As Date
        Get
            Return m_NgaySua
        End Get
        Set(ByVal Value As Date)
            m_NgaySua = Value
        End Set
    End Property
    Public Property TTSuDung() As Integer
        Get
            Return m_TTSuDung
        End Get
        Set(ByVal Value As Integer)
            m_TTSuDung = Value
        End Set
    End Property
    Public Property TenDanToc() As String
        Get
            Return m_TenDanToc
        End Get
        Set(ByVal Value As String)
            m_TenDanToc = Value
        End Set
    End Property

End Class
