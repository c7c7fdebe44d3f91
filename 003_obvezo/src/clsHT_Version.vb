''' <summary>
''' Holds one row of tblHT_Version: an integer Version, a creation date, a file name, and four
''' FTP-related strings for server, user, password and update path. Every property stores and
''' returns its value unchanged, and nothing in this class opens any connection.
''' </summary>
Public Class clsHT_Version
    Inherits clsEntity
    Private m_Version As Integer
    Private m_Createdate As Date
    Private m_Filename As String
    Private m_FTPServer As String
    Private m_FTPUser As String
    Private m_FTPPassword As String
    Private m_FTPUpdatePath As String
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always binds ID to tblHT_Version, ignoring TableName.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_Version")
    End Sub
    ''' <summary>
    ''' Version is a single Integer, so comparing two versions is a plain numeric comparison.
    ''' </summary>
    Public Property Version() As Integer
        Get
            Return m_Version
        End Get
        Set(ByVal Value As Integer)
            m_Version = Value
        End Set
    End Property
    Public Property Createdate() As Date
        Get
            Return m_Createdate
        End Get
        Set(ByVal Value As Date)
            m_Createdate = Value
        End Set
    End Property
    Public Property Filename() As String
        Get
            Return m_Filename
        End Get
        Set(ByVal Value As String)
            m_Filename = Value
        End Set
    End Property
    Public Property FTPServer() As String
        Get
            Return m_FTPServer
        End Get
        Set(ByVal Value As String)
            m_FTPServer = Value
        End Set
    End Property
    Public Property FTPUser() As String
        Get
            Return m_FTPUser
        End Get
        Set(ByVal Value As String)
            m_FTPUser = Value
        End Set
    End Property
    ''' <summary>
    ''' Held as an ordinary String property and returned to any caller exactly as it was set.
    ''' </summary>
    Public Property FTPPassword() As String
        Get
            Return m_FTPPassword
        End Get
        Set(ByVal Value As String)
            m_FTPPassword = Value
        End Set
    End Property
    Public Property FTPUpdatePath() As String
        Get
            Return m_FTPUpdatePath
        End Get
        Set(ByVal Value As String)
            m_FTPUpdatePath = Value
        End Set
    End Property

End Class
