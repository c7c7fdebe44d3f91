' Handles one part of the employee form: the print button builds an SQL filter from the search
' controls, and degree rows are added to and removed from the FpSpread1 grid. Other handlers clear
' the photo and move focus on Enter. btnIn_Click gathers one " AND ..." clause per active search
' control and hands the combined string to subIn. btnAdd_Click appends grid rows without touching
' the database, while btnRemove_Click both drops the active grid row and deletes its tblNS_NV_Bang
' record by the ID in column 2. The KeyPress handlers form a fixed Enter-key path through the
' entry fields, and each search control jumps straight to btnFind.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports obvezo.CustomerViewer
Imports obvezo.EmployViewer
Imports obvezo.DAL
Imports FarPoint.Win.Spread
Partial Public Class frmMainNhanVien
    Inherits System.Windows.Forms.Form

    'Delegate event
    Public Delegate Sub SaveEventHandler()


    ''' <summary>
    ''' Builds the WHERE fragment for subIn. Each clause starts with " AND ", so the result is meant
    ''' to follow an existing condition, and it stays an empty string when no filter is set.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Try
            Dim strW As String
            strW = ""
            If txtTKTenNV.Text.Trim <> "" Then
                ' Single quotes are doubled and the text is wrapped in %...% for a substring
                ' match, so ab'c becomes LIKE N'%ab''c%'. The N prefix keeps Vietnamese characters
                ' intact.
                strW &= " AND TenNhanVien LIKE N'%" & txtTKTenNV.Text.Replace("'", "''") & "%' "
            End If
            ' A selected value of "0" stands for no agent filter, and any other value is matched
            ' exactly against Agent_Code.
            If cboTKDaiLy.SelectedValue <> "0" Then
                strW &= " AND Agent_Code =N'" & cboTKDaiLy.SelectedValue & "' "
            End If
            If dtTKNgayHetHan.Checked Then
                ' Both sides are converted with SQL Server style 103 (dd/mm/yyyy), so the picker
                ' value must be formatted as dd/MM/yyyy to match. An employee qualifies if at
                ' least one of their tblNS_NV_Bang rows has NgayHetHan on or before the chosen
                ' date.
                strW &= " AND MaNhanVien in (SELECT MaNhanVien FROM tblNS_NV_Bang WHERE Convert(datetime,NgayHetHan,103) <= convert(datetime,'" & Format(dtTKNgayHetHan.Value, "dd/MM/yyyy") & "',103)) "
            End If
            ' For these ID combos, a value of 0 or less means "all", and only a positive ID adds a
            ' filter.
            If cboTKPhongBan.SelectedValue > 0 Then
                strW &= " AND PhongBanID = " & cboTKPhongBan.SelectedValue
            End If
            If cboTKTrinhDo.SelectedValue > 0 Then
                strW &= " AND TrinhDoID = " & cboTKTrinhDo.SelectedValue
            End If
            If cboTKTinh.SelectedValue > 0 Then
                strW &= " AND TinhID = " & cboTKTinh.SelectedValue
            End If
            If cboTKHuyen.SelectedValue > 0 Then
                strW &= " AND HuyenID = " & cboTKHuyen.SelectedValue
            End If
            If cboTKChucVu.SelectedValue > 0 Then
                strW &= " AND ChucVuID = " & cboTKChucVu.SelectedValue
            End If
            ' Index 1 keeps rows with TTSuDung = 1 and index 2 keeps rows with TTSuDung = 0. Index
            ' 0 or any other index adds no clause.
            If cboTTSuDung.SelectedIndex = 1 Then
                strW &= " AND TTSuDung = 1"
            End If
            If cboTTSuDung.SelectedIndex = 2 Then
                strW &= " AND TTSuDung = 0"
            End If
            subIn(strW)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The PictureBox is emptied before the old image is disposed, so the control never holds a
    ''' disposed image. A Nothing image is simply skipped.
    ''' </summary>
    Private Sub btnXoaAnh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoaAnh.Click
        Dim oldImage As Image = PictureBox1.Image
        PictureBox1.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Adds the selected degree from cboBangCap as a new grid row in memory only. Nothing is
    ''' written to the database here.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' The duplicate check compares the display text in column 0 exactly, so the same
            ' degree cannot be added twice while it is listed.
            For intRow As Integer = 0 To FpSpread1_Sheet1.RowCount - 1
                If FpSpread1_Sheet1.GetText(intRow, 0) = cboBangCap.Text Then
                    clsCommon.uMsgboxInfo(" Bằng cấp này đã có ")
                    Exit Sub
                End If
            Next

            With FpSpread1_Sheet1
                ' RowCount is raised first, so RowCount - 1 is the index of the new last row. The
                ' new row gets the name in column 0, today's date in column 1 and the degree ID in
                ' column 3. Column 2, which btnRemove_Click reads as the record ID, is not written
                ' here.
                .RowCount += 1
                .SetText(.RowCount - 1, 0, cboBangCap.Text)
                .SetValue(.RowCount - 1, 1, Today())
                .SetValue(.RowCount - 1, 3, cboBangCap.SelectedValue)
            End With

        Catch ex As Exception
            clsCommon.uError("btnCalculation_Click: " & ex.Message)
        End Try
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim clsData As New clsDAL("SQLSERVER")
        Try
            ' Column 2 of the active row is read as the tblNS_NV_Bang record ID.
            Dim intID As Integer = FpSpread1_Sheet1.GetValue(FpSpread1_Sheet1.ActiveRowIndex, 2)
            Dim strSQL As String
            strSQL = " DELETE FROM tblNS_NV_Bang WHERE ID =" & intID
            ' The grid row is removed before the DELETE runs. When fcnExecNonQuery returns False,
            ' only a generic message is shown and the row is already gone from the grid.
            FpSpread1_Sheet1.RemoveRows(FpSpread1_Sheet1.ActiveRowIndex, 1)
            If clsData.fcnExecNonQuery(strSQL) = False Then
                clsCommon.uMsgboxInfo("Lỗi")
                Exit Sub
            End If
        Catch ex As Exception
            clsCommon.uError("btnRemove_Click: " & ex.Message)
        End Try
    End Sub

    'Nhaptab(Enter)
    Private Sub cboDaiLy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDaiLy.KeyPress
        ' Enter-key path for the entry fields: cboDaiLy, txtMaNV, txtTenNV, a radio button,
        ' dtNgaySinh, dtNgayVaoCT, cboTonGiao, cboDanToc and onward through the contact, bank,
        ' department and location fields, then txtGhiChu, chbTTSuDung, cboBangCap and finally
        ' btnAdd. Each handler only moves focus.
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtMaNV.Focus()
        End If
    End Sub
    Private Sub txtMaNV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaNV.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtTenNV.Focus()
        End If
    End Sub
    Private Sub txtTenNV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenNV.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            rdbGTNam.Focus()
        End If
    End Sub
    ''' <summary>
    ''' rdbGTNam and rdbGTNu both lead to dtNgaySinh, so Enter leaves the radio pair whichever one
    ''' has focus.
    ''' </summary>
    Private Sub rdbGTNam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbGTNam.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            dtNgaySinh.Focus()
        End If
    End Sub
    Private Sub rdbGTNu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rdbGTNu.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            dtNgaySinh.Focus()
        End If
    End Sub
    Private Sub dtNgaySinh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtNgaySinh.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            dtNgayVaoCT.Focus()
        End If
    End Sub
    Private Sub dtNgayVaoCT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtNgayVaoCT.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            cboTonGiao.Focus()
        End If
    End Sub
    Private Sub cboTonGiao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTonGiao.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            cboDanToc.Focus()
        End If
    End Sub
    Private Sub cboDanToc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDanToc.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtSoCMTND.Focus()
        End If
    End Sub
    Private Sub txtSoCMTND_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoCMTND.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtDienThoaiNR.Focus()
        End If
    End Sub
    Private Sub txtDienThoaiNR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDienThoaiNR.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtDienThoaiDD.Focus()
        End If
    End Sub
    Private Sub txtDienThoaiDD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDienThoaiDD.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtHoKhauTT.Focus()
        End If
    End Sub
    Private Sub txtHoKhauTT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoKhauTT.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtDiaChi.Focus()
        End If
    End Sub
    Private Sub txtDiaChi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiaChi.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtEmail.Focus()
        End If
    End Sub
    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtYMnick.Focus()
        End If
    End Sub
    Private Sub txtYMnick_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYMnick.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            chbDoanVien.Focus()
        End If
    End Sub
    ''' <summary>
    ''' chbDoanVien and chbDangVien both go to txtSoTaiKhoan, so Enter on chbDoanVien passes over
    ''' chbDangVien.
    ''' </summary>
    Private Sub chbDoanVien_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chbDoanVien.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtSoTaiKhoan.Focus()
        End If
    End Sub
    Private Sub chbDangVien_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chbDangVien.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtSoTaiKhoan.Focus()
        End If
    End Sub
    Private Sub txtSoTaiKhoan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoTaiKhoan.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtNganHang.Focus()
        End If
    End Sub
    Private Sub txtNganHang_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNganHang.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            cboPhongBan.Focus()
        End If
    End Sub
    Private Sub cboPhongBan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPhongBan.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            cboChucVu.Focus()
        End If
    End Sub
    Private Sub cboChucVu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboChucVu.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            cboTrinhDo.Focus()
        End If
    End Sub
    Private Sub cboTrinhDo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTrinhDo.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            cboTinh.Focus()
        End If
    End Sub
    Private Sub cboTinh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTinh.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            cboHuyen.Focus()
        End If
    End Sub
    Private Sub cboHuyen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboHuyen.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            txtGhiChu.Focus()
        End If
    End Sub
    Private Sub txtGhiChu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGhiChu.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            chbTTSuDung.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter on chbTTSuDung moves focus to cboBangCap, the start of the degree entry area.
    ''' </summary>
    Private Sub chbTTSuDung_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chbTTSuDung.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            cboBangCap.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The path ends on btnAdd. Because Enter on a focused button clicks it, a second Enter adds
    ''' the selected degree to the grid.
    ''' </summary>
    Private Sub cboBangCap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBangCap.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnAdd.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Every search-panel control, including txtThangSinh and dtTKNgayHetHan, sends focus straight
    ''' to btnFind instead of to the next search field.
    ''' </summary>
    Private Sub cboTKDaiLy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTKDaiLy.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub
    Private Sub txtThangSinh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThangSinh.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub
    Private Sub txtTKTenNV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKTenNV.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub
    Private Sub cboTKPhongBan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTKPhongBan.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub
    Private Sub cboTKTrinhDo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTKTrinhDo.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub
    Private Sub cboTKChucVu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTKChucVu.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub
    Private Sub cboTKTinh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTKTinh.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub
    Private Sub cboTKHuyen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTKHuyen.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub
    Private Sub dtTKNgayHetHan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtTKNgayHetHan.KeyPress
        If (e.KeyChar = ChrW(Keys.Return)) Then
            btnFind.Focus()
        End If
    End Sub

End Class
