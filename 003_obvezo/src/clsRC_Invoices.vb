' Holds one tblRC_Invoices record over clsEntity: an invoice number, a FROM_DATE to TO_DATE span,
' a report date, a status with its date, and audit values. Each property is a direct pass-through
' to its private field, so nothing checks that FROM_DATE precedes TO_DATE or that STA_POST_DATE is
' set together with STA_POST.
Imports System

Public Class clsRC_Invoices
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Gives the base constructor ID and the literal table name tblRC_Invoices.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_Invoices")
    End Sub

#Region " CLASS PROPERTIES "
    ''' <summary>
    ''' INV_NBR is a String, so an invoice number such as "00045" keeps its leading zeros.
    ''' </summary>
    Private m_INV_NBR As String
    Public Property INV_NBR() As String
        Get
            Return m_INV_NBR
        End Get
        Set(ByVal Value As String)
            m_INV_NBR = Value
        End Set
    End Property
    ''' <summary>
    ''' Unassigned dates read as Date.MinValue, so a span where only TO_DATE is set still has
    ''' FROM_DATE holding that minimum value, not Nothing.
    ''' </summary>
    Private m_FROM_DATE As Date
    Public Property FROM_DATE() As Date
        Get
            Return m_FROM_DATE
        End Get
        Set(ByVal Value As Date)
            m_FROM_DATE = Value
        End Set
    End Property
    Private m_TO_DATE As Date
    Public Property TO_DATE() As Date
        Get
            Return m_TO_DATE
        End Get
        Set(ByVal Value As Date)
            m_TO_DATE = Value
        End Set
    End Property
    Private m_RPT_DATE As Date
    Public Property RPT_DATE() As Date
        Get
            Return m_RPT_DATE
        End Get
        Set(ByVal Value As Date)
            m_RPT_DATE = Value
        End Set
    End Property
    Private m_STA_POST As String
    Public Property STA_POST() As String
        Get
            Return m_STA_POST
        End Get
        Set(ByVal Value As String)
            m_STA_POST = Value
        End Set
    End Property
    Private m_STA_POST_DATE As Date
    Public Property STA_POST_DATE() As Date
        Get
            Return m_STA_POST_DATE
        End Get
        Set(ByVal Value As Date)
            m_STA_POST_DATE = Value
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
