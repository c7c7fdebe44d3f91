' Holds a currency record over clsEntity: a code, a text description, a numeric-looking code kept
' as text, and audit values. Each property is a direct pass-through to its private field, with no
' conversion or validation.
Imports System

Public Class clsRC_Currencies
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_Currencies")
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
    Private m_MEANING As String
    Public Property MEANING() As String
        Get
            Return m_MEANING
        End Get
        Set(ByVal Value As String)
            m_MEANING = Value
        End Set
    End Property
    ''' <summary>
    ''' CODE_NUMBER is a String, so leading zeros are kept exactly as assigned: "004" reads back as
    ''' three characters, where an Integer would have stored 4.
    ''' </summary>
    Private m_CODE_NUMBER As String
    Public Property CODE_NUMBER() As String
        Get
            Return m_CODE_NUMBER
        End Get
        Set(ByVal Value As String)
            m_CODE_NUMBER = Value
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
    ''' Unassigned, this reads as Date.MinValue; it is not refreshed automatically when other fields
    ''' change.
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
