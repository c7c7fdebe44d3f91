' Holds one tblRC_PaymentDetails record over clsEntity: a ticket number, Integer id fields, an
' amount, a remark, a document code, a ticket type and audit values. Each property stores and
' returns its private field unchanged, with no lookup of the ids and no conversion of AMOUNT.
Imports System

Public Class clsRC_PaymentDetails
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Binds the instance to tblRC_PaymentDetails by passing that literal, together with ID, to the
    ''' base constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_PaymentDetails")
    End Sub

#Region " CLASS PROPERTIES "
    Private m_TKT_NO As String
    Public Property TKT_NO() As String
        Get
            Return m_TKT_NO
        End Get
        Set(ByVal Value As String)
            m_TKT_NO = Value
        End Set
    End Property
    ''' <summary>
    ''' CURR_ID, AGT_ADT_ID and PAYMENT_ID are 32-bit Integers; converting an Int64 above 2147483647
    ''' into one of them, for example a large clsRC_Payments.ADT_ID, throws an OverflowException.
    ''' </summary>
    Private m_CURR_ID As Integer
    Public Property CURR_ID() As Integer
        Get
            Return m_CURR_ID
        End Get
        Set(ByVal Value As Integer)
            m_CURR_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' AMOUNT is Decimal and reads 0 when unset; it carries no currency itself, only the separate
    ''' CURR_ID.
    ''' </summary>
    Private m_AMOUNT As Decimal
    Public Property AMOUNT() As Decimal
        Get
            Return m_AMOUNT
        End Get
        Set(ByVal Value As Decimal)
            m_AMOUNT = Value
        End Set
    End Property
    Private m_REMARK As String
    Public Property REMARK() As String
        Get
            Return m_REMARK
        End Get
        Set(ByVal Value As String)
            m_REMARK = Value
        End Set
    End Property
    Private m_AGT_ADT_ID As Integer
    Public Property AGT_ADT_ID() As Integer
        Get
            Return m_AGT_ADT_ID
        End Get
        Set(ByVal Value As Integer)
            m_AGT_ADT_ID = Value
        End Set
    End Property
    Private m_PAY_DOC_CODE As String
    Public Property PAY_DOC_CODE() As String
        Get
            Return m_PAY_DOC_CODE
        End Get
        Set(ByVal Value As String)
            m_PAY_DOC_CODE = Value
        End Set
    End Property
    Private m_PAYMENT_ID As Integer
    Public Property PAYMENT_ID() As Integer
        Get
            Return m_PAYMENT_ID
        End Get
        Set(ByVal Value As Integer)
            m_PAYMENT_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' TKT_TYPE is free text and does not change how TKT_NO or AMOUNT are handled.
    ''' </summary>
    Private m_TKT_TYPE As String
    Public Property TKT_TYPE() As String
        Get
            Return m_TKT_TYPE
        End Get
        Set(ByVal Value As String)
            m_TKT_TYPE = Value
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
