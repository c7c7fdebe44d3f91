' Holds a country record as a code, a name and four audit values on top of clsEntity; each
' property simply stores and returns its private field with no checks, so the record carries
' exactly what callers assign.
Imports System

Public Class clsRC_Countries
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Gives the base constructor ID and the fixed table name tblRC_Countries.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_Countries")
    End Sub

#Region " CLASS PROPERTIES "
    ''' <summary>
    ''' CODE is stored as given, without trimming or case folding, so "ab" and "AB" remain different
    ''' values here.
    ''' </summary>
    Private m_CODE As String
    Public Property CODE() As String
        Get
            Return m_CODE
        End Get
        Set(ByVal Value As String)
            m_CODE = Value
        End Set
    End Property
    Private m_COUNTRY_NAME As String
    Public Property COUNTRY_NAME() As String
        Get
            Return m_COUNTRY_NAME
        End Get
        Set(ByVal Value As String)
            m_COUNTRY_NAME = Value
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
