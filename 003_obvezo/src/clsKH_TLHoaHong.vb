''' <summary>
''' Holds one row of tblKH_TLHoaHong: Agent_Code, a customer code, an effective date NgayApDung, and
''' four Decimal values split into two TLQT and two TLQN pairs, each with NguoiMua and CongTy parts.
''' The properties store the values as given and enforce no range or sum between them.
''' </summary>
Public Class clsKH_TLHoaHong
    Inherits clsEntity
    Private m_Agent_Code As String
    Private m_MaKhachHang As String
    Private m_NgayApDung As Date
    Private m_TLQT_NguoiMua As Decimal
    Private m_TLQT_CongTy As Decimal
    Private m_TLQN_NguoiMua As Decimal
    Private m_TLQN_CongTy As Decimal
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always binds ID to tblKH_TLHoaHong, ignoring the TableName argument.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblKH_TLHoaHong")
    End Sub
    Public Property Agent_Code() As String
        Get
            Return m_Agent_Code
        End Get
        Set(ByVal Value As String)
            m_Agent_Code = Value
        End Set
    End Property
    Public Property MaKhachHang() As String
        Get
            Return m_MaKhachHang
        End Get
        Set(ByVal Value As String)
            m_MaKhachHang = Value
        End Set
    End Property
    ''' <summary>
    ''' NgayApDung defaults to Date.MinValue. The class does not compare it with any other row's
    ''' date.
    ''' </summary>
    Public Property NgayApDung() As Date
        Get
            Return m_NgayApDung
        End Get
        Set(ByVal Value As Date)
            m_NgayApDung = Value
        End Set
    End Property
    ''' <summary>
    ''' Decimal stores base-10 fractions exactly, so a value such as 0.1 stays 0.1, whereas Double
    ''' would hold an approximation. All four values default to 0, and negative values or values
    ''' above 1 are not rejected.
    ''' </summary>
    Public Property TLQT_NguoiMua() As Decimal
        Get
            Return m_TLQT_NguoiMua
        End Get
        Set(ByVal Value As Decimal)
            m_TLQT_NguoiMua = Value
        End Set
    End Property
    Public Property TLQT_CongTy() As Decimal
        Get
            Return m_TLQT_CongTy
        End Get
        Set(ByVal Value As Decimal)
            m_TLQT_CongTy = Value
        End Set
    End Property
    Public Property TLQN_NguoiMua() As Decimal
        Get
            Return m_TLQN_NguoiMua
        End Get
        Set(ByVal Value As Decimal)
            m_TLQN_NguoiMua = Value
        End Set
    End Property
    Public Property TLQN_CongTy() As Decimal
        Get
            Return m_TLQN_CongTy
        End Get
        Set(ByVal Value As Decimal)
            m_TLQN_CongTy = Value
        End Set
    End Property

End Class
