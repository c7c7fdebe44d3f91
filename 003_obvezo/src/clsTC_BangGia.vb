''' <summary>
''' Holds eight values of one tblTC_BangGia record in memory as a clsEntity subclass. The
''' two-argument constructor passes its ID and that fixed table name to the base. Each private field
''' is read and written only through its same-named property, and no setter checks or transforms the
''' value.
''' </summary>
Public Class clsTC_BangGia

    Inherits clsEntity
    
    Dim m_AGENT_CODE As String
    Dim m_MABIEUGIA As String
    Dim m_MASOKIEMSOAT As String
    ''' <summary>
    ''' TUNGAY and DENNGAY are independent. A DENNGAY earlier than TUNGAY is stored without
    ''' complaint, and both report Date.MinValue when unset.
    ''' </summary>
    Dim m_TUNGAY As DateTime
    Dim m_DENNGAY As DateTime
    Dim m_LOAITIEN As String
    ''' <summary>
    ''' HOAHONG is a String, not a number, so any arithmetic on it needs explicit parsing by the
    ''' caller.
    ''' </summary>
    Dim m_HOAHONG As String
    Dim m_DIEUKIENKHAC As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Sends ID and the literal tblTC_BangGia to clsEntity.
        MyBase.New(ID, "tblTC_BangGia")
    End Sub

    Public Property AGENT_CODE() As String
        Get
            Return m_AGENT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGENT_CODE = Value
        End Set
    End Property

    Public Property MABIEUGIA() As String
        Get
            Return m_MABIEUGIA
        End Get
        Set(ByVal Value As String)
            m_MABIEUGIA = Value
        End Set
    End Property

    Public Property MASOKIEMSOAT() As String
        Get
            Return m_MASOKIEMSOAT
        End Get
        Set(ByVal Value As String)
            m_MASOKIEMSOAT = Value
        End Set
    End Property
    Public Property TUNGAY() As Date
        Get
            Return m_TUNGAY
        End Get
        Set(ByVal Value As Date)
            m_TUNGAY = Value
        End Set
    End Property

    Public Property DENNGAY() As Date
        Get
            Return m_DENNGAY
        End Get
        Set(ByVal Value As Date)
            m_DENNGAY = Value
        End Set
    End Property
    Public Property LOAITIEN() As String
        Get
            Return m_LOAITIEN
        End Get
        Set(ByVal Value As String)
            m_LOAITIEN = Value
        End Set
    End Property
    Public Property HOAHONG() As String
        Get
            Return m_HOAHONG
        End Get
        Set(ByVal Value As String)
            m_HOAHONG = Value
        End Set
    End Property

    Public Property DIEUKIENKHAC() As String
        Get
            Return m_DIEUKIENKHAC
        End Get
        Set(ByVal Value As String)
            m_DIEUKIENKHAC = Value
        End Set
    End Property
End Class
