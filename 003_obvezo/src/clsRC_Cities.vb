' Holds one city record as typed properties over clsEntity, each backed by its own private field
' and passed through unchanged on get and set. Nothing validates codes, checks COUNTRY_CODE
' against another record, or derives one value from another, so any consistency has to come from
' the code that fills the instance.
Imports System

Public Class clsRC_Cities
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Hands ID and the fixed table name tblRC_Cities to the base constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_Cities")
    End Sub

#Region " CLASS PROPERTIES "
    Private m_CODE As String
    Public Property CODE() As String
        Get
            Return m_CODE
        End Get
        Set(ByVal Value As String)
            m_CODE = Value
        End Set
    End Property
    Private m_CITY_NAME As String
    Public Property CITY_NAME() As String
        Get
            Return m_CITY_NAME
        End Get
        Set(ByVal Value As String)
            m_CITY_NAME = Value
        End Set
    End Property
    ''' <summary>
    ''' LOCAL_TIME is an Integer, so it holds whole numbers only; with Option Strict Off a
    ''' fractional assignment is converted by banker's rounding, turning 5.5 into 6 and 6.5 into 6,
    ''' and an unset value reads as 0.
    ''' </summary>
    Private m_LOCAL_TIME As Integer
    Public Property LOCAL_TIME() As Integer
        Get
            Return m_LOCAL_TIME
        End Get
        Set(ByVal Value As Integer)
            m_LOCAL_TIME = Value
        End Set
    End Property
    Private m_IATA_AREA As String
    Public Property IATA_AREA() As String
        Get
            Return m_IATA_AREA
        End Get
        Set(ByVal Value As String)
            m_IATA_AREA = Value
        End Set
    End Property
    Private m_COUNTRY_CODE As String
    Public Property COUNTRY_CODE() As String
        Get
            Return m_COUNTRY_CODE
        End Get
        Set(ByVal Value As String)
            m_COUNTRY_CODE = Value
        End Set
    End Property
    ''' <summary>
    ''' AREA, AREA_IN and AREA_OUT are three independent strings; changing AREA does not update the
    ''' other two.
    ''' </summary>
    Private m_AREA As String
    Public Property AREA() As String
        Get
            Return m_AREA
        End Get
        Set(ByVal Value As String)
            m_AREA = Value
        End Set
    End Property
    Private m_AREA_IN As String
    Public Property AREA_IN() As String
        Get
            Return m_AREA_IN
        End Get
        Set(ByVal Value As String)
            m_AREA_IN = Value
        End Set
    End Property
    Private m_AREA_OUT As String
    Public Property AREA_OUT() As String
        Get
            Return m_AREA_OUT
        End Get
        Set(ByVal Value As String)
            m_AREA_OUT = Value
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
    ''' <summary>
    ''' Like CREATED_DATE, an unassigned LATEST_DATE reads as Date.MinValue, and nothing here
    ''' updates it when other properties change.
    ''' </summary>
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
