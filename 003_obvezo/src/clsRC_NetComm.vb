' Holds one tblRC_NetComm record over clsEntity: an origin and a destination point, a class, a
' passenger type, an apply date, three Decimal amounts with three NET_ counterparts, a COMM_TYPE
' string and audit values. Each property is a plain pass-through, so no NET_ amount is computed
' from ADL, CHD or INF, and COMM_TYPE does not change how any value is stored or read.
Imports System

Public Class clsRC_NetComm
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Passes ID and the fixed table name tblRC_NetComm to the base constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_NetComm")
    End Sub

#Region " CLASS PROPERTIES "
    ''' <summary>
    ''' ORI_POINT and DES_POINT are independent strings; nothing here rejects equal values or
    ''' normalises case.
    ''' </summary>
    Private m_ORI_POINT As String
    Public Property ORI_POINT() As String
        Get
            Return m_ORI_POINT
        End Get
        Set(ByVal Value As String)
            m_ORI_POINT = Value
        End Set
    End Property
    Private m_DES_POINT As String
    Public Property DES_POINT() As String
        Get
            Return m_DES_POINT
        End Get
        Set(ByVal Value As String)
            m_DES_POINT = Value
        End Set
    End Property
    Private m_IN_CLASS As String
    Public Property IN_CLASS() As String
        Get
            Return m_IN_CLASS
        End Get
        Set(ByVal Value As String)
            m_IN_CLASS = Value
        End Set
    End Property
    Private m_PAX_TYPE As String
    Public Property PAX_TYPE() As String
        Get
            Return m_PAX_TYPE
        End Get
        Set(ByVal Value As String)
            m_PAX_TYPE = Value
        End Set
    End Property
    ''' <summary>
    ''' APPLY_DATE is stored as given, time part included; an unset value reads as Date.MinValue.
    ''' </summary>
    Private m_APPLY_DATE As Date
    Public Property APPLY_DATE() As Date
        Get
            Return m_APPLY_DATE
        End Get
        Set(ByVal Value As Date)
            m_APPLY_DATE = Value
        End Set
    End Property
    ''' <summary>
    ''' ADL, CHD and INF are Decimal, so base-ten fractions stay exact: 12.5 + 7.25 sums to exactly
    ''' 19.75. Unset values read as 0.
    ''' </summary>
    Private m_ADL As Decimal
    Public Property ADL() As Decimal
        Get
            Return m_ADL
        End Get
        Set(ByVal Value As Decimal)
            m_ADL = Value
        End Set
    End Property
    Private m_CHD As Decimal
    Public Property CHD() As Decimal
        Get
            Return m_CHD
        End Get
        Set(ByVal Value As Decimal)
            m_CHD = Value
        End Set
    End Property
    Private m_INF As Decimal
    Public Property INF() As Decimal
        Get
            Return m_INF
        End Get
        Set(ByVal Value As Decimal)
            m_INF = Value
        End Set
    End Property
    ''' <summary>
    ''' NET_ADL, NET_CHD and NET_INF are stored separately from ADL, CHD and INF; setting ADL to 100
    ''' leaves NET_ADL at whatever was last assigned, or 0 if it was never assigned.
    ''' </summary>
    Private m_NET_ADL As Decimal
    Public Property NET_ADL() As Decimal
        Get
            Return m_NET_ADL
        End Get
        Set(ByVal Value As Decimal)
            m_NET_ADL = Value
        End Set
    End Property
    Private m_NET_CHD As Decimal
    Public Property NET_CHD() As Decimal
        Get
            Return m_NET_CHD
        End Get
        Set(ByVal Value As Decimal)
            m_NET_CHD = Value
        End Set
    End Property
    Private m_NET_INF As Decimal
    Public Property NET_INF() As Decimal
        Get
            Return m_NET_INF
        End Get
        Set(ByVal Value As Decimal)
            m_NET_INF = Value
        End Set
    End Property
    ''' <summary>
    ''' COMM_TYPE is free text; this class gives it no meaning.
    ''' </summary>
    Private m_COMM_TYPE As String
    Public Property COMM_TYPE() As String
        Get
            Return m_COMM_TYPE
        End Get
        Set(ByVal Value As String)
            m_COMM_TYPE = Value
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
