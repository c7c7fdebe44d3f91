' Holds one tblRC_Inv_Boff record over clsEntity: an invoice id, an agent code, an invoice date,
' several status, date and user groups, an agent status and audit values. Each property only
' stores and returns its private field, so changing a status never stamps its matching date or
' user; callers set each piece of a group themselves.
Imports System

Public Class clsRC_Inv_Boff
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Sends ID with the literal tblRC_Inv_Boff to the base constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_Inv_Boff")
    End Sub

#Region " CLASS PROPERTIES "
    ''' <summary>
    ''' INV_ID is an Integer: unset it reads 0, and values above 2147483647 cannot be assigned.
    ''' </summary>
    Private m_INV_ID As Integer
    Public Property INV_ID() As Integer
        Get
            Return m_INV_ID
        End Get
        Set(ByVal Value As Integer)
            m_INV_ID = Value
        End Set
    End Property
    Private m_CODE_AGENT As String
    Public Property CODE_AGENT() As String
        Get
            Return m_CODE_AGENT
        End Get
        Set(ByVal Value As String)
            m_CODE_AGENT = Value
        End Set
    End Property
    Private m_INV_DATE As Date
    Public Property INV_DATE() As Date
        Get
            Return m_INV_DATE
        End Get
        Set(ByVal Value As Date)
            m_INV_DATE = Value
        End Set
    End Property
    ''' <summary>
    ''' STA_POST, DATE_POST and USER_POST are set separately; assigning STA_POST alone leaves
    ''' DATE_POST at Date.MinValue and USER_POST at Nothing.
    ''' </summary>
    Private m_STA_POST As String
    Public Property STA_POST() As String
        Get
            Return m_STA_POST
        End Get
        Set(ByVal Value As String)
            m_STA_POST = Value
        End Set
    End Property
    Private m_DATE_POST As Date
    Public Property DATE_POST() As Date
        Get
            Return m_DATE_POST
        End Get
        Set(ByVal Value As Date)
            m_DATE_POST = Value
        End Set
    End Property
    Private m_USER_POST As String
    Public Property USER_POST() As String
        Get
            Return m_USER_POST
        End Get
        Set(ByVal Value As String)
            m_USER_POST = Value
        End Set
    End Property
    ''' <summary>
    ''' STA_POST_REF has no date or user field of its own in this class.
    ''' </summary>
    Private m_STA_POST_REF As String
    Public Property STA_POST_REF() As String
        Get
            Return m_STA_POST_REF
        End Get
        Set(ByVal Value As String)
            m_STA_POST_REF = Value
        End Set
    End Property
    ''' <summary>
    ''' USER_CHOT_HOAN and NGAY_CHOT_HOAN form a user-and-date pair that is likewise filled
    ''' independently.
    ''' </summary>
    Private m_USER_CHOT_HOAN As String
    Public Property USER_CHOT_HOAN() As String
        Get
            Return m_USER_CHOT_HOAN
        End Get
        Set(ByVal Value As String)
            m_USER_CHOT_HOAN = Value
        End Set
    End Property
    Private m_NGAY_CHOT_HOAN As Date
    Public Property NGAY_CHOT_HOAN() As Date
        Get
            Return m_NGAY_CHOT_HOAN
        End Get
        Set(ByVal Value As Date)
            m_NGAY_CHOT_HOAN = Value
        End Set
    End Property
    ''' <summary>
    ''' The _FO group repeats the STA_POST, DATE_POST, USER_POST pattern with separate fields, so
    ''' the two groups can hold different states at the same time.
    ''' </summary>
    Private m_STA_POST_FO As String
    Public Property STA_POST_FO() As String
        Get
            Return m_STA_POST_FO
        End Get
        Set(ByVal Value As String)
            m_STA_POST_FO = Value
        End Set
    End Property
    Private m_DATE_POST_FO As Date
    Public Property DATE_POST_FO() As Date
        Get
            Return m_DATE_POST_FO
        End Get
        Set(ByVal Value As Date)
            m_DATE_POST_FO = Value
        End Set
    End Property
    Private m_USER_POST_FO As String
    Public Property USER_POST_FO() As String
        Get
            Return m_USER_POST_FO
        End Get
        Set(ByVal Value As String)
            m_USER_POST_FO = Value
        End Set
    End Property
    ''' <summary>
    ''' STATUS_AGT is a free-text status with no link to the posting groups above.
    ''' </summary>
    Private m_STATUS_AGT As String
    Public Property STATUS_AGT() As String
        Get
            Return m_STATUS_AGT
        End Get
        Set(ByVal Value As String)
            m_STATUS_AGT = Value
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
