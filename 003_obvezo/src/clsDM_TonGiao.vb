''' <summary>
''' Holds one row of tblDM_TonGiao: the name TenTonGiao, an integer TTSuDung and the entry and
''' change audit fields. The properties store and return values unchanged, with no validation, in
''' the same shape as the other tblDM_ classes.
''' </summary>
Public Class clsDM_TonGiao
    Inherits clsEntity
    Private m_TenTonGiao As String
    Private m_NguoiNhap As String
    Private m_NgayNhap As Date
    Private m_NguoiSua As String
    Private m_NgaySua As Date
    Private m_TTSuDung As Integer
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always uses tblDM_TonGiao as the base table name, whatever TableName is supplied.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblDM_TonGiao")
    End Sub
    Public Property TenTonGiao() As String
        Get
            Return m_TenTonGiao
        End Get
        Set(ByVal Value As String)
            m_TenTonGiao = Value
        End Set
    End Property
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
    ''' <summary>
    ''' TTSuDung takes any Integer and reads 0 when never assigned.
    ''' </summary>
    Public Property TTSuDung() As Integer
        Get
            Return m_TTSuDung
        End Get
        Set(ByVal Value As Integer)
            m_TTSuDung = Value
        End Set
    End Property

End Class
