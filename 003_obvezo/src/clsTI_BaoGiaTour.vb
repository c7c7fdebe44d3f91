''' <summary>
''' Holds one record's values as plain get/set properties on top of clsEntity, each backed by its
''' own private field with no checks. NGAY, DEPARTURE_DATE, ARRIVAL_DATE, CHECK_IN_DATE,
''' CHECK_OUT_DATE, CREATED_DATE and LATEST_DATE are Date values that default to the minimum Date.
''' DEPARTUREL_TIME, ARRIVAL_TIME, PERSON, PACKAGE_PRICE and DEPOSIT are stored as free text, so
''' nothing here parses, combines or totals them. No accessor keeps ARRIVAL_DATE after
''' DEPARTURE_DATE or CHECK_OUT_DATE after CHECK_IN_DATE. The two-argument constructor ignores
''' TableName and always passes "tblTI_BaoGiaTour", with the given ID, to clsEntity.
''' </summary>
Public Class clsTI_BaoGiaTour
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

    Private m_REFERENCE As String
    Property REFERENCE() As String
        Get
            Return m_REFERENCE
        End Get
        Set(ByVal Value As String)
            m_REFERENCE = Value
        End Set
    End Property

    Private m_PO_NO As String
    Property PO_NO() As String
        Get
            Return m_PO_NO
        End Get
        Set(ByVal Value As String)
            m_PO_NO = Value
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

    Private m_COMPANY_NAME As String
    Property COMPANY_NAME() As String
        Get
            Return m_COMPANY_NAME
        End Get
        Set(ByVal Value As String)
            m_COMPANY_NAME = Value
        End Set
    End Property

    Private m_ORGANISER_NAME As String
    Property ORGANISER_NAME() As String
        Get
            Return m_ORGANISER_NAME
        End Get
        Set(ByVal Value As String)
            m_ORGANISER_NAME = Value
        End Set
    End Property

    Private m_COMPANY_ADD As String
    Property COMPANY_ADD() As String
        Get
            Return m_COMPANY_ADD
        End Get
        Set(ByVal Value As String)
            m_COMPANY_ADD = Value
        End Set
    End Property

    Private m_TEL_F As String
    Property TEL_F() As String
        Get
            Return m_TEL_F
        End Get
        Set(ByVal Value As String)
            m_TEL_F = Value
        End Set
    End Property

    Private m_FAX_F As String
    Property FAX_F() As String
        Get
            Return m_FAX_F
        End Get
        Set(ByVal Value As String)
            m_FAX_F = Value
        End Set
    End Property

    Private m_EMAIL_F As String
    Property EMAIL_F() As String
        Get
            Return m_EMAIL_F
        End Get
        Set(ByVal Value As String)
            m_EMAIL_F = Value
        End Set
    End Property

    Private m_GROUP_NAME As String
    Property GROUP_NAME() As String
        Get
            Return m_GROUP_NAME
        End Get
        Set(ByVal Value As String)
            m_GROUP_NAME = Value
        End Set
    End Property

    Private m_TEL_T As String
    Property TEL_T() As String
        Get
            Return m_TEL_T
        End Get
        Set(ByVal Value As String)
            m_TEL_T = Value
        End Set
    End Property

    Private m_FAX_T As String
    Property FAX_T() As String
        Get
            Return m_FAX_T
        End Get
        Set(ByVal Value As String)
            m_FAX_T = Value
        End Set
    End Property

    Private m_EMAIL_T As String
    Property EMAIL_T() As String
        Get
            Return m_EMAIL_T
        End Get
        Set(ByVal Value As String)
            m_EMAIL_T = Value
        End Set
    End Property

    Private m_DEPARTURE_DATE As Date
    Property DEPARTURE_DATE() As Date
        Get
            Return m_DEPARTURE_DATE
        End Get
        Set(ByVal Value As Date)
            m_DEPARTURE_DATE = Value
        End Set
    End Property

    Private m_ARRIVAL_DATE As Date
    Property ARRIVAL_DATE() As Date
        Get
            Return m_ARRIVAL_DATE
        End Get
        Set(ByVal Value As Date)
            m_ARRIVAL_DATE = Value
        End Set
    End Property

    Private m_DEPARTUREL_TIME As String
    Property DEPARTUREL_TIME() As String
        Get
            Return m_DEPARTUREL_TIME
        End Get
        Set(ByVal Value As String)
            m_DEPARTUREL_TIME = Value
        End Set
    End Property

    Private m_ARRIVAL_TIME As String
    Property ARRIVAL_TIME() As String
        Get
            Return m_ARRIVAL_TIME
        End Get
        Set(ByVal Value As String)
            m_ARRIVAL_TIME = Value
        End Set
    End Property

    Private m_ROOM As String
    Property ROOM() As String
        Get
            Return m_ROOM
        End Get
        Set(ByVal Value As String)
            m_ROOM = Value
        End Set
    End Property

    Private m_PACKAGE_NAME As String
    Property PACKAGE_NAME() As String
        Get
            Return m_PACKAGE_NAME
        End Get
        Set(ByVal Value As String)
            m_PACKAGE_NAME = Value
        End Set
    End Property

    Private m_RESERVATION_NO As String
    Property RESERVATION_NO() As String
        Get
            Return m_RESERVATION_NO
        End Get
        Set(ByVal Value As String)
            m_RESERVATION_NO = Value
        End Set
    End Property

    Private m_RESERVATION_MADE As String
    Property RESERVATION_MADE() As String
        Get
            Return m_RESERVATION_MADE
        End Get
        Set(ByVal Value As String)
            m_RESERVATION_MADE = Value
        End Set
    End Property

    Private m_PERSON As String
    Property PERSON() As String
        Get
            Return m_PERSON
        End Get
        Set(ByVal Value As String)
            m_PERSON = Value
        End Set
    End Property

    Private m_CHECK_IN_DATE As Date
    Property CHECK_IN_DATE() As Date
        Get
            Return m_CHECK_IN_DATE
        End Get
        Set(ByVal Value As Date)
            m_CHECK_IN_DATE = Value
        End Set
    End Property

    Private m_CHECK_OUT_DATE As Date
    Property CHECK_OUT_DATE() As Date
        Get
            Return m_CHECK_OUT_DATE
        End Get
        Set(ByVal Value As Date)
            m_CHECK_OUT_DATE = Value
        End Set
    End Property

    Private m_TYPE_ROOM As String
    Property TYPE_ROOM() As String
        Get
            Return m_TYPE_ROOM
        End Get
        Set(ByVal Value As String)
            m_TYPE_ROOM = Value
        End Set
    End Property

    Private m_GUEST_NAME As String
    Property GUEST_NAME() As String
        Get
            Return m_GUEST_NAME
        End Get
        Set(ByVal Value As String)
            m_GUEST_NAME = Value
        End Set
    End Property

    Private m_PACKAGE_PRICE As String
    Property PACKAGE_PRICE() As String
        Get
            Return m_PACKAGE_PRICE
        End Get
        Set(ByVal Value As String)
            m_PACKAGE_PRICE = Value
        End Set
    End Property

    Private m_PACKAGE_INCLUSIVE As String
    Property PACKAGE_INCLUSIVE() As String
        Get
            Return m_PACKAGE_INCLUSIVE
        End Get
        Set(ByVal Value As String)
            m_PACKAGE_INCLUSIVE = Value
        End Set
    End Property

    Private m_DEPOSIT As String
    Property DEPOSIT() As String
        Get
            Return m_DEPOSIT
        End Get
        Set(ByVal Value As String)
            m_DEPOSIT = Value
        End Set
    End Property

    Private m_APPROVAL As String
    Property APPROVAL() As String
        Get
            Return m_APPROVAL
        End Get
        Set(ByVal Value As String)
            m_APPROVAL = Value
        End Set
    End Property

    Private m_PREPARED_BY As String
    Property PREPARED_BY() As String
        Get
            Return m_PREPARED_BY
        End Get
        Set(ByVal Value As String)
            m_PREPARED_BY = Value
        End Set
    End Property

    Private m_ACKNOWLEDGED_BY As String
    Property ACKNOWLEDGED_BY() As String
        Get
            Return m_ACKNOWLEDGED_BY
        End Get
        Set(ByVal Value As String)
            m_ACKNOWLEDGED_BY = Value
        End Set
    End Property

    Private m_CREATED_USER As String
    Property CREATED_USER() As String
        Get
            Return m_CREATED_USER
        End Get
        Set(ByVal Value As String)
            m_CREATED_USER = Value
        End Set
    End Property

    Private m_CREATED_DATE As Date
    Property CREATED_DATE() As Date
        Get
            Return m_CREATED_DATE
        End Get
        Set(ByVal Value As Date)
            m_CREATED_DATE = Value
        End Set
    End Property

    Private m_LATEST_USER As String
    Property LATEST_USER() As String
        Get
            Return m_LATEST_USER
        End Get
        Set(ByVal Value As String)
            m_LATEST_USER = Value
        End Set
    End Property

    Private m_LATEST_DATE As Date
    Property LATEST_DATE() As Date
        Get
            Return m_LATEST_DATE
        End Get
        Set(ByVal Value As Date)
            m_LATEST_DATE = Value
        End Set
    End Property

#End Region
    'Constructor
    Public Sub New()
    End Sub

    Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblTI_BaoGiaTour")
    End Sub

End Class
