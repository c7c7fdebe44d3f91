''' <summary>
''' Holds one tblKT_LINES record in eight private fields behind pass-through properties. GLHEADER_ID
''' is a plain Integer, so any tie to a clsKT_HEADERS object is kept by callers, not checked here.
''' </summary>
Public Class clsKT_LINES
    Inherits clsEntity
    Private m_GLHEADER_ID As Integer
    Private m_TK_NO As String
    ''' <summary>
    ''' TK_NO and TK_CO are independent; the same text in both is accepted.
    ''' </summary>
    Private m_TK_CO As String
    Private m_SOTIEN_NT As Decimal
    ''' <summary>
    ''' Not derived from SOTIEN_NT; setting SOTIEN_NT to 50 leaves SOTIEN_VND at 0 on a new object.
    ''' </summary>
    Private m_SOTIEN_VND As Decimal
    Private m_MADT_NO as String
    ''' <summary>
    ''' MADT_NO and MADT_CO may be Nothing; no pairing with TK_NO or TK_CO is enforced.
    ''' </summary>
    Private m_MADT_CO As String
    Private m_DIENGIAI As String
    Public Property GLHEADER_ID() As Integer
        Get
            Return m_GLHEADER_ID
        End Get
        Set(ByVal Value As Integer)
            m_GLHEADER_ID = Value
        End Set
    End Property
    Public Property TK_NO() As String
        Get
            Return m_TK_NO
        End Get
        Set(ByVal Value As String)
            m_TK_NO = Value
        End Set
    End Property
    Public Property TK_CO() As String
        Get
            Return m_TK_CO
        End Get
        Set(ByVal Value As String)
            m_TK_CO = Value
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
    Public Property SOTIEN_VND() As Decimal
        Get
            Return m_SOTIEN_VND
        End Get
        Set(ByVal Value As Decimal)
            m_SOTIEN_VND = Value
        End Set
    End Property
    Public Property MADT_NO() as STRING
        Get
            Return m_MADT_NO
        End Get
        Set (ByVal Value as STRING)
            m_MADT_NO = Value
        End Set 
    End Property
    Public Property MADT_CO() as STRING
        Get
            Return m_MADT_CO
        End Get
        Set (ByVal Value as STRING)
            m_MADT_CO = Value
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
    ''' <summary>
    ''' Leaves GLHEADER_ID and both amounts at 0 and the strings at Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards ID with the fixed table name tblKT_LINES.
        MyBase.New(ID, "tblKT_LINES")
    End Sub
End Class
