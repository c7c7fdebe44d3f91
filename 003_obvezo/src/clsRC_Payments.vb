' Holds one tblRC_Payments record over clsEntity: two Int64 ids, a ticket number, a pay date,
' NET_VND and PAY_VND amounts, a remark, a pay status and audit values. Each property is a plain
' pass-through to its private field, so no balance between NET_VND and PAY_VND is computed and
' STA_PAY is not updated from them.
Imports System

Public Class clsRC_Payments
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Passes ID and the literal tblRC_Payments to the base constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_Payments")
    End Sub

#Region " CLASS PROPERTIES "
    ''' <summary>
    ''' GLHEADER_ID and ADT_ID are Int64, so they hold values beyond the 2147483647 limit of an
    ''' Integer; unset, both read 0.
    ''' </summary>
    Private m_GLHEADER_ID As Int64
    Public Property GLHEADER_ID() As Int64
        Get
            Return m_GLHEADER_ID
        End Get
        Set(ByVal Value As Int64)
            m_GLHEADER_ID = Value
        End Set
    End Property
    Private m_ADT_ID As Int64
    Public Property ADT_ID() As Int64
        Get
            Return m_ADT_ID
        End Get
        Set(ByVal Value As Int64)
            m_ADT_ID = Value
        End Set
    End Property
    Private m_TICKET_NO As String
    Public Property TICKET_NO() As String
        Get
            Return m_TICKET_NO
        End Get
        Set(ByVal Value As String)
            m_TICKET_NO = Value
        End Set
    End Property
    Private m_PAY_DATE As Date
    Public Property PAY_DATE() As Date
        Get
            Return m_PAY_DATE
        End Get
        Set(ByVal Value As Date)
            m_PAY_DATE = Value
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
    ''' <summary>
    ''' PAY_VND is independent of NET_VND: with NET_VND at 500000 and PAY_VND at 200000, nothing
    ''' here records the remaining 300000, so a caller has to derive it.
    ''' </summary>
    Private m_PAY_VND As Decimal
    Public Property PAY_VND() As Decimal
        Get
            Return m_PAY_VND
        End Get
        Set(ByVal Value As Decimal)
            m_PAY_VND = Value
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
    ''' <summary>
    ''' STA_PAY is free text, set separately from PAY_DATE and PAY_VND.
    ''' </summary>
    Private m_STA_PAY As String
    Public Property STA_PAY() As String
        Get
            Return m_STA_PAY
        End Get
        Set(ByVal Value As String)
            m_STA_PAY = Value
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
