''' <summary>
''' Holds one tblKT_DuDK record in eleven private fields, exposed through properties that pass
''' values straight through without validation. The two Decimal amounts DUDK_NT and DUDK are stored
''' separately and never derived from one another, so callers keep them consistent.
''' </summary>
Public Class clsKT_DuDK
    Inherits clsEntity
    Private m_AGENT_CODE As String
    ''' <summary>
    ''' NAM is a plain Integer defaulting to 0; no range is enforced, so 0 or a negative number is
    ''' kept.
    ''' </summary>
    Private m_NAM As Integer
    Private m_MA_TK As String
    Private m_TEN_TK As String
    Private m_MA_TT As String
    Private m_DUDK_NT As Decimal
    ''' <summary>
    ''' Independent of DUDK_NT: setting DUDK_NT to 100 leaves DUDK at its prior value, 0 on a new
    ''' object.
    ''' </summary>
    Private m_DUDK As Decimal
    Private m_NGUOINHAP As String
    Private m_NGAYNHAP As Date
    Private m_NGUOISUA As String
    Private m_NGAYSUA As Date

    ''' <summary>
    ''' VB identifiers are case-insensitive, so AGENT_CODE here and Agent_Code in the KH classes are
    ''' the same name to the compiler.
    ''' </summary>
    Public Property AGENT_CODE() As String
        Get
            Return m_AGENT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGENT_CODE = Value
        End Set
    End Property
    Public Property NAM() As Integer
        Get
            Return m_NAM
        End Get
        Set(ByVal Value As Integer)
            m_NAM = Value
        End Set
    End Property
    Public Property MA_TK() As String
        Get
            Return m_MA_TK
        End Get
        Set(ByVal Value As String)
            m_MA_TK = Value
        End Set
    End Property
    Public Property TEN_TK() As String
        Get
            Return m_TEN_TK
        End Get
        Set(ByVal Value As String)
            m_TEN_TK = Value
        End Set
    End Property
    Public Property MA_TT() As String
        Get
            Return m_MA_TT
        End Get
        Set(ByVal Value As String)
            m_MA_TT = Value
        End Set
    End Property
    Public Property DUDK_NT() As Decimal
        Get
            Return m_DUDK_NT
        End Get
        Set(ByVal Value As Decimal)
            m_DUDK_NT = Value
        End Set
    End Property
    Public Property DUDK() As Decimal
        Get
            Return m_DUDK
        End Get
        Set(ByVal Value As Decimal)
            m_DUDK = Value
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
    Public Property NGAYNHAP() As Date
        Get
            Return m_NGAYNHAP
        End Get
        Set(ByVal Value As Date)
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
    Public Property NGAYSUA() As Date
        Get
            Return m_NGAYSUA
        End Get
        Set(ByVal Value As Date)
            m_NGAYSUA = Value
        End Set
    End Property

    ''' <summary>
    ''' Fields start at their defaults: Nothing, 0 or Date.MinValue by type.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards ID with the fixed table name tblKT_DuDK.
        MyBase.New(ID, "tblKT_DuDK")
    End Sub

End Class
