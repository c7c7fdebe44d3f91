''' <summary>
''' Holds one tblNS_BCCongViec record in nine private fields behind pass-through properties with no
''' checks or derived values.
''' </summary>
Public Class clsNS_BCCongViec
    Inherits clsEntity
    ''' <summary>
    ''' Named AgentCode without the underscore, a different identifier from Agent_Code in the other
    ''' classes even though VB ignores case.
    ''' </summary>
    Private m_AgentCode As String
    ''' <summary>
    ''' DateTime keeps time of day; it reads Date.MinValue until assigned.
    ''' </summary>
    Private m_NgayLap As DateTime
    Private m_NguoiLap As String
    Private m_CongViec As String
    ''' <summary>
    ''' ThoiGianTH is a String, so it holds text as given, not a parsed time or duration.
    ''' </summary>
    Private m_ThoiGianTH As String
    Private m_KetQua As String
    ''' <summary>
    ''' NguoNhan1 and NguoiNhan2 are separate strings; either may be Nothing.
    ''' </summary>
    Private m_NguoNhan1 As string
    Private m_NguoiNhan2 As string
    ''' <summary>
    ''' Status_Post is free text with no allowed-value check.
    ''' </summary>
    Private m_Status_Post As string
    Public Property AgentCode() As String
        Get
            Return m_AgentCode
        End Get
        Set(ByVal Value As String)
            m_AgentCode = Value
        End Set
    End Property
    Public Property NgayLap() As DateTime
        Get
            Return m_NgayLap
        End Get
        Set(ByVal Value As DateTime)
            m_NgayLap = Value
        End Set
    End Property
    Public Property NguoiLap() As String
        Get
            Return m_NguoiLap
        End Get
        Set(ByVal Value As String)
            m_NguoiLap = Value
        End Set
    End Property
    Public Property CongViec() As String
        Get
            Return m_CongViec
        End Get
        Set(ByVal Value As String)
            m_CongViec = Value
        End Set
    End Property
     Public Property ThoiGianTH() As String
        Get
            Return m_ThoiGianTH
        End Get
        Set(ByVal Value As String)
            m_ThoiGianTH = Value
        End Set
    End Property
    Public Property KetQua() As String
        Get
            Return m_KetQua
        End Get
        Set(ByVal Value As String)
            m_KetQua = Value
        End Set
    End Property
    Public Property NguoNhan1() As String
        Get
            Return m_NguoNhan1
        End Get
        Set(ByVal Value As String)
            m_NguoNhan1 = Value
        End Set
    End Property
    Public Property NguoiNhan2() As String
        Get
            Return m_NguoiNhan2
        End Get
        Set(ByVal Value As String)
            m_NguoiNhan2 = Value
        End Set
    End Property
    Public Property Status_Post() As String
        Get
            Return m_Status_Post
        End Get
        Set(ByVal Value As String)
            m_Status_Post = Value
        End Set
    End Property
    ''' <summary>
    ''' Leaves NgayLap at Date.MinValue and all strings at Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' Forwards ID with the fixed table name tblNS_BCCongViec.
        MyBase.New(ID, "tblNS_BCCongViec")
    End Sub

End Class
