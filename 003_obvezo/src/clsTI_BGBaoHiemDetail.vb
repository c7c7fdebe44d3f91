''' <summary>
''' Carries one record's values as plain properties on top of clsEntity, with no checks or derived
''' values in any accessor. Each property reads and writes its own private field, so strings start
''' as Nothing, FK_LoaiBHID as 0 and every Date property at the minimum Date value until set. No
''' accessor compares TuNgay with DenNgay or checks NgaySinh, so callers have to keep any ordering
''' between these dates. Created_User, Created_Date, Lastest_User and Lastest_Date change only when
''' assigned, because nothing here fills them in. The two-argument constructor ignores TableName and
''' always passes "tblTI_BGBaoHiemDetail", with the given ID, to clsEntity.
''' </summary>
Public Class clsTI_BGBaoHiemDetail
    Inherits clsEntity
#Region "---- interface propeties ----"
    Private m_FK_LoaiBHID As Integer
    Property FK_LoaiBHID() As Integer
        Get
            Return m_FK_LoaiBHID
        End Get
        Set(ByVal Value As Integer)
            m_FK_LoaiBHID = Value
        End Set
    End Property

    Private m_SoBGBaoHiem As String
    Property SoBGBaoHiem() As String
        Get
            Return m_SoBGBaoHiem
        End Get
        Set(ByVal Value As String)
            m_SoBGBaoHiem = Value
        End Set
    End Property

    Private m_NguoiNhan As String
    Property NguoiNhan() As String
        Get
            Return m_NguoiNhan
        End Get
        Set(ByVal Value As String)
            m_NguoiNhan = Value
        End Set
    End Property

    Private m_DiaChi As String
    Property DiaChi() As String
        Get
            Return m_DiaChi
        End Get
        Set(ByVal Value As String)
            m_DiaChi = Value
        End Set
    End Property

    Private m_NgaySinh As Date
    Property NgaySinh() As Date
        Get
            Return m_NgaySinh
        End Get
        Set(ByVal Value As Date)
            m_NgaySinh = Value
        End Set
    End Property

    Private m_SoCMND As String
    Property SoCMND() As String
        Get
            Return m_SoCMND
        End Get
        Set(ByVal Value As String)
            m_SoCMND = Value
        End Set
    End Property

    Private m_Tel As String
    Property Tel() As String
        Get
            Return m_Tel
        End Get
        Set(ByVal Value As String)
            m_Tel = Value
        End Set
    End Property

    Private m_TuNgay As Date
    Property TuNgay() As Date
        Get
            Return m_TuNgay
        End Get
        Set(ByVal Value As Date)
            m_TuNgay = Value
        End Set
    End Property

    Private m_DenNgay As Date
    Property DenNgay() As Date
        Get
            Return m_DenNgay
        End Get
        Set(ByVal Value As Date)
            m_DenNgay = Value
        End Set
    End Property

    Private m_Created_User As String
    Property Created_User() As String
        Get
            Return m_Created_User
        End Get
        Set(ByVal Value As String)
            m_Created_User = Value
        End Set
    End Property

    Private m_Created_Date As Date
    Property Created_Date() As Date
        Get
            Return m_Created_Date
        End Get
        Set(ByVal Value As Date)
            m_Created_Date = Value
        End Set
    End Property

    Private m_Lastest_User As String
    Property Lastest_User() As String
        Get
            Return m_Lastest_User
        End Get
        Set(ByVal Value As String)
            m_Lastest_User = Value
        End Set
    End Property

    Private m_Lastest_Date As Date
    Property Lastest_Date() As Date
        Get
            Return m_Lastest_Date
        End Get
        Set(ByVal Value As Date)
            m_Lastest_Date = Value
        End Set
    End Property

    Private m_Ngay As Date
    Property Ngay() As Date
        Get
            Return m_Ngay
        End Get
        Set(ByVal Value As Date)
            m_Ngay = Value
        End Set
    End Property
#End Region
    'Constructor
    Public Sub New()
    End Sub

    Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblTI_BGBaoHiemDetail")
    End Sub
End Class
