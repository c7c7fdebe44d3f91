' Runs the VIP customer form's user actions: deleting a customer and its cards, chaining the
' search filters, moving focus between entry fields on Enter, editing the card provider list, and
' printing reports. Many handlers call btnTKTimKiem.PerformClick, so one search path
' (GetStrTimKiem builds the filter, LoadData fills the grid) handles every refresh. The combo
' handlers that cascade lookups only act once bLoad is True. The main grid fps holds customer rows
' with child views. Delete and print read the active row's child view first and fall back to the
' parent row. fcnSqlString quotes every value placed inside the SQL text built here.
Imports obvezo.DAL
Imports obvezo.ViewKHVip
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.CalcEngine
Imports FarPoint.Excel
Imports CrystalDecisions.Shared
Imports Microsoft.Win32
Imports System.Data.SqlClient

Partial Public Class frmMainKHVip
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Finds the customer code (column 1) and numeric ID (column 3) of the active row, asks for
    ''' confirmation, then deletes. Any exception is shown in an info box prefixed with
    ''' "MainDMTinh.Xoa".
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim fpsIDKHForDelete As SheetView
        Dim intIDKH As Integer
        Dim strMaKH As String
        Dim objKHInfo As clsKH_FFPInfo

        Dim objdal As clsDAL

        Dim strQuery As String

        Try
            Cursor.Current = Cursors.WaitCursor
            fpsIDKHForDelete = New SheetView
            ' The SheetView created on the line above is replaced at once by child view 0 of the
            ' active parent row.
            fpsIDKHForDelete = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)

            ' Both counts must be positive to use the child view. For example, a child view with 2
            ' rows but no selection falls back to the parent row's columns 1 and 3.
            If fpsIDKHForDelete.RowCount > 0 And fpsIDKHForDelete.SelectionCount > 0 Then
                strMaKH = CStr(fpsIDKHForDelete.GetValue(fpsIDKHForDelete.ActiveRowIndex, 1))
                intIDKH = CInt(fpsIDKHForDelete.GetValue(fpsIDKHForDelete.ActiveRowIndex, 3))
            Else
                strMaKH = Me.fps_Sheet1.GetText(Me.fps_Sheet1.ActiveRowIndex, 1)
                intIDKH = CInt(Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 3))
            End If

            If clsCommon.uQuestionYesNo("Bạn có muốn xóa [" & strMaKH & "] không?") = DialogResult.Yes Then
                ' The card delete is keyed on this object's MaKhachHang, not on strMaKH, which is
                ' only shown in the prompt.
                objKHInfo = New clsKH_FFPInfo(intIDKH, "tblKH_FFPInfo")
                ' Cards go first, matched by FFBCode, then the customer record itself, in one
                ' transaction, so a failed delete keeps both. The batch ends with an empty slot,
                ' which fcnExecNonQueries does not run.
                strQuery = " DELETE tblKH_FFP_CardDetail where FFBCode =N'" & fcnSqlString(objKHInfo.MaKhachHang) & "'"
                objdal = New clsDAL("SQLSERVER")
                ' The list is refreshed, the entry panel cleared and the buttons reset only when
                ' both deletes succeed.
                If objdal.fcnExecNonQueries(New String() {strQuery, "DELETE FROM tblKH_FFPInfo WHERE ID=" & intIDKH, ""}) Then
                    clsCommon.uMsgboxInfo("Xóa dữ liệu thành công!")
                    btnTKTimKiem.PerformClick()
                    Me.DeleteRight()
                    prcSetting()
                End If
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMTinh.Xoa" & ex.Message)
        Finally
            ' These references are cleared on every path, including a cancelled prompt or an
            ' exception.
            objdal = Nothing
            fpsIDKHForDelete = Nothing
            objKHInfo = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Pressing Enter in the parent group code box runs the same GetMaNhomCha lookup as
    ''' btnMaNhomCha.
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

    Private Sub btnMaNhomCha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaNhomCha.Click
        Try
            GetMaNhomCha()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainKh.btnMaNhomCha_Click " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the entry panel's district combo with only the districts whose TinhID equals the
    ''' selected province.
    ''' </summary>
    Private Sub cboTinh1_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTinh1.SelectedIndexChanged
        If bLoad = True Then
            clsCommon.subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "TinhID=" & cboTinh1.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' A province value of 0 lists all districts. Any other value filters them, so province 5 gives
    ''' the filter "TinhID=5". Both branches add an "all" entry through subLoadComboData_IncludeAll.
    ''' </summary>
    Private Sub cboTKTinh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTKTinh.SelectedIndexChanged
        If bLoad = True Then
            If cboTKTinh.SelectedValue = 0 Then
                clsCommon.subLoadComboData_IncludeAll(Me.cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")
            Else
                clsCommon.subLoadComboData_IncludeAll(Me.cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "TinhID=" & Me.cboTKTinh.SelectedValue)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Serves as the single refresh point: the current search controls are turned into a condition
    ''' string, and LoadData reloads the grid from it. Failures are reported through uError.
    ''' </summary>
    Private Sub btnTKTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTKTimKiem.Click
        Dim strTimKiem As String = ""
        Try
            strTimKiem = GetStrTimKiem()
            LoadData(strTimKiem)
        Catch ex As Exception
            clsCommon.uError("MainKH.btnTKTimKiem_Click : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reruns the search on every change of the usage-state combo, with no bLoad check.
    ''' </summary>
    Private Sub TTSuDung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTTSuDung.SelectedIndexChanged
        btnTKTimKiem.PerformClick()
    End Sub

    ''' <summary>
    ''' An empty grid only resets the controls. Otherwise the right panel is reloaded from the
    ''' current row first, then the controls are reset, the add/edit flags cleared and prcCard run,
    ''' in that order.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Try
            If fps_Sheet1.RowCount = 0 Then
                prcSetting()
            Else
                LoadToRight()
                prcSetting()
                blnCoThem = False
                blnCoSua = False
                prcCard()

            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.btnHuy_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each child sheet gets its column widths as soon as it is created.
    ''' </summary>
    Private Sub fps_ChildViewCreated(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChildViewCreatedEventArgs) Handles fps.ChildViewCreated
        ColWidthSheet(e.SheetView)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim fpsIDKHForPrint As New SheetView
        Dim frm As New frmInDanhSach
        Dim rptDanhSach As New rptDanhSach()
        Dim rptChiTiet As New rptChiTiet()

        Dim singial As New ParameterDiscreteValue()
        Dim values As New ParameterValues()
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dsChiTiet As New DataSet, ds3 As New DataSet
        Dim dsLogo As New DataSet, dsNguoiLap As New DataSet
        Dim arrStr() As String

        Dim strQuery As String
        Dim strCondition As String
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Element 3 of the array from GetSuperiorAirlines becomes the first TenDaily value.
            ' rptDanhSach's TenDaily is set again later from the agent row's NAME column.
            arrStr = clsCommon.GetSuperiorAirlines(cboTKDaili.SelectedValue)

            singial.Value = arrStr(3)
            ' The single singial and values objects are reused for each parameter: set
            ' singial.Value, add it to values, then apply values to the named field.
            values.Add(singial)
            rptChiTiet.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(values)
            rptDanhSach.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(values)
            rptChiTiet.PrintOptions.PaperSize = PaperSize.PaperA4
            rptDanhSach.PrintOptions.PaperSize = PaperSize.PaperA4


            strCondition = GetStrTimKiem()

            ' All three lookups use the agent code selected in cboTKDaili. The preparer's name
            ' comes from joining the user row to the employee row on MaNhanVien.
            dsLogo = objDAL.fcnExecQuery("Select logo from tblRC_Agents Where CODE='" & fcnSqlString(cboTKDaili.SelectedValue) & "'", "tbl")
            ds3 = objDAL.fcnExecQuery("Select * from tblRC_Agents Where CODE='" & fcnSqlString(cboTKDaili.SelectedValue) & "'", "tbl")
            dsNguoiLap = objDAL.fcnExecQuery("Select TenNhanVien From tblHT_NguoiDung, tblNS_NhanVien " & _
                                                "Where tblHT_NguoiDung.Ten='" & fcnSqlString(strUserName) & "' and AgentCode='" & fcnSqlString(cboTKDaili.SelectedValue) & "'" & _
                                                " and tblHT_NguoiDung.MaNhanVien=tblNS_Nhanvien.MaNhanVien", "tbl")

            ' bổ sung đưa thông tin bản quyền vào report
            '================================================
            singial.Value = "© Copyright 2007-2008 Example Soft Ltd., All rights reserved. Tel +84 0 0000000".ToString()
            values.Add(singial)
            rptDanhSach.DataDefinition.ParameterFields("obvezo").ApplyCurrentValues(values)
            rptChiTiet.DataDefinition.ParameterFields("obvezo").ApplyCurrentValues(values)
            '================================================


            '-----------------Lưu thông tin truyền vào crystal--------------------
            singial.Value = dsNguoiLap.Tables(0).Rows(0).Item("TenNhanVien")
            values.Add(singial)
            rptDanhSach.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(values)
            rptChiTiet.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(values)

            ' Row 0 is read directly. If no agent or preparer row matches, an exception is raised
            ' here and reported by the Catch through uError.
            singial.Value = ds3.Tables(0).Rows(0).Item("NAME").ToString
            values.Add(singial)
            rptDanhSach.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(values)
            singial.Value = ds3.Tables(0).Rows(0).Item("ADDRESS").ToString
            values.Add(singial)
            rptDanhSach.DataDefinition.ParameterFields("diachi").ApplyCurrentValues(values)
            ' For example, TEL "123" and FAX "456" produce "Tel: 123   Fax: 456".
            singial.Value = "Tel: " + ds3.Tables(0).Rows(0).Item("TEL").ToString + "   Fax: " + ds3.Tables(0).Rows(0).Item("FAX").ToString
            values.Add(singial)
            rptDanhSach.DataDefinition.ParameterFields("dienthoai").ApplyCurrentValues(values)
            singial.Value = ds3.Tables(0).Rows(0).Item("WEBSITE").ToString + "   Email: " + ds3.Tables(0).Rows(0).Item("EMAIL").ToString
            values.Add(singial)
            rptDanhSach.DataDefinition.ParameterFields("web").ApplyCurrentValues(values)
            ' The logo subreport of each report is bound to the same logo table.
            rptDanhSach.OpenSubreport("rptLogo.rpt").SetDataSource(dsLogo.Tables(0))

            singial.Value = ds3.Tables(0).Rows(0).Item("NAME").ToString
            values.Add(singial)
            rptChiTiet.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(values)
            singial.Value = ds3.Tables(0).Rows(0).Item("ADDRESS").ToString
            values.Add(singial)
            rptChiTiet.DataDefinition.ParameterFields("diachi").ApplyCurrentValues(values)
            singial.Value = "Tel: " + ds3.Tables(0).Rows(0).Item("TEL").ToString + "   Fax: " + ds3.Tables(0).Rows(0).Item("FAX").ToString
            values.Add(singial)
            rptChiTiet.DataDefinition.ParameterFields("dienthoai").ApplyCurrentValues(values)
            singial.Value = ds3.Tables(0).Rows(0).Item("WEBSITE").ToString + "   Email: " + ds3.Tables(0).Rows(0).Item("EMAIL").ToString
            values.Add(singial)
            rptChiTiet.DataDefinition.ParameterFields("web").ApplyCurrentValues(values)
            rptChiTiet.OpenSubreport("rptLogo.rpt").SetDataSource(dsLogo.Tables(0))
            '-----------------------------------------------
            fpsIDKHForPrint = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
            ' A child view selection wins over a parent selection. Column 0 of the chosen row
            ' gives the FFBCode for the card query, and column 3 gives the ID passed to
            ' fcnGetPrintChiTiet.
            If cboIn.SelectedIndex = 1 Then
                If fpsIDKHForPrint.SelectionCount > 0 Then
                    ' Lists provider name (NhaCC) and card number (SoVe) by matching card rows to
                    ' customers on ProCode = MaKhachHang. The subreport is bound only if at least
                    ' one card is found.
                    strQuery = "SELECT TenKhachHang as NhaCC,AirlineCardNumber as SoVe from tblKH_FFP_CardDetail,tblKH_KhachHang " & _
                             "where tblKH_FFP_CardDetail.ProCode = tblKH_KhachHang.MaKhachHang and FFBCode =N'" & fcnSqlString(fpsIDKHForPrint.GetValue(fpsIDKHForPrint.ActiveRowIndex, 0)) & "'"

                    dsChiTiet = objDAL.fcnExecQuery(strQuery, "tbl")

                    If dsChiTiet.Tables(0).Rows.Count > 0 Then
                        rptChiTiet.OpenSubreport("rptCard.rpt").SetDataSource(dsChiTiet.Tables(0))
                    End If

                    ' The customer ID with an empty condition supplies the main data of the detail
                    ' report.
                    dsChiTiet = fcnGetPrintChiTiet(CInt(fpsIDKHForPrint.GetValue(fpsIDKHForPrint.ActiveRowIndex, 3)), "")
                    rptChiTiet.SetDataSource(dsChiTiet.Tables(0))
                    frm.CrystalReportViewer1.ReportSource = rptChiTiet
                    frm.CrystalReportViewer1.Zoom(0)
                    frm.ShowDialog()
                ElseIf fps_Sheet1.SelectionCount > 0 Then
                    strQuery = "SELECT TenKhachHang as NhaCC,AirlineCardNumber as SoVe from tblKH_FFP_CardDetail,tblKH_KhachHang " & _
                            "where tblKH_FFP_CardDetail.ProCode = tblKH_KhachHang.MaKhachHang and FFBCode =N'" & fcnSqlString(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)) & "'"

                    dsChiTiet = objDAL.fcnExecQuery(strQuery, "tbl")

                    If dsChiTiet.Tables(0).Rows.Count > 0 Then
                        rptChiTiet.OpenSubreport("rptCard.rpt").SetDataSource(dsChiTiet.Tables(0))
                    End If

                    dsChiTiet = fcnGetPrintChiTiet(CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3)), "")
                    rptChiTiet.SetDataSource(dsChiTiet.Tables(0))
                    frm.CrystalReportViewer1.ReportSource = rptChiTiet
                    frm.CrystalReportViewer1.Zoom(0)
                    frm.ShowDialog()
                Else
                    clsCommon.uMsgboxInfo("Không chọn khách hàng nào để in")

                End If

            ElseIf cboIn.SelectedIndex = 2 Then
                ' ID -1 plus " AND " and the search condition yields detail pages for every
                ' customer the current search matches. For example, condition "X" is passed as "
                ' AND X".
                dsChiTiet = fcnGetPrintChiTiet(-1, " AND " & strCondition)
                rptChiTiet.SetDataSource(dsChiTiet.Tables(0))
                frm.CrystalReportViewer1.ReportSource = rptChiTiet
                frm.CrystalReportViewer1.Zoom(0)
                frm.ShowDialog()
            Else

                ' The list report uses the same search condition and opens at zoom 1, while both
                ' detail paths use zoom 0.
                dsChiTiet = fcnGetPrintDanhSach(strCondition)
                rptDanhSach.SetDataSource(dsChiTiet.Tables(0))
                frm.CrystalReportViewer1.ReportSource = rptDanhSach
                frm.CrystalReportViewer1.Zoom(1)
                frm.ShowDialog()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError(" MainKhachHang.btnPrint_Click " & ex.Message)
        Finally
            dsChiTiet = Nothing
            dsLogo = Nothing
            ds3 = Nothing
            objDAL = Nothing
            singial = Nothing
            values = Nothing
            ' The viewer form and both reports are disposed on every path, after a printout, a
            ' "nothing selected" message or an exception.
            frm.Dispose()
            rptDanhSach.Close()
            rptDanhSach.Dispose()
            rptChiTiet.Close()
            rptChiTiet.Dispose()
            rptDanhSach = Nothing
            rptChiTiet = Nothing
            frm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Changing the search agent reloads the customer group combo with that agent's groups and then
    ''' reruns the search.
    ''' </summary>
    Private Sub cboTKDaili_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTKDaili.SelectedIndexChanged
        If bLoad = True Then
            clsCommon.subLoadComboData(Me.cboTKNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & fcnSqlString(Me.cboTKDaili.SelectedValue) & "'")
            btnTKTimKiem.PerformClick()
        End If

    End Sub

    Private Sub cboTKNhomKH_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTKNhomKH.SelectedIndexChanged
        If bLoad = True Then
            btnTKTimKiem.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' The entry panel's agent combo reloads only its group combo and does not search.
    ''' </summary>
    Private Sub cboDaili1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaili1.SelectedIndexChanged
        If bLoad = True Then
            clsCommon.subLoadComboData(Me.cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & fcnSqlString(Me.cboDaili1.SelectedValue) & "'")
        End If

    End Sub

    ''' <summary>
    ''' Enter walks a fixed field order: code, name, group combo. Separately: address, trade name,
    ''' representative, representative phone, account number, bank, tax code, office phone, home
    ''' phone, fax, email, website, and finally the parent group box, where Enter runs its lookup.
    ''' </summary>
    Private Sub txtMaKH1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenKH1.Focus()
        End If
    End Sub

    Private Sub txtTenKH1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenKH1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboNhomKH.Focus()
        End If
    End Sub

    Private Sub txtDiaChi1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenGiaoDich1.Focus()
        End If
    End Sub

    Private Sub txtTenGiaoDich1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenGiaoDich1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNguoiDaiDien.Focus()
        End If
    End Sub

    Private Sub txtSoTaiKhoan1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTaiKhoan1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNganHang1.Focus()
        End If
    End Sub

    Private Sub txtNganHang1_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNganHang1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaSoThue1.Focus()
        End If
    End Sub

    Private Sub txtMaSoThue1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaSoThue1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoaiCQ1.Focus()
        End If
    End Sub

    Private Sub txtDienThoaiCQ1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiCQ1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoaiNR1.Focus()
        End If
    End Sub

    Private Sub txtDienThoaiNR1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiNR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoFax1.Focus()
        End If
    End Sub

    Private Sub txtSoFax1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoFax1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtEmail1.Focus()
        End If
    End Sub

    Private Sub txtEmail1_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmail1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtWebsite1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in any of the four search text boxes runs the search.
    ''' </summary>
    Private Sub txtTKDiaChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKTenKH.KeyDown, txtTKDiaChi.KeyDown, txtTKDienThoai.KeyDown, txtTKNVChamSoc.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnTKTimKiem.PerformClick()
        End If
    End Sub

    Private Sub txtTKSNTu_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtTKSNDen.Focus()
        End If
    End Sub

    Private Sub txtNguoiDaiDien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNguoiDaiDien.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienThoaiNDD.Focus()
        End If
    End Sub

    Private Sub txtDienThoaiNDD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienThoaiNDD.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSoTaiKhoan1.Focus()
        End If
    End Sub

    Private Sub txtWebsite1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWebsite1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMaNhomCha1.Focus()
        End If
    End Sub

    '------Them nguoi phu trach------
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim intIndex As Integer
        ' Rejects a provider whose ID is already in column 0 of the card sheet. Otherwise it
        ' appends a row (ID in column 0, name in column 1) and puts the active cell and selection
        ' on column 2, scrolled into view, ready for the card number.
        Try
            For intIndex = 0 To Me.fpsCard_Sheet1.RowCount - 1
                ' nếu tồn tại nhân viên được thêm thì thông báo
                If Me.fpsCard_Sheet1.GetValue(intIndex, 0) = cboProvider.SelectedValue Then
                    clsCommon.uMsgboxInfo(" Nhà cung cấp này đã tồn tại")
                    Exit Sub
                End If
            Next

            ' Raising RowCount by one appends an empty row whose index is the new RowCount - 1.
            Me.fpsCard_Sheet1.RowCount = Me.fpsCard_Sheet1.RowCount + 1
            Me.fpsCard_Sheet1.SetValue(Me.fpsCard_Sheet1.RowCount - 1, 0, cboProvider.SelectedValue)
            Me.fpsCard_Sheet1.SetValue(Me.fpsCard_Sheet1.RowCount - 1, 1, cboProvider.Text)
            Me.fpsCard_Sheet1.SetActiveCell(Me.fpsCard_Sheet1.RowCount - 1, 2)
            Me.fpsCard_Sheet1.AddSelection(Me.fpsCard_Sheet1.RowCount - 1, 2, 1, 1)
            Me.fpsCard.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
        Catch ex As Exception
            clsCommon.uError(" MainKhachHang.btnAdd_Click : " & ex.Message)
        End Try

    End Sub

    '------Xoa nguoi phu trach-------
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            ' An empty provider ID in the active row means there is nothing to remove.
            If Me.fpsCard_Sheet1.GetText(fpsCard_Sheet1.ActiveRowIndex, 0) = "" Then
                Exit Sub
            End If
            Me.fpsCard_Sheet1.RemoveRows(Me.fpsCard_Sheet1.ActiveRowIndex, 1)
        Catch ex As Exception
            clsCommon.uError(" MainKhachHang.btnRemove_Click : " & ex.Message)
        End Try

    End Sub

    '-------Lay tat ca cac nguoi phu trach---
    Private Sub chkGetAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGetAll.CheckedChanged
        ' When checked, the handler steps cboProvider through every item so SelectedValue and Text
        ' follow each one, and appends each provider not already listed. For example, with 3
        ' providers and 1 already in the sheet, 2 rows are added. The combo is left on its last
        ' item.
        Dim boolTrue As Boolean
        Dim intNV, intI, intJ As Integer
        Try
            If chkGetAll.Checked Then
                intNV = cboProvider.Items.Count
                For intI = 0 To intNV - 1
                    boolTrue = True
                    ' chon nhan vien trong combo
                    cboProvider.SelectedIndex = intI
                    ' so sanh voi nhung nhan vien cu
                    For intJ = 0 To fpsCard_Sheet1.RowCount - 1
                        If fpsCard_Sheet1.GetValue(intJ, 0) = cboProvider.SelectedValue Then
                            boolTrue = False
                        End If
                    Next

                    If boolTrue Then
                        fpsCard_Sheet1.RowCount = fpsCard_Sheet1.RowCount + 1
                        fpsCard_Sheet1.SetValue(fpsCard_Sheet1.RowCount - 1, 0, cboProvider.SelectedValue)
                        fpsCard_Sheet1.SetValue(fpsCard_Sheet1.RowCount - 1, 1, cboProvider.Text)
                    End If

                Next

                ' Unchecking raises CheckedChanged again, but Checked is then False, so the loop
                ' does not repeat.
                chkGetAll.Checked = False

            End If
        Catch ex As Exception
            clsCommon.uError(" MainKhachHang.chkGetAll_CheckedChanged : " & ex.Message)
        End Try

    End Sub
    Private Sub frmMainKHVip_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Recomputes the card grid's column widths after every resize.
        ColWidthFPSCard()
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' The flag is set before the edit click so the edit handler can tell that it came from a
        ' double-click.
        bCellDoubleClick = True
        btnSua.PerformClick()
    End Sub

    ' Doubles single quotes so a value can be placed inside a SQL string literal
    Private Function fcnSqlString(ByVal objValue As Object) As String
        ' Nothing or DBNull becomes "", so the query gets an empty literal. Otherwise each quote
        ' is doubled, so "O'Neil" becomes "O''Neil".
        If objValue Is Nothing OrElse IsDBNull(objValue) Then
            Return ""
        End If
        Return CStr(objValue).Replace("'", "''")
    End Function

End Class
