''' <summary>
''' Holds one row of the tblCV_Nhan table: a string number, an integer type ID, a receive date,
''' sender, a receiver code, content, notes, an integer Khoa value, Agent_Code, and the entry and
''' change audit fields. It mirrors clsCV_Gui field for field, except that it has a receive date and
''' one person code where that class has a send date and two. All properties pass values straight
''' through without checks.
''' </summary>
Public Class clsCV_Nhan
    Inherits clsEntity
    Private m_SoCongVan As String
    Private m_LoaiCongVanID As Integer
    Private m_NgayNhan As Date
    Private m_NoiGui As String
    Private m_MaNguoiNhan As String
    Private m_NoiDung As String
    Private m_Ghichu As String
    Private m_Khoa As Integer
    Private m_Agent_Code As String
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date
    ''' <summary>
    ''' Leaves strings as Nothing, integers as 0 and dates as Date.MinValue until the caller sets
    ''' them.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The base always receives tblCV_Nhan with the given ID. The TableName argument is ignored.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblCV_Nhan")
    End Sub
    Public Property SoCongVan() As String
        Get
            Return m_SoCongVan
        End Get
        Set(ByVal Value As String)
            m_SoCongVan = Value
        End Set
    End Property
    Public Property LoaiCongVanID() As Integer
        Get
            Return m_LoaiCongVanID
        End Get
        Set(ByVal Value As Integer)
            m_LoaiCongVanID = Value
        End Set
    End Property
    ''' <summary>
    ''' An unset NgayNhan is Date.MinValue, not an empty value, so checks for "not yet received"
    ''' must test against that date.
    ''' </summary>
    Public Property NgayNhan() As Date
        Get
            Return m_NgayNhan
        End Get
        Set(ByVal Value As Date)
            m_NgayNhan = Value
        End Set
    End Property
    Public Property NoiGui() As String
        Get
            Return m_NoiGui
        End Get
        Set(ByVal Value As String)
            m_NoiGui = Value
        End Set
    End Property
    Public Property MaNguoiNhan() As String
        Get
            Return m_MaNguoiNhan
        End Get
        Set(ByVal Value As String)
            m_MaNguoiNhan = Value
        End Set
    End Property
    Public Property NoiDung() As String
        Get
            Return m_NoiDung
        End Get
        Set(ByVal Value As String)
            m_NoiDung = Value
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
    ''' <summary>
    ''' Any Integer is accepted for Khoa; nothing here limits it to particular values.
    ''' </summary>
    Public Property Khoa() As Integer
        Get
            Return m_Khoa
        End Get
        Set(ByVal Value As Integer)
            m_Khoa = Value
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
    Public Property NguoiNhap() As String
        Get
            Return m_NguoiNhap
        End Get
        Set(ByVal Value As String)
            m_NguoiNhap = Value
        End Set
    End Property
    ''' <summary>
    ''' The audit dates are never stamped by this class; the caller must set NgayNhap on insert and
    ''' NgaySua on update.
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

End Class
