' Holds one tblRC_DeNghiHoan record on top of clsEntity: agent and document identifiers, ticket
' and passenger details, an OLD_ group of amounts, a matching REF_ group, and CHARGE, ROC and
' NET_VND values. Each property only stores and returns its private field, so no total is computed
' here; every amount is exactly what a caller assigned. Unlike the other entity classes in this
' set, it carries only CREATED_USER and CREATED_DATE, with no LATEST_ pair.
Imports System

Public Class clsRC_DeNghiHoan
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Ties the instance to tblRC_DeNghiHoan by passing that literal, together with ID, to the base
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_DeNghiHoan")
    End Sub

#Region " CLASS PROPERTIES "
    Private m_AGENT_CODE As String
    Public Property AGENT_CODE() As String
        Get
            Return m_AGENT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGENT_CODE = Value
        End Set
    End Property
    Private m_SODN As String
    Public Property SODN() As String
        Get
            Return m_SODN
        End Get
        Set(ByVal Value As String)
            m_SODN = Value
        End Set
    End Property
    Private m_NGUOIDN As String
    Public Property NGUOIDN() As String
        Get
            Return m_NGUOIDN
        End Get
        Set(ByVal Value As String)
            m_NGUOIDN = Value
        End Set
    End Property
    ''' <summary>
    ''' TICKET_NO is a String, so ticket numbers keep leading zeros and any dashes exactly as
    ''' entered.
    ''' </summary>
    Private m_TICKET_NO As String
    Public Property TICKET_NO() As String
        Get
            Return m_TICKET_NO
        End Get
        Set(ByVal Value As String)
            m_TICKET_NO = Value
        End Set
    End Property
    Private m_PAXNAME As String
    Public Property PAXNAME() As String
        Get
            Return m_PAXNAME
        End Get
        Set(ByVal Value As String)
            m_PAXNAME = Value
        End Set
    End Property
    Private m_CUSTOMER As String
    Public Property CUSTOMER() As String
        Get
            Return m_CUSTOMER
        End Get
        Set(ByVal Value As String)
            m_CUSTOMER = Value
        End Set
    End Property
    Private m_OLD_ROUTE As String
    Public Property OLD_ROUTE() As String
        Get
            Return m_OLD_ROUTE
        End Get
        Set(ByVal Value As String)
            m_OLD_ROUTE = Value
        End Set
    End Property
    ''' <summary>
    ''' Amounts are Decimal, which adds base-ten fractions exactly: 0.1 + 0.2 gives 0.3 here, where
    ''' Double would give 0.30000000000000004. Unassigned amounts read as 0.
    ''' </summary>
    Private m_OLD_FARE As Decimal
    Public Property OLD_FARE() As Decimal
        Get
            Return m_OLD_FARE
        End Get
        Set(ByVal Value As Decimal)
            m_OLD_FARE = Value
        End Set
    End Property
    Private m_OLD_VAT As Decimal
    Public Property OLD_VAT() As Decimal
        Get
            Return m_OLD_VAT
        End Get
        Set(ByVal Value As Decimal)
            m_OLD_VAT = Value
        End Set
    End Property
    Private m_OLD_TAX As Decimal
    Public Property OLD_TAX() As Decimal
        Get
            Return m_OLD_TAX
        End Get
        Set(ByVal Value As Decimal)
            m_OLD_TAX = Value
        End Set
    End Property
    Private m_OLD_COMM As Decimal
    Public Property OLD_COMM() As Decimal
        Get
            Return m_OLD_COMM
        End Get
        Set(ByVal Value As Decimal)
            m_OLD_COMM = Value
        End Set
    End Property
    ''' <summary>
    ''' OLD_NET is not recomputed from OLD_FARE, OLD_VAT, OLD_TAX and OLD_COMM; setting any of those
    ''' leaves it unchanged, so whoever fills the record decides how it relates to them.
    ''' </summary>
    Private m_OLD_NET As Decimal
    Public Property OLD_NET() As Decimal
        Get
            Return m_OLD_NET
        End Get
        Set(ByVal Value As Decimal)
            m_OLD_NET = Value
        End Set
    End Property
    ''' <summary>
    ''' The REF_ fields mirror the OLD_ fields one for one but are stored separately; changing an
    ''' OLD_ value never touches its REF_ counterpart.
    ''' </summary>
    Private m_REF_ROUTE As String
    Public Property REF_ROUTE() As String
        Get
            Return m_REF_ROUTE
        End Get
        Set(ByVal Value As String)
            m_REF_ROUTE = Value
        End Set
    End Property
    Private m_REF_FARE As Decimal
    Public Property REF_FARE() As Decimal
        Get
            Return m_REF_FARE
        End Get
        Set(ByVal Value As Decimal)
            m_REF_FARE = Value
        End Set
    End Property
    Private m_REF_VAT As Decimal
    Public Property REF_VAT() As Decimal
        Get
            Return m_REF_VAT
        End Get
        Set(ByVal Value As Decimal)
            m_REF_VAT = Value
        End Set
    End Property
    Private m_REF_TAX As Decimal
    Public Property REF_TAX() As Decimal
        Get
            Return m_REF_TAX
        End Get
        Set(ByVal Value As Decimal)
            m_REF_TAX = Value
        End Set
    End Property
    Private m_REF_COMM As Decimal
    Public Property REF_COMM() As Decimal
        Get
            Return m_REF_COMM
        End Get
        Set(ByVal Value As Decimal)
            m_REF_COMM = Value
        End Set
    End Property
    Private m_REF_NET As Decimal
    Public Property REF_NET() As Decimal
        Get
            Return m_REF_NET
        End Get
        Set(ByVal Value As Decimal)
            m_REF_NET = Value
        End Set
    End Property
    Private m_CHARGE As Decimal
    Public Property CHARGE() As Decimal
        Get
            Return m_CHARGE
        End Get
        Set(ByVal Value As Decimal)
            m_CHARGE = Value
        End Set
    End Property
    ''' <summary>
    ''' ROC and NET_VND are plain stored Decimals; NET_VND is not derived here from ROC or from any
    ''' other amount.
    ''' </summary>
    Private m_ROC As Decimal
    Public Property ROC() As Decimal
        Get
            Return m_ROC
        End Get
        Set(ByVal Value As Decimal)
            m_ROC = Value
        End Set
    End Property
    Private m_NET_VND As Decimal
    Public Property NET_VND() As Decimal
        Get
            Return m_NET_VND
        End Get
        Set(ByVal Value As Decimal)
            m_NET_VND = Value
        End Set
    End Property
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
    ''' With no LATEST_ fields, this is the only timestamp the class holds; unassigned, it reads as
    ''' Date.MinValue.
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

#End Region

End Class
