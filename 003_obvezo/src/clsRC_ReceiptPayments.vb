''' <summary>
''' Keeps one tblRC_ReceiptPayments record in memory as a clsEntity subclass. Nine private fields
''' are each read and written through a same-named property, with no checks. RECEIPTID holds the
''' receipt key as an Integer. AMOUNT, its _CUSTOMER and _PROVIDER variants, and ROE are separate
''' Decimals that nothing here keeps in step.
''' </summary>
Public Class clsRC_ReceiptPayments
    Inherits clsEntity

    Dim m_RECEIPTID As Integer
    Dim m_FOP As String
    Dim m_CURR_CODE As String
    Dim m_AMOUNT As Decimal
    Dim m_AMOUNT_CUSTOMER As Decimal
    Dim m_AMOUNT_PROVIDER As Decimal
    Dim m_ROE As Decimal
    Dim m_DOCNO As String
    Dim m_REMARKS As String

    Public Sub New()
        MyBase.New()
    End Sub


    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Hands ID and the literal tblRC_ReceiptPayments to the base constructor.
        MyBase.New(ID, "tblRC_ReceiptPayments")
    End Sub
    ''' <summary>
    ''' This RECEIPTID is an Integer, unlike the Long RECEIPTID in clsRC_ReceiptDetails. Assigning a
    ''' Long above Integer.MaxValue is a compile error under Option Strict On and an
    ''' OverflowException otherwise.
    ''' </summary>
    Public Property RECEIPTID() As Integer
        Get
            Return m_RECEIPTID
        End Get
        Set(ByVal Value As Integer)
            m_RECEIPTID = Value
        End Set
    End Property
    Public Property FOP() As String
        Get
            Return m_FOP
        End Get
        Set(ByVal Value As String)
            m_FOP = Value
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
    Public Property AMOUNT() As Decimal
        Get
            Return m_AMOUNT
        End Get
        Set(ByVal Value As Decimal)
            m_AMOUNT = Value
        End Set
    End Property
    Public Property AMOUNT_CUSTOMER() As Decimal
        Get
            Return m_AMOUNT_CUSTOMER
        End Get
        Set(ByVal Value As Decimal)
            m_AMOUNT_CUSTOMER = Value
        End Set
    End Property
    Public Property AMOUNT_PROVIDER() As Decimal
        Get
            Return m_AMOUNT_PROVIDER
        End Get
        Set(ByVal Value As Decimal)
            m_AMOUNT_PROVIDER = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting ROE to 25 leaves AMOUNT, AMOUNT_CUSTOMER and AMOUNT_PROVIDER untouched; no
    ''' conversion runs between them.
    ''' </summary>
    Public Property ROE() As Decimal
        Get
            Return m_ROE
        End Get
        Set(ByVal Value As Decimal)
            m_ROE = Value
        End Set
    End Property

    Public Property DOCNO() As String
        Get
            Return m_DOCNO
        End Get
        Set(ByVal Value As String)
            m_DOCNO = Value
        End Set
    End Property
    Public Property REMARKS() As String
        Get
            Return m_REMARKS
        End Get
        Set(ByVal Value As String)
            m_REMARKS = Value
        End Set
    End Property
End Class
