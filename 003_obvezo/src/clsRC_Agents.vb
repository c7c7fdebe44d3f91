''' <summary>
''' Represents one tblRC_Agents record as a clsEntity subclass whose properties map one-to-one onto
''' private fields. Every property is a straight pass-through, so whatever code fills the object
''' gets back exactly what it stored. It performs no validation, defaulting or formatting of codes,
''' numbers or addresses. The parameterless constructor leaves all fields at their defaults, while
''' the ID constructor forwards the ID and a fixed table name to the base.
''' </summary>
Public Class clsRC_Agents
    Inherits clsEntity
    ''' <summary>
    ''' CODE is a plain string with no uniqueness or format rule enforced here.
    ''' clsNS_NhanVien.Agent_Code and clsRC_Auditors.AGENT_CODE are also plain strings, and nothing
    ''' in these classes relates them.
    ''' </summary>
    Private m_CODE As String
    Private m_NAME As String
    Private m_ADDRESS As String
    Private m_TEL As String
    Private m_FAX As String
    Private m_WEBSITE As String
    Private m_EMAIL As String
    ''' <summary>
    ''' MASOTHUE and SUPERIOR_VATCODE are strings, so leading zeros and any punctuation are kept
    ''' exactly as given.
    ''' </summary>
    Private m_MASOTHUE As String
    ''' <summary>
    ''' LOGO holds a reference to whatever byte array is assigned; no copy, size limit or image
    ''' check is made.
    ''' </summary>
    Private m_LOGO As Byte()
    Private m_CHIEFACCOUNTANT As String
    Private m_DIRECTOR As String
    Private m_ACCOUNTINGWRITER As String
    ''' <summary>
    ''' ACCOUNT and ACCOUNT_USD are two separate free-text strings; setting one has no effect on the
    ''' other.
    ''' </summary>
    Private m_ACCOUNT As String
    Private m_ACCOUNT_USD As String
    Private m_CHUTAIKHOAN As String
    Private m_BANK As String
    Private m_BANK_ADDRESS As String
    Private m_BRANCH As String
    Private m_CITY As String
    Private m_SUPERIOR_NAME As String
    Private m_SUPERIOR_VATCODE As String
    Private m_PRT_CODE As String
    Private m_AGE_TYPE As String
    Private m_IATA_CODE As String
    Private m_CITY_CODE As String
    ''' <summary>
    ''' FUNCTIONS is stored as one string and never split or parsed here.
    ''' </summary>
    Private m_FUNCTIONS As String
    Private m_REMARK As String
    ''' <summary>
    ''' CREATED_USER/CREATED_DATE and LATEST_USER/LATEST_DATE are not stamped automatically; unset
    ''' dates read as DateTime.MinValue.
    ''' </summary>
    Private m_CREATED_USER As String
    Private m_CREATED_DATE As DateTime
    Private m_LATEST_USER As String
    Private m_LATEST_DATE As DateTime

    ''' <summary>
    ''' Leaves the strings and LOGO as Nothing and both dates at DateTime.MinValue.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Passes the ID and the literal tblRC_Agents to the clsEntity constructor.
        MyBase.New(ID, "tblRC_Agents")
    End Sub
    Public Property CODE() As String
        Get
            Return m_CODE
        End Get
        Set(ByVal Value As String)
            m_CODE = Value
        End Set
    End Property
    Public Property NAME() As String
        Get
            Return m_NAME
        End Get
        Set(ByVal Value As String)
            m_NAME = Value
        End Set
    End Property
    Public Property ADDRESS() As String
        Get
            Return m_ADDRESS
        End Get
        Set(ByVal Value As String)
            m_ADDRESS = Value
        End Set
    End Property
    Public Property TEL() As String
        Get
            Return m_TEL
        End Get
        Set(ByVal Value As String)
            m_TEL = Value
        End Set
    End Property
    Public Property FAX() As String
        Get
            Return m_FAX
        End Get
        Set(ByVal Value As String)
            m_FAX = Value
        End Set
    End Property
    Public Property WEBSITE() As String
        Get
            Return m_WEBSITE
        End Get
        Set(ByVal Value As String)
            m_WEBSITE = Value
        End Set
    End Property
    Public Property EMAIL() As String
        Get
            Return m_EMAIL
        End Get
        Set(ByVal Value As String)
            m_EMAIL = Value
        End Set
    End Property
    Public Property MASOTHUE() As String
        Get
            Return m_MASOTHUE
        End Get
        Set(ByVal Value As String)
            m_MASOTHUE = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter hands out the stored array itself, so edits to the returned bytes change this
    ''' object's logo.
    ''' </summary>
    Public Property LOGO() As Byte()
        Get
            Return m_LOGO
        End Get
        Set(ByVal Value As Byte())
            m_LOGO = Value
        End Set
    End Property
    Public Property CHIEFACCOUNTANT() As String
        Get
            Return m_CHIEFACCOUNTANT
        End Get
        Set(ByVal Value As String)
            m_CHIEFACCOUNTANT = Value
        End Set
    End Property
    ''' <summary>
    ''' DIRECTOR, CHIEFACCOUNTANT and ACCOUNTINGWRITER hold names as plain strings with no trimming.
    ''' </summary>
    Public Property DIRECTOR() As String
        Get
            Return m_DIRECTOR
        End Get
        Set(ByVal Value As String)
            m_DIRECTOR = Value
        End Set
    End Property
    Public Property ACCOUNTINGWRITER() As String
        Get
            Return m_ACCOUNTINGWRITER
        End Get
        Set(ByVal Value As String)
            m_ACCOUNTINGWRITER = Value
        End Set
    End Property
    Public Property ACCOUNT() As String
        Get
            Return m_ACCOUNT
        End Get
        Set(ByVal Value As String)
            m_ACCOUNT = Value
        End Set
    End Property
    Public Property ACCOUNT_USD() As String
        Get
            Return m_ACCOUNT_USD
        End Get
        Set(ByVal Value As String)
            m_ACCOUNT_USD = Value
        End Set
    End Property
    Public Property CHUTAIKHOAN() As String
        Get
            Return m_CHUTAIKHOAN
        End Get
        Set(ByVal Value As String)
            m_CHUTAIKHOAN = Value
        End Set
    End Property
    ''' <summary>
    ''' BANK, BANK_ADDRESS and BRANCH are independent strings; nothing keeps them consistent with
    ''' ACCOUNT.
    ''' </summary>
    Public Property BANK() As String
        Get
            Return m_BANK
        End Get
        Set(ByVal Value As String)
            m_BANK = Value
        End Set
    End Property
    Public Property BANK_ADDRESS() As String
        Get
            Return m_BANK_ADDRESS
        End Get
        Set(ByVal Value As String)
            m_BANK_ADDRESS = Value
        End Set
    End Property
    Public Property BRANCH() As String
        Get
            Return m_BRANCH
        End Get
        Set(ByVal Value As String)
            m_BRANCH = Value
        End Set
    End Property
    Public Property CITY() As String
        Get
            Return m_CITY
        End Get
        Set(ByVal Value As String)
            m_CITY = Value
        End Set
    End Property
    Public Property SUPERIOR_NAME() As String
        Get
            Return m_SUPERIOR_NAME
        End Get
        Set(ByVal Value As String)
            m_SUPERIOR_NAME = Value
        End Set
    End Property
    Public Property SUPERIOR_VATCODE() As String
        Get
            Return m_SUPERIOR_VATCODE
        End Get
        Set(ByVal Value As String)
            m_SUPERIOR_VATCODE = Value
        End Set
    End Property
    Public Property PRT_CODE() As String
        Get
            Return m_PRT_CODE
        End Get
        Set(ByVal Value As String)
            m_PRT_CODE = Value
        End Set
    End Property
    Public Property AGE_TYPE() As String
        Get
            Return m_AGE_TYPE
        End Get
        Set(ByVal Value As String)
            m_AGE_TYPE = Value
        End Set
    End Property
    ''' <summary>
    ''' IATA_CODE and CITY_CODE are unchecked strings, so any length or case is accepted. CITY_CODE
    ''' has the same name as the field in clsRC_Airports but is not linked to it.
    ''' </summary>
    Public Property IATA_CODE() As String
        Get
            Return m_IATA_CODE
        End Get
        Set(ByVal Value As String)
            m_IATA_CODE = Value
        End Set
    End Property
    Public Property CITY_CODE() As String
        Get
            Return m_CITY_CODE
        End Get
        Set(ByVal Value As String)
            m_CITY_CODE = Value
        End Set
    End Property
    Public Property FUNCTIONS() As String
        Get
            Return m_FUNCTIONS
        End Get
        Set(ByVal Value As String)
            m_FUNCTIONS = Value
        End Set
    End Property
    Public Property REMARK() As String
        Get
            Return m_REMARK
        End Get
        Set(ByVal Value As String)
            m_REMARK = Value
        End Set
    End Property
    Public Property CREATED_USER() As String
        Get
            Return m_CREATED_USER
        End Get
        Set(ByVal Value As String)
            m_CREATED_USER = Value
        End Set
    End Property
    Public Property CREATED_DATE() As DateTime
        Get
            Return m_CREATED_DATE
        End Get
        Set(ByVal Value As DateTime)
            m_CREATED_DATE = Value
        End Set
    End Property
    Public Property LATEST_USER() As String
        Get
            Return m_LATEST_USER
        End Get
        Set(ByVal Value As String)
            m_LATEST_USER = Value
        End Set
    End Property
    ''' <summary>
    ''' LATEST_DATE, like CREATED_DATE, keeps whatever value was last assigned, with no ordering
    ''' check against CREATED_DATE.
    ''' </summary>
    Public Property LATEST_DATE() As DateTime
        Get
            Return m_LATEST_DATE
        End Get
        Set(ByVal Value As DateTime)
            m_LATEST_DATE = Value
        End Set
    End Property
End Class
