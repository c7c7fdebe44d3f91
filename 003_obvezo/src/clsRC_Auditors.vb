''' <summary>
''' Holds one tblRC_Auditors record: ticket identity, per-component money figures, net totals and
''' status flags, each as a private field behind a pass-through property on a clsEntity subclass.
''' The amounts come in parallel groups: FARE, CHARGE, TAX, VAT and PENALTY each carry a currency
''' string, a pair of Decimal rates (_ROE and _ROE_BUY), an amount and a _PROVIDER amount. No
''' property computes anything, so the NET_ totals, commissions and status fields stay exactly as
''' assigned even after a component changes. Keeping them consistent is left to the code that fills
''' the object.
''' </summary>
Public Class clsRC_Auditors
    Inherits clsEntity
    Private m_AGENT_CODE As String
    Private m_CUST_CODE As String
    ''' <summary>
    ''' TKT_NO is a string, so leading zeros survive; TKT_TYPE and TKT_CONJ are likewise unchecked
    ''' strings.
    ''' </summary>
    Private m_TKT_NO As String
    Private m_TKT_TYPE As String
    Private m_TKT_CONJ As String
    Private m_TICKETFACE As String
    Private m_PAX_NAME As String
    Private m_ROUTE As String
    Private m_FARE_CAL As String
    ''' <summary>
    ''' ISS_DATE and DATE_POST default to DateTime.MinValue when never set, since DateTime cannot be
    ''' Nothing.
    ''' </summary>
    Private m_ISS_DATE As DateTime
    ''' <summary>
    ''' FARE_CURR, FARE_ROE and FARE_ROE_BUY travel with FARE and FARE_PROVIDER, but the class never
    ''' multiplies an amount by a rate. Changing FARE_ROE from 1 to 23000 leaves FARE and NET_VND
    ''' unchanged.
    ''' </summary>
    Private m_FARE_CURR As String
    Private m_FARE_ROE As Decimal
    Private m_FARE_ROE_BUY As Decimal
    Private m_FARE As Decimal
    Private m_FARE_PROVIDER As Decimal
    ''' <summary>
    ''' The charge group uses the prefix CHA_ for its currency and rates but CHARGE for its amounts.
    ''' Despite the different prefixes, these fields follow the same currency/rate/amount pattern as
    ''' the fare group.
    ''' </summary>
    Private m_CHA_CURR As String
    Private m_CHA_ROE As Decimal
    Private m_CHA_ROE_BUY As Decimal
    Private m_CHARGE As Decimal
    Private m_CHARGE_PROVIDER As Decimal
    Private m_TAX_CURR As String
    Private m_TAX_ROE As Decimal
    Private m_TAX_ROE_BUY As Decimal
    Private m_TAX As Decimal
    Private m_TAX_PROVIDER As Decimal
    Private m_VAT_CURR As String
    Private m_VAT_ROE As Decimal
    Private m_VAT_ROE_BUY As Decimal
    Private m_VAT As Decimal
    Private m_VAT_PROVIDER As Decimal
    ''' <summary>
    ''' COMM_PCT is stored as given, and nothing derives COMM_CUST or COMM_PROVIDER from it. With
    ''' COMM_PCT at 5 and FARE at 100, COMM_CUST remains whatever was last assigned, not 5.
    ''' </summary>
    Private m_COMM_PCT As Decimal
    Private m_COMM_CUST As Decimal
    Private m_COMM_PROVIDER As Decimal
    ''' <summary>
    ''' NET_VND, NET_PROVIDER_VND and NET_CUSTOMER_VND are three independent stored totals; none is
    ''' recalculated from the others or from the component amounts.
    ''' </summary>
    Private m_NET_VND As Decimal
    Private m_NET_PROVIDER_VND As Decimal
    Private m_NET_CUSTOMER_VND As Decimal
    Private m_REMARK As String
    ''' <summary>
    ''' The penalty group declares its amounts before PENALTY_CURR and its rates, but otherwise
    ''' matches the other currency/rate/amount sets.
    ''' </summary>
    Private m_PENALTY As Decimal
    Private m_PENALTY_PROVIDER As Decimal
    Private m_PENALTY_CURR As String
    Private m_PENALTY_ROE As Decimal
    Private m_PENALTY_ROE_BUY As Decimal
    ''' <summary>
    ''' RECEIPT_ID and INV_WEEK_ID are Long, wider than the Integer ID the constructor hands to
    ''' clsEntity, and both default to 0.
    ''' </summary>
    Private m_RECEIPT_ID As Long
    Private m_RECEIPT_NBR As String
    Private m_PROVIDER_CODE As String
    Private m_INV_WEEK_ID As Long
    Private m_STAFF_CODE As String
    ''' <summary>
    ''' STA_CHK, STA_POST and STA_PAY are strings rather than flags, so any text is accepted and no
    ''' transition order between them is enforced.
    ''' </summary>
    Private m_STA_CHK As String
    Private m_STA_POST As String
    Private m_STA_PAY As String
    ''' <summary>
    ''' USER_POST and DATE_POST are not set automatically when STA_POST changes.
    ''' </summary>
    Private m_USER_POST As String
    Private m_DATE_POST As DateTime

    ''' <summary>
    ''' Leaves all amounts and rates at 0, strings at Nothing and dates at DateTime.MinValue.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Passes the ID and the literal tblRC_Auditors to the clsEntity constructor.
        MyBase.New(ID, "tblRC_Auditors")
    End Sub
    Public Property AGENT_CODE() As String
        Get
            Return m_AGENT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGENT_CODE = Value
        End Set
    End Property
    Public Property CUST_CODE() As String
        Get
            Return m_CUST_CODE
        End Get
        Set(ByVal Value As String)
            m_CUST_CODE = Value
        End Set
    End Property
    Public Property TKT_NO() As String
        Get
            Return m_TKT_NO
        End Get
        Set(ByVal Value As String)
            m_TKT_NO = Value
        End Set
    End Property
    Public Property TKT_TYPE() As String
        Get
            Return m_TKT_TYPE
        End Get
        Set(ByVal Value As String)
            m_TKT_TYPE = Value
        End Set
    End Property
    Public Property TKT_CONJ() As String
        Get
            Return m_TKT_CONJ
        End Get
        Set(ByVal Value As String)
            m_TKT_CONJ = Value
        End Set
    End Property
    Public Property TICKETFACE() As String
        Get
            Return m_TICKETFACE
        End Get
        Set(ByVal Value As String)
            m_TICKETFACE = Value
        End Set
    End Property
    Public Property PAX_NAME() As String
        Get
            Return m_PAX_NAME
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME = Value
        End Set
    End Property
    Public Property ROUTE() As String
        Get
            Return m_ROUTE
        End Get
        Set(ByVal Value As String)
            m_ROUTE = Value
        End Set
    End Property
    ''' <summary>
    ''' FARE_CAL and ROUTE are free text stored verbatim; nothing parses them into segments or
    ''' amounts.
    ''' </summary>
    Public Property FARE_CAL() As String
        Get
            Return m_FARE_CAL
        End Get
        Set(ByVal Value As String)
            m_FARE_CAL = Value
        End Set
    End Property
    Public Property ISS_DATE() As DateTime
        Get
            Return m_ISS_DATE
        End Get
        Set(ByVal Value As DateTime)
            m_ISS_DATE = Value
        End Set
    End Property
    Public Property FARE_CURR() As String
        Get
            Return m_FARE_CURR
        End Get
        Set(ByVal Value As String)
            m_FARE_CURR = Value
        End Set
    End Property
    ''' <summary>
    ''' Decimal rates keep exact base-ten values; a zero rate is accepted and stored like any other.
    ''' </summary>
    Public Property FARE_ROE() As Decimal
        Get
            Return m_FARE_ROE
        End Get
        Set(ByVal Value As Decimal)
            m_FARE_ROE = Value
        End Set
    End Property
    Public Property FARE_ROE_BUY() As Decimal
        Get
            Return m_FARE_ROE_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_FARE_ROE_BUY = Value
        End Set
    End Property
    Public Property FARE() As Decimal
        Get
            Return m_FARE
        End Get
        Set(ByVal Value As Decimal)
            m_FARE = Value
        End Set
    End Property
    Public Property FARE_PROVIDER() As Decimal
        Get
            Return m_FARE_PROVIDER
        End Get
        Set(ByVal Value As Decimal)
            m_FARE_PROVIDER = Value
        End Set
    End Property
    Public Property CHA_CURR() As String
        Get
            Return m_CHA_CURR
        End Get
        Set(ByVal Value As String)
            m_CHA_CURR = Value
        End Set
    End Property
    Public Property CHA_ROE() As Decimal
        Get
            Return m_CHA_ROE
        End Get
        Set(ByVal Value As Decimal)
            m_CHA_ROE = Value
        End Set
    End Property
    Public Property CHA_ROE_BUY() As Decimal
        Get
            Return m_CHA_ROE_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_CHA_ROE_BUY = Value
        End Set
    End Property
    ''' <summary>
    ''' CHARGE and CHARGE_PROVIDER, like the other amount/_PROVIDER pairs, are stored independently,
    ''' so the class keeps no difference or ratio between them.
    ''' </summary>
    Public Property CHARGE() As Decimal
        Get
            Return m_CHARGE
        End Get
        Set(ByVal Value As Decimal)
            m_CHARGE = Value
        End Set
    End Property
    Public Property CHARGE_PROVIDER() As Decimal
        Get
            Return m_CHARGE_PROVIDER
        End Get
        Set(ByVal Value As Decimal)
            m_CHARGE_PROVIDER = Value
        End Set
    End Property
    Public Property TAX_CURR() As String
        Get
            Return m_TAX_CURR
        End Get
        Set(ByVal Value As String)
            m_TAX_CURR = Value
        End Set
    End Property
    Public Property TAX_ROE() As Decimal
        Get
            Return m_TAX_ROE
        End Get
        Set(ByVal Value As Decimal)
            m_TAX_ROE = Value
        End Set
    End Property
    Public Property TAX_ROE_BUY() As Decimal
        Get
            Return m_TAX_ROE_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_TAX_ROE_BUY = Value
        End Set
    End Property
    ''' <summary>
    ''' TAX_ROE and TAX_ROE_BUY can differ; neither getter chooses between them or falls back to the
    ''' other when one is 0.
    ''' </summary>
    Public Property TAX() As Decimal
        Get
            Return m_TAX
        End Get
        Set(ByVal Value As Decimal)
            m_TAX = Value
        End Set
    End Property
    Public Property TAX_PROVIDER() As Decimal
        Get
            Return m_TAX_PROVIDER
        End Get
        Set(ByVal Value As Decimal)
            m_TAX_PROVIDER = Value
        End Set
    End Property
    Public Property VAT_CURR() As String
        Get
            Return m_VAT_CURR
        End Get
        Set(ByVal Value As String)
            m_VAT_CURR = Value
        End Set
    End Property
    Public Property VAT_ROE() As Decimal
        Get
            Return m_VAT_ROE
        End Get
        Set(ByVal Value As Decimal)
            m_VAT_ROE = Value
        End Set
    End Property
    Public Property VAT_ROE_BUY() As Decimal
        Get
            Return m_VAT_ROE_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_VAT_ROE_BUY = Value
        End Set
    End Property
    ''' <summary>
    ''' VAT is a stored Decimal amount, not a percentage applied to FARE; setting FARE to 200 leaves
    ''' VAT as it was.
    ''' </summary>
    Public Property VAT() As Decimal
        Get
            Return m_VAT
        End Get
        Set(ByVal Value As Decimal)
            m_VAT = Value
        End Set
    End Property
    Public Property VAT_PROVIDER() As Decimal
        Get
            Return m_VAT_PROVIDER
        End Get
        Set(ByVal Value As Decimal)
            m_VAT_PROVIDER = Value
        End Set
    End Property
    ''' <summary>
    ''' Holding COMM_PCT as Decimal means a value such as 2.5 is kept exactly, with no rounding on
    ''' set.
    ''' </summary>
    Public Property COMM_PCT() As Decimal
        Get
            Return m_COMM_PCT
        End Get
        Set(ByVal Value As Decimal)
            m_COMM_PCT = Value
        End Set
    End Property
    Public Property COMM_CUST() As Decimal
        Get
            Return m_COMM_CUST
        End Get
        Set(ByVal Value As Decimal)
            m_COMM_CUST = Value
        End Set
    End Property
    Public Property COMM_PROVIDER() As Decimal
        Get
            Return m_COMM_PROVIDER
        End Get
        Set(ByVal Value As Decimal)
            m_COMM_PROVIDER = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored NET_VND unchanged; it does not sum FARE, CHARGE, TAX, VAT or
    ''' PENALTY.
    ''' </summary>
    Public Property NET_VND() As Decimal
        Get
            Return m_NET_VND
        End Get
        Set(ByVal Value As Decimal)
            m_NET_VND = Value
        End Set
    End Property
    Public Property NET_PROVIDER_VND() As Decimal
        Get
            Return m_NET_PROVIDER_VND
        End Get
        Set(ByVal Value As Decimal)
            m_NET_PROVIDER_VND = Value
        End Set
    End Property
    Public Property NET_CUSTOMER_VND() As Decimal
        Get
            Return m_NET_CUSTOMER_VND
        End Get
        Set(ByVal Value As Decimal)
            m_NET_CUSTOMER_VND = Value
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
    ''' <summary>
    ''' PENALTY and PENALTY_PROVIDER are separate amounts; setting one leaves the other untouched.
    ''' </summary>
    Public Property PENALTY() As Decimal
        Get
            Return m_PENALTY
        End Get
        Set(ByVal Value As Decimal)
            m_PENALTY = Value
        End Set
    End Property
    Public Property PENALTY_PROVIDER() As Decimal
        Get
            Return m_PENALTY_PROVIDER
        End Get
        Set(ByVal Value As Decimal)
            m_PENALTY_PROVIDER = Value
        End Set
    End Property
    Public Property PENALTY_CURR() As String
        Get
            Return m_PENALTY_CURR
        End Get
        Set(ByVal Value As String)
            m_PENALTY_CURR = Value
        End Set
    End Property
    Public Property PENALTY_ROE() As Decimal
        Get
            Return m_PENALTY_ROE
        End Get
        Set(ByVal Value As Decimal)
            m_PENALTY_ROE = Value
        End Set
    End Property
    Public Property PENALTY_ROE_BUY() As Decimal
        Get
            Return m_PENALTY_ROE_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_PENALTY_ROE_BUY = Value
        End Set
    End Property
    ''' <summary>
    ''' RECEIPT_ID and RECEIPT_NBR are set separately; nothing checks that they refer to the same
    ''' receipt.
    ''' </summary>
    Public Property RECEIPT_ID() As Long
        Get
            Return m_RECEIPT_ID
        End Get
        Set(ByVal Value As Long)
            m_RECEIPT_ID = Value
        End Set
    End Property
    Public Property RECEIPT_NBR() As String
        Get
            Return m_RECEIPT_NBR
        End Get
        Set(ByVal Value As String)
            m_RECEIPT_NBR = Value
        End Set
    End Property
    ''' <summary>
    ''' PROVIDER_CODE, STAFF_CODE, CUST_CODE and AGENT_CODE are plain strings with no lookup against
    ''' clsRC_Agents or any other record.
    ''' </summary>
    Public Property PROVIDER_CODE() As String
        Get
            Return m_PROVIDER_CODE
        End Get
        Set(ByVal Value As String)
            m_PROVIDER_CODE = Value
        End Set
    End Property
    Public Property INV_WEEK_ID() As Long
        Get
            Return m_INV_WEEK_ID
        End Get
        Set(ByVal Value As Long)
            m_INV_WEEK_ID = Value
        End Set
    End Property
    Public Property STAFF_CODE() As String
        Get
            Return m_STAFF_CODE
        End Get
        Set(ByVal Value As String)
            m_STAFF_CODE = Value
        End Set
    End Property
    ''' <summary>
    ''' STA_CHK here is a String, while clsRC_Auditors_Provider uses an Integer STA_CHECK; values do
    ''' not convert between the two classes automatically.
    ''' </summary>
    Public Property STA_CHK() As String
        Get
            Return m_STA_CHK
        End Get
        Set(ByVal Value As String)
            m_STA_CHK = Value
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
    Public Property STA_PAY() As String
        Get
            Return m_STA_PAY
        End Get
        Set(ByVal Value As String)
            m_STA_PAY = Value
        End Set
    End Property
    Public Property USER_POST() As String
        Get
            Return m_USER_POST
        End Get
        Set(ByVal Value As String)
            m_USER_POST = Value
        End Set
    End Property
    ''' <summary>
    ''' DATE_POST keeps any DateTime assigned, including one earlier than ISS_DATE; no ordering rule
    ''' is checked.
    ''' </summary>
    Public Property DATE_POST() As DateTime
        Get
            Return m_DATE_POST
        End Get
        Set(ByVal Value As DateTime)
            m_DATE_POST = Value
        End Set
    End Property
End Class
