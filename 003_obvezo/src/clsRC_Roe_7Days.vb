''' <summary>
''' Stores one tblRC_Roe_7Days entry as a clsEntity subclass: a FROMDATE, a Decimal VNDRATE and a
''' CURR_CODE, plus created and latest audit stamps. Each value is a private field behind a plain
''' property. The two-argument constructor passes ID and that fixed table name to the base. Nothing
''' here looks up, compares or converts rates.
''' </summary>
Public Class clsRC_Roe_7Days
    Inherits clsEntity

    ''' <summary>
    ''' Declared As Date, the same type as the DateTime used in other entity classes.
    ''' </summary>
    Dim m_FROMDATE As Date
    Dim m_VNDRATE As Decimal
    Dim m_CURR_CODE As String
    Dim m_CREATED_USER As String
    Dim m_CREATED_DATE As Date
    Dim m_LATEST_USER As String
    Dim m_LATEST_DATE As Date

    Public Sub New()
        MyBase.New()
    End Sub


    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Passes ID with the literal tblRC_Roe_7Days to clsEntity.
        MyBase.New(ID, "tblRC_Roe_7Days")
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
    ''' VNDRATE is 0 on a new instance, and zero or negative values are accepted without complaint.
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
