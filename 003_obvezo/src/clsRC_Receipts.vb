''' <summary>
''' Carries the header values of one tblRC_Receipts record as a clsEntity subclass. It covers
''' ReceiptNbr and AgentCode, payer and identification fields, CustomCode and CustomName, posting
''' state and audit stamps. Each value sits in a private field behind a same-named read/write
''' property. The two-argument constructor passes ID and that fixed table name to the base, and
''' properties may then be set in any order. No property validates input or updates another, so
''' changing Status_Post leaves Date_Post and User_Post as they were.
''' </summary>
Public Class clsRC_Receipts

    Inherits clsEntity

    ''' <summary>
    ''' Fields start at their type defaults: Nothing for strings and Date.MinValue for the DateTime
    ''' fields.
    ''' </summary>
    Dim m_ReceiptNbr As String
    Dim m_AgentCode As String
    ''' <summary>
    ''' No ordering is enforced between ReceiptDate and PayDate, so a PayDate earlier than
    ''' ReceiptDate is stored as given.
    ''' </summary>
    Dim m_ReceiptDate As DateTime
    Dim m_PayDate As DateTime
    Dim m_ServiceType As String
    Dim m_Payer As String
    Dim m_ID_Num As String
    Dim m_Date_ID As DateTime
    Dim m_Address As String
    Dim m_CustomCode As String
    Dim m_CustomName As String
    Dim m_VatCode As String
    Dim m_Remarks As String
    Dim m_User_Sale As String
    ''' <summary>
    ''' Status_Post accepts any string; this class defines no list of allowed values.
    ''' </summary>
    Dim m_Status_Post As String
    Dim m_Date_Post As DateTime
    Dim m_User_Post As String
    Dim m_CREATED_USER As String
    Dim m_CREATED_DATE As DateTime
    Dim m_LATEST_USER As String
    Dim m_LATEST_DATE As DateTime

    ''' <summary>
    ''' Uses the base's parameterless constructor and leaves every field at its default.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub


    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' ID and the literal tblRC_Receipts go to clsEntity.
        MyBase.New(ID, "tblRC_Receipts")
    End Sub
    ''' <summary>
    ''' ReceiptNbr is kept as text. Leading zeros such as those in 00123 survive, and any string
    ''' comparison places 10 before 9.
    ''' </summary>
    Public Property ReceiptNbr() As String
        Get
            Return m_ReceiptNbr
        End Get
        Set(ByVal Value As String)
            m_ReceiptNbr = Value
        End Set
    End Property
    Public Property AgentCode() As String
        Get
            Return m_AgentCode
        End Get
        Set(ByVal Value As String)
            m_AgentCode = Value
        End Set
    End Property


    Public Property ReceiptDate() As Date
        Get
            Return m_ReceiptDate
        End Get
        Set(ByVal Value As Date)
            m_ReceiptDate = Value
        End Set
    End Property

    Public Property PayDate() As Date
        Get
            Return m_PayDate
        End Get
        Set(ByVal Value As Date)
            m_PayDate = Value
        End Set
    End Property

    Public Property ServiceType() As String
        Get
            Return m_ServiceType
        End Get
        Set(ByVal Value As String)
            m_ServiceType = Value
        End Set
    End Property

    Public Property Payer() As String
        Get
            Return m_Payer
        End Get
        Set(ByVal Value As String)
            m_Payer = Value
        End Set
    End Property

    ''' <summary>
    ''' ID_Num is a String, so letters and leading zeros are kept exactly as entered.
    ''' </summary>
    Public Property ID_Num() As String
        Get
            Return m_ID_Num
        End Get
        Set(ByVal Value As String)
            m_ID_Num = Value
        End Set
    End Property

    Public Property Date_ID() As Date
        Get
            Return m_Date_ID
        End Get
        Set(ByVal Value As Date)
            m_Date_ID = Value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return m_Address
        End Get
        Set(ByVal Value As String)
            m_Address = Value
        End Set
    End Property

    Public Property CustomCode() As String
        Get
            Return m_CustomCode
        End Get
        Set(ByVal Value As String)
            m_CustomCode = Value
        End Set
    End Property


    Public Property CustomName() As String
        Get
            Return m_CustomName
        End Get
        Set(ByVal Value As String)
            m_CustomName = Value
        End Set
    End Property

    ''' <summary>
    ''' VatCode has no format or length check.
    ''' </summary>
    Public Property VatCode() As String
        Get
            Return m_VatCode
        End Get
        Set(ByVal Value As String)
            m_VatCode = Value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return m_Remarks
        End Get
        Set(ByVal Value As String)
            m_Remarks = Value
        End Set
    End Property

    Public Property User_Sale() As String
        Get
            Return m_User_Sale
        End Get
        Set(ByVal Value As String)
            m_User_Sale = Value
        End Set
    End Property

    Public Property Status_Post() As String
        Get
            Return m_Status_Post
        End Get
        Set(ByVal Value As String)
            m_Status_Post = Value
        End Set
    End Property

    ''' <summary>
    ''' Date_Post is not set when Status_Post changes; it remains Date.MinValue until assigned.
    ''' </summary>
    Public Property Date_Post() As Date
        Get
            Return m_Date_Post
        End Get
        Set(ByVal Value As Date)
            m_Date_Post = Value
        End Set
    End Property
    Public Property User_Post() As String
        Get
            Return m_User_Post
        End Get
        Set(ByVal Value As String)
            m_User_Post = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here fills CREATED_USER or the other audit properties automatically.
    ''' </summary>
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
