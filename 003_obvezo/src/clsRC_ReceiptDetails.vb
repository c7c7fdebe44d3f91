''' <summary>
''' Keeps the values of one tblRC_ReceiptDetails record in memory as a clsEntity subclass. There are
''' 46 private fields, and each one is read and written through a property with the same name minus
''' the m_ prefix. A caller builds an instance with either constructor, then reads or assigns
''' properties in any order. No getter computes anything and no setter validates, converts or
''' touches another field. So related values such as FARE, FARE_CUSTOMER and FARE_PROVIDER, or COMM
''' and COMM_AMT, stay exactly as each was last assigned.
''' </summary>
Public Class clsRC_ReceiptDetails
    Inherits clsEntity

    ''' <summary>
    ''' Class-level Dim makes these fields private. Each starts at its type default until its
    ''' property is set: Nothing for strings, 0 for Long, Integer and Decimal, and Date.MinValue for
    ''' the DateTime fields.
    ''' </summary>
    Dim m_RECEIPTID As Long
    Dim m_TICKETGROUP As String
    Dim m_TICKETCONJ As String
    ''' <summary>
    ''' QUANTITY has no range check, so zero and negative counts are stored as given.
    ''' </summary>
    Dim m_QUANTITY As Integer
    Dim m_TICKETFACE As String
    Dim m_ROUTE As String
    Dim m_PROVIDER_CODE As String
    Dim m_PROVIDER_NAME As String
    Dim m_PASSENGER As String
    ''' <summary>
    ''' DateTime here and Date on the property are the same .NET type, so no conversion happens
    ''' between field and property.
    ''' </summary>
    Dim m_DATEISSUE As DateTime
    Dim m_SERVICETYPE As String
    Dim m_FAREBASIS As String
    ''' <summary>
    ''' Each rate field (ROF, ROT, ROP, ROC) has a _BUY twin, and all are plain Decimals. Nothing
    ''' here multiplies a rate into an amount, so any code that derives an amount from a rate must
    ''' do the arithmetic and write the result back itself.
    ''' </summary>
    Dim m_ROF As Decimal
    Dim m_ROF_BUY As Decimal
    ''' <summary>
    ''' Currency codes are free text with no format or length check, and Nothing is accepted.
    ''' </summary>
    Dim m_FARECURRENCY_CODE As String
    ''' <summary>
    ''' Setting FARE to 150 on a new instance leaves FARE_CUSTOMER and FARE_PROVIDER at 0, because
    ''' the three fare fields are independent.
    ''' </summary>
    Dim m_FARE As Decimal
    Dim m_FARE_CUSTOMER As Decimal
    Dim m_FARE_PROVIDER As Decimal
    Dim m_TAXCURRENCY_CODE As String
    Dim m_ROT As Decimal
    Dim m_ROT_BUY As Decimal
    Dim m_TAX As Decimal
    Dim m_TAX_PROVIDER As Decimal
    Dim m_TAX_CUSTOMER As Decimal
    ''' <summary>
    ''' VAT has only a _PROVIDER variant, while TAX carries both _PROVIDER and _CUSTOMER.
    ''' </summary>
    Dim m_VAT As Decimal
    Dim m_VAT_PROVIDER As Decimal
    Dim m_ROP As Decimal
    Dim m_ROP_BUY As Decimal
    Dim m_PENALTYCURRENCY_CODE As String
    Dim m_PENALTY As Decimal
    Dim m_PENALTY_PROVIDER As Decimal
    Dim m_ROC As Decimal
    Dim m_ROC_BUY As Decimal
    Dim m_CHARGECURRENCY_CODE As String
    Dim m_CHARGE As Decimal
    Dim m_CHARGE_PROVIDER As Decimal
    ''' <summary>
    ''' COMM and the three COMM_AMT fields are unrelated storage: assigning COMM = 5 leaves COMM_AMT
    ''' unchanged.
    ''' </summary>
    Dim m_COMM As Decimal
    Dim m_COMM_AMT As Decimal
    Dim m_COMM_AMT_CUSTOMER As Decimal
    Dim m_COMM_AMT_PROVIDER As Decimal
    Dim m_WEIGHT As Decimal
    Dim m_REMARKS As String
    ''' <summary>
    ''' The audit fields are ordinary values. Nothing in this class stamps them, so they stay
    ''' Nothing and Date.MinValue unless a caller assigns them.
    ''' </summary>
    Dim m_CREATED_USER As String
    Dim m_CREATED_DATE As DateTime
    Dim m_LATEST_USER As String
    Dim m_LATEST_DATE As DateTime

    ''' <summary>
    ''' Calls clsEntity's parameterless constructor and passes it no ID or table name, so every
    ''' field keeps its default.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Passes ID to clsEntity together with the table name; the base always receives the literal
    ''' tblRC_ReceiptDetails. ID is an Integer here, while RECEIPTID below is a Long.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_ReceiptDetails")
    End Sub
    ''' <summary>
    ''' RECEIPTID is a Long, wider than the Integer RECEIPTID in clsRC_ReceiptPayments. A value
    ''' above Integer.MaxValue fits here but not there.
    ''' </summary>
    Public Property RECEIPTID() As Long
        Get
            Return m_RECEIPTID
        End Get
        Set(ByVal Value As Long)
            m_RECEIPTID = Value
        End Set
    End Property

    Public Property TICKETGROUP() As String
        Get
            Return m_TICKETGROUP
        End Get
        Set(ByVal Value As String)
            m_TICKETGROUP = Value
        End Set
    End Property
    Public Property TICKETCONJ() As String
        Get
            Return m_TICKETCONJ
        End Get
        Set(ByVal Value As String)
            m_TICKETCONJ = Value
        End Set
    End Property

    Public Property QUANTITY() As Integer
        Get
            Return m_QUANTITY
        End Get
        Set(ByVal Value As Integer)
            m_QUANTITY = Value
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

    Public Property ROUTE() As String
        Get
            Return m_ROUTE
        End Get
        Set(ByVal Value As String)
            m_ROUTE = Value
        End Set
    End Property

    Public Property PROVIDER_CODE() As String
        Get
            Return m_PROVIDER_CODE
        End Get
        Set(ByVal Value As String)
            m_PROVIDER_CODE = Value
        End Set
    End Property

    Public Property PROVIDER_NAME() As String
        Get
            Return m_PROVIDER_NAME
        End Get
        Set(ByVal Value As String)
            m_PROVIDER_NAME = Value
        End Set
    End Property

    Public Property PASSENGER() As String
        Get
            Return m_PASSENGER
        End Get
        Set(ByVal Value As String)
            m_PASSENGER = Value
        End Set
    End Property

    ''' <summary>
    ''' A new instance returns Date.MinValue here, so that value marks an issue date that was never
    ''' assigned.
    ''' </summary>
    Public Property DATEISSUE() As Date
        Get
            Return m_DATEISSUE
        End Get
        Set(ByVal Value As Date)
            m_DATEISSUE = Value
        End Set
    End Property

    Public Property SERVICETYPE() As String
        Get
            Return m_SERVICETYPE
        End Get
        Set(ByVal Value As String)
            m_SERVICETYPE = Value
        End Set
    End Property

    Public Property FAREBASIS() As String
        Get
            Return m_FAREBASIS
        End Get
        Set(ByVal Value As String)
            m_FAREBASIS = Value
        End Set
    End Property
    ''' <summary>
    ''' ROF is returned exactly as stored; no rounding or scaling is applied on get or set.
    ''' </summary>
    Public Property ROF() As Decimal
        Get
            Return m_ROF
        End Get
        Set(ByVal Value As Decimal)
            m_ROF = Value
        End Set
    End Property
    Public Property ROF_BUY() As Decimal
        Get
            Return m_ROF_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_ROF_BUY = Value
        End Set
    End Property
    Public Property FARECURRENCY_CODE() As String
        Get
            Return m_FARECURRENCY_CODE
        End Get
        Set(ByVal Value As String)
            m_FARECURRENCY_CODE = Value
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
    ''' <summary>
    ''' FARE_CUSTOMER is read back unchanged; it is not derived from FARE or ROF.
    ''' </summary>
    Public Property FARE_CUSTOMER() As Decimal
        Get
            Return m_FARE_CUSTOMER
        End Get
        Set(ByVal Value As Decimal)
            m_FARE_CUSTOMER = Value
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

    Public Property TAXCURRENCY_CODE() As String
        Get
            Return m_TAXCURRENCY_CODE
        End Get
        Set(ByVal Value As String)
            m_TAXCURRENCY_CODE = Value
        End Set
    End Property

    Public Property ROT() As Decimal
        Get
            Return m_ROT
        End Get
        Set(ByVal Value As Decimal)
            m_ROT = Value
        End Set
    End Property
    Public Property ROT_BUY() As Decimal
        Get
            Return m_ROT_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_ROT_BUY = Value
        End Set
    End Property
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
    Public Property TAX_CUSTOMER() As Decimal
        Get
            Return m_TAX_CUSTOMER
        End Get
        Set(ByVal Value As Decimal)
            m_TAX_CUSTOMER = Value
        End Set
    End Property

    ''' <summary>
    ''' VAT is stored on its own and is not computed from TAX or FARE.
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
    Public Property ROP() As Decimal
        Get
            Return m_ROP
        End Get
        Set(ByVal Value As Decimal)
            m_ROP = Value
        End Set
    End Property
    Public Property ROP_BUY() As Decimal
        Get
            Return m_ROP_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_ROP_BUY = Value
        End Set
    End Property
    Public Property PENALTYCURRENCY_CODE() As String
        Get
            Return m_PENALTYCURRENCY_CODE
        End Get
        Set(ByVal Value As String)
            m_PENALTYCURRENCY_CODE = Value
        End Set
    End Property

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
    Public Property ROC() As Decimal
        Get
            Return m_ROC
        End Get
        Set(ByVal Value As Decimal)
            m_ROC = Value
        End Set
    End Property
    Public Property ROC_BUY() As Decimal
        Get
            Return m_ROC_BUY
        End Get
        Set(ByVal Value As Decimal)
            m_ROC_BUY = Value
        End Set
    End Property
    Public Property CHARGECURRENCY_CODE() As String
        Get
            Return m_CHARGECURRENCY_CODE
        End Get
        Set(ByVal Value As String)
            m_CHARGECURRENCY_CODE = Value
        End Set
    End Property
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

    ''' <summary>
    ''' Changing COMM does not recalculate COMM_AMT or its _CUSTOMER and _PROVIDER variants.
    ''' </summary>
    Public Property COMM() As Decimal
        Get
            Return m_COMM
        End Get
        Set(ByVal Value As Decimal)
            m_COMM = Value
        End Set
    End Property
    Public Property COMM_AMT() As Decimal
        Get
            Return m_COMM_AMT
        End Get
        Set(ByVal Value As Decimal)
            m_COMM_AMT = Value
        End Set
    End Property

    Public Property COMM_AMT_CUSTOMER() As Decimal
        Get
            Return m_COMM_AMT_CUSTOMER
        End Get
        Set(ByVal Value As Decimal)
            m_COMM_AMT_CUSTOMER = Value
        End Set
    End Property

    Public Property COMM_AMT_PROVIDER() As Decimal
        Get
            Return m_COMM_AMT_PROVIDER
        End Get
        Set(ByVal Value As Decimal)
            m_COMM_AMT_PROVIDER = Value
        End Set
    End Property
    ''' <summary>
    ''' WEIGHT is a Decimal, so fractional values keep their exact decimal digits without binary
    ''' rounding.
    ''' </summary>
    Public Property WEIGHT() As Decimal
        Get
            Return m_WEIGHT
        End Get
        Set(ByVal Value As Decimal)
            m_WEIGHT = Value
        End Set
    End Property
    ''' <summary>
    ''' No length check is made here; long or empty text is stored unchanged.
    ''' </summary>
    Public Property REMARKS() As String
        Get
            Return m_REMARKS
        End Get
        Set(ByVal Value As String)
            m_REMARKS = Value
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

    ''' <summary>
    ''' Until assigned, CREATED_DATE returns Date.MinValue rather than the time the object was made.
    ''' </summary>
    Public Property CREATED_DATE() As Date
        Get
            Return m_CREATED_DATE
        End Get
        Set(ByVal Value As Date)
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
    ''' LATEST_DATE is not refreshed when other properties change; it only holds what was last
    ''' assigned.
    ''' </summary>
    Public Property LATEST_DATE() As Date
        Get
            Return m_LATEST_DATE
        End Get
        Set(ByVal Value As Date)
            m_LATEST_DATE = Value
        End Set
    End Property
End Class
