''' <summary>
''' Holds one tblDM_LoaiCV row. Unlike the other lookup classes, it has no TTSuDung field.
''' </summary>
Public Class clsDM_LoaiCV
    Inherits clsEntity
    ''' <summary>
    ''' The five backing fields have no initializers, so the strings read as Nothing and the dates
    ''' as #1/1/0001# (Date.MinValue) until assigned.
    ''' </summary>
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date
    Private m_TenLoaiCV As String
    ''' <summary>
    ''' Does no setup of its own; VB implicitly runs clsEntity's parameterless constructor first.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' TableName is ignored; the base always receives "tblDM_LoaiCV".
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' VB requires this base call to be the constructor's first statement.
        MyBase.New(ID, "tblDM_LoaiCV")
    End Sub
    ''' <summary>
    ''' Each property stores and returns its value unchanged, with no checks on Nothing, empty
    ''' strings or date range.
    ''' </summary>
    Public Property NguoiNhap() As String
        Get
            Return m_NguoiNhap
        End Get
        Set(ByVal Value As String)
            m_NguoiNhap = Value
        End Set
    End Property
    Public Property NgayNhap() As Date
        Get
            Return m_NgayNhap
        End Get
        Set(ByVal Value As Date)
            m_NgayNhap = Value
        End Set
    End Property
    Public Property NguoiSua() As String
        Get
            Return m_NguoiSua
        End Get
        Set(ByVal Value As String)
            m_NguoiSua = Value
        End Set
    End Property
    Public Property NgaySua() As Date
        Get
            Return m_NgaySua
        End Get
        Set(ByVal Value As Date)
            m_NgaySua = Value
        End Set
    End Property
    Public Property TenLoaiCV() As String
        Get
            Return m_TenLoaiCV
        End Get
        Set(ByVal Value As String)
            m_TenLoaiCV = Value
        End Set
    End Property

End Class
