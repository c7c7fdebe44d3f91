''' <summary>
''' Holds one record's values as plain properties on top of clsEntity, with no validation or logic
''' in any getter or setter. Each property reads and writes its own private field, so every property
''' stays Nothing until assigned. LogoCTBH returns the same array object it was given, so later
''' changes to that array show through the property. The two-argument constructor ignores its
''' TableName argument and always passes "tblTI_BGBaoHiem", with the given ID, to the clsEntity
''' constructor. The parameterless constructor only runs clsEntity's own parameterless constructor.
''' </summary>
Public Class clsTI_BGBaoHiem
    Inherits clsEntity
#Region "---- interface propeties ----"
    Private m_TenTieuDeBC As String
    Property TenTieuDeBC() As String
        Get
            Return m_TenTieuDeBC
        End Get
        Set(ByVal Value As String)
            m_TenTieuDeBC = Value
        End Set
    End Property

    Private m_TenNhaCungCap As String
    Property TenNhaCungCap() As String
        Get
            Return m_TenNhaCungCap
        End Get
        Set(ByVal Value As String)
            m_TenNhaCungCap = Value
        End Set
    End Property

    Private m_TenLoaiBH As String
    Property TenLoaiBH() As String
        Get
            Return m_TenLoaiBH
        End Get
        Set(ByVal Value As String)
            m_TenLoaiBH = Value
        End Set
    End Property

    Private m_TenCTBH As String
    Property TenCTBH() As String
        Get
            Return m_TenCTBH
        End Get
        Set(ByVal Value As String)
            m_TenCTBH = Value
        End Set
    End Property

    Private m_LogoCTBH() As Byte
    Property LogoCTBH() As Byte()
        Get
            Return m_LogoCTBH
        End Get
        Set(ByVal Value As Byte())
            m_LogoCTBH = Value
        End Set
    End Property

    Private m_MucBH As String
    Property MucBH() As String
        Get
            Return m_MucBH
        End Get
        Set(ByVal Value As String)
            m_MucBH = Value
        End Set
    End Property

    Private m_DienThoaiHoTro As String
    Property DienThoaiHoTro() As String
        Get
            Return m_DienThoaiHoTro
        End Get
        Set(ByVal Value As String)
            m_DienThoaiHoTro = Value
        End Set
    End Property

    Private m_Email As String
    Property Email() As String
        Get
            Return m_Email
        End Get
        Set(ByVal Value As String)
            m_Email = Value
        End Set
    End Property

    Private m_Agent_Code As String
    Property Agent_Code() As String
        Get
            Return m_Agent_Code
        End Get
        Set(ByVal Value As String)
            m_Agent_Code = Value
        End Set
    End Property
#End Region
    'Constructor
    Public Sub New()
    End Sub

    Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblTI_BGBaoHiem")
    End Sub

End Class
