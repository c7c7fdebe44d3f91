''' <summary>
''' Holds one tblTC_Xe record as a clsEntity subclass: AGENT_CODE, NGAY, TENXE, LOAI, an Integer
''' SOCHO, a Decimal GIA and GHICHU. Each is a private field read and written through a same-named
''' property without validation. The two-argument constructor passes ID and the fixed table name to
''' the base.
''' </summary>
Public Class clsTC_Xe

    Inherits clsEntity

    Dim m_AGENT_CODE As String
    ''' <summary>
    ''' Declared As Date here where clsTC_Visa uses DateTime; both are System.DateTime.
    ''' </summary>
    Dim m_NGAY As Date
    Dim m_TENXE As String
    Dim m_LOAI As String
    ''' <summary>
    ''' SOCHO has no range check; it is 0 when unset and accepts negatives.
    ''' </summary>
    Dim m_SOCHO As Integer
    Dim m_GIA As Decimal
    Dim m_GHICHU As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblTC_Xe")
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


    Public Property TENXE() As String
        Get
            Return m_TENXE
        End Get
        Set(ByVal Value As String)
            m_TENXE = Value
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


    Public Property SOCHO() As Integer
        Get
            Return m_SOCHO
        End Get
        Set(ByVal Value As Integer)
            m_SOCHO = Value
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
