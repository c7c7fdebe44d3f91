''' <summary>
''' Holds one tblTC_Visa record as a clsEntity subclass: AGENT_CODE, a DateTime NGAY, LOAI, a
''' Decimal GIA and GHICHU. Each is a private field behind a plain property. The two-argument
''' constructor passes ID and that fixed table name to the base.
''' </summary>
Public Class clsTC_Visa

    Inherits clsEntity

    Dim m_AGENT_CODE As String
    Dim m_NGAY As DateTime
    Dim m_LOAI As String
    ''' <summary>
    ''' GIA is a Decimal and reads 0 on a new instance, unlike the String GIA of clsTC_KhachSan.
    ''' </summary>
    Dim m_GIA As Decimal
    Dim m_GHICHU As String


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblTC_Visa")
    End Sub

    Public Property AGENT_CODE() As String
        Get
            Return m_AGENT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGENT_CODE = Value
        End Set
    End Property

    Public Property NGAY() As Date
        Get
            Return m_NGAY
        End Get
        Set(ByVal Value As Date)
            m_NGAY = Value
        End Set
    End Property

    Public Property LOAI() As String
        Get
            Return m_LOAI
        End Get
        Set(ByVal Value As String)
            m_LOAI = Value
        End Set
    End Property

    Public Property GIA() As Decimal
        Get
            Return m_GIA
        End Get
        Set(ByVal Value As Decimal)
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
