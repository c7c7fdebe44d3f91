''' <summary>
''' Holds one tblNS_NhanVien record as a flat set of private fields behind read-write properties, on
''' a clsEntity base that takes the ID and table name. Values flow straight through: each setter
''' stores exactly what it is given and each getter returns it. Nothing here validates, trims or
''' formats values, or links the integer ID fields to other records. Callers fill the object either
''' through the parameterless constructor and the setters or through the ID constructor, which
''' forwards to the base with a fixed table name. The NguoiNhap/NgayNhap and NguoiSua/NgaySua fields
''' are only stored values that callers set themselves.
''' </summary>
Public Class clsNS_NhanVien
    Inherits clsEntity
    Private m_MaNhanVien As String
    Private m_TenNhanVien As String
    Private m_GioiTinh As Integer
    ''' <summary>
    ''' NgaySinh and the other DateTime fields are value types: unset, they read as
    ''' DateTime.MinValue and never as Nothing, so a null test cannot detect a missing date.
    ''' </summary>
    Private m_NgaySinh As DateTime
    Private m_SoCMND As String
    ''' <summary>
    ''' Holds a reference to the caller's array; nothing here copies it.
    ''' </summary>
    Private m_Anh As Byte()
    Private m_NgayVaoCongTy As DateTime
    Private m_HoKhauTT As String
    Private m_DiaChi As String
    Private m_DienThoaiNR As String
    Private m_DienThoaiDD As String
    Private m_Email As String
    Private m_YMnick As String
    Private m_SoTaiKhoan As String
    Private m_NganHang As String
    ''' <summary>
    ''' PhongBanID through HuyenID are plain integers that default to 0; no lookup or existence
    ''' check ties them to clsNS_PhongBan, clsNS_ChucVu or any other row.
    ''' </summary>
    Private m_PhongBanID As Integer
    Private m_ChucVuID As Integer
    Private m_TonGiaoID As Integer
    Private m_DanTocID As Integer
    Private m_TrinhDoID As Integer
    Private m_TinhID As Integer
    Private m_HuyenID As Integer
    ''' <summary>
    ''' DoanVien and DangVien are Integer rather than Boolean, so any integer is accepted; the class
    ''' imposes no allowed range.
    ''' </summary>
    Private m_DoanVien As Integer
    Private m_DangVien As Integer
    Private m_Agent_Code As String
    Private m_GhiChu As String
    Private m_NguoiNhap As String
    Private m_NgayNhap As DateTime
    Private m_NguoiSua As String
    Private m_NgaySua As DateTime
    Private m_TTSuDung As Integer

    ''' <summary>
    ''' Leaves every field at its type default: Nothing for strings and the byte array, 0 for the
    ''' integers and DateTime.MinValue for dates.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards the ID to clsEntity together with the literal tblNS_NhanVien table name.
        MyBase.New(ID, "tblNS_NhanVien")
    End Sub
    Public Property MaNhanVien() As String
        Get
            Return m_MaNhanVien
        End Get
        Set(ByVal Value As String)
            m_MaNhanVien = Value
        End Set
    End Property
    Public Property TenNhanVien() As String
        Get
            Return m_TenNhanVien
        End Get
        Set(ByVal Value As String)
            m_TenNhanVien = Value
        End Set
    End Property
    ''' <summary>
    ''' GioiTinh is stored as whatever integer the caller supplies; no mapping to named values is
    ''' applied.
    ''' </summary>
    Public Property GioiTinh() As Integer
        Get
            Return m_GioiTinh
        End Get
        Set(ByVal Value As Integer)
            m_GioiTinh = Value
        End Set
    End Property
    Public Property NgaySinh() As DateTime
        Get
            Return m_NgaySinh
        End Get
        Set(ByVal Value As DateTime)
            m_NgaySinh = Value
        End Set
    End Property
    Public Property SoCMND() As String
        Get
            Return m_SoCMND
        End Get
        Set(ByVal Value As String)
            m_SoCMND = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored array itself, so changing its bytes changes this object's
    ''' image data; assigning Nothing clears it.
    ''' </summary>
    Public Property Anh() As Byte()
        Get
            Return m_Anh
        End Get
        Set(ByVal Value As Byte())
            m_Anh = Value
        End Set
    End Property
    Public Property NgayVaoCongTy() As DateTime
        Get
            Return m_NgayVaoCongTy
        End Get
        Set(ByVal Value As DateTime)
            m_NgayVaoCongTy = Value
        End Set
    End Property
    Public Property HoKhauTT() As String
        Get
            Return m_HoKhauTT
        End Get
        Set(ByVal Value As String)
            m_HoKhauTT = Value
        End Set
    End Property
    Public Property DiaChi() As String
        Get
            Return m_DiaChi
        End Get
        Set(ByVal Value As String)
            m_DiaChi = Value
        End Set
    End Property
    ''' <summary>
    ''' Both phone fields, like Email and YMnick, are free-form strings with no format or length
    ''' check.
    ''' </summary>
    Public Property DienThoaiNR() As String
        Get
            Return m_DienThoaiNR
        End Get
        Set(ByVal Value As String)
            m_DienThoaiNR = Value
        End Set
    End Property
    Public Property DienThoaiDD() As String
        Get
            Return m_DienThoaiDD
        End Get
        Set(ByVal Value As String)
            m_DienThoaiDD = Value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return m_Email
        End Get
        Set(ByVal Value As String)
            m_Email = Value
        End Set
    End Property
    Public Property YMnick() As String
        Get
            Return m_YMnick
        End Get
        Set(ByVal Value As String)
            m_YMnick = Value
        End Set
    End Property
    Public Property SoTaiKhoan() As String
        Get
            Return m_SoTaiKhoan
        End Get
        Set(ByVal Value As String)
            m_SoTaiKhoan = Value
        End Set
    End Property
    Public Property NganHang() As String
        Get
            Return m_NganHang
        End Get
        Set(ByVal Value As String)
            m_NganHang = Value
        End Set
    End Property
    Public Property PhongBanID() As Integer
        Get
            Return m_PhongBanID
        End Get
        Set(ByVal Value As Integer)
            m_PhongBanID = Value
        End Set
    End Property
    Public Property ChucVuID() As Integer
        Get
            Return m_ChucVuID
        End Get
        Set(ByVal Value As Integer)
            m_ChucVuID = Value
        End Set
    End Property
    Public Property TonGiaoID() As Integer
        Get
            Return m_TonGiaoID
        End Get
        Set(ByVal Value As Integer)
            m_TonGiaoID = Value
        End Set
    End Property
    Public Property DanTocID() As Integer
        Get
            Return m_DanTocID
        End Get
        Set(ByVal Value As Integer)
            m_DanTocID = Value
        End Set
    End Property
    Public Property TrinhDoID() As Integer
        Get
            Return m_TrinhDoID
        End Get
        Set(ByVal Value As Integer)
            m_TrinhDoID = Value
        End Set
    End Property
    Public Property TinhID() As Integer
        Get
            Return m_TinhID
        End Get
        Set(ByVal Value As Integer)
            m_TinhID = Value
        End Set
    End Property
    Public Property HuyenID() As Integer
        Get
            Return m_HuyenID
        End Get
        Set(ByVal Value As Integer)
            m_HuyenID = Value
        End Set
    End Property
    Public Property DoanVien() As Integer
        Get
            Return m_DoanVien
        End Get
        Set(ByVal Value As Integer)
            m_DoanVien = Value
        End Set
    End Property
    Public Property DangVien() As Integer
        Get
            Return m_DangVien
        End Get
        Set(ByVal Value As Integer)
            m_DangVien = Value
        End Set
    End Property
    ''' <summary>
    ''' Agent_Code is a plain string; nothing here checks it against clsRC_Agents.CODE.
    ''' </summary>
    Public Property Agent_Code() As String
        Get
            Return m_Agent_Code
        End Get
        Set(ByVal Value As String)
            m_Agent_Code = Value
        End Set
    End Property
    Public Property GhiChu() As String
        Get
            Return m_GhiChu
        End Get
        Set(ByVal Value As String)
            m_GhiChu = Value
        End Set
    End Property
    ''' <summary>
    ''' NguoiNhap and NgayNhap are not filled automatically; a new object keeps Nothing and
    ''' DateTime.MinValue here until a caller assigns them.
    ''' </summary>
    Public Property NguoiNhap() As String
        Get
            Return m_NguoiNhap
        End Get
        Set(ByVal Value As String)
            m_NguoiNhap = Value
        End Set
    End Property
    Public Property NgayNhap() As DateTime
        Get
            Return m_NgayNhap
        End Get
        Set(ByVal Value As DateTime)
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
    Public Property NgaySua() As DateTime
        Get
            Return m_NgaySua
        End Get
        Set(ByVal Value As DateTime)
            m_NgaySua = Value
        End Set
    End Property
    ''' <summary>
    ''' TTSuDung is an unchecked Integer, starting at 0 until a caller sets it.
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
