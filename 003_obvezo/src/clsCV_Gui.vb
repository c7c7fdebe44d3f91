''' <summary>
''' Holds one row of the tblCV_Gui table as plain fields: a string number, an integer type ID, a
''' send date, sender and two person codes, content, notes, an integer Khoa value, Agent_Code, and
''' who entered and last changed the row and when. Callers either create it empty or pass an ID,
''' then set and read the properties. Every property stores and returns its value unchanged, with no
''' checks. Any validation must therefore happen in the calling code or in clsEntity.
''' </summary>
Public Class clsCV_Gui
    Inherits clsEntity
    Private m_SoCongVan As String
    Private m_LoaiCongVanID As Integer
    Private m_NgayGui As Date
    Private m_Noigui As String
    Private m_MaNguoiSoan As String
    Private m_MaNguoiDuyet As String
    Private m_NoiDung As String
    Private m_Ghichu As String
    Private m_Khoa As Integer
    Private m_Agent_Code As String
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date
    ''' <summary>
    ''' Leaves every field at its language default: Nothing for strings, 0 for integers and
    ''' Date.MinValue (1 January 0001) for dates. It calls the parameterless clsEntity constructor
    ''' implicitly.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Passes ID to clsEntity along with the fixed name tblCV_Gui. The TableName argument is not
    ''' read, so the object is tied to tblCV_Gui whatever name the caller supplies.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblCV_Gui")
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
    ''' A send date that was never set reads back as Date.MinValue rather than Nothing, so code that
    ''' tests for a missing date must compare against that value.
    ''' </summary>
    Public Property NgayGui() As Date
        Get
            Return m_NgayGui
        End Get
        Set(ByVal Value As Date)
            m_NgayGui = Value
        End Set
    End Property
    Public Property Noigui() As String
        Get
            Return m_Noigui
        End Get
        Set(ByVal Value As String)
            m_Noigui = Value
        End Set
    End Property
    Public Property MaNguoiSoan() As String
        Get
            Return m_MaNguoiSoan
        End Get
        Set(ByVal Value As String)
            m_MaNguoiSoan = Value
        End Set
    End Property
    Public Property MaNguoiDuyet() As String
        Get
            Return m_MaNguoiDuyet
        End Get
        Set(ByVal Value As String)
            m_MaNguoiDuyet = Value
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
    ''' Khoa is a plain Integer, and the class keeps no rule about which values are allowed.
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
    ''' NgayNhap and NgaySua are not filled in automatically. Whoever saves the row must set them,
    ''' or they stay at Date.MinValue.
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
