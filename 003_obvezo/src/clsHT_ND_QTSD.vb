''' <summary>
''' Holds one row of tblHT_ND_QTSD: an integer NguoiDungID, a content string, and a pair of dates Tu
''' and Den. The class stores these as given and enforces no relationship between them.
''' </summary>
Public Class clsHT_ND_QTSD
    Inherits clsEntity
    Private m_NguoiDungID As Integer
    Private m_NoiDung As String
    Private m_Tu As Date
    Private m_Den As Date
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Passes ID with the fixed name tblHT_ND_QTSD; the TableName argument is not read.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_ND_QTSD")
    End Sub
    Public Property NguoiDungID() As Integer
        Get
            Return m_NguoiDungID
        End Get
        Set(ByVal Value As Integer)
            m_NguoiDungID = Value
        End Set
    End Property
    Public Property NoiDung() As String
        Get
            Return m_NoiDung
        End Get
        Set(ByVal Value As String)
            m_NoiDung = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing requires Tu to be on or before Den. Either date left unset reads as Date.MinValue.
    ''' </summary>
    Public Property Tu() As Date
        Get
            Return m_Tu
        End Get
        Set(ByVal Value As Date)
            m_Tu = Value
        End Set
    End Property
    Public Property Den() As Date
        Get
            Return m_Den
        End Get
        Set(ByVal Value As Date)
            m_Den = Value
        End Set
    End Property

End Class
