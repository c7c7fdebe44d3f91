''' <summary>
''' Holds one tblKT_KC_Para record in nine string fields behind pass-through properties. CongThuc is
''' kept as plain text that nothing in this class parses or evaluates, and the Am_ and Duong_ pairs
''' are stored independently of it.
''' </summary>
Public Class clsKT_KC_Para
    Inherits clsEntity
    Private m_Agent_Code As string
    Private m_LoaiKC As string
    Private m_TenLoaiKC As string
    ''' <summary>
    ''' Any text is accepted, including Nothing or an empty string; validity is not checked when
    ''' set.
    ''' </summary>
    Private m_CongThuc As string
    ''' <summary>
    ''' Am_TKN, Am_TKC, Duong_TKN and Duong_TKC are four separate strings; no check makes a pair
    ''' differ or match any clsKT_TaiKhoan.MA_TK.
    ''' </summary>
    Private m_Am_TKN As String
    Private m_Am_TKC As string
    Private m_Duong_TKN As string
    Private m_Duong_TKC As string
    ''' <summary>
    ''' Prefix is stored verbatim; it is not applied to any other field by this class.
    ''' </summary>
    Private m_Prefix As String

    Public Property Agent_Code() As string
        Get
            Return m_Agent_Code
        End Get
        Set (ByVal Value As string)
            m_Agent_Code = Value
        End Set
    End Property
    Public Property LoaiKC() As string
        Get
            Return m_LoaiKC
        End Get
        Set (ByVal Value As string)
            m_LoaiKC = Value
        End Set
    End Property
    Public Property TenLoaiKC() As string
        Get
            Return m_TenLoaiKC
        End Get
        Set (ByVal Value As string)
            m_TenLoaiKC = Value
        End Set
    End Property
    Public Property CongThuc() As string
        Get
            Return m_CongThuc
        End Get
        Set (ByVal Value As string)
            m_CongThuc = Value
        End Set
    End Property
    Public Property Am_TKN() As String
        Get
            Return m_Am_TKN
        End Get
        Set (ByVal Value As String)
            m_Am_TKN = Value
        End Set
    End Property
    Public Property Am_TKC() As string
        Get
            Return m_Am_TKC
        End Get
        Set (ByVal Value As string)
            m_Am_TKC = Value
        End Set
    End Property
    Public Property Duong_TKN() As string
        Get
            Return m_Duong_TKN
        End Get
        Set (ByVal Value As string)
            m_Duong_TKN = Value
        End Set
    End Property
    Public Property Duong_TKC() As string
        Get
            Return m_Duong_TKC
        End Get
        Set (ByVal Value As string)
            m_Duong_TKC = Value
        End Set
    End Property
    Public Property Prefix() As string
        Get
            Return m_Prefix
        End Get
        Set (ByVal Value As string)
            m_Prefix = Value
        End Set
    End Property
    ''' <summary>
    ''' All nine strings start as Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards ID with the fixed table name tblKT_KC_Para.
        MyBase.New(ID, "tblKT_KC_Para")
    End Sub
End Class
