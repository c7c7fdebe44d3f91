''' <summary>
''' Holds one tblKT_HEADERS record in twenty-three private fields behind properties that store and
''' return values unchanged. The amount fields SOTIEN_NT, TYGIA and SOTIEN_VND are independent, so
''' any relation among them must be kept by the caller; the class neither computes nor checks it.
''' Date and DateTime are the same VB type, so all four date properties behave alike.
''' </summary>
Public Class clsKT_HEADERS
    Inherits clsEntity
    ''' <summary>
    ''' Integer defaulting to 0; no lookup or range check is made when it is set.
    ''' </summary>
    Private m_INVMONTH_ID As Integer
    ''' <summary>
    ''' Named AGT_CODE, a different identifier from the AGENT_CODE or Agent_Code used by the other
    ''' classes here, even though VB ignores case.
    ''' </summary>
    Private m_AGT_CODE As String
    Private m_MATHANG As String
    Private m_LOAICT As String
    ''' <summary>
    ''' SOCT and SOCTGS are strings, so values are stored as text; "010" and "10" stay distinct.
    ''' </summary>
    Private m_SOCT As String
    Private m_KEM_CTGOC As String
    ''' <summary>
    ''' NGAYCT and NGAYCTGS are set independently; no order between them is checked.
    ''' </summary>
    Private m_NGAYCT As Date
    Private m_SOCTGS As String
    Private m_NGAYCTGS As Date
    Private m_MADT As String
    Private m_HOTEN As String
    Private m_DIACHI As String
    Private m_HOPDONG As String
    Private m_SOTIEN_NT As Decimal
    Private m_LOAITIEN As String
    ''' <summary>
    ''' TYGIA is stored as given; e.g. setting SOTIEN_NT to 100 and TYGIA to 23 leaves SOTIEN_VND at
    ''' its previous value (0 on a new object), not 2300.
    ''' </summary>
    Private m_TYGIA As Decimal
    Private m_SOTIEN_VND As Decimal
    Private m_DIENGIAI As String
    ''' <summary>
    ''' STA_POST is free text; no set of allowed values is enforced.
    ''' </summary>
    Private m_STA_POST As String
    Private m_NGUOINHAP As String
    ''' <summary>
    ''' DateTime is the same type as Date in VB, so these keep time of day just like NGAYCT.
    ''' </summary>
    Private m_NGAYNHAP As DateTime
    Private m_NGUOISUA As String
    Private m_NGAYSUA As DateTime
    Public Property INVMONTH_ID() As Integer
        Get
            Return m_INVMONTH_ID
        End Get
        Set(ByVal Value As Integer)
            m_INVMONTH_ID = Value
        End Set
    End Property
    Public Property AGT_CODE() As String
        Get
            Return m_AGT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGT_CODE = Value
        End Set
    End Property
    Public Property MATHANG() As String
        Get
            Return m_MATHANG
        End Get
        Set(ByVal Value As String)
            m_MATHANG = Value
        End Set
    End Property
    Public Property LOAICT() As String
        Get
            Return m_LOAICT
        End Get
        Set(ByVal Value As String)
            m_LOAICT = Value
        End Set
    End Property
    Public Property SOCT() As String
        Get
            Return m_SOCT
        End Get
        Set(ByVal Value As String)
            m_SOCT = Value
        End Set
    End Property
    Public Property KEM_CTGOC() As String
        Get
            Return m_KEM_CTGOC
        End Get
        Set(ByVal Value As String)
            m_KEM_CTGOC = Value
        End Set
    End Property
    Public Property NGAYCT() As DATE
        Get
            Return m_NGAYCT
        End Get
        Set(ByVal Value As DATE)
            m_NGAYCT = Value
        End Set
    End Property
    Public Property SOCTGS() As String
        Get
            Return m_SOCTGS
        End Get
        Set(ByVal Value As String)
            m_SOCTGS = Value
        End Set
    End Property
    Public Property NGAYCTGS() As DATE
        Get
            Return m_NGAYCTGS
        End Get
        Set(ByVal Value As DATE)
            m_NGAYCTGS = Value
        End Set
    End Property
    Public Property MADT() As String
        Get
            Return m_MADT
        End Get
        Set(ByVal Value As String)
            m_MADT = Value
        End Set
    End Property
    Public Property HOTEN() As String
        Get
            Return m_HOTEN
        End Get
        Set(ByVal Value As String)
            m_HOTEN = Value
        End Set
    End Property
    Public Property DIACHI() As String
        Get
            Return m_DIACHI
        End Get
        Set(ByVal Value As String)
            m_DIACHI = Value
        End Set
    End Property
    Public Property HOPDONG() As String
        Get
            Return m_HOPDONG
        End Get
        Set(ByVal Value As String)
            m_HOPDONG = Value
        End Set
    End Property
    Public Property SOTIEN_NT() As Decimal
        Get
            Return m_SOTIEN_NT
        End Get
        Set(ByVal Value As Decimal)
            m_SOTIEN_NT = Value
        End Set
    End Property
    Public Property LOAITIEN() As String
        Get
            Return m_LOAITIEN
        End Get
        Set(ByVal Value As String)
            m_LOAITIEN = Value
        End Set
    End Property
    Public Property TYGIA() As Decimal
        Get
            Return m_TYGIA
        End Get
        Set(ByVal Value As Decimal)
            m_TYGIA = Value
        End Set
    End Property
    Public Property SOTIEN_VND() As Decimal
        Get
            Return m_SOTIEN_VND
        End Get
        Set(ByVal Value As Decimal)
            ' Assigned as given; nothing recalculates it when SOTIEN_NT or TYGIA changes later.
            m_SOTIEN_VND = Value
        End Set
    End Property

    Public Property DIENGIAI() As String
        Get
            Return m_DIENGIAI
        End Get
        Set(ByVal Value As String)
            m_DIENGIAI = Value
        End Set
    End Property

    Public Property STA_POST() As String
        Get
            Return m_STA_POST
        End Get
        Set(ByVal Value As String)
            m_STA_POST = Value
        End Set
    End Property
    Public Property NGUOINHAP() As String
        Get
            Return m_NGUOINHAP
        End Get
        Set(ByVal Value As String)
            m_NGUOINHAP = Value
        End Set
    End Property
    Public Property NGAYNHAP() As DATETIME
        Get
            Return m_NGAYNHAP
        End Get
        Set(ByVal Value As DATETIME)
            m_NGAYNHAP = Value
        End Set
    End Property
    Public Property NGUOISUA() As String
        Get
            Return m_NGUOISUA
        End Get
        Set(ByVal Value As String)
            m_NGUOISUA = Value
        End Set
    End Property
    Public Property NGAYSUA() As DATETIME
        Get
            Return m_NGAYSUA
        End Get
        Set(ByVal Value As DATETIME)
            m_NGAYSUA = Value
        End Set
    End Property
    ''' <summary>
    ''' Leaves the four dates at Date.MinValue, the four numbers at 0 and the fifteen strings at
    ''' Nothing, with no table name passed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' ID is forwarded with the fixed table name tblKT_HEADERS.
        MyBase.New(ID, "tblKT_HEADERS")
    End Sub
End Class
