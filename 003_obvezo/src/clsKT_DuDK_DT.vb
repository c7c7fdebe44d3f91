''' <summary>
''' Holds one tblKT_DuDK_DT record in five pass-through properties with no validation or derived
''' values.
''' </summary>
Public Class clsKT_DuDK_DT
    Inherits clsEntity
    ''' <summary>
    ''' An Integer defaulting to 0; nothing here checks that it matches the ID of any clsKT_DuDK
    ''' object.
    ''' </summary>
    Private m_DuDK_ID As Integer
    Private m_Ma_DT As String
    Private m_Ten_DT As String
    Private m_DuDK_NT As Decimal
    ''' <summary>
    ''' Stored separately from DuDK_NT; neither is computed from the other.
    ''' </summary>
    Private m_DuDK As Decimal

    Public Property DuDK_ID() As Integer
        Get
            Return m_DuDK_ID
        End Get
        Set(ByVal Value As Integer)
            m_DuDK_ID = Value
        End Set
    End Property
    Public Property Ma_DT() As String
        Get
            Return m_Ma_DT
        End Get
        Set(ByVal Value As String)
            m_Ma_DT = Value
        End Set
    End Property
    Public Property Ten_DT() As String
        Get
            Return m_Ten_DT
        End Get
        Set(ByVal Value As String)
            m_Ten_DT = Value
        End Set
    End Property
    Public Property DuDK_NT() As Decimal
        Get
            Return m_DuDK_NT
        End Get
        Set(ByVal Value As Decimal)
            m_DuDK_NT = Value
        End Set
    End Property
    Public Property DuDK() As Decimal
        Get
            Return m_DuDK
        End Get
        Set(ByVal Value As Decimal)
            m_DuDK = Value
        End Set
    End Property
    ''' <summary>
    ''' Leaves DuDK_ID and both amounts at 0 and the strings at Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' ID goes to clsEntity unchanged alongside the literal table name tblKT_DuDK_DT.
        MyBase.New(ID, "tblKT_DuDK_DT")
    End Sub
End Class
