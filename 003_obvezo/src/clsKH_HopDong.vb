''' <summary>
''' Holds the values of one tblKH_HopDong record in fifteen private fields, each read and written
''' unchanged through a matching public property with no validation, conversion or change
''' notification, so callers may set or read them in any order. The class adds no behavior of its
''' own beyond clsEntity; its only tie to the base is the pair of constructors, and the two-argument
''' one supplies the fixed table name tblKH_HopDong itself.
''' </summary>
Public Class clsKH_HopDong
    Inherits clsEntity
    Private m_SoHopDong As String
    Private m_Agent_Code As String
    Private m_MaKhachHang As String
    ''' <summary>
    ''' Date is a value type, so NgayKy and NgayHetHan never read as Nothing; until assigned they
    ''' hold Date.MinValue, which callers must treat as unset if they need that distinction.
    ''' </summary>
    Private m_NgayKy As Date
    Private m_NgayHetHan As Date
    Private m_MaNhanVien As String
    ''' <summary>
    ''' Decimal keeps the assigned amount exactly, so 1234.50 is read back as 1234.50 with no
    ''' rounding; negative values and 0 are stored as given.
    ''' </summary>
    Private m_GiatriHD As Decimal
    Private m_DaiDienDT As String
    Private m_ChucVu As String
    Private m_NoiDungHD As String
    Private m_Ghichu As String
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date

    Public Property SoHopDong() As String
        Get
            Return m_SoHopDong
        End Get
        Set(ByVal Value As String)
            m_SoHopDong = Value
        End Set
    End Property
    Public Property Agent_Code() As String
        Get
            Return m_Agent_Code
        End Get
        Set(ByVal Value As String)
            m_Agent_Code = Value
        End Set
    End Property
    Public Property MaKhachHang() As String
        Get
            Return m_MaKhachHang
        End Get
        Set(ByVal Value As String)
            m_MaKhachHang = Value
        End Set
    End Property
    Public Property NgayKy() As Date
        Get
            Return m_NgayKy
        End Get
        Set(ByVal Value As Date)
            m_NgayKy = Value
        End Set
    End Property
    Public Property NgayHetHan() As Date
        Get
            Return m_NgayHetHan
        End Get
        Set(ByVal Value As Date)
            ' No ordering against NgayKy is checked; a NgayHetHan earlier than NgayKy is stored
            ' unchanged.
            m_NgayHetHan = Value
        End Set
    End Property
    Public Property MaNhanVien() As String
        Get
            Return m_MaNhanVien
        End Get
        Set(ByVal Value As String)
            m_MaNhanVien = Value
        End Set
    End Property
    Public Property GiatriHD() As Decimal
        Get
            Return m_GiatriHD
        End Get
        Set(ByVal Value As Decimal)
            m_GiatriHD = Value
        End Set
    End Property
    Public Property DaiDienDT() As String
        Get
            Return m_DaiDienDT
        End Get
        Set(ByVal Value As String)
            m_DaiDienDT = Value
        End Set
    End Property
    Public Property ChucVu() As String
        Get
            Return m_ChucVu
        End Get
        Set(ByVal Value As String)
            m_ChucVu = Value
        End Set
    End Property
    Public Property NoiDungHD() As String
        Get
            Return m_NoiDungHD
        End Get
        Set(ByVal Value As String)
            m_NoiDungHD = Value
        End Set
    End Property
    Public Property Ghichu() As String
        Get
            Return m_Ghichu
        End Get
        Set(ByVal Value As String)
            m_Ghichu = Value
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
    ''' Leaves every field at its type default (Nothing for strings, 0 for GiatriHD, Date.MinValue
    ''' for the three dates) and passes no table name to clsEntity.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards ID as received; the table name given to clsEntity is the literal tblKH_HopDong.
        MyBase.New(ID, "tblKH_HopDong")
    End Sub

End Class
