''' <summary>
''' Holds one row of tblDM_BangCap: the name TenBangCap, an integer TTSuDung, and who entered and
''' last changed the row and when. Its getters and setters only store and return values, so the
''' object carries data between callers and clsEntity without applying any rules.
''' </summary>
Public Class clsDM_BangCap
    Inherits clsEntity
    Private m_TenBangCap As String
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date
    Private m_TTSuDung As Integer
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Binds the object to tblDM_BangCap with the given ID, whatever TableName is passed.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblDM_BangCap")
    End Sub
    Public Property TenBangCap() As String
        Get
            Return m_TenBangCap
        End Get
        Set(ByVal Value As String)
            m_TenBangCap = Value
        End Set
    End Property
    Public Property NguoiNhap() As String
        Get
            Return m_NguoiNhap
        End Get
        Set(ByVal Value As String)
            m_NguoiNhap = Value
        End Set
    End Property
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
    ''' <summary>
    ''' TTSuDung is an unrestricted Integer that defaults to 0 when the object is built without
    ''' setting it.
    ''' </summary>
    Public Property TTSuDung() As Integer
        Get
            Return m_TTSuDung
        End Get
        Set(ByVal Value As Integer)
            m_TTSuDung = Value
        End Set
    End Property

End Class
