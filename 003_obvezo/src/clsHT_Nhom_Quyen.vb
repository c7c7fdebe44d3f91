''' <summary>
''' Holds one row of tblHT_Nhom_Quyen: the integer keys NhomQuyenID and QuyenID plus four integer
''' values Xem, Them, Sua and Xoa. Each property stores and returns its value unchanged, so
''' interpreting the four values is left to the callers.
''' </summary>
Public Class clsHT_Nhom_Quyen
    Inherits clsEntity
    Private m_NhomQuyenID As Integer
    Private m_QuyenID As Integer
    Private m_Xem As Integer
    Private m_Them As Integer
    Private m_Sua As Integer
    Private m_Xoa As Integer
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always passes tblHT_Nhom_Quyen to clsEntity with the given ID.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_Nhom_Quyen")
    End Sub
    Public Property NhomQuyenID() As Integer
        Get
            Return m_NhomQuyenID
        End Get
        Set(ByVal Value As Integer)
            m_NhomQuyenID = Value
        End Set
    End Property
    Public Property QuyenID() As Integer
        Get
            Return m_QuyenID
        End Get
        Set(ByVal Value As Integer)
            m_QuyenID = Value
        End Set
    End Property
    ''' <summary>
    ''' Xem, Them, Sua and Xoa are Integers, not Booleans. Any number is accepted, and each reads 0
    ''' until it is assigned.
    ''' </summary>
    Public Property Xem() As Integer
        Get
            Return m_Xem
        End Get
        Set(ByVal Value As Integer)
            m_Xem = Value
        End Set
    End Property
    Public Property Them() As Integer
        Get
            Return m_Them
        End Get
        Set(ByVal Value As Integer)
            m_Them = Value
        End Set
    End Property
    Public Property Sua() As Integer
        Get
            Return m_Sua
        End Get
        Set(ByVal Value As Integer)
            m_Sua = Value
        End Set
    End Property
    Public Property Xoa() As Integer
        Get
            Return m_Xoa
        End Get
        Set(ByVal Value As Integer)
            m_Xoa = Value
        End Set
    End Property

End Class
