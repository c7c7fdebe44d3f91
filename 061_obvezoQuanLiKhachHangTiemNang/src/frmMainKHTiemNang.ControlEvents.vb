' Handles user actions on the prospective-customer form. Pressing Enter moves focus through the
' entry fields or starts a search, combo changes reload dependent lookup lists, and buttons cancel
' an edit, print reports or turn a prospect into a regular customer. Search and print both build
' their filter with GetStrTimKiem, which then feeds LoadData or the print queries. The grid fps
' shows parent rows with child views, and cancel and print read column 3 of the selected child row
' first, falling back to the parent row. The shared flag bLoad gates the province, agent and group
' combo handlers, while blnCoThem, blnCoSua and bCellDoubleClick carry editing state to other
' handlers.
Imports obvezo.DAL
Imports obvezo.ViewKHTiemNang
Imports obvezo.EmployViewer

Partial Public Class frmMainKHTiemNang
    Inherits System.Windows.Forms.Form

    'DATA
    'STATES

#Region " Windows Form Designer generated code "

#End Region
#Region "Mã triệu consult"

    ''' <summary>
    ''' Enter (key code 13) in the parent-group code box runs the same GetMaNhomCha lookup as the
    ''' button beside it. Errors here go to uError, while the button reports them through
    ''' uMsgboxInfo.
    ''' </summary>
    Private Sub txtMaNhomCha1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNhomCha1.KeyDown
        Try
            If e.KeyCode = 13 Then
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
    ''' Reloads the entry district list for the chosen province, but only while bLoad is True. The
    ''' filter is built by appending SelectedValue directly after TinhID=, so the value has to be
    ''' numeric for the clause to be valid.
    ''' </summary>
    Private Sub cboTinh1_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTinh1.SelectedIndexChanged
        If bLoad Then
            clsCommon.subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "TinhID=" & cboTinh1.SelectedValue)
        End If
    End Sub

    Private Sub cboTKTinh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTKTinh.SelectedIndexChanged
        If bLoad Then
            ' A selected value of 0 reloads the search district list with an empty filter, so
            ' districts from every province are offered. Any other value limits the list to that
            ' TinhID. Both branches use the IncludeAll loader.
            If cboTKTinh.SelectedValue = 0 Then
                clsCommon.subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")
            Else
                clsCommon.subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "TinhID=" & cboTKTinh.SelectedValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the where clause from the search controls and reloads the grid with it. Other
    ''' handlers call PerformClick on this button, so every search goes through this path and its
    ''' error reporting.
    ''' </summary>
    Private Sub btnTKTimKiem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTKTimKiem.Click
        Dim strWhere As String = ""
        Try
            strWhere = GetStrTimKiem()
            LoadData(strWhere)
        Catch ex As Exception
            clsCommon.uError("MainKH.btnTKTimKiem_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the usage-status filter reruns the search at once. Unlike the other search combos,
    ''' this handler is not gated by bLoad.
    ''' </summary>
    Private Sub TTSuDung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTTSuDung.SelectedIndexChanged
        btnTKTimKiem.PerformClick()
    End Sub

    ''' <summary>
    ''' Cancel restores the right panel from the current grid selection and leaves add/edit mode.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Try
            ' With an empty grid there is no row to reload, so only the control states are reset.
            ' The add/edit flags are not cleared on this early exit.
            If fps_Sheet1.RowCount = 0 Then
                prcSetting()
                Exit Sub
            End If
            Dim vChildView As New FarPoint.Win.Spread.SheetView
            ' The child view of the active parent row is checked first. Column 3 of whichever row
            ' is chosen supplies the value passed to LoadDataToRight; btnChuyen reads the same
            ' column as the record ID.
            vChildView = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
            If vChildView.RowCount > 0 And vChildView.SelectionCount > 0 Then
                LoadDataToRight(vChildView.GetValue(vChildView.ActiveRowIndex, 3))
            Else
                ' Falls back to the parent row only when it is selected and its column 0 is not
                ' empty. Otherwise the panel is left as is, but the settings are still reset
                ' below.
                If fps_Sheet1.SelectionCount > 0 And fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) <> "" Then
                    LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
                End If
            End If
            ' Runs whether or not a row was reloaded, and the two mode flags are cleared after it.
            prcSetting()
            blnCoThem = False
            blnCoSua = False
        Catch ex As Exception
            clsCommon.uError("MainKH.btnHuy_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every child sheet the grid creates gets the same column widths from ColWidthSheet.
    ''' </summary>
    Private Sub fps_ChildViewCreated(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChildViewCreatedEventArgs) Handles fps.ChildViewCreated
        ColWidthSheet(e.SheetView)
    End Sub

    ''' <summary>
    ''' Fills the shared header parameters on both the list report rpt and the detail report rptDV,
    ''' then uses the cboIn index to choose which report to show in the dialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dsPrint As New DataSet
        Dim frm As New frmInDanhSach
        Dim rpt As New rptDanhSach
        Dim rptDV As New rptChiTiet
        Dim dsThem As New DataSet
        Dim dsdaili As New DataSet
        Dim dsnguoilap As New DataSet
        Dim myDAL As New clsDAL("SQLSERVER")
        Dim strTen As String
        Dim pdvParameterValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim ParameterFields As New CrystalDecisions.Shared.ParameterValues
        Dim vChildView As New FarPoint.Win.Spread.SheetView
        Try
            ' The agent chosen in the search combo drives all the header data. Element 3 of the
            ' array returned for it is the first value given to TenDaily; TenDaily is set again
            ' from the agent's NAME further down.
            Dim arrAirline() As String = clsCommon.GetSuperiorAirlines(CType(cboTKDaili.SelectedValue, String))
            pdvParameterValue.Value = arrAirline(3)
            ParameterFields.Add(pdvParameterValue)
            rptDV.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(ParameterFields)
            rpt.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(ParameterFields)
            rptDV.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4

            rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            strTen = GetStrTimKiem()
            ' Three queries are keyed by the agent code, with single quotes doubled inside the
            ' literal. dsThem holds the logo column for the subreport, dsdaili holds the agent
            ' row, and dsnguoilap holds the employee name linked to the current user for that
            ' agent.
            dsThem = myDAL.fcnExecQuery("Select logo from tblRC_Agents Where CODE='" & Convert.ToString(cboTKDaili.SelectedValue).Replace("'", "''") & "'", "tbl")
            dsdaili = myDAL.fcnExecQuery("Select * from tblRC_Agents Where CODE='" & Convert.ToString(cboTKDaili.SelectedValue).Replace("'", "''") & "'", "tbl")
            dsnguoilap = myDAL.fcnExecQuery("Select TenNhanVien From tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Convert.ToString(strUserName).Replace("'", "''") & "' and AgentCode='" & Convert.ToString(cboTKDaili.SelectedValue).Replace("'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_Nhanvien.MaNhanVien", "tbl")
            ' Rows(0) needs at least one match. If the user has no employee row for this agent,
            ' the index throws, the Catch reports the error and no report is shown.
            pdvParameterValue.Value = dsnguoilap.Tables(0).Rows(0).Item("TenNhanVien")
            ParameterFields.Add(pdvParameterValue)
            rpt.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(ParameterFields)
            rptDV.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(ParameterFields)

            ' The obvezo parameter on both reports gets a fixed footer text.
            pdvParameterValue.Value = "© Copyright 2007-2008 Example Software Company, All rights reserved. Tel +00 0 0000000".ToString
            ParameterFields.Add(pdvParameterValue)
            rpt.DataDefinition.ParameterFields("obvezo").ApplyCurrentValues(ParameterFields)
            rptDV.DataDefinition.ParameterFields("obvezo").ApplyCurrentValues(ParameterFields)

            ' The agent's name, address, phone/fax and web/email from the first agent row fill the
            ' list-report header. For example, TEL 123 and FAX 456 produce "Tel: 123   Fax: 456".
            pdvParameterValue.Value = dsdaili.Tables(0).Rows(0).Item("NAME").ToString()
            ParameterFields.Add(pdvParameterValue)
            rpt.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(ParameterFields)
            pdvParameterValue.Value = dsdaili.Tables(0).Rows(0).Item("ADDRESS").ToString()
            ParameterFields.Add(pdvParameterValue)
            rpt.DataDefinition.ParameterFields("diachi").ApplyCurrentValues(ParameterFields)
            pdvParameterValue.Value = "Tel: " & dsdaili.Tables(0).Rows(0).Item("TEL").ToString() & "   Fax: " & dsdaili.Tables(0).Rows(0).Item("FAX").ToString()
            ParameterFields.Add(pdvParameterValue)
            rpt.DataDefinition.ParameterFields("dienthoai").ApplyCurrentValues(ParameterFields)
            pdvParameterValue.Value = dsdaili.Tables(0).Rows(0).Item("WEBSITE").ToString() & "   Email: " & dsdaili.Tables(0).Rows(0).Item("EMAIL").ToString()
            ParameterFields.Add(pdvParameterValue)
            rpt.DataDefinition.ParameterFields("web").ApplyCurrentValues(ParameterFields)
            ' Binds the logo table to the subreport named rptLogo.rpt, the same name that
            ' rptLogo.ResourceName returns below.
            rpt.OpenSubreport("rptLogo.rpt").SetDataSource(dsThem.Tables(0))

            ' Repeats the same agent header values for the detail report, whose name parameter is
            ' addressed here as TenDaiLy.
            pdvParameterValue.Value = dsdaili.Tables(0).Rows(0).Item("NAME").ToString()
            ParameterFields.Add(pdvParameterValue)
            rptDV.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(ParameterFields)
            pdvParameterValue.Value = dsdaili.Tables(0).Rows(0).Item("ADDRESS").ToString()
            ParameterFields.Add(pdvParameterValue)
            rptDV.DataDefinition.ParameterFields("diachi").ApplyCurrentValues(ParameterFields)
            pdvParameterValue.Value = "Tel: " & dsdaili.Tables(0).Rows(0).Item("TEL").ToString() & "   Fax: " & dsdaili.Tables(0).Rows(0).Item("FAX").ToString()
            ParameterFields.Add(pdvParameterValue)
            rptDV.DataDefinition.ParameterFields("dienthoai").ApplyCurrentValues(ParameterFields)
            pdvParameterValue.Value = dsdaili.Tables(0).Rows(0).Item("WEBSITE").ToString() & "   Email: " & dsdaili.Tables(0).Rows(0).Item("EMAIL").ToString()
            ParameterFields.Add(pdvParameterValue)
            rptDV.DataDefinition.ParameterFields("web").ApplyCurrentValues(ParameterFields)
            rptDV.OpenSubreport("rptLogo.rpt").SetDataSource(dsThem.Tables(0))

            ' The child view of the active parent row is fetched once and used only by the
            ' single-customer branch.
            vChildView = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
            ' Index 1 prints details for one customer: the selected child row first, then the
            ' selected parent row, otherwise a message. Index 2 prints details for every matching
            ' customer. Any other index prints the list report.
            If cboIn.SelectedIndex = 1 Then
                'In chi tiết 
                If vChildView.SelectionCount > 0 Then
                    ' The column 3 value goes to fcnGetPrintChiTiet with an empty extra filter, so
                    ' only that one record is printed.
                    dsPrint = fcnGetPrintChiTiet(vChildView.GetValue(vChildView.ActiveRowIndex, 3), "")
                    rptDV.SetDataSource(dsPrint.Tables(0))
                    frm.CrystalReportViewer1.ReportSource = rptDV
                    frm.CrystalReportViewer1.Zoom(0)
                    frm.ShowDialog()
                Else
                    If fps_Sheet1.SelectionCount > 0 Then
                        dsPrint = fcnGetPrintChiTiet(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3), "")
                        rptDV.SetDataSource(dsPrint.Tables(0))
                        frm.CrystalReportViewer1.ReportSource = rptDV
                        frm.CrystalReportViewer1.Zoom(0)
                        frm.ShowDialog()
                    Else
                        clsCommon.uMsgboxInfo("Không chọn khách hàng nào để in")
                    End If
                End If
            ElseIf cboIn.SelectedIndex = 2 Then
                'In toàn bộ chi tiết
                dsPrint = fcnGetPrintChiTiet(-1, " AND " & strTen)
                ' The call before this one passes -1 instead of an ID and adds the search filter
                ' after " AND ". The all-customer detail print therefore follows the same criteria
                ' as the grid.
                rptDV.SetDataSource(dsPrint.Tables(0))
                frm.CrystalReportViewer1.ReportSource = rptDV
                frm.CrystalReportViewer1.Zoom(0)
                frm.ShowDialog()
            Else
                ' The list report takes the search filter directly. It opens at zoom 1, while the
                ' detail reports open at zoom 0.
                dsPrint = fcnGetPrintDanhSach(strTen)
                rpt.SetDataSource(dsPrint.Tables(0))
                frm.CrystalReportViewer1.ReportSource = rpt
                frm.CrystalReportViewer1.Zoom(1)
                frm.ShowDialog()
            End If
        Catch ex As Exception
            clsCommon.uError(" MainKhachHang.btnPrint_Click " & ex.Message)
        Finally
            ' The Finally block runs on both success and failure. It drops the datasets and DAL,
            ' disposes the dialog, and closes and disposes both reports, so they are released even
            ' when a query or parameter step throws.
            dsPrint = Nothing
            dsThem = Nothing
            dsdaili = Nothing
            dsnguoilap = Nothing
            myDAL = Nothing
            frm.Dispose()
            rpt.Close()
            rpt.Dispose()
            rptDV.Close()
            rptDV.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Changing the search agent reloads the search group list (with its all entry) and the entry
    ''' group list, using the agent code as an N'' literal with quotes doubled. It then reruns the
    ''' search.
    ''' </summary>
    Private Sub cboTKDaili_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTKDaili.SelectedIndexChanged
        If bLoad Then
            clsCommon.subLoadComboData_IncludeAll_String(cboTKNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & Convert.ToString(cboTKDaili.SelectedValue).Replace("'", "''") & "'")
            clsCommon.subLoadComboData(cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & Convert.ToString(cboTKDaili.SelectedValue).Replace("'", "''") & "'")
            btnTKTimKiem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Once bLoad is True, changing the group filter reruns the search.
    ''' </summary>
    Private Sub cboTKNhomKH_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTKNhomKH.SelectedIndexChanged
        If bLoad Then
            btnTKTimKiem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Changing the entry-side agent reloads only the entry group list; the search combos are not
    ''' touched.
    ''' </summary>
    Private Sub cboDaili1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaili1.SelectedIndexChanged
        If bLoad Then
            clsCommon.subLoadComboData(cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & Convert.ToString(cboDaili1.SelectedValue).Replace("'", "''") & "'")
        End If
    End Sub

    ''' <summary>
    ''' The Enter chains run MaKH → TenKH → NhomKH, and DiaChi → TenGiaoDich → NguoiDaiDien →
    ''' DienThoaiNDD → SoTaiKhoan → NganHang → MaSoThue → DienThoaiCQ → DienThoaiNR → SoFax → Email
    ''' → Website → MaNhomCha1. Enter in MaNhomCha1 then runs the group lookup.
    ''' </summary>
    Private Sub txtMaKH1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH1.KeyDown
        If e.KeyCode = 13 Then
            txtTenKH1.Focus()
        End If
    End Sub

    Private Sub txtTenKH1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenKH1.KeyDown
        If e.KeyCode = 13 Then
            cboNhomKH.Focus()
        End If
    End Sub

    Private Sub txtDiaChi1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi1.KeyDown
        If e.KeyCode = 13 Then
            txtTenGiaoDich1.Focus()
        End If
    End Sub

    Private Sub txtTenGiaoDich1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenGiaoDich1.KeyDown
        If e.KeyCode = 13 Then
            txtNguoiDaiDien.Focus()
        End If
    End Sub

    Private Sub txtSoTaiKhoan1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTaiKhoan1.KeyDown
        If e.KeyCode = 13 Then
            txtNganHang1.Focus()
        End If
    End Sub

    Private Sub txtNganHang1_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNganHang1.KeyDown
        If e.KeyCode = 13 Then
            txtMaSoThue1.Focus()
        End If
    End Sub

    Private Sub txtMaSoThue1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaSoThue1.KeyDown
        If e.KeyCode = 13 Then
            txtDienThoaiCQ1.Focus()
        End If
    End Sub

    Private Sub txtDienThoaiCQ1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiCQ1.KeyDown
        If e.KeyCode = 13 Then
            txtDienThoaiNR1.Focus()
        End If
    End Sub

    Private Sub txtDienThoaiNR1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiNR1.KeyDown
        If e.KeyCode = 13 Then
            txtSoFax1.Focus()
        End If
    End Sub

    Private Sub txtSoFax1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoFax1.KeyDown
        If e.KeyCode = 13 Then
            txtEmail1.Focus()
        End If
    End Sub

    Private Sub txtEmail1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmail1.KeyDown
        If e.KeyCode = 13 Then
            txtWebsite1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves four search text boxes; Enter in any of them reruns the search.
    ''' </summary>
    Private Sub txtTKDiaChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKTenKH.KeyDown, txtTKDiaChi.KeyDown, txtTKDienThoai.KeyDown, txtTKNVChamSoc.KeyDown
        If e.KeyCode = 13 Then btnTKTimKiem.PerformClick()
    End Sub

    Private Sub txtTKSNTu_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = 13 Then
            txtTKSNDen.Focus()
        End If
    End Sub

    Private Sub txtNguoiDaiDien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiDaiDien.KeyDown
        If e.KeyCode = 13 Then
            txtDienThoaiNDD.Focus()
        End If
    End Sub

    Private Sub txtDienThoaiNDD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiNDD.KeyDown
        If e.KeyCode = 13 Then
            txtSoTaiKhoan1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Website is the last link in the chain and hands focus to the parent-group code box.
    ''' </summary>
    Private Sub txtWebsite1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWebsite1.KeyDown
        If e.KeyCode = 13 Then
            txtMaNhomCha1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected prospect into a regular customer and marks the prospect as used.
    ''' </summary>
    Private Sub btnChuyen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChuyen.Click
        Dim intID As Integer
        Dim objKhachHang As clsKH_KhachHang
        Dim objTiemNang As clsKH_KH_TiemNang
        Try
            ' Takes the ID from column 3 of the active parent row only. Cancel and print check
            ' child views first, but this handler does not.
            intID = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3)
            objTiemNang = New clsKH_KH_TiemNang(intID, "tblKH_KH_TiemNang")
            ' A False result blocks the transfer because the code already exists among regular
            ' customers. The handler exits before anything is changed or saved.
            If Not CheckMaKH(objTiemNang.MaKhachHang) Then
                clsCommon.uMsgboxInfo("Trùng mã khách hàng với khách hàng chính thức! Hãy kiểm tra lại!")
                Exit Sub
            Else
                ' The parent check runs only when the prospect has a non-empty parent code; that
                ' parent must already exist among regular customers.
                If objTiemNang.MaNhomCha <> "" Then
                    If Not CheckMaCha(objTiemNang.MaNhomCha) Then
                        clsCommon.uMsgboxInfo("Trong danh sách khách hàng chính thức không tồn tại khách hàng cha của khách hàng này! Hãy kiểm tra lại!")
                        Exit Sub
                    End If
                End If
                objTiemNang.TTSuDung = 1  'Chuyen trang thai su dung cua khach hang tiem nang thanh "Da duoc su dung"
                objKhachHang = New clsKH_KhachHang
                GetKHData(objKhachHang, objTiemNang)   'Khai bao lai khach hang thanh khach hang tiem nang
                ' The outcome decides the message and whether the prospect is saved as used. The
                ' grid, right panel and control states are refreshed either way.
                If objKhachHang.Update(Nothing, "") Then
                    ' The prospect is saved only after the customer update returns True. Its own
                    ' result is not checked, so the success message appears either way.
                    objTiemNang.Update(Nothing, "")
                    'thuc hien cap nhat   vs dung ma khach hang vs dung ma khach hang cha
                    clsCommon.uMsgboxInfo("Chuyển thành công!")
                Else
                    clsCommon.uMsgboxInfo("Chuyển không thành công!")
                End If
                ' Reruns the search, reloads the right panel and resets the controls, so the grid
                ' shows the changed status.
                btnTKTimKiem.PerformClick()
                LoadToRight()
                prcSetting()
            End If
        Catch ex As Exception
            clsCommon.uError("btnChuyen_Click : " & ex.Message)
        Finally
            ' Releases both objects whether the transfer succeeded, stopped early or threw.
            objKhachHang = Nothing
            objTiemNang = Nothing
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' The flag is set before the simulated click, so the edit handler can tell that the edit
        ' started from a double-click.
        bCellDoubleClick = True
        btnSua.PerformClick()
    End Sub

#End Region

End Class

''' <summary>
''' A typed Crystal Reports document tied to the embedded rptHoaHong.rpt resource.
''' </summary>
Public Class rptHoaHong
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The setter discards the value, so the resource name always stays fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptHoaHong.rpt"
        End Get
        Set(ByVal Value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section1 to Section5 return report sections by position, 0 to 4. They are hidden from the
    ''' property grid and from designer serialization, and they throw if the report has fewer
    ''' sections.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

''' <summary>
''' A cached-report companion: always cacheable, never shares database logon info, uses the default
''' timeout, and builds a fresh rptHoaHong through CreateReport.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptHoaHong
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing, always cachable
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call returns a new report instance that carries this component's Site.
        Dim rpt As New rptHoaHong
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returns Nothing, so no custom cache key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class

''' <summary>
''' A typed report for the logo resource. Its ResourceName matches the subreport name that the print
''' handler opens on both reports.
''' </summary>
Public Class rptLogo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptLogo.rpt"
        End Get
        Set(ByVal Value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' These section properties map to positions 0 to 4 in the same way as in rptHoaHong.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

''' <summary>
''' A cached companion for rptLogo with the same fixed settings: cacheable, no shared logon and the
''' default timeout.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptLogo
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing, always cachable
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds a new rptLogo on each call and passes the component's Site to it.
        Dim rpt As New rptLogo
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returns Nothing, so no custom cache key is supplied for the logo report.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function

End Class
