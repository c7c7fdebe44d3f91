''' <summary>
''' Name-search dialog: both buttons and the Enter key close it, and frmMainTonGiao then reads its
''' DialogResult and txtTenTonGiao to filter the grid.
''' </summary>
Public Class frmFind

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub btnDongY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDongY.Click
        Me.Close()
    End Sub
    Private Sub frmFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnDongY.PerformClick()
        End If
    End Sub
End Class
