''' <summary>
''' Holds one record's values as plain properties over clsEntity, each read and written straight
''' through its own private field. NGAY is the only Date property and defaults to the minimum Date
''' value. GIO is kept as a String, so nothing here parses it or combines it with NGAY. The
''' two-argument constructor ignores its TableName argument and always passes "tblTI_EX_Itineary",
''' with the given ID, to clsEntity. The parameterless constructor only runs clsEntity's
''' parameterless constructor.
''' </summary>
Public Class clsTI_EX_Itineary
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

    Private m_FROM_TO As String
    Property FROM_TO() As String
        Get
            Return m_FROM_TO
        End Get
        Set(ByVal Value As String)
            m_FROM_TO = Value
        End Set
    End Property

    Private m_FLIGHT_NO As String
    Property FLIGHT_NO() As String
        Get
            Return m_FLIGHT_NO
        End Get
        Set(ByVal Value As String)
            m_FLIGHT_NO = Value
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

    Private m_P_CLASS As String
    Property P_CLASS() As String
        Get
            Return m_P_CLASS
        End Get
        Set(ByVal Value As String)
            m_P_CLASS = Value
        End Set
    End Property

    Private m_RES_STATUS As String
    Property RES_STATUS() As String
        Get
            Return m_RES_STATUS
        End Get
        Set(ByVal Value As String)
            m_RES_STATUS = Value
        End Set
    End Property

    Private m_GIO As String
    Property GIO() As String
        Get
            Return m_GIO
        End Get
        Set(ByVal Value As String)
            m_GIO = Value
        End Set
    End Property

    Private m_PNR_CODE As String
    Property PNR_CODE() As String
        Get
            Return m_PNR_CODE
        End Get
        Set(ByVal Value As String)
            m_PNR_CODE = Value
        End Set
    End Property

#End Region
    'Constructor
    Public Sub New()
    End Sub

    Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblTI_EX_Itineary")
    End Sub

End Class
