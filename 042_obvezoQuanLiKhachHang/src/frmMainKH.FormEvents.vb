' Drives a customer-management form built around a master grid (fps) with expandable child rows
' and an editable detail panel beside it. The left panel has two layouts: a narrow one at width
' 242 that shows the detail fields, and a wide one that fills the form and reveals the search
' group box (grbTop) above the grid. The handlers share the mode flags blnCoThem (adding) and
' blnCoSua (editing), which decide what the save button does and are cleared by cancel, selection
' change and a successful edit. Each handler finds the current record the same way: column 3 of
' the active row holds the record ID, and an active row in the expanded child view takes
' precedence over the parent row. Add, edit and delete each end by re-running the search or
' calling prcSetting so that the grid and the button states match again.
Partial Public Class frmMainKH
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Toggles between the two layouts, using the exact width 242 as the test for the narrow state.
    ''' Switching to narrow also reloads the detail panel, but only when btnSua is enabled.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If pnlLeft.Width = 242 Then
                btnShow.Text = "Hiện >>"
                ' In the wide layout the grid spans the form minus 5 pixels and gives up 75 pixels
                ' of height to the search box. For example, a 400-pixel panel leaves the grid 325
                ' pixels.
                pnlLeft.Width = Me.Width - 5
                grbTop.Height = 75
                fps.Height = pnlLeft.Height - 75
            Else
                btnShow.Text = "Ẩn <<"
                pnlLeft.Width = 242
                grbTop.Height = 0
                fps.Height = pnlLeft.Height
                ' Copies the index rather than the value, so both agent combos must list the same
                ' agents in the same order.
                cboDaili1.SelectedIndex = cboTKDaili.SelectedIndex
                If btnSua.Enabled = True Then
                    Dim viewSheet As New FarPoint.Win.Spread.SheetView
                    ' A child row that is selected wins over the parent row. Otherwise the parent
                    ' row's column 3 ID is loaded.
                    viewSheet = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                    If viewSheet.RowCount > 0 And viewSheet.SelectionCount > 0 Then
                        LoadDataToRight(viewSheet.GetValue(viewSheet.ActiveRowIndex, 3))
                    Else
                        LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
                    End If
                End If
                ' Column widths are recomputed because the visible grid area has just changed.
                ColWidthFPSHoaHong()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the current layout when the form is resized. The test here is width greater than 242,
    ''' so the exact value 242 counts as the narrow layout.
    ''' </summary>
    Private Sub frmMainKH_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            If pnlLeft.Width > 242 Then
                ' The wide layout follows the form width, and the grid stays 75 pixels shorter
                ' than the panel so the search box still fits.
                pnlLeft.Width = Me.Width - 5
                fps.Height = pnlLeft.Height - 75
            Else
                ColWidthFPSHoaHong()
                fps.Height = pnlLeft.Height
            End If
        Catch ex As Exception
            clsCommon.uError("Main.SizeChanged " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every grid selection change and drops any pending add or edit. Ghi and Huy are
    ''' disabled and both mode flags are cleared before the panel is refreshed.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            ' bCellDoubleClick suppresses exactly one selection-change pass. It is reset here so
            ' that the next selection is handled normally.
            If bCellDoubleClick = True Then
                bCellDoubleClick = False
                Exit Sub
            End If
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            blnCoThem = False
            blnCoSua = False
            prcHoaHong()
            prcSetting()
            ColWidthFPSHoaHong()
            Dim viewSheet As FarPoint.Win.Spread.SheetView = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
            ' The detail panel is refreshed only in the narrow layout, where it is visible. In the
            ' wide layout the buttons are still reset.
            If pnlLeft.Width = 242 Then
                If viewSheet.RowCount > 0 And viewSheet.SelectionCount > 0 Then
                    ' The ID is converted with CInt and then turned into a string. An empty or
                    ' non-numeric column 3 throws here and ends in the Catch.
                    LoadDataToRight(CInt(viewSheet.GetValue(viewSheet.ActiveRowIndex, 3)).ToString)
                Else
                    LoadDataToRight(CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3)).ToString)
                End If
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.fps_SelectionChanged" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode. Every action button except Ghi and Huy is disabled, and the customer code
    ''' box is locked because the code identifies the record on save.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            blnCoThem = False
            blnCoSua = True
            prcHoaHong()
            btnSua.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnXoa.Enabled = False
            btnThem.Enabled = False
            btnPrint.Enabled = False
            txtMaKH1.Enabled = False
            ' When the wide layout is showing, edit mode first collapses to the narrow layout so
            ' the detail fields become visible. Both branches then load the same record.
            If pnlLeft.Width > 242 Then
                pnlLeft.Width = 242
                grbTop.Height = 0
                fps.Height = pnlLeft.Height
                Dim viewSheet As New FarPoint.Win.Spread.SheetView
                viewSheet = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                If viewSheet.RowCount > 0 And viewSheet.SelectionCount > 0 Then
                    LoadDataToRight(viewSheet.GetValue(viewSheet.ActiveRowIndex, 3))
                Else
                    LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
                End If
            Else
                Dim viewSheet As New FarPoint.Win.Spread.SheetView
                viewSheet = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                If viewSheet.RowCount > 0 And viewSheet.SelectionCount > 0 Then
                    LoadDataToRight(viewSheet.GetValue(viewSheet.ActiveRowIndex, 3))
                Else
                    LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
                End If
            End If

            ' Empty grids are seeded with one row dated now, so the user has a row to fill in. The
            ' agent-commission grid gets this only when chkNhaCC is checked, with the date in
            ' column 0, while the fee grid puts its date in column 2.
            If fpsHHDaiLy_Sheet1.RowCount = 0 And chkNhaCC.Checked = True Then
                fpsHHDaiLy_Sheet1.RowCount = 1
                fpsHHDaiLy_Sheet1.SetValue(0, 0, Now)
            End If
            If fpsFee_Sheet1.RowCount = 0 Then
                fpsFee_Sheet1.RowCount = 1
                fpsFee_Sheet1.SetValue(0, 2, Now)
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.Sua_click" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new entry. The layout is collapsed to narrow first, and the add is refused if
    ''' CheckCBOData fails, in which case the mode flags and buttons stay as they were.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If pnlLeft.Width > 242 Then
                pnlLeft.Width = 242
                fps.Height = pnlLeft.Height
                grbTop.Height = 0
                cboDaili1.SelectedIndex = cboTKDaili.SelectedIndex
            End If
            ' The early Exit Sub skips the closing Cursors.Default line. The cursor reset only
            ' happens on the normal path.
            If CheckCBOData() = False Then 'Phải kiểm tra tất cả các cbo trước khi thêm mới. Nếu ko sẽ bị lỗi. 
                clsCommon.uMsgboxInfo("Hoặc nhóm khách hàng hoặc tỉnh hoặc là huyện chưa có dữ liệu. Bạn hãy kiểm tra lại! ")
                Exit Sub
            End If
            blnCoThem = True
            blnCoSua = False
            DeleteRight()
            ColWidthFPSHoaHong()
            btnThem.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnPrint.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            txtMaKH1.Enabled = True
            ' New customers start marked as in use, and the focus goes to the editable code box.
            chkTTSuDung.Checked = True
            txtMaKH1.Focus()
            ' Setting RowCount to 0 and then 1 discards any previous fee rows. This leaves exactly
            ' one blank row, whose column 2 is dated now.
            fpsFee_Sheet1.RowCount = 0
            fpsFee_Sheet1.RowCount = 1
            fpsFee_Sheet1.SetValue(0, 2, Now)
            ColWidthFPSFee()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.Them_Click " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the district combo filtered by the selected province, but only once bLoad is True.
    ''' The province value is appended to the filter text unquoted.
    ''' </summary>
    Private Sub cboTinh1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If bLoad = True Then
            clsCommon.subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "TinhID =" & cboTinh1.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Saves according to the mode flags. Add mode validates the code, name and responsible staff
    ''' fields, then checks the customer-group list and rejects a duplicate code. Edit mode only
    ''' requires a name. If neither flag is set, nothing is saved.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGhi.Click

        Try
            Dim _sFilter As String
            Cursor.Current = Cursors.WaitCursor
            If blnCoThem Then
                If txtMaKH1.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Mã Khách hàng không được trống")
                    txtMaKH1.Focus()
                ElseIf txtTenKH1.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Tên Khách hàng không được trống")
                    txtTenKH1.Focus()
                ElseIf txtNVPhuTrach1.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo(" Nhân viên chăm sóc khách hàng không được trống")
                    txtMaNVPhuTrach1.Focus()
                Else
                    If cboNhomKH.Items.Count = 0 Then
                        clsCommon.uMsgboxInfo("Bạn chưa nhập nhóm khách hàng nào cho Đại lý này. Hãy nhập nhóm khách hàng trước")
                        Exit Sub
                    End If

                    ' Single quotes in the code are doubled so that a value such as O'Ha stays one
                    ' string literal in the filter.
                    _sFilter = "MaKhachHang = '" & txtMaKH1.Text.Trim.Replace("'", "''") & "'"
                    ' fcnKiemtra returning 0 is treated as "no existing customer with this code".
                    If fcnKiemtra(_sFilter) = 0 Then
                        Dim objKH_KhachHang As New clsKH_KhachHang
                        GetData(objKH_KhachHang, True)
                        If fcnKiemTraHoaHong() = True Then
                            ' VB's And does not short-circuit, so all four calls run: the customer
                            ' update and the commission, agent-commission and fee inserts. The
                            ' result is reported as success only if every one returns True.
                            If objKH_KhachHang.Update And fcnInsertHoaHong(objKH_KhachHang.MaKhachHang) And fcnInsertHoaHongDaiLy(objKH_KhachHang.MaKhachHang) And fcnInsertFee(objKH_KhachHang.MaKhachHang) = True Then
                                clsCommon.uMsgboxInfo(" Thêm mới thành công ")
                                ' After a successful add, the search is re-run to show the new
                                ' row. Clicking Them then starts a fresh blank entry, so the form
                                ' stays in add mode.
                                btnTKTimKiem.PerformClick()
                                btnThem.PerformClick()
                            Else
                                clsCommon.uMsgboxInfo(" Thêm mới không thành công ")
                            End If
                        Else
                            clsCommon.uMsgboxInfo(" Hoa hồng phải là số. Hãy kiểm tra lại")
                        End If
                        objKH_KhachHang = Nothing
                    Else
                        clsCommon.uMsgboxInfo("Trùng mã khách hàng, Hãy nhập lại")
                        txtMaKH1.Focus()
                    End If
                End If
            End If

            If blnCoSua Then
                If txtTenKH1.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Tên Khách hàng không được trống")
                    txtTenKH1.Focus()
                Else
                    Dim iID As Integer
                    ' The record ID is read from the same row precedence used when the record was
                    ' loaded. Changing the selection before saving would already have cleared
                    ' blnCoSua in fps_SelectionChanged.
                    Dim viewSheet As FarPoint.Win.Spread.SheetView = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                    If viewSheet.RowCount > 0 And viewSheet.SelectionCount > 0 Then
                        iID = viewSheet.GetValue(viewSheet.ActiveRowIndex, 3)
                    Else
                        iID = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3)
                    End If
                    ' Builds the customer object from the stored ID and table name. GetData is
                    ' called with False, which differs from the add path.
                    Dim objKH_KhachHang As New clsKH_KhachHang(iID, "tblKh_KhachHang")
                    GetData(objKH_KhachHang, False)
                    If fcnKiemTraHoaHong() = True Then
                        If objKH_KhachHang.Update And fcnInsertHoaHong(objKH_KhachHang.MaKhachHang) And fcnInsertHoaHongDaiLy(objKH_KhachHang.MaKhachHang) And fcnInsertFee(objKH_KhachHang.MaKhachHang) = True Then
                            clsCommon.uMsgboxInfo(" Cập nhật thành công ")
                            ' A successful edit leaves edit mode through prcSetting and clears
                            ' both flags. Unlike an add, it does not re-run the search.
                            blnCoSua = False
                            prcSetting()
                            blnCoThem = False
                            blnCoSua = False
                            prcHoaHong()
                        Else
                            clsCommon.uMsgboxInfo(" Cập nhật không thành công ")
                        End If
                    Else
                        clsCommon.uMsgboxInfo(" Hoa hồng phải là số. Hãy kiểm tra lại")
                    End If
                End If
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.Ghi_Click " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the staff code box looks up the responsible staff member, doing the same as
    ''' clicking btnNVPhuTrach.
    ''' </summary>
    Private Sub txtMaNVPhuTrach1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNVPhuTrach1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                GetNVPhuTrach()
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.txtNVPhuTrach1_KeyDown " & ex.Message)
        End Try
    End Sub

    Private Sub btnNVPhuTrach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNVPhuTrach.Click
        Try
            GetNVPhuTrach()
        Catch ex As Exception
            clsCommon.uError("MainKH.btnNVPhuTrach1_click " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the active customer only when tblKH_HopDong has no rows for its code in column 0.
    ''' The confirmation shows the column 1 text, while the record ID comes from column 3.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim viewSheet As New FarPoint.Win.Spread.SheetView
            viewSheet = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
            Dim sID As String
            Dim iID As Integer
            Dim strSQL As String
            If viewSheet.RowCount > 0 And viewSheet.SelectionCount > 0 Then
                ' Appending an empty string before CStr turns a Nothing cell into an empty string,
                ' and the quotes are doubled as in the save path.
                strSQL = "SELECT ID FROM tblKH_HopDong where MaKhachHang = '" & CStr(viewSheet.GetValue(viewSheet.ActiveRowIndex, 0) & "").Replace("'", "''") & "'"
                sID = viewSheet.GetValue(viewSheet.ActiveRowIndex, 1)
                iID = viewSheet.GetValue(viewSheet.ActiveRowIndex, 3)
            Else
                strSQL = "SELECT ID FROM tblKH_HopDong where MaKhachHang = '" & CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) & "").Replace("'", "''") & "'"
                sID = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
                iID = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3)
            End If
            Dim oConn As clsDAL
            Dim dsKT As New DataSet
            oConn = New clsDAL("SQLSERVER")
            dsKT = oConn.fcnExecQuery(strSQL, "tbl")
            ' Any related contract row blocks the delete entirely, and the user is not asked to
            ' confirm.
            If dsKT.Tables(0).Rows.Count > 0 Then
                clsCommon.uMsgboxInfo(" Có dữ liệu liên quan. Không thể xóa!")
            Else
                If clsCommon.uQuestionYesNo("Bạn có muốn xóa [" & sID & "] không?") = Windows.Forms.DialogResult.Yes Then
                    Dim objKH_NhomKH As New clsKH_KhachHang(iID, "tblKH_NhomKH")
                    ' The commission rows for the customer are deleted first, and the customer
                    ' record is deleted afterwards through Delete.
                    strSQL = " DELETE tblKH_HoaHongVeQT where MaKhachHang =N'" & (objKH_NhomKH.MaKhachHang & "").Replace("'", "''") & "'"
                    oConn.fcnExecNonQuery(strSQL)
                    oConn = Nothing 'giải phóng oConn
                    dsKT = Nothing  'giải phóng dsKT
                    If objKH_NhomKH.Delete Then
                        clsCommon.uMsgboxInfo("Xóa dữ liệu thành công!")
                        ' After a delete, the search is re-run, the detail panel is cleared and
                        ' the buttons are reset.
                        btnTKTimKiem.PerformClick()
                        DeleteRight()
                        prcSetting()
                    End If
                End If
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMTinh.Xoa" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the parent group code box runs the same lookup as btnMaNhomCha.
    ''' </summary>
    Private Sub txtMaNhomCha1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNhomCha1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                GetMaNhomCha()
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.MaNhomCha1_Keydown " & ex.Message)
        End Try
    End Sub

    Private Sub btnMaNhomCha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMaNhomCha.Click
        Try
            GetMaNhomCha()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainKh.btnMaNhomCha_Click " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The handled version of the province change reloads the districts whenever a province is
    ''' picked after bLoad is set.
    ''' </summary>
    Private Sub cboTinh1_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTinh1.SelectedIndexChanged
        If bLoad Then
            clsCommon.subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "TinhID=" & cboTinh1.SelectedValue)

        End If
    End Sub

    ''' <summary>
    ''' A search province value of 0 loads every district without a filter. Any other value limits
    ''' the districts to that province, and both variants add an include-all entry.
    ''' </summary>
    Private Sub cboTKTinh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTKTinh.SelectedIndexChanged
        If bLoad Then
            If cboTKTinh.SelectedValue = 0 Then
                clsCommon.subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")
            Else
                clsCommon.subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "TinhID=" & cboTKTinh.SelectedValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the filter from the search fields and reloads the grid. Ghi, Xoa and the usage-status
    ''' combo call this through PerformClick.
    ''' </summary>
    Private Sub btnTKTimKiem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTKTimKiem.Click
        Dim strTimKiem As String = ""
        Try
            strTimKiem = GetStrTimKiem()
            LoadData(strTimKiem)
        Catch ex As Exception
            clsCommon.uError("MainKH.btnTKTimKiem_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the usage-status filter re-runs the search straight away.
    ''' </summary>
    Private Sub TTSuDung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTTSuDung.SelectedIndexChanged
        btnTKTimKiem.PerformClick()
    End Sub

    ''' <summary>
    ''' Cancels add or edit. With an empty grid it only resets the buttons. Otherwise it reloads the
    ''' record from the current row before clearing the mode flags.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Try
            If fps_Sheet1.RowCount = 0 Then
                prcSetting()
                Exit Sub
            End If
            Dim viewSheet As New FarPoint.Win.Spread.SheetView
            viewSheet = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
            If viewSheet.RowCount > 0 And viewSheet.SelectionCount > 0 Then
                LoadDataToRight(viewSheet.GetValue(viewSheet.ActiveRowIndex, 3))
            ElseIf fps_Sheet1.SelectionCount > 0 And fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) <> "" Then
                LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
            End If
            prcSetting()
            blnCoThem = False
            blnCoSua = False
            prcHoaHong()
        Catch ex As Exception
            clsCommon.uError("MainKH.btnHuy_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each child view is given its column widths when the grid creates it on expansion.
    ''' </summary>
    Private Sub fps_ChildViewCreated(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChildViewCreatedEventArgs) Handles fps.ChildViewCreated
        ColWidthSheet(e.SheetView)
    End Sub
End Class
