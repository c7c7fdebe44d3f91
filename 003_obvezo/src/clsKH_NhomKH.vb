''' <summary>
''' Holds one tblKH_NhomKH record in eight private fields behind pass-through properties that store
''' and return values unchanged. Callers may set them in any order; the class adds nothing to
''' clsEntity beyond these values and its two constructors.
''' </summary>
Public Class clsKH_NhomKH
    Inherits clsEntity

    Private m_MaNhom As String
    Private m_TenNhom As String
    Private m_Agent_Code As String
    Private m_Ghichu As String
    Private m_NguoiNhap As String
    ''' <summary>
    ''' NgayNhap and NgaySua are Dates, so both read Date.MinValue until a caller assigns them.
    ''' </summary>
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date

    Public Property MaNhom() As String
        Get
            Return m_MaNhom
        End Get
        Set(ByVal Value As String)
            ' Accepts any text, including Nothing or an empty string; no uniqueness or format
            ' check is made here.
            m_MaNhom = Value
        End Set
    End Property
    Public Property TenNhom() As String
        Get
            Return m_TenNhom
        End Get
        Set(ByVal Value As String)
            m_TenNhom = Value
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
    ''' Leaves all fields at their defaults and gives clsEntity no table name.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' ID is forwarded; the table name is always tblKH_NhomKH.
        MyBase.New(ID, "tblKH_NhomKH")
    End Sub

End Class
