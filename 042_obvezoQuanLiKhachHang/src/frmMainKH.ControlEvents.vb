' Handles the control events of frmMainKH: printing, refreshing the search, Enter-key navigation
' and editing of the form's grids. Printing reads the selected agent's row from tblRC_Agents, its
' logo and the current user's TenNhanVien, and copies them into parameters of rptDanhSach and
' rptChiTiet. cboIn then decides which report is filled from fcnGetPrintChiTiet or
' fcnGetPrintDanhSach and shown in frmInDanhSach. Combo handlers act only while the shared flag
' bLoad is True; they reload the group combos and re-run the search by calling
' btnTKTimKiem.PerformClick. Grid handlers read the shared flags blnCoThem, blnCoSua and
' btnGhi.Enabled to decide whether rows may be added, removed or looked up.
Imports obvezo.DAL
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports CrystalDecisions.CrystalReports.Engine
Imports obvezo.CustomerViewer
Partial Public Class frmMainKH
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

    ''' <summary>
    ''' Builds both Crystal reports on every click and fills their header parameters before choosing
    ''' a report, so each branch can show a finished report. If any lookup returns no rows, the
    ''' Rows(0) access throws, and the Catch reports the error instead of showing a report.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frmInDanhSach As New frmInDanhSach
        Dim objCrpDanhSach As New rptDanhSach
        Dim objCrpChiTiet As New rptChiTiet
        Dim tbl, tblLogo, tblCBTH, tblAgent As New DataSet

        Dim clsLib As New clsDAL("SQLSERVER")

        Dim PV As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim PVS As New CrystalDecisions.Shared.ParameterValues
        Dim subReport As New FarPoint.Win.Spread.SheetView
        Try
            ' arrAgents must have at least four elements, because index 3 is read next; a shorter
            ' array throws and ends up in the Catch.
            Dim arrAgents() As String = clsCommon.GetSuperiorAirlines(cboTKDaili.SelectedValue)
            PV.Value = arrAgents(3)
            PVS.Add(PV)
            objCrpChiTiet.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(PVS)
            objCrpDanhSach.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(PVS)
            objCrpChiTiet.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            objCrpDanhSach.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            ' strSearch is built once and shared by the "all details" and list branches. The
            ' details branch adds " AND " in front of it.
            Dim strSearch As String = GetStrTimKiem()
            ' Single quotes in the agent code are doubled so the value stays inside the quoted SQL
            ' literal. The same code filters the two following queries, so all three describe the
            ' same agent.
            tblLogo = clsLib.fcnExecQuery("Select logo from tblRC_Agents Where CODE='" & Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "'", "tbl")
            ' Every later header parameter reads from the first row of this result, so cboTKDaili
            ' must hold a CODE that exists in tblRC_Agents.
            tblAgent = clsLib.fcnExecQuery("Select * from tblRC_Agents Where CODE='" & Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "'", "tbl")
            ' Joins the login row to the employee row on MaNhanVien and filters on both
            ' strUserName and the agent code. The same user name under a different agent therefore
            ' gives no row here.
            tblCBTH = clsLib.fcnExecQuery("Select TenNhanVien From tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(strUserName, "'", "''") & "' and AgentCode='" & Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_Nhanvien.MaNhanVien", "tbl")
            ' Thong tin dai ly
            PV.Value = "© Copyright 2007-2008 Example Software Ltd., All rights reserved. Tel +00 0 0000000".ToString()
            PVS.Add(PV)
            objCrpDanhSach.DataDefinition.ParameterFields("obvezo").ApplyCurrentValues(PVS)
            ' Fills the "nguoilap" parameter from the first matching employee row. A user with no
            ' row in this join makes printing fail in the Catch.
            PV.Value = tblCBTH.Tables(0).Rows(0).Item("TenNhanVien")
            PVS.Add(PV)
            objCrpDanhSach.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(PVS)
            PV.Value = tblAgent.Tables(0).Rows(0).Item("NAME").ToString
            PVS.Add(PV)
            objCrpDanhSach.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(PVS)
            PV.Value = tblAgent.Tables(0).Rows(0).Item("ADDRESS").ToString
            PVS.Add(PV)
            objCrpDanhSach.DataDefinition.ParameterFields("diachi").ApplyCurrentValues(PVS)
            ' Phone and fax are joined into one string. For TEL "123" and FAX "456" the parameter
            ' reads "Tel: 123   Fax: 456".
            PV.Value = "Tel: " & tblAgent.Tables(0).Rows(0).Item("TEL").ToString & "   Fax: " & tblAgent.Tables(0).Rows(0).Item("FAX").ToString
            PVS.Add(PV)
            objCrpDanhSach.DataDefinition.ParameterFields("dienthoai").ApplyCurrentValues(PVS)
            PV.Value = tblAgent.Tables(0).Rows(0).Item("WEBSITE").ToString & "   Email: " & tblAgent.Tables(0).Rows(0).Item("EMAIL").ToString
            PVS.Add(PV)
            objCrpDanhSach.DataDefinition.ParameterFields("web").ApplyCurrentValues(PVS)

            ' The list report's logo subreport gets the single-column result of the logo query as
            ' its data source. The detail report's logo subreport below is fed in the same way.
            objCrpDanhSach.OpenSubreport("rptLogo.rpt").SetDataSource(tblLogo.Tables(0))
            PV.Value = "© Copyright 2007-2008 Example Software Ltd., All rights reserved. Tel +00 0 0000000".ToString()
            PVS.Add(PV)
            objCrpChiTiet.DataDefinition.ParameterFields("obvezo").ApplyCurrentValues(PVS)
            PV.Value = tblCBTH.Tables(0).Rows(0).Item("TenNhanVien")
            PVS.Add(PV)
            objCrpChiTiet.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(PVS)
            PV.Value = tblAgent.Tables(0).Rows(0).Item("NAME").ToString
            PVS.Add(PV)
            objCrpChiTiet.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(PVS)
            PV.Value = tblAgent.Tables(0).Rows(0).Item("ADDRESS").ToString
            PVS.Add(PV)
            objCrpChiTiet.DataDefinition.ParameterFields("diachi").ApplyCurrentValues(PVS)
            PV.Value = "Tel: " & tblAgent.Tables(0).Rows(0).Item("TEL").ToString & "   Fax: " & tblAgent.Tables(0).Rows(0).Item("FAX").ToString
            PVS.Add(PV)
            objCrpChiTiet.DataDefinition.ParameterFields("dienthoai").ApplyCurrentValues(PVS)
            PV.Value = tblAgent.Tables(0).Rows(0).Item("WEBSITE").ToString & "   Email: " & tblAgent.Tables(0).Rows(0).Item("EMAIL").ToString
            PVS.Add(PV)
            objCrpChiTiet.DataDefinition.ParameterFields("web").ApplyCurrentValues(PVS)

            ' Load data to the report
            objCrpChiTiet.OpenSubreport("rptLogo.rpt").SetDataSource(tblLogo.Tables(0))
            ' Takes the child sheet of the main grid's active row. If the user has selected a row
            ' in that child sheet, its active row decides what is printed instead of the parent
            ' row.
            subReport = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
            ' cboIn index 1 prints the detail of one selected row. Index 2 prints details for
            ' every row that matches the search. Any other index prints the list report.
            If cboIn.SelectedIndex = 1 Then
                If subReport.SelectionCount > 0 Then
                    ' The N prefix keeps the quoted value a Unicode literal. Column 0 of the
                    ' chosen row supplies the MaKhachHang value.
                    Dim strHoaHong As String = "SELECT TenNhaCC,HoaHongVeQT from tblKH_HoaHongVeQT where MaKhachHang =N'" & Replace(CStr(subReport.GetValue(subReport.ActiveRowIndex, 0)), "'", "''") & "'"
                    tbl = clsLib.fcnExecQuery(strHoaHong, "tbl")
                    ' The rptHoaHong.rpt subreport gets a data source only when this query returns
                    ' rows. With no rows it is left as it is.
                    If tbl.Tables(0).Rows.Count > 0 Then
                        objCrpChiTiet.OpenSubreport("rptHoaHong.rpt").SetDataSource(tbl.Tables(0))
                    End If
                    ' Column 3 of the selected child row goes to fcnGetPrintChiTiet with an empty
                    ' extra filter. The "all details" branch passes -1 together with the search
                    ' filter instead.
                    tbl = fcnGetPrintChiTiet(subReport.GetValue(subReport.ActiveRowIndex, 3), "")
                    objCrpChiTiet.SetDataSource(tbl.Tables(0))
                    ' Load data to the report
                    frmInDanhSach.CrystalReportViewer1.ReportSource = objCrpChiTiet
                    frmInDanhSach.CrystalReportViewer1.Zoom(0)
                    frmInDanhSach.ShowDialog()
                ElseIf fps_Sheet1.SelectionCount > 0 Then
                    Dim strHoaHong As String = "SELECT TenNhaCC,HoaHongVeQT from tblKH_HoaHongVeQT where MaKhachHang =N'" & Replace(CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)), "'", "''") & "'"
                    tbl = clsLib.fcnExecQuery(strHoaHong, "tbl")
                    If tbl.Tables(0).Rows.Count > 0 Then
                        objCrpChiTiet.OpenSubreport("rptHoaHong.rpt").SetDataSource(tbl.Tables(0))
                    End If
                    tbl = fcnGetPrintChiTiet(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3), "")
                    objCrpChiTiet.SetDataSource(tbl.Tables(0))
                    ' Load data to the report
                    frmInDanhSach.CrystalReportViewer1.ReportSource = objCrpChiTiet
                    frmInDanhSach.CrystalReportViewer1.Zoom(0)
                    frmInDanhSach.ShowDialog()
                Else
                    ' Reached only when neither the child sheet nor the main grid has a selection.
                    ' It shows an info message, so no dialog opens.
                    clsCommon.uMsgboxInfo("Không chọn khách hàng nào để in")
                End If
            ElseIf cboIn.SelectedIndex = 2 Then
                ' The leading " AND " is needed because fcnGetPrintChiTiet receives strSearch as
                ' an extra condition, not as a full WHERE clause.
                tbl = fcnGetPrintChiTiet(-1, " AND " & strSearch)
                ' Load data to the report
                objCrpChiTiet.SetDataSource(tbl.Tables(0))
                frmInDanhSach.CrystalReportViewer1.ReportSource = objCrpChiTiet
                frmInDanhSach.CrystalReportViewer1.Zoom(0)
                frmInDanhSach.ShowDialog()
            Else
                ' The list report uses only the search string. The detail report and the
                ' rptHoaHong.rpt subreport are not used on this path.
                tbl = fcnGetPrintDanhSach(strSearch)
                ' Load data to the report
                objCrpDanhSach.SetDataSource(tbl.Tables(0))
                frmInDanhSach.CrystalReportViewer1.ReportSource = objCrpDanhSach
                frmInDanhSach.CrystalReportViewer1.Zoom(1)
                frmInDanhSach.ShowDialog()
            End If
        Catch ex As Exception
            ' The message is prefixed with the handler name so the error shown by clsCommon.uError
            ' can be traced to this click.
            clsCommon.uError(" MainKhachHang.btnPrint_Click " & ex.Message)
        Finally
            tbl = Nothing
            tblLogo = Nothing
            tblAgent = Nothing
            tblCBTH = Nothing
            clsLib = Nothing
            ' Runs on every path, including the no-selection message and the error case. The
            ' viewer form and both report documents are closed and disposed even when nothing was
            ' shown.
            frmInDanhSach.Dispose()
            objCrpDanhSach.Close()
            objCrpDanhSach.Dispose()
            objCrpChiTiet.Close()
            objCrpChiTiet.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Runs only while bLoad is True. It reloads both group combos for the newly chosen agent
    ''' before re-running the search, so the search never uses a group from the previous agent.
    ''' </summary>
    Private Sub cboTKDaili_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTKDaili.SelectedIndexChanged
        If bLoad = True Then
            ' The search combo is loaded with the IncludeAll variant. The edit combo cboNhomKH
            ' below is loaded without it, though both use the same Agent_Code filter.
            clsCommon.subLoadComboData_IncludeAll_String(cboTKNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "'")
            clsCommon.subLoadComboData(cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "'")
            btnTKTimKiem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the search each time the group filter changes, but only once bLoad is True.
    ''' </summary>
    Private Sub cboTKNhomKH_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTKNhomKH.SelectedIndexChanged
        If bLoad = True Then
            btnTKTimKiem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Changing the agent in the edit area reloads only cboNhomKH. It does not trigger a search.
    ''' </summary>
    Private Sub cboDaili1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDaili1.SelectedIndexChanged
        If bLoad = True Then
            clsCommon.subLoadComboData(cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & Replace(CStr(cboDaili1.SelectedValue), "'", "''") & "'")
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus through the edit fields in this order: txtMaKH1, txtTenKH1, cboDaili1,
    ''' dtNgaySinh1, cboNhomKH, cboTinh1, cboHuyen1, txtDiaChi1, txtTenGiaoDich1, txtNguoiDaiDien,
    ''' txtDienThoaiNDD, txtSoTaiKhoan1, txtNganHang1, txtMaSoThue1, txtDienThoaiCQ1,
    ''' txtDienThoaiNR1, txtSoFax1, txtEmail1, txtWebsite1 and then txtMaNhomCha1. Changing one
    ''' handler's target changes this chain.
    ''' </summary>
    Private Sub txtMaKH1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenKH1.Focus()
        End If
    End Sub
    Private Sub txtTenKH1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenKH1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboDaili1.Focus()
        End If
    End Sub
    Private Sub txtDiaChi1_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenGiaoDich1.Focus()
        End If
    End Sub
    Private Sub txtTenGiaoDich1_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenGiaoDich1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNguoiDaiDien.Focus()
        End If
    End Sub

    Private Sub txtSoTaiKhoan1_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTaiKhoan1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNganHang1.Focus()
        End If
    End Sub

    Private Sub txtNganHang1_keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNganHang1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaSoThue1.Focus()
        End If
    End Sub

    Private Sub txtMaSoThue1_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaSoThue1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoaiCQ1.Focus()
        End If
    End Sub

    Private Sub txtDienThoaiCQ1_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiCQ1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoaiNR1.Focus()
        End If
    End Sub

    Private Sub txtDienThoaiNR1_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiNR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoFax1.Focus()
        End If
    End Sub

    Private Sub txtSoFax1_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoFax1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtEmail1.Focus()
        End If
    End Sub
    Private Sub txtEmail1_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmail1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtWebsite1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all four search text boxes. Pressing Enter in any of them runs the same
    ''' search as clicking btnTKTimKiem.
    ''' </summary>
    Private Sub txtTKDiaChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKTenKH.KeyDown, txtTKDienThoai.KeyDown, txtTKNVChamSoc.KeyDown, txtTKDiaChi.KeyDown
        If e.KeyCode() = Keys.Enter Then
            btnTKTimKiem.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Has no Handles clause. Pressing Enter moves focus to txtTKSNDen.
    ''' </summary>
    Private Sub txtTKSNTu_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtTKSNDen.Focus()
        End If
    End Sub
    Private Sub txtNguoiDaiDien_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiDaiDien.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoaiNDD.Focus()
        End If
    End Sub
    Private Sub txtDienThoaiNDD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiNDD.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoTaiKhoan1.Focus()
        End If
    End Sub
    Private Sub txtWebsite1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWebsite1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaNhomCha1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Appends the supplier chosen in cboHoaHong to fps_HoaHong_Sheet1. Column 0 holds the value
    ''' and column 1 the display text.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim i As Integer
        Try

            ' Scans every existing row before adding. If any column 0 already equals the selected
            ' value, an info message is shown and nothing is added.
            For i = 0 To fps_HoaHong_Sheet1.RowCount - 1
                If fps_HoaHong_Sheet1.GetValue(i, 0) = cboHoaHong.SelectedValue Then
                    clsCommon.uMsgboxInfo(" Nhà cung cấp này đã tồn tại")
                    Exit Sub
                End If
            Next
            ' Grows the sheet by one row, so the new row's index is the old RowCount. For example,
            ' with 3 rows the new row is index 3.
            fps_HoaHong_Sheet1.RowCount = fps_HoaHong_Sheet1.RowCount + 1
            fps_HoaHong_Sheet1.SetValue(fps_HoaHong_Sheet1.RowCount - 1, 0, cboHoaHong.SelectedValue)
            fps_HoaHong_Sheet1.SetValue(fps_HoaHong_Sheet1.RowCount - 1, 1, cboHoaHong.Text)
            ' Makes column 2 of the new row the active, selected cell and scrolls it into view,
            ' ready for input.
            fps_HoaHong_Sheet1.SetActiveCell(fps_HoaHong_Sheet1.RowCount - 1, 2)
            fps_HoaHong_Sheet1.AddSelection(fps_HoaHong_Sheet1.RowCount - 1, 2, 1, 1)
            fps_HoaHong.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
        Catch ex As Exception
            clsCommon.uError(" MainKhachHang.btnAdd_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the active row only when its column 0 is not empty.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            If fps_HoaHong_Sheet1.GetText(fps_HoaHong_Sheet1.ActiveRowIndex, 0) <> "" Then
                fps_HoaHong_Sheet1.RemoveRows(fps_HoaHong_Sheet1.ActiveRowIndex, 1)
            End If

        Catch ex As Exception
            clsCommon.uError(" MainKhachHang.btnRemove_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box copies every cboHoaHong item that is not yet in fps_HoaHong_Sheet1 into the
    ''' sheet, then clears the box again.
    ''' </summary>
    Private Sub chkGetAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGetAll.CheckedChanged
        Dim bHaveNCC As Boolean
        Dim i, j, k As Integer
        Try
            If chkGetAll.Checked = True Then
                k = cboHoaHong.Items.Count
                For i = 0 To k - 1
                    bHaveNCC = True
                    ' Each item is read by changing SelectedIndex, so the combo ends on its last
                    ' item after the loop.
                    cboHoaHong.SelectedIndex = i
                    ' Rows appended earlier in this loop are included in the check, because
                    ' RowCount grows as rows are added. For items A, B and C with B already
                    ' present, only A and C are appended.
                    For j = 0 To fps_HoaHong_Sheet1.RowCount - 1
                        If fps_HoaHong_Sheet1.GetValue(j, 0) = cboHoaHong.SelectedValue Then
                            bHaveNCC = False
                        End If
                    Next
                    If bHaveNCC Then
                        fps_HoaHong_Sheet1.RowCount = fps_HoaHong_Sheet1.RowCount + 1
                        fps_HoaHong_Sheet1.SetValue(fps_HoaHong_Sheet1.RowCount - 1, 0, cboHoaHong.SelectedValue)
                        fps_HoaHong_Sheet1.SetValue(fps_HoaHong_Sheet1.RowCount - 1, 1, cboHoaHong.Text)
                    End If
                Next
                ' Unchecking here fires this handler again. That second call does nothing because
                ' Checked is False, so the box acts as a one-shot button.
                chkGetAll.Checked = False
            End If
        Catch ex As Exception
            clsCommon.uError(" MainKhachHang.chkGetAll_CheckedChanged : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared bCellDoubleClick flag to True before triggering btnSua, so it is already
    ''' True when btnSua's Click handler runs.
    ''' </summary>
    Private Sub fps_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        bCellDoubleClick = True
        btnSua.PerformClick()
    End Sub

    ''' <summary>
    ''' fpsHHDaiLy is enabled only while chkNhaCC is checked.
    ''' </summary>
    Private Sub chkNhaCC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNhaCC.CheckedChanged
        fpsHHDaiLy.Enabled = chkNhaCC.Checked
        ' One row stamped with the current time is created only while adding or editing, when the
        ' grid is empty and the box is checked. Every other combination empties the grid,
        ' including unchecking or a grid that already has rows.
        If (blnCoThem Or blnCoSua) And (fpsHHDaiLy_Sheet1.RowCount = 0 And chkNhaCC.Checked) Then
            fpsHHDaiLy_Sheet1.RowCount = 1
            fpsHHDaiLy_Sheet1.SetValue(0, 0, Now)
        Else
            fpsHHDaiLy_Sheet1.RowCount = 0
        End If
    End Sub

    ''' <summary>
    ''' Grid buttons work only while adding or editing. The button in column 2 appends a row stamped
    ''' with Now in column 0. The button in column 3 deletes the active row after a Yes answer.
    ''' </summary>
    Private Sub fpsHHDaiLy_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fpsHHDaiLy.ButtonClicked
        If blnCoThem Or blnCoSua Then
            If fpsHHDaiLy_Sheet1.ActiveColumnIndex = 2 Then
                fpsHHDaiLy_Sheet1.AddRows(fpsHHDaiLy_Sheet1.RowCount, 1)
                fpsHHDaiLy_Sheet1.SetActiveCell(fpsHHDaiLy_Sheet1.RowCount - 1, 0)
                fpsHHDaiLy_Sheet1.SetValue(fpsHHDaiLy_Sheet1.ActiveRowIndex, 0, Now)
            ElseIf fpsHHDaiLy_Sheet1.ActiveColumnIndex = 3 Then
                If clsCommon.uQuestionYesNo("Bạn có chắc xóa dữ liệu không?") = Windows.Forms.DialogResult.Yes Then
                    fpsHHDaiLy_Sheet1.RemoveRows(fpsHHDaiLy_Sheet1.ActiveRowIndex, 1)
                End If
            End If
        End If
    End Sub

    Private Sub cboDaili1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDaili1.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtNgaySinh1.Focus()
        End If
    End Sub

    Private Sub dtNgaySinh1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtNgaySinh1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboNhomKH.Focus()
        End If
    End Sub

    Private Sub cboNhomKH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboNhomKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboTinh1.Focus()
        End If
    End Sub

    Private Sub cboTinh1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTinh1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboHuyen1.Focus()
        End If
    End Sub

    Private Sub cboHuyen1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboHuyen1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDiaChi1.Focus()
        End If
    End Sub

    Private Sub fpsHHDaiLy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fpsHHDaiLy.Click

    End Sub

    ''' <summary>
    ''' Same pattern as fpsHHDaiLy_ButtonClicked, but column 7 adds a row and column 8 deletes. New
    ''' rows are time-stamped in column 2, and focus moves to the row's column 0.
    ''' </summary>
    Private Sub fpsFee_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fpsFee.ButtonClicked
        If blnCoThem Or blnCoSua Then
            If fpsFee_Sheet1.ActiveColumnIndex = 7 Then
                fpsFee_Sheet1.AddRows(fpsFee_Sheet1.RowCount, 1)
                fpsFee_Sheet1.SetActiveCell(fpsFee_Sheet1.RowCount - 1, 0)
                fpsFee_Sheet1.SetValue(fpsFee_Sheet1.ActiveRowIndex, 2, Now)
            ElseIf fpsFee_Sheet1.ActiveColumnIndex = 8 Then
                If clsCommon.uQuestionYesNo("Bạn có chắc xóa dữ liệu không?") = Windows.Forms.DialogResult.Yes Then
                    fpsFee_Sheet1.RemoveRows(fpsFee_Sheet1.ActiveRowIndex, 1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking an empty column 0 cell fills it with the current date and time. This happens
    ''' whether or not the form is in add or edit mode.
    ''' </summary>
    Private Sub fpsHHDaiLy_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsHHDaiLy.CellClick
        If fpsHHDaiLy_Sheet1.ActiveColumnIndex = 0 And fpsHHDaiLy_Sheet1.GetText(fpsHHDaiLy_Sheet1.ActiveRowIndex, 0) = "" Then
            fpsHHDaiLy_Sheet1.SetValue(fpsHHDaiLy_Sheet1.ActiveRowIndex, 0, Now)
        End If
    End Sub

    ''' <summary>
    ''' Fills an empty column 2 cell with the current time when it is clicked, matching the stamp
    ''' that fpsFee_ButtonClicked writes on new rows.
    ''' </summary>
    Private Sub fpsFee_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsFee.CellClick
        If fpsFee_Sheet1.ActiveColumnIndex = 2 And fpsFee_Sheet1.GetText(fpsFee_Sheet1.ActiveRowIndex, 2) = "" Then
            fpsFee_Sheet1.SetValue(fpsFee_Sheet1.ActiveRowIndex, 2, Now)
        End If
    End Sub

    ''' <summary>
    ''' When leaving column 0 while btnGhi is enabled, the typed text is resolved to a record.
    ''' Columns 0 and 1 are then overwritten with its MaKhachHang and TenKhachHang.
    ''' </summary>
    Private Sub fpsFee_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fpsFee.LeaveCell
        If fpsFee_Sheet1.ActiveColumnIndex = 0 And btnGhi.Enabled = True Then
            If fpsFee_Sheet1.GetText(fpsFee_Sheet1.ActiveRowIndex, 0) <> "" Then
                Dim CustomerID As Integer
                ' The viewer is filtered with a substring match on the typed text and limited to
                ' NhaCC=1. Typing ABC gives "MaKhachHang LIKE '%ABC%' AND NhaCC=1 ".
                Dim objDAL As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(Me.fpsFee_Sheet1.GetText(fpsFee_Sheet1.ActiveRowIndex, 0), "'", "''") & "%' AND NhaCC=1 ", strAgentCode)
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' An exact lookup is tried first. The picker dialog opens only when that
                    ' returns 0, and the id the user picks there is used instead.
                    CustomerID = objDAL.fcnGetKhachHangID(fpsFee_Sheet1.GetText(fpsFee_Sheet1.ActiveRowIndex, 0), strAgentCode)
                    If CustomerID = 0 Then
                        objDAL.ShowDialog()
                        CustomerID = objDAL.KhachHangID
                    End If
                    ' A result of 0 or less, for example when the dialog is closed without a
                    ' choice, clears both cells so no unresolved code stays in the row.
                    If CustomerID > 0 Then
                        Dim objKH As New clsKH_KhachHang(CustomerID, "tblKH_KhachHang")
                        fpsFee_Sheet1.SetText(fpsFee_Sheet1.ActiveRowIndex, 0, objKH.MaKhachHang)
                        fpsFee_Sheet1.SetText(fpsFee_Sheet1.ActiveRowIndex, 1, objKH.TenKhachHang)
                    Else
                        fpsFee_Sheet1.SetText(fpsFee_Sheet1.ActiveRowIndex, 0, "")
                        fpsFee_Sheet1.SetText(fpsFee_Sheet1.ActiveRowIndex, 1, "")
                    End If
                    Cursor.Current = Cursors.Default
                Catch ex As Exception
                    clsCommon.uError("subFindCustomer: " & ex.Message)
                Finally
                    ' The viewer is disposed in Finally whether the lookup succeeded, was
                    ' cancelled or failed.
                    objDAL.Dispose()
                    objDAL = Nothing
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the column widths of the three grids after every resize of the form.
    ''' </summary>
    Private Sub frmMainKH_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColWidthFps()
        ColWidthFPSFee()
        ColWidthFPSHoaHong()
    End Sub
End Class
