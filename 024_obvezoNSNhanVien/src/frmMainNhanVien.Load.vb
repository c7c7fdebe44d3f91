' Lists employees of the agent chosen in cboTKDaiLy in the fps grid, shows one employee's details
' and certificates (FpSpread1) in a side panel, and prints an employee report through Crystal
' Reports. On form load, the user's permission flags are read, every combo is filled, and then
' LoadNSNhanVien binds the grid and calls ISXprcSetting, which uses the flags blnSua, blnXoa and
' blnIn to enable the buttons. The text of btnHien holds the panel state: showing the panel reads
' the record ID from column 26 of the active row and passes it to LoadDetail. btnThem reuses the
' same panel with cleared fields and sets blnThemmoi for a new record.
Imports obvezo.DAL
Partial Public Class frmMainNhanVien
	Inherits System.Windows.Forms.Form
#Region "Load"
    ''' <summary>
    ''' Binds the grid to the selected agent's employees, makes the first cell active and selects
    ''' the whole sheet, so ISXprcSetting sees a non-blank active row and a nonzero SelectionCount.
    ''' </summary>
    Private Sub LoadNSNhanVien()
        Dim obj As New clsNSNhanVien_BUS
        Try
            ' Single quotes in the selected agent code are doubled (A'B becomes A''B), so the
            ' value stays inside its quoted SQL literal.
            fps.DataSource = clsNSNhanVien_BUS.LoadData(" AND Agent_Code ='" & Replace(Convert.ToString(cboTKDaiLy.SelectedValue), "'", "''") & "'", strAgentCode)
            fps_Sheet1.SetActiveCell(0, 0)
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            ISXprcSetting()
            ' Exit Sub inside Try still runs the Finally block.
            Exit Sub
        Catch ex As Exception
            uMsgboxInfo("LoadNSNhanVien:: " & ex.Message)
            Exit Sub
        Finally
            obj = Nothing
        End Try
    End Sub
#End Region
#Region "Xử lý chi tiết"
    ''' <summary>
    ''' Fills the detail controls from the tblNs_NhanVien row with this ID, then binds the
    ''' employee's certificates to FpSpread1. The combo selections come from a clsNS_NhanVien built
    ''' from the same ID and TABLE_NAME, not from dsMain.
    ''' </summary>
    Private Sub LoadDetail(ByVal intID As Integer)
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String
        Dim dsMain As New DataSet 'hold data
        Dim dataByteString As Byte()
        Dim Mstream As IO.MemoryStream
        Dim objNhanVien As New clsNS_NhanVien(intID, TABLE_NAME)
        Try
            'load master table
            strSQL = "SELECT * FROM tblNs_NhanVien WHERE ID=" & intID
            dsMain = objDAL.fcnExecQuery(strSQL, "tbl")
            ' binding data
            With dsMain.Tables(0)
                ' With no matching row, the controls keep their previous values, but the
                ' certificate query below still runs.
                If .Rows.Count > 0 Then
                    ' The loaded employee code and ID number are also kept in form-level fields,
                    ' apart from the text boxes.
                    strMaNV = .Rows(0)("MaNhanVien").ToString
                    strSoCMTND = .Rows(0)("SoCMND").ToString
                    txtMaNV.Text = .Rows(0)("MaNhanVien").ToString
                    txtTenNV.Text = .Rows(0)("TenNhanVien").ToString
                    ' A null NgaySinh or NgayVaoCongTy shows today's date in its picker.
                    If IsDBNull(.Rows(0)("NgaySinh")) Then dtNgaySinh.Value = Today Else dtNgaySinh.Value = CDate(.Rows(0)("NgaySinh").ToString)
                    txtSoCMTND.Text = .Rows(0)("SoCMND").ToString
                    If IsDBNull(.Rows(0)("NgayVaoCongTy")) Then dtNgayVaoCT.Value = Today Else dtNgayVaoCT.Value = CDate(.Rows(0)("NgayVaoCongTy").ToString)
                    txtHoKhauTT.Text = .Rows(0)("HoKhauTT").ToString
                    txtDiaChi.Text = .Rows(0)("DiaChi").ToString
                    txtDienThoaiNR.Text = .Rows(0)("DienThoaiNR").ToString
                    txtDienThoaiDD.Text = .Rows(0)("DienThoaiDD").ToString
                    txtEmail.Text = .Rows(0)("Email").ToString
                    txtYMnick.Text = .Rows(0)("YMnick").ToString
                    txtSoTaiKhoan.Text = .Rows(0)("SoTaiKhoan").ToString
                    txtNganHang.Text = .Rows(0)("NganHang").ToString
                    txtGhiChu.Text = .Rows(0)("GhiChu").ToString
                    'Combo
                    fcnComboIndex(cboDaiLy, objNhanVien.Agent_Code)
                    fcnComboIndex(cboChucVu, objNhanVien.ChucVuID)
                    fcnComboIndex(cboPhongBan, objNhanVien.PhongBanID)
                    fcnComboIndex(cboTrinhDo, objNhanVien.TrinhDoID)
                    fcnComboIndex(cboTonGiao, objNhanVien.TonGiaoID)
                    fcnComboIndex(cboDanToc, objNhanVien.DanTocID)
                    fcnComboIndex(cboTinh, objNhanVien.TinhID)
                    fcnComboIndex(cboHuyen, objNhanVien.HuyenID)
                    'checkbox
                    If .Rows(0)("DangVien") = 0 Then chbDangVien.Checked = False Else chbDangVien.Checked = True
                    If .Rows(0)("DoanVien") = 0 Then chbDoanVien.Checked = False Else chbDoanVien.Checked = True
                    If .Rows(0)("TTSuDung") = 0 Then chbTTSuDung.Checked = False Else chbTTSuDung.Checked = True
                    If .Rows(0)("GioiTinh") = 1 Then rdbGTNam.Checked = True Else rdbGTNu.Checked = True
                    ' ANH
                    Dim oldImage As Image = PictureBox1.Image
                    If Not IsDBNull(dsMain.Tables(0).Rows(0)("Anh")) Then
                        dataByteString = dsMain.Tables(0).Rows(0)("Anh")
                        Dim _Privatepicturebox As PictureBox
                        ' GDI+ needs the source stream to stay open for the life of an image made
                        ' with Image.FromStream, so Mstream is left undisposed.
                        Mstream = New IO.MemoryStream(dataByteString)
                        _Privatepicturebox = PictureBox1
                        _Privatepicturebox.Show()
                        _Privatepicturebox.Image = Image.FromStream(Mstream)
                        _Privatepicturebox.SizeMode = PictureBoxSizeMode.StretchImage
                        _Privatepicturebox.BorderStyle = BorderStyle.None
                        _Privatepicturebox = Nothing
                    Else
                        PictureBox1.Image = Nothing
                    End If
                    If oldImage IsNot Nothing Then oldImage.Dispose()
                End If
            End With
            ' BẢNG CẤP
            strSQL = " SELECT TenBangCap,NgayHetHan,tblNS_NV_Bang.ID,BangID FROM tblNS_NV_Bang,tblDM_BangCap WHERE tblNS_NV_Bang.BangID = tblDM_BangCap.ID AND MaNhanVien =N'" & Replace(Convert.ToString(objNhanVien.MaNhanVien), "'", "''") & "'"
            dsMain = objDAL.fcnExecQuery(strSQL, "tbl")
            FpSpread1.DataSource = dsMain
        Catch ex As Exception
            uError("LoadDetail: " & ex.Message)
            Exit Sub
        Finally
            ' Runs on success and on error. An exception is only reported through uError, so the
            ' form keeps whatever was filled before the failure.
            objDAL = Nothing : dsMain = Nothing
        End Try
    End Sub
#End Region
#Region "Load DK"
    'Load TK
    Private Sub LoadNSNhanVienDK(ByVal strDieuKien As String)
        Try
            ' The search condition is passed through unchanged. Unlike LoadNSNhanVien, the active
            ' cell is not reset, so ISXprcSetting reads whatever row is currently active.
            fps.DataSource = clsNSNhanVien_BUS.LoadData(strDieuKien, strAgentCode)
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            ISXprcSetting()
        Catch ex As Exception
            uMsgboxInfo("LoadNSNhanVienDK:: " & ex.Message)
        End Try
    End Sub
#End Region
#Region "Subrountine"
    ''' <summary>
    ''' Enables edit, delete and print only when column 0 of the active row is non-blank, the grid
    ''' has rows, something is selected and the user holds that permission. A blank row disables all
    ''' three buttons.
    ''' </summary>
    Private Sub ISXprcSetting()
        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim strMaHD As String
            strMaHD = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim()
            If strMaHD <> "" Then
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                btnIn.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnIn
                Cursor.Current = System.Windows.Forms.Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
                btnIn.Enabled = False
            End If
            ' Splits the certificate grid roughly two-thirds to one-third. For a width of 600,
            ' column 0 gets 380 and column 1 gets 200. The Double result is converted to the
            ' integer Width.
            FpSpread1_Sheet1.Columns(0).Width = FpSpread1.Width / 3 * 2 - 20
            FpSpread1_Sheet1.Columns(1).Width = FpSpread1.Width / 3
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, Me.Text)
        End Try
    End Sub
    '
    Private Sub subIn(ByVal strDieuKien As String)
        ' Builds rptDS_NhanVien from the employees matching strDieuKien and fills its header
        ' parameters from the cboTKDaiLy agent row. It then feeds the logo subreport, names the
        ' current user's linked employee as the report's author, and shows the report modally. The
        ' Finally block closes and disposes both the viewer and the report.
        Dim frm As New frmReportViewer
        frm.Text = "In báo cáo công văn gửi"
        Dim daNhanVien As New rptDS_NhanVien
        Dim dsNhanVien As New DataSet
        Dim dsAirline As New DataSet
        Dim dsUser As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim paras As New CrystalDecisions.Shared.ParameterValues
        Dim para As New CrystalDecisions.Shared.ParameterDiscreteValue
        Try
            Dim dsResult() As String
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            dsResult = GetSuperiorAirlines(cboTKDaiLy.SelectedValue)

            dsNhanVien = clsNSNhanVien_BUS.fcnGetData(strDieuKien)

            ' An empty result only shows a message. The Finally block still disposes the viewer
            ' and the report.
            If dsNhanVien.Tables(0).Rows.Count = 0 Then
                MsgBox("Không có dữ liệu để in.", MsgBoxStyle.Information, "In ấn")
                Exit Sub
            End If

            dsAirline = objDAL.fcnExecQuery("Select * from tblRC_Agents Where Code='" & Replace(Convert.ToString(cboTKDaiLy.SelectedValue), "'", "''") & "'", "tbl")
            daNhanVien.SetDataSource(dsNhanVien.Tables(0))

            ' Assumes the agent row exists. If it is missing, Rows(0) throws and the Catch reports
            ' the error through uError.
            para.Value = dsAirline.Tables(0).Rows(0)("NAME")
            paras.Add(para)
            daNhanVien.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(paras)

            ' IIf evaluates both branches, which is harmless here because reading a DBNull column
            ' does not throw. Null address, phone, fax, email and website values print as empty
            ' strings.
            para.Value = IIf(IsDBNull(dsAirline.Tables(0).Rows(0)("ADDRESS")) = True, "", dsAirline.Tables(0).Rows(0)("ADDRESS"))
            paras.Add(para)
            daNhanVien.DataDefinition.ParameterFields("DiaChi").ApplyCurrentValues(paras)

            para.Value = IIf(IsDBNull(dsAirline.Tables(0).Rows(0)("TEL")) = True, "", dsAirline.Tables(0).Rows(0)("TEL"))
            paras.Add(para)
            daNhanVien.DataDefinition.ParameterFields("Tel").ApplyCurrentValues(paras)

            para.Value = IIf(IsDBNull(dsAirline.Tables(0).Rows(0)("FAX")) = True, "", dsAirline.Tables(0).Rows(0)("FAX"))
            paras.Add(para)
            daNhanVien.DataDefinition.ParameterFields("Fax").ApplyCurrentValues(paras)

            para.Value = IIf(IsDBNull(dsAirline.Tables(0).Rows(0)("EMAIL")) = True, "", dsAirline.Tables(0).Rows(0)("EMAIL"))
            paras.Add(para)
            daNhanVien.DataDefinition.ParameterFields("Email").ApplyCurrentValues(paras)

            para.Value = IIf(IsDBNull(dsAirline.Tables(0).Rows(0)("WEBSITE")) = True, "", dsAirline.Tables(0).Rows(0)("WEBSITE"))
            paras.Add(para)
            daNhanVien.DataDefinition.ParameterFields("Website").ApplyCurrentValues(paras)

            'Code logo
            ds = objDAL.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & Replace(Convert.ToString(cboTKDaiLy.SelectedValue), "'", "''") & "'", "tbl")
            daNhanVien.OpenSubreport("rptLogo.rpt").SetDataSource(ds.Tables(0))
            'Di lay ten nguoi lam bao cao
            dsUser = objDAL.fcnExecQuery("Select tblNS_Nhanvien.MaNhanVien, TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(Convert.ToString(strUserName), "'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien ", "tbl")
            ' When strUserName has no linked employee, the author parameter is an empty string.
            If dsUser.Tables(0).Rows.Count > 0 Then
                para.Value = dsUser.Tables(0).Rows(0)("TenNhanVien")
            Else
                para.Value = ""
            End If
            paras.Add(para)
            daNhanVien.DataDefinition.ParameterFields("tenlapbc").ApplyCurrentValues(paras)

            'xuat ra bang crystal viewer
            'chen copyright
            para.Value = "© Copyright 2007-2008 Example Soft, All rights reserved. Tel +00 0 5550100"
            paras.Add(para)
            daNhanVien.DataDefinition.ParameterFields("c").ApplyCurrentValues(paras)
            daNhanVien.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            frm.CrystalReportViewer1.ReportSource = daNhanVien
            Cursor.Current = System.Windows.Forms.Cursors.Default
            ' ShowDialog blocks until the viewer closes, so the disposal in Finally happens only
            ' afterwards.
            frm.ShowDialog()
        Catch ex As Exception
            uError("subIn:: " & ex.Message)
        Finally
            frm.Dispose() : frm = Nothing
            daNhanVien.Close() : daNhanVien.Dispose() : daNhanVien = Nothing
            dsNhanVien = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the employee code, name and ID number are non-blank and every
    ''' certificate row has text in its expiry column. The first failure shows a message, moves
    ''' focus to the problem and returns False. On an exception, Exit Function returns the Boolean
    ''' default, False.
    ''' </summary>
    Private Function KiemTraNull() As Boolean
        Try
            If txtMaNV.Text.Trim = "" Then
                uMsgboxInfo("Bạn chưa nhập mã nhân viên!")
                txtMaNV.Focus()
                Return False
            End If
            If txtTenNV.Text.Trim = "" Then
                uMsgboxInfo("Bạn chưa nhập tên nhân viên!")
                txtTenNV.Focus()
                Return False
            End If
            If txtSoCMTND.Text.Trim = "" Then
                uMsgboxInfo("Bạn chưa nhập số chứng minh nhân dân!")
                txtSoCMTND.Focus()
                Return False
            End If
            ' An employee with no certificates passes the check.
            If FpSpread1_Sheet1.RowCount = 0 Then
                Return (True)
            End If
            Dim intCount As Integer
            For intCount = 0 To FpSpread1_Sheet1.RowCount - 1
                If FpSpread1_Sheet1.GetText(intCount, 1) = "" Then
                    uMsgboxInfo("Bạn chưa nhập ngày hết hạn của bằng cấp " + FpSpread1_Sheet1.GetText(intCount, 0))
                    ' Highlights the offending row and puts the cursor on its expiry cell so the
                    ' user can type the date straight away.
                    FpSpread1_Sheet1.AddSelection(intCount, 0, 0, 0)
                    FpSpread1_Sheet1.SetActiveCell(intCount, 1)
                    Return (False)
                End If
            Next
            Return (True)
        Catch ex As Exception
            uError("KiemTraNull:: " & ex.Message)
            Exit Function
        End Try
    End Function
#End Region


#Region "Form Event"
	Private Sub frmMainNhanVien_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Permissions are resolved once per form load from strUserName and strFunctionCode.
		' btnGhi, btnHuy and btnAnh follow flags that this method does not assign.
		blnThem = fcnQuyenThem(strUserName, strFunctionCode)
		blnSua = fcnQuyenSua(strUserName, strFunctionCode)
		blnXoa = fcnQuyenXoa(strUserName, strFunctionCode)
		blnIn = fcnQuyenInAn(strUserName, strFunctionCode)
		btnThem.Enabled = blnThem
		btnSua.Enabled = blnSua
		btnXoa.Enabled = blnXoa
		btnIn.Enabled = blnIn
		btnGhi.Enabled = blnGhi
		btnHuy.Enabled = blnHuy
		btnAdd.Enabled = False
		btnRemove.Enabled = False
		btnAnh.Enabled = blnAnh
		btnXoaAnh.Enabled = False
		pnlLeft.Width = Me.Width
		cboTTSuDung.SelectedIndex = 0
		pnlLeft.Width = Me.Width
		pnlLeftTop.Height = 72
		btnHien.Text = "Hiện >>"
		fps.Sheets(0).Columns(-1).AllowAutoSort = True
		dtTKNgayHetHan.Checked = False
		FpSpread1_Sheet1.Columns(0).Locked = True
		' strAgentCode is appended directly after CODE IN, so it must already be a list that SQL
		' accepts in that position. The same value also scopes the grid loads.
		subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
		subLoadComboData(cboTinh, "ID", "TenTinh", "tblDM_Tinh", "")
		subLoadComboData(cboHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")
		subLoadComboData(cboTonGiao, "ID", "TenTonGiao", "tblDM_TonGiao", "")
		subLoadComboData(cboDanToc, "ID", "TenDanToc", "tblDM_DanToc", "")
		subLoadComboData(cboTrinhDo, "ID", "TenTrinhDo", "tblDM_TrinhDo", "")
		subLoadComboData(cboChucVu, "ID", "TenChucVu", "tblNS_ChucVu", "")
		subLoadComboData(cboPhongBan, "ID", "TenPhong", "tblNS_PhongBan", "")
		subLoadComboData(cboBangCap, "ID", "TenBangCap", "tblDM_BangCap", "")
		subLoadComboData(cboTKDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
		' The search combos use the IncludeAll loader, while the detail combos hold only real
		' catalogue rows.
		subLoadComboData_IncludeAll(cboTKTinh, "ID", "TenTinh", "tblDM_Tinh", "")
		subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")
		subLoadComboData_IncludeAll(cboTKTrinhDo, "ID", "TenTrinhDo", "tblDM_TrinhDo", "")
		subLoadComboData_IncludeAll(cboTKChucVu, "ID", "TenChucVu", "tblNS_ChucVu", "")
		subLoadComboData_IncludeAll(cboTKPhongBan, "ID", "TenPhong", "tblNS_PhongBan", "")
		' Runs after cboTKDaiLy is filled, because LoadNSNhanVien reads its SelectedValue. bLoad
		' is set only after the grid is loaded.
		LoadNSNhanVien()
		bLoad = True
	End Sub
	''' <summary>
	''' Gives the top panels shares of the width left after the two fixed left panels. For a form
	''' width of 1000 and fixed panels of 200 and 100, 700 remains, so the panels get 280 and 140.
	''' The list-panel sizing follows the mode shown on btnHien.
	''' </summary>
	Private Sub frmMainNhanVien_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
		Try
			pnlTopLeft3.Width = (Me.Width - pnlTopLeft1.Width - pnlTopLeft2.Width) / 2.5
			pnlTopRight.Width = (Me.Width - pnlTopLeft1.Width - pnlTopLeft2.Width) / 5
			If btnHien.Text = "Hiện >>" Then
				pnlLeft.Width = Me.Width
			Else
				pnlFillFillLeft.Width = (Me.Width - pnlLeft.Width) / 2
			End If
		Catch ex As Exception
			uMsgboxInfo("frmMainNhanVien:: " & ex.Message)
		End Try
	End Sub
	''' <summary>
	''' Toggles between the full-width list with its search panel and a narrow list beside the
	''' detail panel. The button's own text is the only record of the current mode.
	''' </summary>
	Private Sub btnHien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHien.Click
		Dim intMaNV As Integer = 0
		Try
			If btnHien.Text = "Hiện >>" Then
				' Narrows the list to its row header plus the first two columns, with 20 extra for
				' margins.
				pnlLeft.Width = fps_Sheet1.RowHeader.Columns(0).Width + fps_Sheet1.Columns(0).Width + fps_Sheet1.Columns(1).Width + 20
				FpSpread1_Sheet1.Columns(0).Width = FpSpread1.Width / 3 * 2 - 20
				FpSpread1_Sheet1.Columns(1).Width = FpSpread1.Width / 3
				pnlLeftTop.Height = 0
				' Column 26 of the active row holds the record ID. Blank or non-numeric text makes
				' CInt throw, and the Catch leaves the button text, and therefore the mode,
				' unchanged.
				intMaNV = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 26))
				LoadDetail(intMaNV)
				ISXprcSetting()
				pnlFillFillLeft.Width = (Me.Width - pnlLeft.Width) / 2
				btnHien.Text = "<< Ẩn"
			ElseIf btnHien.Text = "<< Ẩn" Then
				btnHien.Text = "Hiện >>"
				pnlLeft.Width = Me.Width
				' Restores the 72-pixel search panel height that the form load also sets.
				pnlLeftTop.Height = 72
			End If
		Catch ex As Exception
			uError("Main.btnShow_click" & ex.Message)
		End Try
	End Sub
	''' <summary>
	''' Switches the detail panel into new-record mode. The text fields are cleared, the photo is
	''' hidden, and every action except save (btnGhi) and cancel (btnHuy) is disabled. The combos,
	''' the joining date and the gender buttons keep their last values.
	''' </summary>
	Private Sub btnThem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThem.Click
		Try
			blnThemmoi = True : strImagePath = ""
			chbTTSuDung.Checked = True
			chbDangVien.Checked = False
			chbDoanVien.Checked = False
			btnAdd.Enabled = True
			btnRemove.Enabled = True
			Dim objNhanVien As New clsNS_NhanVien
			pnlLeft.Width = fps_Sheet1.RowHeader.Columns(0).Width + fps_Sheet1.Columns(0).Width + fps_Sheet1.Columns(1).Width + 20
			pnlLeftTop.Height = 0
			txtMaNV.Text = "" : txtTenNV.Text = "" : txtHoKhauTT.Text = ""
			txtDiaChi.Text = "" : txtDienThoaiNR.Text = "" : txtDienThoaiDD.Text = ""
			txtEmail.Text = "" : txtYMnick.Text = "" : txtSoTaiKhoan.Text = ""
			txtNganHang.Text = "" : dtNgaySinh.Value = Today : txtSoCMTND.Text = ""
			txtGhiChu.Text = "" : PictureBox1.Hide()
			objNhanVien = Nothing
			btnGhi.Enabled = True : btnHuy.Enabled = True
			btnIn.Enabled = False : btnSua.Enabled = False : btnXoa.Enabled = False
			btnThem.Enabled = False : btnHien.Enabled = False
			btnAnh.Enabled = True
			' Unbinding the grid before setting RowCount to 0 leaves an empty, unbound certificate
			' grid, ready for rows added through btnAdd.
			FpSpread1.DataSource = Nothing
			FpSpread1_Sheet1.RowCount = 0
			FpSpread1_Sheet1.Columns(0).Width = FpSpread1.Width / 3 * 2 - 20
			FpSpread1_Sheet1.Columns(1).Width = FpSpread1.Width / 3
		Catch ex As Exception
			uMsgboxInfo("btnThem_Click: " & ex.Message)
		End Try
	End Sub
	Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
		' Closes the form, which also raises the normal closing events.
		Me.Close()
	End Sub
#End Region
End Class
