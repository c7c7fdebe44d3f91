Imports PinkieControls

Partial Public Class frmTimKiem
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''*******************thoi cua so tim kiem
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnTim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTim.Click
        ' btnTim carries DialogResult.OK and btnThoat Cancel, so a ShowDialog caller can tell
        ' which one closed the dialog.
        Me.Close()
    End Sub

    ''*******************su kien phim enter
    Private Sub frmTimKiem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' KeyPreview is on, so Enter typed in the keyword box reaches here and acts as
            ' pressing btnTim.
            If e.KeyCode = Keys.Enter Then
                btnTim.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uError("Timkiem.TimKiem_Keydown" & ex.Message)
        End Try

    End Sub

    Private Sub frmTimKiem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
