''' <summary>
''' Holds one row of tblHT_Icon: a user name, a menu ID, an icon name and Anh, all as strings. The
''' properties pass values through unchanged, with no checks on format or length.
''' </summary>
Public Class clsHT_Icon
    Inherits clsEntity
    Private m_user_name As String
    Private m_menu_id As String
    Private m_TenIcon As String
    Private m_Anh As String
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always binds to tblHT_Icon with the given ID, ignoring the TableName argument.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_Icon")
    End Sub
    Public Property user_name() As String
        Get
            Return m_user_name
        End Get
        Set(ByVal Value As String)
            m_user_name = Value
        End Set
    End Property
    ''' <summary>
    ''' menu_id is a String, not an Integer, so any matching against other IDs must compare text.
    ''' </summary>
    Public Property menu_id() As String
        Get
            Return m_menu_id
        End Get
        Set(ByVal Value As String)
            m_menu_id = Value
        End Set
    End Property
    Public Property TenIcon() As String
        Get
            Return m_TenIcon
        End Get
        Set(ByVal Value As String)
            m_TenIcon = Value
        End Set
    End Property
    Public Property Anh() As String
        Get
            Return m_Anh
        End Get
        Set(ByVal Value As String)
            m_Anh = Value
        End Set
    End Property

End Class
