''' <summary>
''' Holds one row of tblDM_Tinh: the name TenTinh, an integer TTSuDung and the entry and change
''' audit fields. Its ID is what clsDM_Huyen and clsKH_FFPInfo store in their TinhID fields, though
''' neither class checks the link.
''' </summary>
Public Class clsDM_Tinh
    Inherits clsEntity
    Private m_TenTinh As String
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date
    Private m_TTSuDung As Integer
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Passes ID with the fixed name tblDM_Tinh; the TableName argument is not read.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblDM_Tinh")
    End Sub
    Public Property TenTinh() As String
        Get
            Return m_TenTinh
        End Get
        Set(ByVal Value As String)
            m_TenTinh = Value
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
    ''' TTSuDung is an unrestricted Integer that defaults to 0.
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
