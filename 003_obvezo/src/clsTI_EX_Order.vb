''' <summary>
''' Holds one record's values as plain properties over clsEntity, each read and written straight
''' through its own private field with no checks. The names sit in ten separate properties,
''' PAX_NAME1 to PAX_NAME10, and nothing ties them to SL_VE, so callers must keep that count and the
''' filled names in step. FARE, ADD_ON, TAX, COM, VNDRATE, NET_FARE and NETVND are independent
''' Decimal values that default to 0. None of them is computed from the others here, so NET_FARE and
''' NETVND hold only what is assigned. The two-argument constructor ignores TableName and always
''' passes "tblTI_EX_Order", with the given ID, to clsEntity.
''' </summary>
Public Class clsTI_EX_Order
    Inherits clsEntity

#Region "---- Property ----"
    Private m_SERIAL_NO As String
    Property SERIAL_NO() As String
        Get
            Return m_SERIAL_NO
        End Get
        Set(ByVal Value As String)
            m_SERIAL_NO = Value
        End Set
    End Property

    Private m_NOINHAN_AIRLINES As String
    Property NOINHAN_AIRLINES() As String
        Get
            Return m_NOINHAN_AIRLINES
        End Get
        Set(ByVal Value As String)
            m_NOINHAN_AIRLINES = Value
        End Set
    End Property

    Private m_NOINHAN_ADDRESS As String
    Property NOINHAN_ADDRESS() As String
        Get
            Return m_NOINHAN_ADDRESS
        End Get
        Set(ByVal Value As String)
            m_NOINHAN_ADDRESS = Value
        End Set
    End Property

    Private m_NOINHAN_TEL As String
    Property NOINHAN_TEL() As String
        Get
            Return m_NOINHAN_TEL
        End Get
        Set(ByVal Value As String)
            m_NOINHAN_TEL = Value
        End Set
    End Property

    Private m_NOINHAN_EMAIL As String
    Property NOINHAN_EMAIL() As String
        Get
            Return m_NOINHAN_EMAIL
        End Get
        Set(ByVal Value As String)
            m_NOINHAN_EMAIL = Value
        End Set
    End Property

    Private m_NOINHAN_FAX As String
    Property NOINHAN_FAX() As String
        Get
            Return m_NOINHAN_FAX
        End Get
        Set(ByVal Value As String)
            m_NOINHAN_FAX = Value
        End Set
    End Property

    Private m_NOIGUI As String
    Property NOIGUI() As String
        Get
            Return m_NOIGUI
        End Get
        Set(ByVal Value As String)
            m_NOIGUI = Value
        End Set
    End Property

    Private m_NOIGUI_TAXCODE As String
    Property NOIGUI_TAXCODE() As String
        Get
            Return m_NOIGUI_TAXCODE
        End Get
        Set(ByVal Value As String)
            m_NOIGUI_TAXCODE = Value
        End Set
    End Property

    Private m_NOIGUI_AGENTCODE As String
    Property NOIGUI_AGENTCODE() As String
        Get
            Return m_NOIGUI_AGENTCODE
        End Get
        Set(ByVal Value As String)
            m_NOIGUI_AGENTCODE = Value
        End Set
    End Property

    Private m_NOIGUI_EMAIL As String
    Property NOIGUI_EMAIL() As String
        Get
            Return m_NOIGUI_EMAIL
        End Get
        Set(ByVal Value As String)
            m_NOIGUI_EMAIL = Value
        End Set
    End Property

    Private m_NGAY As Date
    Property NGAY() As Date
        Get
            Return m_NGAY
        End Get
        Set(ByVal Value As Date)
            m_NGAY = Value
        End Set
    End Property

    Private m_SL_VE As Integer
    Property SL_VE() As Integer
        Get
            Return m_SL_VE
        End Get
        Set(ByVal Value As Integer)
            m_SL_VE = Value
        End Set
    End Property

    Private m_PAX_NAME1 As String
    Property PAX_NAME1() As String
        Get
            Return m_PAX_NAME1
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME1 = Value
        End Set
    End Property

    Private m_PAX_NAME2 As String
    Property PAX_NAME2() As String
        Get
            Return m_PAX_NAME2
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME2 = Value
        End Set
    End Property

    Private m_PAX_NAME3 As String
    Property PAX_NAME3() As String
        Get
            Return m_PAX_NAME3
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME3 = Value
        End Set
    End Property

    Private m_PAX_NAME4 As String
    Property PAX_NAME4() As String
        Get
            Return m_PAX_NAME4
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME4 = Value
        End Set
    End Property

    Private m_PAX_NAME5 As String
    Property PAX_NAME5() As String
        Get
            Return m_PAX_NAME5
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME5 = Value
        End Set
    End Property

    Private m_PAX_NAME6 As String
    Property PAX_NAME6() As String
        Get
            Return m_PAX_NAME6
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME6 = Value
        End Set
    End Property

    Private m_PAX_NAME7 As String
    Property PAX_NAME7() As String
        Get
            Return m_PAX_NAME7
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME7 = Value
        End Set
    End Property

    Private m_PAX_NAME8 As String
    Property PAX_NAME8() As String
        Get
            Return m_PAX_NAME8
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME8 = Value
        End Set
    End Property

    Private m_PAX_NAME9 As String
    Property PAX_NAME9() As String
        Get
            Return m_PAX_NAME9
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME9 = Value
        End Set
    End Property

    Private m_PAX_NAME10 As String
    Property PAX_NAME10() As String
        Get
            Return m_PAX_NAME10
        End Get
        Set(ByVal Value As String)
            m_PAX_NAME10 = Value
        End Set
    End Property

    Private m_TKT_NO As String
    Property TKT_NO() As String
        Get
            Return m_TKT_NO
        End Get
        Set(ByVal Value As String)
            m_TKT_NO = Value
        End Set
    End Property

    Private m_FARE As Decimal
    Property FARE() As Decimal
        Get
            Return m_FARE
        End Get
        Set(ByVal Value As Decimal)
            m_FARE = Value
        End Set
    End Property

    Private m_ADD_ON As Decimal
    Property ADD_ON() As Decimal
        Get
            Return m_ADD_ON
        End Get
        Set(ByVal Value As Decimal)
            m_ADD_ON = Value
        End Set
    End Property

    Private m_TAX As Decimal
    Property TAX() As Decimal
        Get
            Return m_TAX
        End Get
        Set(ByVal Value As Decimal)
            m_TAX = Value
        End Set
    End Property

    Private m_COM As Decimal
    Property COM() As Decimal
        Get
            Return m_COM
        End Get
        Set(ByVal Value As Decimal)
            m_COM = Value
        End Set
    End Property

    Private m_VNDRATE As Decimal
    Property VNDRATE() As Decimal
        Get
            Return m_VNDRATE
        End Get
        Set(ByVal Value As Decimal)
            m_VNDRATE = Value
        End Set
    End Property

    Private m_NET_FARE As Decimal
    Property NET_FARE() As Decimal
        Get
            Return m_NET_FARE
        End Get
        Set(ByVal Value As Decimal)
            m_NET_FARE = Value
        End Set
    End Property

    Private m_NETVND As Decimal
    Property NETVND() As Decimal
        Get
            Return m_NETVND
        End Get
        Set(ByVal Value As Decimal)
            m_NETVND = Value
        End Set
    End Property

    Private m_PPThanhToan As String
    Property PPThanhToan() As String
        Get
            Return m_PPThanhToan
        End Get
        Set(ByVal Value As String)
            m_PPThanhToan = Value
        End Set
    End Property

    Private m_RECEIVED_BY As String
    Property RECEIVED_BY() As String
        Get
            Return m_RECEIVED_BY
        End Get
        Set(ByVal Value As String)
            m_RECEIVED_BY = Value
        End Set
    End Property

    Private m_PREPARED As String
    Property PREPARED() As String
        Get
            Return m_PREPARED
        End Get
        Set(ByVal Value As String)
            m_PREPARED = Value
        End Set
    End Property

    Private m_MANAGER As String
    Property MANAGER() As String
        Get
            Return m_MANAGER
        End Get
        Set(ByVal Value As String)
            m_MANAGER = Value
        End Set
    End Property

    Private m_Agent_Code As String
    Property Agent_Code() As String
        Get
            Return m_Agent_Code
        End Get
        Set(ByVal Value As String)
            m_Agent_Code = Value
        End Set
    End Property

#End Region
    'Constructor
    Public Sub New()
    End Sub

    Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblTI_EX_Order")
    End Sub

End Class
