''' <summary>
''' Holds one tblTC_KhachSan record as a clsEntity subclass: a DateTime NGAY and eight String
''' fields. Each field is private and reached through a same-named property that stores and returns
''' values unchanged. The two-argument constructor passes ID and that fixed table name to the base.
''' </summary>
Public Class clsTC_KhachSan

    Inherits clsEntity
    Dim m_AGENT_CODE As String
    Dim m_NGAY As DateTime
    Dim m_KHUVUC As String
    Dim m_TENKS As String
    Dim m_DIACHI As String
    Dim m_HANG As String
    Dim m_LOAIPHONG As String
    ''' <summary>
    ''' GIA is a String here but a Decimal in clsTC_Visa and clsTC_Xe. Text such as 1,200 is kept
    ''' verbatim and never parsed.
    ''' </summary>
    Dim m_GIA As String
    Dim m_GHICHU As String


    Public Sub New()
        MyBase.New()
    End Sub


    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Hands ID and the literal tblTC_KhachSan to clsEntity.
        MyBase.New(ID, "tblTC_KhachSan")
    End Sub

    Public Property AGENT_CODE() As String
        Get
            Return m_AGENT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGENT_CODE = Value
        End Set
    End Property


    ''' <summary>
    ''' NGAY returns Date.MinValue until assigned.
    ''' </summary>
    Public Property NGAY() As Date
        Get
            Return m_NGAY
        End Get
        Set(ByVal Value As Date)
            m_NGAY = Value
        End Set
    End Property

    Public Property KHUVUC() As String
        Get
            Return m_KHUVUC
        End Get
        Set(ByVal Value As String)
            m_KHUVUC = Value
        End Set
    End Property

    Public Property TENKS() As String
        Get
            Return m_TENKS
        End Get
        Set(ByVal Value As String)
            m_TENKS = Value
        End Set
    End Property


    Public Property DIACHI() As String
        Get
            Return m_DIACHI
        End Get
        Set(ByVal Value As String)
            m_DIACHI = Value
        End Set
    End Property


    Public Property HANG() As String
        Get
            Return m_HANG
        End Get
        Set(ByVal Value As String)
            m_HANG = Value
        End Set
    End Property


    Public Property LOAIPHONG() As String
        Get
            Return m_LOAIPHONG
        End Get
        Set(ByVal Value As String)
            m_LOAIPHONG = Value
        End Set
    End Property


    Public Property GIA() As String
        Get
            Return m_GIA
        End Get
        Set(ByVal Value As String)
            m_GIA = Value
        End Set
    End Property


    Public Property GHICHU() As String
        Get
            Return m_GHICHU
        End Get
        Set(ByVal Value As String)
            m_GHICHU = Value
        End Set
    End Property


End Class
