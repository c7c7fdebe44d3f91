' A search dialog whose search and exit buttons both just close it; pressing Enter on the form
' clicks the search button, so Enter closes it too.
Partial Public Class frmTimKiem
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Code xử lý của Form "
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does no search itself; like btnThoat, it only closes the form.
    ''' </summary>
    Private Sub btnTim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTim.Click
        Me.Close()
    End Sub

    Private Sub frmTimKiem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Sends Enter through btnTim so it behaves the same as the search button.
            If e.KeyCode = Keys.Enter Then btnTim.PerformClick()
        Catch ex As Exception
            ' Any exception from forwarding the key is reported through clsCommon.uError rather
            ' than passed up.
            clsCommon.uError("MainKH_NhomKH :: LoadData " & ex.Message)
        End Try
    End Sub
#End Region

    Private Sub frmTimKiem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
