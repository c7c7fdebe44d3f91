''' <summary>
''' Holds one tblKT_TaiKhoan record in thirteen private fields behind pass-through properties. TK_ME
''' is a plain String and BAC_TK a plain Integer, so any hierarchy they describe is neither built
''' nor checked here, and the remaining TK_ fields are free text.
''' </summary>
Public Class clsKT_TaiKhoan
    Inherits clsEntity
    Private m_MA_TK As String
    Private m_TEN_TK as String
    ''' <summary>
    ''' Integer defaulting to 0; no range is enforced and no relation to TK_ME is computed.
    ''' </summary>
    Private m_BAC_TK As Integer
    ''' <summary>
    ''' Nothing checks that TK_ME names an existing MA_TK or differs from this object's MA_TK.
    ''' </summary>
    Private m_TK_ME As String
    ''' <summary>
    ''' TK_THUCHI through TK_SOCAI are strings; any text, including Nothing, is stored as given.
    ''' </summary>
    Private m_TK_THUCHI As String
    Private m_TK_NGOAITE As String
    Private m_TK_CONGNO as String
    Private m_TK_GIATHANH As String
    Private m_TK_SOCAI As String
    Private m_NGUOINHAP As String
    Private m_NGAYNHAP As Date
    Private m_NGUOISUA As String
    ''' <summary>
    ''' NGAYSUA is a String while NGAYNHAP is a Date, so NGAYSUA keeps whatever text is assigned,
    ''' with no date parsing, and defaults to Nothing rather than Date.MinValue.
    ''' </summary>
    Private m_NGAYSUA As String
    Public Property MA_TK() As String
        Get
            Return m_MA_TK
        End Get
        Set(ByVal Value As String)
            m_MA_TK = Value
        End Set
    End Property
    Public Property TEN_TK() As String
        Get
            Return m_TEN_TK
        End Get
        Set(ByVal Value As String)
            m_TEN_TK = Value
        End Set
    End Property
    Public Property BAC_TK() As Integer
        Get
            Return m_BAC_TK
        End Get
        Set(ByVal Value As Integer)
            m_BAC_TK = Value
        End Set
    End Property
    Public Property TK_ME() As String
        Get
            Return m_TK_ME
        End Get
        Set(ByVal Value As String)
            m_TK_ME = Value
        End Set
    End Property
    Public Property TK_THUCHI() AS String
        Get
            Return m_TK_THUCHI
        End Get
        Set(ByVal Value As String)
            m_TK_THUCHI = Value
        End Set
     End Property
    Public Property TK_NGOAITE() As String
        Get
            Return m_TK_NGOAITE
        End Get
        Set (ByVal Value As String)
            m_TK_NGOAITE = Value
        End Set
    End Property
    Public Property TK_CONGNO() As String
        Get
            Return m_TK_CONGNO
        End Get
        Set (ByVal Value As String)
            m_TK_CONGNO = Value
        End Set
    End Property
    Public Property TK_GIATHANH() AS String
        Get
            Return m_TK_GIATHANH
        End Get
        Set(ByVal Value As String)
            m_TK_GIATHANH = Value
        End Set
    End Property
    Public Property TK_SOCAI() As String
        Get
            Return m_TK_SOCAI
        End Get
        Set(ByVal Value As String)
            m_TK_SOCAI = Value
        End Set
    End Property
    Public Property NGUOINHAP() AS String
        Get
            Return m_NGUOINHAP
        End Get
        Set(ByVal Value As String)
            m_NGUOINHAP = Value
        End Set
    End Property
    Public Property NGAYNHAP() As Date
        Get
            Return m_NGAYNHAP
        End Get
        Set(ByVal Value As Date)
            m_NGAYNHAP = Value
        End Set
    End Property
    Public Property NGUOISUA() AS String
        Get
            Return m_NGUOISUA
        End Get
        Set(ByVal Value As String)
            m_NGUOISUA = Value
        End Set
    End Property
    Public Property NGAYSUA() AS String
        Get
            Return m_NGAYSUA
        End Get
        Set(ByVal Value AS String)
            ' Assigning a Date here converts it to text using the current culture when implicit
            ' conversion is allowed, so the same Date can give different strings on differently
            ' configured machines.
            m_NGAYSUA = Value
        End Set
    End Property
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards ID with the fixed table name tblKT_TaiKhoan.
        MyBase.New(ID, "tblKT_TaiKhoan")
    End Sub
End Class
