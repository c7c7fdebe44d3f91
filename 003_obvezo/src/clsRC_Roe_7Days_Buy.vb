''' <summary>
''' Has the same shape as clsRC_Roe_7Days plus one extra String field, PRO_CODE. It is bound to
''' tblRC_Roe_7Days_Buy through the two-argument constructor. All eight fields are private and
''' reachable only through same-named properties that store values unchanged. No rate is calculated
''' or checked here.
''' </summary>
Public Class clsRC_Roe_7Days_Buy
    Inherits clsEntity
    Dim m_FROMDATE As Date
    Dim m_VNDRATE As Decimal
    Dim m_CURR_CODE As String
    ''' <summary>
    ''' PRO_CODE is the only field without a counterpart in clsRC_Roe_7Days. It is Nothing until
    ''' assigned.
    ''' </summary>
    Dim m_PRO_CODE As String
    Dim m_CREATED_USER As String
    Dim m_CREATED_DATE As Date
    Dim m_LATEST_USER As String
    Dim m_LATEST_DATE As Date

    Public Sub New()
        MyBase.New()
    End Sub


    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' ID and the literal tblRC_Roe_7Days_Buy go to the base constructor.
        MyBase.New(ID, "tblRC_Roe_7Days_Buy")
    End Sub
    Public Property FROMDATE() As Date
        Get
            Return m_FROMDATE
        End Get
        Set(ByVal Value As Date)
            m_FROMDATE = Value
        End Set
    End Property
    ''' <summary>
    ''' VNDRATE is stored exactly as given; a new instance reports 0.
    ''' </summary>
    Public Property VNDRATE() As Decimal
        Get
            Return m_VNDRATE
        End Get
        Set(ByVal Value As Decimal)
            m_VNDRATE = Value
        End Set
    End Property
    Public Property CURR_CODE() As String
        Get
            Return m_CURR_CODE
        End Get
        Set(ByVal Value As String)
            m_CURR_CODE = Value
        End Set
    End Property
    Public Property PRO_CODE() As String
        Get
            Return m_PRO_CODE
        End Get
        Set(ByVal Value As String)
            m_PRO_CODE = Value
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
    Public Property LATEST_DATE() As Date
        Get
            Return m_LATEST_DATE
        End Get
        Set(ByVal Value As Date)
            m_LATEST_DATE = Value
        End Set
    End Property
End Class
