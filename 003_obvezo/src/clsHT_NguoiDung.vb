''' <summary>
''' Holds one row of tblHT_NguoiDung: the strings Ten, HoTen, MatKhau, MoTa and MaNhanVien, and an
''' integer TrangThai. The properties store and return values exactly as given. Whatever form
''' MatKhau takes is decided by the code that sets it.
''' </summary>
Public Class clsHT_NguoiDung
    Inherits clsEntity
    Private m_Ten As String
    Private m_HoTen As String
    Private m_MatKhau As String
    Private m_MoTa As String
    Private m_TrangThai As Integer
    Private m_MaNhanVien As String
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Passes ID with the fixed name tblHT_NguoiDung, whatever TableName is supplied.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_NguoiDung")
    End Sub
    Public Property Ten() As String
        Get
            Return m_Ten
        End Get
        Set(ByVal Value As String)
            m_Ten = Value
        End Set
    End Property
    Public Property HoTen() As String
        Get
            Return m_HoTen
        End Get
        Set(ByVal Value As String)
            m_HoTen = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter applies no transformation, so the getter returns the same string the caller set.
    ''' </summary>
    Public Property MatKhau() As String
        Get
            Return m_MatKhau
        End Get
        Set(ByVal Value As String)
            m_MatKhau = Value
        End Set
    End Property
    Public Property MoTa() As String
        Get
            Return m_MoTa
        End Get
        Set(ByVal Value As String)
            m_MoTa = Value
        End Set
    End Property
    ''' <summary>
    ''' TrangThai accepts any Integer and reads 0 until it is set.
    ''' </summary>
    Public Property TrangThai() As Integer
        Get
            Return m_TrangThai
        End Get
        Set(ByVal Value As Integer)
            m_TrangThai = Value
        End Set
    End Property
    Public Property MaNhanVien() As String
        Get
            Return m_MaNhanVien
        End Get
        Set(ByVal Value As String)
            m_MaNhanVien = Value
        End Set
    End Property

End Class
