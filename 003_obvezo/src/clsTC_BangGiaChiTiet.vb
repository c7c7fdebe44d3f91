''' <summary>
''' Holds one tblTC_BangGiaChiTiet record as a clsEntity subclass, with eleven private fields behind
''' same-named read/write properties. HEADER_ID is a Long and FARE a Decimal; every other field is a
''' String. The two-argument constructor hands ID and the fixed table name to the base. Setters
''' store values as given, without checks.
''' </summary>
Public Class clsTC_BangGiaChiTiet

    Inherits clsEntity

    Dim m_AGENT_CODE As String
    ''' <summary>
    ''' HEADER_ID is a Long, wider than the Integer ID taken by the constructor.
    ''' </summary>
    Dim m_HEADER_ID As Long
    Dim m_ROUTE_CODE As String
    Dim m_ROUTE As String
    Dim m_RT As String
    Dim m_FAREBASIC As String
    ''' <summary>
    ''' FARE defaults to 0, so an unset fare cannot be told apart from a fare of zero.
    ''' </summary>
    Dim m_FARE As Decimal
    Dim m_FARE_CLASS As String
    Dim m_OAL As String
    Dim m_A As String
    Dim m_GHICHU As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' ID goes to the base with the literal tblTC_BangGiaChiTiet.
        MyBase.New(ID, "tblTC_BangGiaChiTiet")
    End Sub

    Public Property AGENT_CODE() As String
        Get
            Return m_AGENT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGENT_CODE = Value
        End Set
    End Property

    Public Property HEADER_ID() As Long
        Get
            Return m_HEADER_ID
        End Get
        Set(ByVal Value As Long)
            m_HEADER_ID = Value
        End Set
    End Property

    Public Property ROUTE_CODE() As String
        Get
            Return m_ROUTE_CODE
        End Get
        Set(ByVal Value As String)
            m_ROUTE_CODE = Value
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

    Public Property RT() As String
        Get
            Return m_RT
        End Get
        Set(ByVal Value As String)
            m_RT = Value
        End Set
    End Property

    ''' <summary>
    ''' This class spells the name FAREBASIC, while clsRC_ReceiptDetails uses FAREBASIS. Code
    ''' copying between the two must name each one as it stands.
    ''' </summary>
    Public Property FAREBASIC() As String
        Get
            Return m_FAREBASIC
        End Get
        Set(ByVal Value As String)
            m_FAREBASIC = Value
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

    Public Property FARE_CLASS() As String
        Get
            Return m_FARE_CLASS
        End Get
        Set(ByVal Value As String)
            m_FARE_CLASS = Value
        End Set
    End Property

    Public Property OAL() As String
        Get
            Return m_OAL
        End Get
        Set(ByVal Value As String)
            m_OAL = Value
        End Set
    End Property

    ''' <summary>
    ''' A simply returns and stores m_A as text, with no checks.
    ''' </summary>
    Public Property A() As String
        Get
            Return m_A
        End Get
        Set(ByVal Value As String)
            m_A = Value
        End Set
    End Property

    Public Property GHICHU() As String
        Get
            Return m_GHICHU
        End Get
        Set(ByVal Value As String)
            m_GHICHU = Value
        End Set
    End Property
End Class
