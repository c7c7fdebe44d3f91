''' <summary>
''' Holds one row of tblHT_ND_Quyen, which pairs two integer keys, NguoiDungID and NhomQuyenID. Both
''' keys are stored without range or existence checks.
''' </summary>
Public Class clsHT_ND_Quyen
    Inherits clsEntity
    Private m_NguoiDungID As Integer
    Private m_NhomQuyenID As Integer
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always binds ID to tblHT_ND_Quyen.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        MyBase.New(ID, "tblHT_ND_Quyen")
    End Sub
    Public Property NguoiDungID() As Integer
        Get
            Return m_NguoiDungID
        End Get
        Set(ByVal Value As Integer)
            m_NguoiDungID = Value
        End Set
    End Property
    Public Property NhomQuyenID() As Integer
        Get
            Return m_NhomQuyenID
        End Get
        Set(ByVal Value As Integer)
            m_NhomQuyenID = Value
        End Set
    End Property

End Class
