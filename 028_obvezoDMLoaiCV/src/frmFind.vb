Imports System.Windows.Forms
Public Class frmFind

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnDongY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDongY.Click
        Me.Close()
    End Sub

    Private Sub frmFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter presses btnDongY. Both btnDongY and btnThoat only close the form, so neither sets
        ' a result.
        If e.KeyCode = Keys.Enter Then btnDongY.PerformClick()
    End Sub
End Class
