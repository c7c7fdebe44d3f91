''' <summary>
''' A form in which the cboLoaiNganHang selection decides whether a fixed group of six input
''' controls and their six labels is shown. Loading selects the first entry, which runs the change
''' handler and hides the group. Choosing any other entry shows the group again. Both buttons only
''' close the form.
''' </summary>
Public Class frmInBaoNoNH

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' Closes the form, the same action as btnThoat.
        Me.Close()
    End Sub

    Private Sub frmInBaoNoNH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moving from the initial index -1 to 0 raises SelectedIndexChanged, so the group starts
        ' hidden; the combo box must already hold at least one item.
        cboLoaiNganHang.SelectedIndex = 0

    End Sub
    Private Sub cboLoaiNganHang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLoaiNganHang.SelectedIndexChanged
        ' Only index 0 hides the twelve controls; any other index (1, 2 or later) shows all of
        ' them.
        If cboLoaiNganHang.SelectedIndex = 0 Then
            txtNoiCapG.Visible = False
            txtNoiCapN.Visible = False
            txtSoCMNDG.Visible = False
            txtSoCMNDN.Visible = False
            dtNgayCapG.Visible = False
            dtNgayCapN.Visible = False
            lblSoCMNDG.Visible = False
            lblSoCMNDN.Visible = False
            lblNoiCapN.Visible = False
            lblNoiCapG.Visible = False
            lblNgayCapN.Visible = False
            lblNgayCapG.Visible = False
        Else
            txtNoiCapG.Visible = True
            txtNoiCapN.Visible = True
            txtSoCMNDG.Visible = True
            txtSoCMNDN.Visible = True
            dtNgayCapG.Visible = True
            dtNgayCapN.Visible = True
            lblSoCMNDG.Visible = True
            lblSoCMNDN.Visible = True
            lblNoiCapN.Visible = True
            lblNoiCapG.Visible = True
            lblNgayCapN.Visible = True
            lblNgayCapG.Visible = True
        End If
    End Sub
End Class
