''' <summary>
''' Holds one TblKT_InterFaces record in seven private fields behind pass-through properties with no
''' checks. Several names match clsKT_HEADERS (MADT, NGAYCT, LOAICT, STA_POST) with the same types,
''' so values copy across by direct assignment.
''' </summary>
Public Class clsKT_InterFaces
    Inherits clsEntity         ' Kế thừa lớp clsEntity
    Private m_AGENT_CODE As String
    ''' <summary>
    ''' NHACC is a String here but the Integer NhaCC in clsKH_KhachHang and clsKH_KH_TiemNang, so
    ''' moving it between them needs a conversion.
    ''' </summary>
    Private m_NHACC As String
    Private m_MADT As String
    Private m_NGAYCT As DATE
    Private m_LOAICT As String
    ''' <summary>
    ''' A single Decimal amount, kept exactly; no currency or rate field accompanies it in this
    ''' class.
    ''' </summary>
    Private m_SOTIEN As Decimal
    Private m_STA_POST As String
    Public Property AGENT_CODE() As String
        Get
            Return m_AGENT_CODE
        End Get
        Set(ByVal Value As String)
            m_AGENT_CODE = Value
        End Set
    End Property
    Public Property NHACC() As String
        Get
            Return m_NHACC
        End Get
        Set(ByVal Value As String)
            m_NHACC = Value
        End Set
    End Property
    Public Property MADT() As String
        Get
            Return m_MADT
        End Get
        Set(ByVal Value As String)
            m_MADT = Value
        End Set
    End Property
    Public Property NGAYCT() As DATE
        Get
            Return m_NGAYCT
        End Get
        Set(ByVal Value As DATE)
            m_NGAYCT = Value
        End Set
    End Property
    Public Property LOAICT() As String
        Get
            Return m_LOAICT
        End Get
        Set(ByVal Value As String)
            m_LOAICT = Value
        End Set
    End Property
    Public Property SOTIEN() As Decimal
        Get
            Return m_SOTIEN
        End Get
        Set(ByVal Value As Decimal)
            m_SOTIEN = Value
        End Set
    End Property
    Public Property STA_POST() As String
        Get
            Return m_STA_POST
        End Get
        Set(ByVal Value As String)
            m_STA_POST = Value
        End Set
    End Property
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' The table name is passed exactly as written, TblKT_InterFaces, together with the
        ' caller's ID.
        MyBase.New(ID, "TblKT_InterFaces")
    End Sub
End Class
