''' <summary>
''' Holds one row of tblHT_BaoCao: four strings, namely a code, a name, a DLL file name and a
''' description. The properties only store and return text, so the object carries these values
''' between callers and clsEntity.
''' </summary>
Public Class clsHT_BaoCao
    Inherits clsEntity
    Private m_MABAOCAO As String
    Private m_TENBAOCAO As String
    Private m_TENFILEDLL As String
    Private m_MOTA As String
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Passes ID with the fixed name tblHT_BaoCao; TableName is not used.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_BaoCao")
    End Sub
    Public Property MABAOCAO() As String
        Get
            Return m_MABAOCAO
        End Get
        Set(ByVal Value As String)
            m_MABAOCAO = Value
        End Set
    End Property
    Public Property TENBAOCAO() As String
        Get
            Return m_TENBAOCAO
        End Get
        Set(ByVal Value As String)
            m_TENBAOCAO = Value
        End Set
    End Property
    ''' <summary>
    ''' Stores only the file name as text. Nothing in this class loads that file or checks that it
    ''' exists.
    ''' </summary>
    Public Property TENFILEDLL() As String
        Get
            Return m_TENFILEDLL
        End Get
        Set(ByVal Value As String)
            m_TENFILEDLL = Value
        End Set
    End Property
    Public Property MOTA() As String
        Get
            Return m_MOTA
        End Get
        Set(ByVal Value As String)
            m_MOTA = Value
        End Set
    End Property

End Class
