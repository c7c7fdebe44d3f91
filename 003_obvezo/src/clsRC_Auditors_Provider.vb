''' <summary>
''' Holds one tblRC_Auditors_Provider record on a clsEntity base. Ticket, flight, passenger, money
''' and party fields each sit in a private field behind a read-write property that returns exactly
''' what was stored. Money is grouped per component: FARE, VAT, TAX, CHARGE and PENALTY each have an
''' amount, a currency string and a single _BSR rate, unlike clsRC_Auditors, which keeps two rates
''' and a _PROVIDER amount per component. No property derives one value from another, so NET_VND,
''' the commissions and STA_CHECK stay as assigned. Construction follows the same parameterless or
''' ID-plus-fixed-table-name pattern as the other entities.
''' </summary>
Public Class clsRC_Auditors_Provider
    Inherits clsEntity
    ''' <summary>
    ''' TKT_NO and TKT_TYPE share names with clsRC_Auditors fields, but nothing here matches or
    ''' copies records between the two classes.
    ''' </summary>
    Private m_TKT_NO As String
    Private m_TKT_TYPE As String
    ''' <summary>
    ''' ISS_AGENT3 and ISS_AGENT8 are two independent strings; neither is derived from or checked
    ''' against the other.
    ''' </summary>
    Private m_ISS_AGENT3 As String
    Private m_ISS_DATE As DateTime
    ''' <summary>
    ''' FLIGHT_DATE and ISS_DATE are not compared, so a flight date before the issue date is stored
    ''' as given; unset, each reads DateTime.MinValue.
    ''' </summary>
    Private m_FLIGHT_DATE As DateTime
    Private m_ROUTE As String
    Private m_PAX_NAME As String
    Private m_IN_CLASS As String
    Private m_PAX_TYPE As String
    ''' <summary>
    ''' COUPON, IN_CLASS, PAX_TYPE, TOUR_CODE and FAREBASIS are unchecked strings stored verbatim.
    ''' </summary>
    Private m_COUPON As String
    Private m_TOUR_CODE As String
    Private m_FAREBASIS As String
    ''' <summary>
    ''' FARE sits beside FARE_CURR and FARE_BSR, but no getter converts. With FARE at 100 and
    ''' FARE_BSR at 2, FARE still returns 100 and NET_VND is unaffected.
    ''' </summary>
    Private m_FARE As Decimal
    Private m_FARE_CURR As String
    Private m_FARE_BSR As Decimal
    ''' <summary>
    ''' COMM_AMT and COMM_CUST are two stored amounts; no percentage field exists here and neither
    ''' is computed from FARE.
    ''' </summary>
    Private m_COMM_AMT As Decimal
    Private m_COMM_CUST As Decimal
    Private m_VAT As Decimal
    Private m_VAT_CURR As String
    Private m_VAT_BSR As Decimal
    Private m_TAX As Decimal
    Private m_TAX_CURR As String
    Private m_TAX_BSR As Decimal
    ''' <summary>
    ''' The charge currency is named CHA_CURR while its rate is CHARGE_BSR; both sit with CHARGE
    ''' despite the differing prefixes.
    ''' </summary>
    Private m_CHARGE As Decimal
    Private m_CHA_CURR As String
    Private m_CHARGE_BSR As Decimal
    Private m_PENALTY As Decimal
    Private m_PENALTY_CURR As String
    Private m_PENALTY_BSR As Decimal
    ''' <summary>
    ''' NET_VND is an independent stored total; changing any component amount or rate leaves it
    ''' unchanged.
    ''' </summary>
    Private m_NET_VND As Decimal
    Private m_ISS_AGENT8 As String
    ''' <summary>
    ''' CUST_CODE/CUST_NAME and PROV_CODE/PROV_NAME are stored pairs; setting a code does not look
    ''' up or change the matching name.
    ''' </summary>
    Private m_CUST_CODE As String
    Private m_CUST_NAME As String
    Private m_PROV_CODE As String
    Private m_PROV_NAME As String
    Private m_SALER As String
    Private m_REMARK As String
    ''' <summary>
    ''' STA_CHECK is an Integer defaulting to 0, with no range or allowed values enforced;
    ''' clsRC_Auditors keeps its check status as the string STA_CHK instead.
    ''' </summary>
    Private m_STA_CHECK As Integer

    ''' <summary>
    ''' Leaves amounts, rates and STA_CHECK at 0, strings at Nothing and both dates at
    ''' DateTime.MinValue.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards the ID and the literal tblRC_Auditors_Provider table name to clsEntity.
        MyBase.New(ID, "tblRC_Auditors_Provider")
    End Sub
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
    Public Property ISS_AGENT3() As String
        Get
            Return m_ISS_AGENT3
        End Get
        Set(ByVal Value As String)
            m_ISS_AGENT3 = Value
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
    Public Property FLIGHT_DATE() As DateTime
        Get
            Return m_FLIGHT_DATE
        End Get
        Set(ByVal Value As DateTime)
            m_FLIGHT_DATE = Value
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
    Public Property PAX_NAME() As String
        Get
            Return m_PAX_NAME
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME = Value
        End Set
    End Property
    Public Property IN_CLASS() As String
        Get
            Return m_IN_CLASS
        End Get
        Set(ByVal Value As String)
            m_IN_CLASS = Value
        End Set
    End Property
    Public Property PAX_TYPE() As String
        Get
            Return m_PAX_TYPE
        End Get
        Set(ByVal Value As String)
            m_PAX_TYPE = Value
        End Set
    End Property
    Public Property COUPON() As String
        Get
            Return m_COUPON
        End Get
        Set(ByVal Value As String)
            m_COUPON = Value
        End Set
    End Property
    Public Property TOUR_CODE() As String
        Get
            Return m_TOUR_CODE
        End Get
        Set(ByVal Value As String)
            m_TOUR_CODE = Value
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
    Public Property FARE() As Decimal
        Get
            Return m_FARE
        End Get
        Set(ByVal Value As Decimal)
            m_FARE = Value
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
    ''' A _BSR rate of 0 is stored like any other value; nothing here divides by it or treats it as
    ''' unset.
    ''' </summary>
    Public Property FARE_BSR() As Decimal
        Get
            Return m_FARE_BSR
        End Get
        Set(ByVal Value As Decimal)
            m_FARE_BSR = Value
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
    Public Property COMM_CUST() As Decimal
        Get
            Return m_COMM_CUST
        End Get
        Set(ByVal Value As Decimal)
            m_COMM_CUST = Value
        End Set
    End Property
    Public Property VAT() As Decimal
        Get
            Return m_VAT
        End Get
        Set(ByVal Value As Decimal)
            m_VAT = Value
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
    Public Property VAT_BSR() As Decimal
        Get
            Return m_VAT_BSR
        End Get
        Set(ByVal Value As Decimal)
            m_VAT_BSR = Value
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
    Public Property TAX_CURR() As String
        Get
            Return m_TAX_CURR
        End Get
        Set(ByVal Value As String)
            m_TAX_CURR = Value
        End Set
    End Property
    Public Property TAX_BSR() As Decimal
        Get
            Return m_TAX_BSR
        End Get
        Set(ByVal Value As Decimal)
            m_TAX_BSR = Value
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
    Public Property CHA_CURR() As String
        Get
            Return m_CHA_CURR
        End Get
        Set(ByVal Value As String)
            m_CHA_CURR = Value
        End Set
    End Property
    Public Property CHARGE_BSR() As Decimal
        Get
            Return m_CHARGE_BSR
        End Get
        Set(ByVal Value As Decimal)
            m_CHARGE_BSR = Value
        End Set
    End Property
    ''' <summary>
    ''' PENALTY has its own PENALTY_CURR and PENALTY_BSR, so it can sit in a different currency from
    ''' FARE; the class does not reconcile them.
    ''' </summary>
    Public Property PENALTY() As Decimal
        Get
            Return m_PENALTY
        End Get
        Set(ByVal Value As Decimal)
            m_PENALTY = Value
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
    Public Property PENALTY_BSR() As Decimal
        Get
            Return m_PENALTY_BSR
        End Get
        Set(ByVal Value As Decimal)
            m_PENALTY_BSR = Value
        End Set
    End Property
    Public Property NET_VND() As Decimal
        Get
            Return m_NET_VND
        End Get
        Set(ByVal Value As Decimal)
            m_NET_VND = Value
        End Set
    End Property
    Public Property ISS_AGENT8() As String
        Get
            Return m_ISS_AGENT8
        End Get
        Set(ByVal Value As String)
            m_ISS_AGENT8 = Value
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
    Public Property CUST_NAME() As String
        Get
            Return m_CUST_NAME
        End Get
        Set(ByVal Value As String)
            m_CUST_NAME = Value
        End Set
    End Property
    Public Property PROV_CODE() As String
        Get
            Return m_PROV_CODE
        End Get
        Set(ByVal Value As String)
            m_PROV_CODE = Value
        End Set
    End Property
    Public Property PROV_NAME() As String
        Get
            Return m_PROV_NAME
        End Get
        Set(ByVal Value As String)
            m_PROV_NAME = Value
        End Set
    End Property
    ''' <summary>
    ''' SALER is stored verbatim as a string; no link to clsNS_NhanVien.MaNhanVien is kept.
    ''' </summary>
    Public Property SALER() As String
        Get
            Return m_SALER
        End Get
        Set(ByVal Value As String)
            m_SALER = Value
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
    ''' The setter accepts any Integer, including negatives, and the getter returns the value as
    ''' stored.
    ''' </summary>
    Public Property STA_CHECK() As Integer
        Get
            Return m_STA_CHECK
        End Get
        Set(ByVal Value As Integer)
            m_STA_CHECK = Value
        End Set
    End Property
End Class
