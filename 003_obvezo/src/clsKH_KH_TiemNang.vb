''' <summary>
''' Holds the values of one tblKH_KH_TiemNang record in twenty-nine private fields, each read and
''' written unchanged through a matching public property with no checks. Its property names and
''' types match clsKH_KhachHang one for one, only declared in a different order, so values can be
''' moved between the two classes by plain property-to-property assignment with no conversion.
''' Construction goes through clsEntity, and the two-argument constructor names the table
''' tblKH_KH_TiemNang itself.
''' </summary>
Public Class clsKH_KH_TiemNang
    Inherits clsEntity

    Private m_MaNhomKH As String
    Private m_MaKhachHang As String
    Private m_TenKhachHang As String
    Private m_TenGiaoDich As String
    ''' <summary>
    ''' NgaySinh is a Date, so an object that never had it set reads Date.MinValue rather than
    ''' Nothing.
    ''' </summary>
    Private m_NgaySinh As Date
    Private m_DiaChi As String
    ''' <summary>
    ''' Kept as a String, so a value such as 0100 keeps its leading zero; nothing here parses or
    ''' formats it.
    ''' </summary>
    Private m_MaSoThue As String
    Private m_DienThoaiCQ As String
    Private m_DienThoaiNR As String
    Private m_SoFax As String
    ''' <summary>
    ''' Email and WebSite accept any text, including an empty string or Nothing; no format check is
    ''' made.
    ''' </summary>
    Private m_Email As String
    Private m_WebSite As String
    Private m_SoTaiKhoan As String
    Private m_NganHang As String
    Private m_MaNVPhuTrach As String
    Private m_NguoiDaiDien As String
    Private m_SoDienThoaiNDD As String
    ''' <summary>
    ''' TinhID and HuyenID are Integers defaulting to 0, so a 0 read back cannot be told apart from
    ''' a value never assigned.
    ''' </summary>
    Private m_TinhID As Integer
    Private m_HuyenID As Integer
    Private m_Agent_Code As String
    Private m_MaNhomCha As String
    ''' <summary>
    ''' NhaCC is an Integer here while clsKT_InterFaces holds NHACC as a String, so passing a value
    ''' between them needs a conversion, e.g. CInt("12") yields 12.
    ''' </summary>
    Private m_NhaCC As Integer
    Private m_GhiChu As String
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date
    ''' <summary>
    ''' TTSuDung and InHoaHong are Integers with no range limit in this class; any value from
    ''' Integer.MinValue to Integer.MaxValue is stored.
    ''' </summary>
    Private m_TTSuDung As Integer
    Private m_InHoaHong As Integer

    Public Property MaNhomKH() As String
        Get
            Return m_MaNhomKH
        End Get
        Set(ByVal Value As String)
            m_MaNhomKH = Value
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
    Public Property TenKhachHang() As String
        Get
            Return m_TenKhachHang
        End Get
        Set(ByVal Value As String)
            m_TenKhachHang = Value
        End Set
    End Property
    Public Property TenGiaoDich() As String
        Get
            Return m_TenGiaoDich
        End Get
        Set(ByVal Value As String)
            m_TenGiaoDich = Value
        End Set
    End Property
    Public Property NgaySinh() As Date
        Get
            Return m_NgaySinh
        End Get
        Set(ByVal Value As Date)
            m_NgaySinh = Value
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
    Public Property MaSoThue() As String
        Get
            Return m_MaSoThue
        End Get
        Set(ByVal Value As String)
            m_MaSoThue = Value
        End Set
    End Property
    Public Property DienThoaiCQ() As String
        Get
            Return m_DienThoaiCQ
        End Get
        Set(ByVal Value As String)
            m_DienThoaiCQ = Value
        End Set
    End Property
    Public Property DienThoaiNR() As String
        Get
            Return m_DienThoaiNR
        End Get
        Set(ByVal Value As String)
            m_DienThoaiNR = Value
        End Set
    End Property
    Public Property SoFax() As String
        Get
            Return m_SoFax
        End Get
        Set(ByVal Value As String)
            m_SoFax = Value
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
    Public Property WebSite() As String
        Get
            Return m_WebSite
        End Get
        Set(ByVal Value As String)
            m_WebSite = Value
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
    Public Property MaNVPhuTrach() As String
        Get
            Return m_MaNVPhuTrach
        End Get
        Set(ByVal Value As String)
            m_MaNVPhuTrach = Value
        End Set
    End Property
    Public Property NguoiDaiDien() As String
        Get
            Return m_NguoiDaiDien
        End Get
        Set(ByVal Value As String)
            m_NguoiDaiDien = Value
        End Set
    End Property
    Public Property SoDienThoaiNDD() As String
        Get
            Return m_SoDienThoaiNDD
        End Get
        Set(ByVal Value As String)
            m_SoDienThoaiNDD = Value
        End Set
    End Property
    Public Property TinhID As Integer
        Get
            Return m_TinhID
        End Get
        Set(ByVal Value As Integer)
            ' No range or existence check is made: 0 or a negative number is stored as given.
            m_TinhID = Value
        End Set
    End Property
    Public Property HuyenID As Integer
        Get
            Return m_HuyenID
        End Get
        Set(ByVal Value As Integer)
            m_HuyenID = Value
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
    Public Property MaNhomCha() As String
        Get
            Return m_MaNhomCha
        End Get
        Set(ByVal Value As String)
            m_MaNhomCha = Value
        End Set
    End Property
    Public Property NhaCC As Integer
        Get
            Return m_NhaCC
        End Get
        Set(ByVal Value As Integer)
            ' A Long beyond the Integer range fails in the caller's conversion to Integer (an
            ' OverflowException at run time when implicit narrowing is allowed), before this
            ' setter is reached.
            m_NhaCC = Value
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
    ''' NguoiNhap/NgayNhap and NguoiSua/NgaySua are set independently; assigning one of a pair never
    ''' updates the other, so callers set both.
    ''' </summary>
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
    Public Property TTSuDung As Integer
        Get
            Return m_TTSuDung
        End Get
        Set(ByVal Value As Integer)
            ' Stores the number without interpreting it; 0, 1 or any other Integer is kept
            ' exactly.
            m_TTSuDung = Value
        End Set
    End Property
    Public Property InHoaHong As Integer
        Get
            Return m_InHoaHong
        End Get
        Set(ByVal Value As Integer)
            m_InHoaHong = Value
        End Set
    End Property
    ''' <summary>
    ''' Leaves all 29 fields at their defaults: Nothing for the 21 strings, 0 for the five Integers
    ''' and Date.MinValue for the three Dates, and passes no table name to clsEntity.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' ID goes to clsEntity unchanged, paired with the literal table name tblKH_KH_TiemNang.
        MyBase.New(ID, "tblKH_KH_TiemNang")
    End Sub
End Class
