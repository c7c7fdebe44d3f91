' Holds one tblRC_IATACode record over clsEntity: identifying codes and names, type and status
' strings, location and currency codes, several dates and an Integer count field, plus audit
' values. Each property is a plain pass-through to its private field with no validation, trimming
' or cross-field check, so codes are not looked up anywhere and dates are not compared with each
' other. String fields start as Nothing, SOBC as 0, and Date fields as Date.MinValue.
Imports System

Public Class clsRC_IATACode
    Inherits clsEntity

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Passes ID and the literal tblRC_IATACode to the base constructor.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblRC_IATACode")
    End Sub

#Region " CLASS PROPERTIES "
    ''' <summary>
    ''' CODE and IATA_CODE are distinct properties with separate fields; assigning one does not fill
    ''' the other.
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
    Private m_IATA_NAME As String
    Public Property IATA_NAME() As String
        Get
            Return m_IATA_NAME
        End Get
        Set(ByVal Value As String)
            m_IATA_NAME = Value
        End Set
    End Property
    Private m_PRT_CODE As String
    Public Property PRT_CODE() As String
        Get
            Return m_PRT_CODE
        End Get
        Set(ByVal Value As String)
            m_PRT_CODE = Value
        End Set
    End Property
    Private m_TYPE As String
    Public Property TYPE() As String
        Get
            Return m_TYPE
        End Get
        Set(ByVal Value As String)
            m_TYPE = Value
        End Set
    End Property
    Private m_IATA_CODE As String
    Public Property IATA_CODE() As String
        Get
            Return m_IATA_CODE
        End Get
        Set(ByVal Value As String)
            m_IATA_CODE = Value
        End Set
    End Property
    ''' <summary>
    ''' STATUS and KV_STATUS accept any text, including Nothing; any restriction on allowed values
    ''' lies outside this class.
    ''' </summary>
    Private m_STATUS As String
    Public Property STATUS() As String
        Get
            Return m_STATUS
        End Get
        Set(ByVal Value As String)
            m_STATUS = Value
        End Set
    End Property
    Private m_DV_TYPE As String
    Public Property DV_TYPE() As String
        Get
            Return m_DV_TYPE
        End Get
        Set(ByVal Value As String)
            m_DV_TYPE = Value
        End Set
    End Property
    ''' <summary>
    ''' COUNTRY_CODE, CITY_CODE and LOC_CURR are stored as plain text and are not checked against
    ''' clsRC_Countries, clsRC_Cities, clsRC_Currencies or anything else.
    ''' </summary>
    Private m_COUNTRY_CODE As String
    Public Property COUNTRY_CODE() As String
        Get
            Return m_COUNTRY_CODE
        End Get
        Set(ByVal Value As String)
            m_COUNTRY_CODE = Value
        End Set
    End Property
    Private m_VNCODE As String
    Public Property VNCODE() As String
        Get
            Return m_VNCODE
        End Get
        Set(ByVal Value As String)
            m_VNCODE = Value
        End Set
    End Property
    ''' <summary>
    ''' IATA_LDATE and IATA_CDATE are independent Date values; nothing orders them or requires one
    ''' to be set before the other.
    ''' </summary>
    Private m_IATA_LDATE As Date
    Public Property IATA_LDATE() As Date
        Get
            Return m_IATA_LDATE
        End Get
        Set(ByVal Value As Date)
            m_IATA_LDATE = Value
        End Set
    End Property
    Private m_IATA_CDATE As Date
    Public Property IATA_CDATE() As Date
        Get
            Return m_IATA_CDATE
        End Get
        Set(ByVal Value As Date)
            m_IATA_CDATE = Value
        End Set
    End Property
    ''' <summary>
    ''' SOBC is an Integer, so it accepts negatives and zero alike; an unset value reads as 0 and
    ''' cannot be told apart from an explicit 0.
    ''' </summary>
    Private m_SOBC As Integer
    Public Property SOBC() As Integer
        Get
            Return m_SOBC
        End Get
        Set(ByVal Value As Integer)
            m_SOBC = Value
        End Set
    End Property
    Private m_CITY_CODE As String
    Public Property CITY_CODE() As String
        Get
            Return m_CITY_CODE
        End Get
        Set(ByVal Value As String)
            m_CITY_CODE = Value
        End Set
    End Property
    Private m_LOC_CURR As String
    Public Property LOC_CURR() As String
        Get
            Return m_LOC_CURR
        End Get
        Set(ByVal Value As String)
            m_LOC_CURR = Value
        End Set
    End Property
    Private m_GR_BC As String
    Public Property GR_BC() As String
        Get
            Return m_GR_BC
        End Get
        Set(ByVal Value As String)
            m_GR_BC = Value
        End Set
    End Property
    Private m_IATA_TT As String
    Public Property IATA_TT() As String
        Get
            Return m_IATA_TT
        End Get
        Set(ByVal Value As String)
            m_IATA_TT = Value
        End Set
    End Property
    Private m_NAME_TT As String
    Public Property NAME_TT() As String
        Get
            Return m_NAME_TT
        End Get
        Set(ByVal Value As String)
            m_NAME_TT = Value
        End Set
    End Property
    Private m_ZZ As String
    Public Property ZZ() As String
        Get
            Return m_ZZ
        End Get
        Set(ByVal Value As String)
            m_ZZ = Value
        End Set
    End Property
    Private m_KV_NAME As String
    Public Property KV_NAME() As String
        Get
            Return m_KV_NAME
        End Get
        Set(ByVal Value As String)
            m_KV_NAME = Value
        End Set
    End Property
    Private m_KV_STATUS As String
    Public Property KV_STATUS() As String
        Get
            Return m_KV_STATUS
        End Get
        Set(ByVal Value As String)
            m_KV_STATUS = Value
        End Set
    End Property
    Private m_IATA_DO As String
    Public Property IATA_DO() As String
        Get
            Return m_IATA_DO
        End Get
        Set(ByVal Value As String)
            m_IATA_DO = Value
        End Set
    End Property
    Private m_GAB As String
    Public Property GAB() As String
        Get
            Return m_GAB
        End Get
        Set(ByVal Value As String)
            m_GAB = Value
        End Set
    End Property
    Private m_TCN As String
    Public Property TCN() As String
        Get
            Return m_TCN
        End Get
        Set(ByVal Value As String)
            m_TCN = Value
        End Set
    End Property
    ''' <summary>
    ''' F_DATE and T_DATE form a pair that this class does not validate: a T_DATE earlier than
    ''' F_DATE is accepted unchanged. When either is unset it reads as Date.MinValue, so a range
    ''' check comparing them has to treat that value as missing.
    ''' </summary>
    Private m_F_DATE As Date
    Public Property F_DATE() As Date
        Get
            Return m_F_DATE
        End Get
        Set(ByVal Value As Date)
            m_F_DATE = Value
        End Set
    End Property
    Private m_T_DATE As Date
    Public Property T_DATE() As Date
        Get
            Return m_T_DATE
        End Get
        Set(ByVal Value As Date)
            m_T_DATE = Value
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
    ''' LATEST_DATE is not refreshed when other properties change; the caller assigns it.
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
