' Holds one carrier record in memory as typed values on top of clsEntity, with one private field
' behind each public property. Each getter returns its field and each setter stores the incoming
' value unchanged, with no trimming, length check or null check, so whatever is assigned is
' exactly what is read back. No property depends on another, so they can be set in any order.
' String fields start as Nothing and Date fields start as Date.MinValue until something assigns
' them.
Imports System

Public Class clsRC_Carriers
    Inherits clsEntity

    ''' <summary>
    ''' Parameterless constructor for building an empty instance whose fields are then filled
    ''' through the properties.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Hands ID and the literal table name tblRC_Carriers to the base constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_Carriers")
    End Sub

#Region " CLASS PROPERTIES "
    Private m_CODE As String
    Public Property CODE() As String
        Get
            Return m_CODE
        End Get
        Set(ByVal Value As String)
            m_CODE = Value
        End Set
    End Property
    ''' <summary>
    ''' CODE_3 is a separate string from CODE; setting one leaves the other untouched, so any link
    ''' between the two is up to the code that fills them.
    ''' </summary>
    Private m_CODE_3 As String
    Public Property CODE_3() As String
        Get
            Return m_CODE_3
        End Get
        Set(ByVal Value As String)
            m_CODE_3 = Value
        End Set
    End Property
    Private m_CARRIER_NAME As String
    Public Property CARRIER_NAME() As String
        Get
            Return m_CARRIER_NAME
        End Get
        Set(ByVal Value As String)
            m_CARRIER_NAME = Value
        End Set
    End Property
    Private m_COUT_CODE As String
    Public Property COUT_CODE() As String
        Get
            Return m_COUT_CODE
        End Get
        Set(ByVal Value As String)
            m_COUT_CODE = Value
        End Set
    End Property
    Private m_BANK_1 As String
    Public Property BANK_1() As String
        Get
            Return m_BANK_1
        End Get
        Set(ByVal Value As String)
            m_BANK_1 = Value
        End Set
    End Property
    Private m_NOTE As String
    Public Property NOTE() As String
        Get
            Return m_NOTE
        End Get
        Set(ByVal Value As String)
            m_NOTE = Value
        End Set
    End Property
    Private m_ADDRESS_1 As String
    Public Property ADDRESS_1() As String
        Get
            Return m_ADDRESS_1
        End Get
        Set(ByVal Value As String)
            m_ADDRESS_1 = Value
        End Set
    End Property
    Private m_ADDRESS_2 As String
    Public Property ADDRESS_2() As String
        Get
            Return m_ADDRESS_2
        End Get
        Set(ByVal Value As String)
            m_ADDRESS_2 = Value
        End Set
    End Property
    ''' <summary>
    ''' BANK_1 and BANK_2, like ADDRESS_1 and ADDRESS_2, are independent slots; nothing here
    ''' requires the first to be filled before the second.
    ''' </summary>
    Private m_BANK_2 As String
    Public Property BANK_2() As String
        Get
            Return m_BANK_2
        End Get
        Set(ByVal Value As String)
            m_BANK_2 = Value
        End Set
    End Property
    Private m_SO_HD As String
    Public Property SO_HD() As String
        Get
            Return m_SO_HD
        End Get
        Set(ByVal Value As String)
            m_SO_HD = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as String rather than a number, so leading zeros and separators survive: assigning
    ''' "0012-34" reads back as "0012-34", whereas an integer type would have turned "0012" into 12.
    ''' </summary>
    Private m_ACCOUNT_NUMBER As String
    Public Property ACCOUNT_NUMBER() As String
        Get
            Return m_ACCOUNT_NUMBER
        End Get
        Set(ByVal Value As String)
            m_ACCOUNT_NUMBER = Value
        End Set
    End Property
    Private m_NAME_ACCOUNT As String
    Public Property NAME_ACCOUNT() As String
        Get
            Return m_NAME_ACCOUNT
        End Get
        Set(ByVal Value As String)
            m_NAME_ACCOUNT = Value
        End Set
    End Property
    Private m_ICH_CODE As String
    Public Property ICH_CODE() As String
        Get
            Return m_ICH_CODE
        End Get
        Set(ByVal Value As String)
            m_ICH_CODE = Value
        End Set
    End Property
    Private m_ICH_CURR As String
    Public Property ICH_CURR() As String
        Get
            Return m_ICH_CURR
        End Get
        Set(ByVal Value As String)
            m_ICH_CURR = Value
        End Set
    End Property
    ''' <summary>
    ''' The audit values are plain properties too; nothing in this class stamps the user or the
    ''' current time, so callers set them when creating or updating.
    ''' </summary>
    Private m_CREATED_USER As String
    Public Property CREATED_USER() As String
        Get
            Return m_CREATED_USER
        End Get
        Set(ByVal Value As String)
            m_CREATED_USER = Value
        End Set
    End Property
    ''' <summary>
    ''' Date is a value type, so an unassigned CREATED_DATE reads as Date.MinValue rather than
    ''' Nothing; code that checks whether a date was set has to compare against Date.MinValue.
    ''' </summary>
    Private m_CREATED_DATE As Date
    Public Property CREATED_DATE() As Date
        Get
            Return m_CREATED_DATE
        End Get
        Set(ByVal Value As Date)
            m_CREATED_DATE = Value
        End Set
    End Property
    Private m_LATEST_USER As String
    Public Property LATEST_USER() As String
        Get
            Return m_LATEST_USER
        End Get
        Set(ByVal Value As String)
            m_LATEST_USER = Value
        End Set
    End Property
    Private m_LATEST_DATE As Date
    Public Property LATEST_DATE() As Date
        Get
            Return m_LATEST_DATE
        End Get
        Set(ByVal Value As Date)
            m_LATEST_DATE = Value
        End Set
    End Property

#End Region

End Class
