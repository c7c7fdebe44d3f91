''' <summary>
''' Holds one row of tblHT_Nhom_BaoCao, which pairs the integer keys NhomQuyenID and BaoCaoID.
''' Neither key is checked against any other record.
''' </summary>
Public Class clsHT_Nhom_BaoCao
    Inherits clsEntity
    Private m_NhomQuyenID As Integer
    Private m_BaoCaoID As Integer
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Binds ID to tblHT_Nhom_BaoCao; the TableName parameter is ignored.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_Nhom_BaoCao")
    End Sub
    Public Property NhomQuyenID() As Integer
        Get
            Return m_NhomQuyenID
        End Get
        Set(ByVal Value As Integer)
            m_NhomQuyenID = Value
        End Set
    End Property
    Public Property BaoCaoID() As Integer
        Get
            Return m_BaoCaoID
        End Get
        Set(ByVal Value As Integer)
            m_BaoCaoID = Value
        End Set
    End Property

End Class
