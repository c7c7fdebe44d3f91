Imports obvezo.DAL
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Public Class frmFind


    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' OK does nothing besides closing the form, the same as the exit button.
    ''' </summary>
    Private Sub btnDongY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDongY.Click
        Me.Close()
    End Sub

    Private Sub frmFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Pressing Enter anywhere the form sees the key acts as if OK were clicked.
        If e.KeyCode = Keys.Enter Then btnDongY.PerformClick()
    End Sub


    Private Sub frmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtTenTP.Focus()
        clsCommon.subLoadComboData_IncludeAll_String(cboTenTP, "CODE", "CITY_NAME", "tblRC_Cities", "")
    End Sub
End Class
