''' <summary>
''' Carries one tblRC_Airports record through clsEntity-based code. CODE, AIRPORT_NAME, CITY_CODE,
''' QTQN and KHU_VUC_VN, plus the creation and latest-change user/date pairs, each sit in a private
''' field behind a pass-through property. Nothing here validates codes or stamps the user and date
''' fields, so they hold exactly what callers assign.
''' </summary>
Public Class clsRC_Airports
    Inherits clsEntity
    Private m_CODE As String
    Private m_AIRPORT_NAME As String
    ''' <summary>
    ''' CITY_CODE is an unchecked string; no lookup ties it to clsRC_Agents.CITY_CODE or any city
    ''' record.
    ''' </summary>
    Private m_CITY_CODE As String
    Private m_QTQN As String
    Private m_KHU_VUC_VN As String
    Private m_CREATED_USER As String
    Private m_CREATED_DATE As DateTime
    Private m_LATEST_USER As String
    Private m_LATEST_DATE As DateTime

    ''' <summary>
    ''' Leaves all strings as Nothing and both dates at DateTime.MinValue.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards the ID with the fixed table name tblRC_Airports to clsEntity.
        MyBase.New(ID, "tblRC_Airports")
    End Sub
    Public Property CODE() As String
        Get
            Return m_CODE
        End Get
        Set(ByVal Value As String)
            m_CODE = Value
        End Set
    End Property
    Public Property AIRPORT_NAME() As String
        Get
            Return m_AIRPORT_NAME
        End Get
        Set(ByVal Value As String)
            m_AIRPORT_NAME = Value
        End Set
    End Property
    Public Property CITY_CODE() As String
        Get
            Return m_CITY_CODE
        End Get
        Set(ByVal Value As String)
            m_CITY_CODE = Value
        End Set
    End Property
    ''' <summary>
    ''' QTQN and KHU_VUC_VN are free strings with no allowed-value list enforced here.
    ''' </summary>
    Public Property QTQN() As String
        Get
            Return m_QTQN
        End Get
        Set(ByVal Value As String)
            m_QTQN = Value
        End Set
    End Property
    Public Property KHU_VUC_VN() As String
        Get
            Return m_KHU_VUC_VN
        End Get
        Set(ByVal Value As String)
            m_KHU_VUC_VN = Value
        End Set
    End Property
    Public Property CREATED_USER() As String
        Get
            Return m_CREATED_USER
        End Get
        Set(ByVal Value As String)
            m_CREATED_USER = Value
        End Set
    End Property
    ''' <summary>
    ''' An unassigned CREATED_DATE or LATEST_DATE reads as DateTime.MinValue.
    ''' </summary>
    Public Property CREATED_DATE() As DateTime
        Get
            Return m_CREATED_DATE
        End Get
        Set(ByVal Value As DateTime)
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
    Public Property LATEST_DATE() As DateTime
        Get
            Return m_LATEST_DATE
        End Get
        Set(ByVal Value As DateTime)
            m_LATEST_DATE = Value
        End Set
    End Property
End Class
