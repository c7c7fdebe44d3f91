''' <summary>
''' Search dialog that fills cboTinh from tblDM_Tinh when opened and closes on either button;
''' pressing Enter in the keyword box works like OK.
''' </summary>
Public Class frmTimKiem

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmTimKiem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Focus is set before the combo load, so the keyword box has the cursor as the form
            ' opens.
            txtTuKhoa.Focus()
            'Nạp thông tin cboTinh cho Tỉnh
            clsCommon.subLoadComboData_IncludeAll(cboTinh, "ID", "TenTinh", "tblDM_Tinh", "")
        Catch ex As Exception
            clsCommon.uError("TimKiem.TimKiem_Load" & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub txtTuKhoa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTuKhoa.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' PerformClick runs btnGhi_Click, the same handler the OK button uses, so Enter
                ' closes the form.
                Me.btnOK.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uError("TimKiem.TuKhoa_KeyDown" & ex.Message)
        End Try
    End Sub

End Class
