''' <summary>
''' Keeps one tblNS_ChucVu record in memory on top of clsEntity, as seven private fields. Each field
''' has a read-write property that stores and returns the value unchanged, with no checks or
''' conversions. The two-argument constructor is the only place the class talks to its base, passing
''' along the ID and a fixed table name. The NguoiNhap/NgayNhap and NguoiSua/NgaySua values are set
''' only when a caller assigns them.
''' </summary>
Public Class clsNS_ChucVu
    Inherits clsEntity
    Private m_TenChucVu As String
    ''' <summary>
    ''' Decimal keeps exact base-ten fractions and starts at 0 until assigned.
    ''' </summary>
    Private m_PhuCap As Decimal
    Private m_NguoiNhap As String
    Private m_NgayNhap As DateTime
    Private m_NguoiSua As String
    Private m_NgaySua As DateTime
    Private m_TTSuDung As Integer

    ''' <summary>
    ''' Leaves every field at its type default: Nothing for strings, 0 for numbers and
    ''' DateTime.MinValue for dates.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Hands the ID and this class's fixed table name to clsEntity.
        MyBase.New(ID, "tblNS_ChucVu")
    End Sub
    Public Property TenChucVu() As String
        Get
            Return m_TenChucVu
        End Get
        Set(ByVal Value As String)
            m_TenChucVu = Value
        End Set
    End Property
    Public Property PhuCap() As Decimal
        Get
            Return m_PhuCap
        End Get
        Set(ByVal Value As Decimal)
            m_PhuCap = Value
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
    Public Property TTSuDung() As Integer
        Get
            Return m_TTSuDung
        End Get
        Set(ByVal Value As Integer)
            m_TTSuDung = Value
        End Set
    End Property
End Class
