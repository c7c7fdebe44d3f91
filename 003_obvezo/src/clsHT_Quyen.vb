''' <summary>
''' Holds one row of tblHT_Quyen: the strings Ma, Ten, level_, type, submn_name, content_e, icon,
''' hint_v and hint_e, plus an integer visible. The properties pass values through unchanged, with
''' no validation, so the meaning of each value is set by the code that reads them.
''' </summary>
Public Class clsHT_Quyen
    Inherits clsEntity
    Private m_Ma As String
    Private m_Ten As String
    Private m_level_ As String
    Private m_visible As Integer
    Private m_type As String
    Private m_submn_name As String
    Private m_content_e As String
    Private m_icon As String
    Private m_hint_v As String
    Private m_hint_e As String
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Binds ID to the fixed name tblHT_Quyen; the TableName argument is not read.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_Quyen")
    End Sub
    Public Property Ma() As String
        Get
            Return m_Ma
        End Get
        Set(ByVal Value As String)
            m_Ma = Value
        End Set
    End Property
    Public Property Ten() As String
        Get
            Return m_Ten
        End Get
        Set(ByVal Value As String)
            m_Ten = Value
        End Set
    End Property
    ''' <summary>
    ''' level_ is kept as a String, so comparing levels as numbers requires converting them first;
    ''' as text, "10" sorts before "9".
    ''' </summary>
    Public Property level_() As String
        Get
            Return m_level_
        End Get
        Set(ByVal Value As String)
            m_level_ = Value
        End Set
    End Property
    ''' <summary>
    ''' visible is an Integer, not a Boolean, so any value is stored as given, and it defaults to 0.
    ''' </summary>
    Public Property visible() As Integer
        Get
            Return m_visible
        End Get
        Set(ByVal Value As Integer)
            m_visible = Value
        End Set
    End Property
    ''' <summary>
    ''' The brackets escape the Visual Basic keyword Type so it can be used as a property name.
    ''' Callers can still write obj.type.
    ''' </summary>
    Public Property [type]() As String
        Get
            Return m_type
        End Get
        Set(ByVal Value As String)
            m_type = Value
        End Set
    End Property
    Public Property submn_name() As String
        Get
            Return m_submn_name
        End Get
        Set(ByVal Value As String)
            m_submn_name = Value
        End Set
    End Property
    Public Property content_e() As String
        Get
            Return m_content_e
        End Get
        Set(ByVal Value As String)
            m_content_e = Value
        End Set
    End Property
    Public Property icon() As String
        Get
            Return m_icon
        End Get
        Set(ByVal Value As String)
            m_icon = Value
        End Set
    End Property
    Public Property hint_v() As String
        Get
            Return m_hint_v
        End Get
        Set(ByVal Value As String)
            m_hint_v = Value
        End Set
    End Property
    Public Property hint_e() As String
        Get
            Return m_hint_e
        End Get
        Set(ByVal Value As String)
            m_hint_e = Value
        End Set
    End Property

End Class
