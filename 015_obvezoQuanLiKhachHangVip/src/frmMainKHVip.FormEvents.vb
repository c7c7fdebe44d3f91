Imports obvezo.DAL
Imports obvezo.DAL.clsCommon
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Partial Public Class frmMainKHVip
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the detail query on vwKhachHangVip. An intID other than -1 narrows it to one row by
    ''' ID and ignores strDK. With the default -1, strDK is appended as given, so it must be empty
    ''' or start with AND. On an exception the error is reported and the function returns Nothing.
    ''' </summary>
    Private Function fcnGetPrintChiTiet(Optional ByVal intID As Integer = -1, Optional ByVal strDK As String = "") As DataSet
        Dim DtsResults As New DataSet
        Dim objManager As New clsDAL("SQLSERVER")
        Try
            DtsResults = New DataSet
            objManager = New clsDAL("SQLSERVER")
            ' The base "WHERE 1 = 1" lets every added condition start with AND. Ngaysinh becomes
            ' dd/mm/yyyy text through style 103. The NhaCC and TTSuDung CASE columns turn 1 into
            ' 'Có' and any other value, NULL included, into 'Không'. MaNhomCha is returned under
            ' the name TenKHCha.
            Dim s As String = "SELECT MaNhomKH,TenNhom,MaKhachHang,TenKhachHang,TenGiaoDich,convert(nvarchar,Ngaysinh,103) as NgaySinh,DiaChi,MaSoThue,DienThoaiCQ, DienThoaiNR,SoFax,Email,WebSite,SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,NAME as DaiLy,CASE NhaCC WHEN 1 THEN 'Có' ELSE 'Không' END as NhaCC,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END as TTSuDung,GhiChu,NguoiDaiDien,SoDienThoaiNDD,MaNhomCha as TenKHCha  FROM vwKhachHangVip WHERE 1 = 1 "
            If intID <> -1 Then
                ' Example: intID 42 gives "... WHERE 1 = 1  AND ID = 42".
                s &= " AND ID = " & intID
            Else
                s &= strDK
            End If
            ' The result comes back as a DataSet whose table is named "tbl".
            DtsResults = objManager.fcnExecQuery(s, "tbl")
            Return DtsResults
        Catch ex As Exception
            clsCommon.uError(" fcnGetPrintChiTiet : " & ex.Message)
        Finally
            ' The Return value is taken before Finally runs, so clearing the locals here does not
            ' empty the DataSet the caller already holds.
            DtsResults = Nothing
            objManager = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Resets the right-hand editing panel: text boxes become blank, check boxes unchecked and
    ''' combos go to their first item. It also empties the card grid, so a new record starts without
    ''' the previous customer's values or cards.
    ''' </summary>
    Private Sub DeleteRight()
        Try
            txtMaKH1.Text = ""
            txtTenKH1.Text = ""
            txtDiaChi1.Text = ""
            txtTenGiaoDich1.Text = ""
            txtMaSoThue1.Text = ""
            txtDienThoaiCQ1.Text = ""
            txtDienThoaiNR1.Text = ""
            txtSoFax1.Text = ""
            txtEmail1.Text = ""
            txtWebsite1.Text = ""
            txtSoTaiKhoan1.Text = ""
            txtNganHang1.Text = ""
            txtNVPhuTrach1.Text = ""
            txtMaNhomCha1.Text = ""
            txtGhichu1.Text = ""
            txtMaNVPhuTrach1.Text = ""
            txtMaCha1.Text = ""
            chkNhaCC.Checked = False
            chkTTSuDung.Checked = False
            dtNgaySinh1.Text = ""
            txtNguoiDaiDien.Text = ""
            txtDienThoaiNDD.Text = ""
            ' SelectedIndex 0 needs at least one item in each combo. An empty combo throws, and
            ' the catch below reports it.
            cboTinh1.SelectedIndex = 0
            cboHuyen1.SelectedIndex = 0
            cboNhomKH.SelectedIndex = 0
            ' The card grid is unbound and cut to zero rows before prcCard runs, so no card rows
            ' from the previous customer remain.
            fpsCard.DataSource = Nothing
            fpsCard_Sheet1.RowCount = 0
            chkHoaHong.Checked = False
            prcCard()
        Catch ex As Exception
            clsCommon.uError(" DeleteRight : " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Sets the toolbar for browse mode. Edit, delete and print need non-blank text in column 1 of
    ''' the active main row. If that row's child sheet has rows and a selection, the rules use the
    ''' child sheet, otherwise the main sheet. Each result is also ANDed with the user's right, and
    ''' Ghi and Huy are always disabled.
    ''' </summary>
    Private Sub prcSetting()
        Try
            Dim sLevel As FarPoint.Win.Spread.SheetView
            Cursor.Current = Cursors.WaitCursor
            Dim strTmp As String = ""
            ' A blank column 1 on the active row disables edit, delete and print whatever the
            ' user's rights.
            strTmp = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1).Trim
            If strTmp <> "" Then

                sLevel = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                ' Example: a child sheet with 3 rows and 1 selected, with blnSua True and blnXoa
                ' False, enables Sua and Print but leaves Xoa disabled.
                If sLevel.RowCount > 0 And sLevel.SelectionCount > 0 Then
                    btnSua.Enabled = sLevel.RowCount > 0 And sLevel.SelectionCount > 0 And blnSua
                    btnXoa.Enabled = sLevel.RowCount > 0 And sLevel.SelectionCount > 0 And blnXoa
                    ' Printing needs rows but not a selection.
                    btnPrint.Enabled = sLevel.RowCount > 0 And blnPrint
                Else
                    btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                    btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                    btnPrint.Enabled = fps_Sheet1.Rows.Count > 0 And blnPrint
                End If
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
                btnPrint.Enabled = False
            End If

            ' Add depends only on the add right, never on the current selection.
            btnThem.Enabled = blnThem
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: prcSetting " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs "SELECT * FROM vwKhachHangVip WHERE" followed by strKiemTra, which must be a complete
    ''' condition. It returns column 0 of the first row as an Integer, or 0 when no row matches.
    ''' btnGhi_Click takes 0 to mean the customer code is free.
    ''' </summary>
    Private Function fcnKiemtra(Optional ByVal strKiemTra As String = "") As Integer
        Try
            Dim objResults As New DataSet
            Dim objManager As New clsDAL("SQLSERVER")
            Dim sCode As Integer
            Dim strTemp As String = "SELECT * FROM vwKhachHangVip WHERE " & strKiemTra
            objResults = objManager.fcnExecQuery(strTemp, "tbl")
            If objResults.Tables(0).Rows.Count > 0 Then
                ' Whatever the view holds in column 0 is cast to Integer. If the cast or the query
                ' throws, the error is reported and the function returns 0, the same value as no
                ' match.
                sCode = CType(objResults.Tables(0).Rows(0).Item(0), Integer)
                Return sCode
            Else
                sCode = 0
                Return sCode
            End If
        Catch ex As Exception
            ' Integer functions that end without a Return give 0, so this path also yields 0.
            clsCommon.uError("MainKH.fcnKiemTra" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Copies the right-panel controls into the object passed in, ready for its Update call.
    ''' blnThemMoi picks which audit pair is stamped: creator user and date for a new record,
    ''' modifier user and date for an edit. The other pair is not touched here.
    ''' </summary>
    Private Sub GetData(ByRef objKhachHang As clsKH_FFPInfo, ByVal blnThemMoi As Boolean)
        Try
            objKhachHang.Agent_Code = cboDaili1.SelectedValue
            objKhachHang.DiaChi = txtDiaChi1.Text.Trim
            objKhachHang.DienThoaiCQ = txtDienThoaiCQ1.Text.Trim
            objKhachHang.DienThoaiNR = txtDienThoaiNR1.Text.Trim
            objKhachHang.Email = txtEmail1.Text.Trim
            objKhachHang.GhiChu = txtGhichu1.Text.Trim
            ' When the combo has no selection, SelectedValue is Nothing and CType turns it into 0.
            objKhachHang.HuyenID = CType(cboHuyen1.SelectedValue, Integer)
            objKhachHang.MaKhachHang = txtMaKH1.Text.Trim
            objKhachHang.MaNhomKH = cboNhomKH.SelectedValue
            objKhachHang.MaNhomCha = txtMaNhomCha1.Text.Trim
            objKhachHang.MaNVPhuTrach = txtMaNVPhuTrach1.Text.Trim
            objKhachHang.MaSoThue = txtMaSoThue1.Text.Trim
            objKhachHang.NganHang = txtNganHang1.Text.Trim
            ' Only the date part of the picker is stored, so the time of day is dropped.
            objKhachHang.NgaySinh = dtNgaySinh1.Value.Date
            ' Unlike most fields, the representative name and phone are stored without trimming.
            objKhachHang.NguoiDaiDien = txtNguoiDaiDien.Text
            objKhachHang.SoDienThoaiNDD = txtDienThoaiNDD.Text
            ' The three check boxes are stored as 1 or 0 flags. The detail query maps 1 back to
            ' 'Có' for NhaCC and TTSuDung.
            If chkHoaHong.Checked Then
                objKhachHang.InHoaHong = 1
            Else
                objKhachHang.InHoaHong = 0
            End If
            If chkNhaCC.Checked Then
                objKhachHang.NhaCC = 1
            Else
                objKhachHang.NhaCC = 0
            End If
            If chkTTSuDung.Checked Then
                objKhachHang.TTSuDung = 1
            Else
                objKhachHang.TTSuDung = 0
            End If
            objKhachHang.SoFax = txtSoFax1.Text.Trim
            objKhachHang.SoTaiKhoan = txtSoTaiKhoan1.Text.Trim
            ' Fixes the target table for the Update call that follows in btnGhi_Click.
            objKhachHang.sTenBang = "tblKH_FFPInfo"
            objKhachHang.TenGiaoDich = txtTenGiaoDich1.Text.Trim
            objKhachHang.TinhID = CType(cboTinh1.SelectedValue, Integer)
            objKhachHang.TenKhachHang = txtTenKH1.Text.Trim
            objKhachHang.WebSite = txtWebsite1.Text.Trim
            ' Example: saving an edit sets NguoiSua to strUserName and NgaySua to Date.Today, and
            ' leaves NguoiNhap and NgayNhap as the object held them.
            If blnThemMoi = True Then
                objKhachHang.NgayNhap = Date.Today
                objKhachHang.NguoiNhap = strUserName
            Else
                objKhachHang.NguoiSua = strUserName
                objKhachHang.NgaySua = Date.Today
            End If

        Catch ex As Exception
            clsCommon.uError("MainKH.GetData" & ex.Message)
        End Try
    End Sub   '---Ham chuyen du lieu tu Form vao Object

    ''' <summary>
    ''' Resolves the typed staff code. An exact match in tblNS_NhanVien fills the name and moves
    ''' focus to the note box. Otherwise a staff viewer opens, filtered by the typed text as a
    ''' substring and by the agent in cboDaili1. A picked ID above 0 fills both the code and the
    ''' name. Cancelling leaves both boxes as they were.
    ''' </summary>
    Private Sub GetNVPhuTrach()
        Try
            'lay Ma nhan Viên Phu
            Dim objQuery As New clsDAL("SQLSERVER")
            Dim objResults As New DataSet
            ' Quotes are doubled so a typed apostrophe stays inside the N'' literal. The exact
            ' match uses trimmed text, but the viewer filter below does not trim.
            Dim strTemp As String = "SELECT MaNhanVien,TenNhanVien FROM tblNS_NhanVien WHERE MaNhanVien = N'" & Replace(txtMaNVPhuTrach1.Text.Trim, "'", "''") & "'"
            objResults = objQuery.fcnExecQuery(strTemp, "tbl")
            If objResults.Tables(0).Rows.Count > 0 Then
                txtNVPhuTrach1.Text = objResults.Tables(0).Rows(0).Item("TenNhanVien")
                txtGhichu1.Focus()
            Else
                Dim frm As New obvezo.EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & Replace(txtMaNVPhuTrach1.Text, "'", "''") & "%'", "('" & cboDaili1.SelectedValue & "')")
                Dim _NhanVienID As Integer = 0
                ' ShowDialog blocks until the viewer closes. NhanVienID is read before Dispose
                ' releases the dialog.
                frm.ShowDialog()
                _NhanVienID = frm.NhanVienID
                frm.Dispose()
                If _NhanVienID > 0 Then
                    Dim PT As New obvezo.clsNS_NhanVien(_NhanVienID, "tblNS_NhanVien")
                    txtMaNVPhuTrach1.Text = PT.MaNhanVien
                    txtNVPhuTrach1.Text = PT.TenNhanVien
                    txtGhichu1.Focus()
                    PT = Nothing
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.GetNVPhuTrach " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the parent customer code. fcnGetKhachHangID tries a direct match first, and only a
    ''' result of 0 opens the viewer dialog. A positive ID loads that customer into the code and
    ''' name boxes. Focus then moves to the staff code box whatever the outcome.
    ''' </summary>
    Private Sub GetMaNhomCha()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The viewer is built before the direct lookup because fcnGetKhachHangID is called on
            ' this same instance.
            Dim frm As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(txtMaNhomCha1.Text, "'", "''") & "%'", strAgentCode)
            Dim _KhachHangID As Integer = frm.fcnGetKhachHangID(txtMaNhomCha1.Text, strAgentCode)
            If _KhachHangID = 0 Then
                frm.ShowDialog()
                _KhachHangID = frm.KhachHangID
            End If
            If _KhachHangID > 0 Then
                ' 0 after the dialog means nothing was picked, and both boxes keep what was typed.
                Dim PT As New clsKH_KhachHang(_KhachHangID, "tblKH_KhachHang")
                txtMaNhomCha1.Text = PT.MaKhachHang
                txtMaCha1.Text = PT.TenKhachHang
            End If
            txtMaNVPhuTrach1.Focus()
            frm.Dispose()
            frm = Nothing
            ' The cursor is reset only on the normal path.
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.GetNVPhuTrach " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads the four rights flags first, because prcSetting and the button handlers combine them
    ''' with the selection state. It then fills the lookups, loads the list for the agent in
    ''' cboTKDaili, and sets bLoad last so the province change handler ignores changes made while
    ''' the combos fill.
    ''' </summary>
    Private Sub frmMainKH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnThem = obvezo.clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = obvezo.clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = obvezo.clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            blnPrint = obvezo.clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
            btnThem.Enabled = blnThem
            btnShow.Text = "Hiện >> "
            Panel1.Width = Me.Width - 5
            cboIn.SelectedIndex = 0
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            ' Example: on day 45 of the year this adds -44 days to today, which gives 1 January.
            ' The end picker is set to 31 December of the same year.
            txtTKSNTu.Value = DateAdd(DateInterval.DayOfYear, (0 - Now.DayOfYear + 1), Today)
            txtTKSNDen.Value = New Date(Today.Year, 12, 31)
            clsCommon.subLoadComboData(cboTinh1, "ID", "TenTinh", "tblDM_Tinh", "")
            clsCommon.subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "")
            clsCommon.subLoadComboData_IncludeAll(cboTKTinh, "ID", "TenTinh", "tblDM_Tinh", "")
            clsCommon.subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")
            ' strAgentCode follows "Code in" as it is, so it must already be a parenthesised list.
            clsCommon.subLoadComboData(cboTKDaili, "Code", "Name", "tblRC_Agents", "Code in " & strAgentCode)
            clsCommon.subLoadComboData(cboDaili1, "Code", "Name", "tblRC_Agents", "Code in " & strAgentCode)
            ' The group, provider and list filters all use cboTKDaili's current value, so
            ' cboTKDaili has to be filled before these calls.
            clsCommon.subLoadComboData_IncludeAll_String(cboTKNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & cboTKDaili.SelectedValue & "'")
            clsCommon.subLoadComboData(cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & cboTKDaili.SelectedValue & "'")
            clsCommon.subLoadComboData(cboProvider, "MaKhachHang", "TenKhachHang", "tblKH_KhachHang", "NhaCC = 1 and Agent_Code =N'" & cboTKDaili.SelectedValue & "'")
            LoadData(" Agent_Code =N'" & cboTKDaili.SelectedValue & "'")
            ColWidthFps()
            prcSetting()
            cboTTSuDung.SelectedIndex = 0
            fps.Sheets(0).Columns(-1).AllowAutoSort = True
            chkHoaHong.Checked = False
            prcCard()
            bLoad = True
        Catch ex As Exception
            clsCommon.uError("MainKH.MainKH_Load " & ex.Message)
        End Try
    End Sub  '----Khi load Form

    ''' <summary>
    ''' Reloads the right panel only when Panel1 is wider than 242 pixels, then reapplies the browse
    ''' column widths and the card grid widths.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If Panel1.Width > 242 Then
                LoadToRight()
            End If
            ColWidth(False)
            ColWidthFPSCard()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub  '-----Ham Show ben trai

    ''' <summary>
    ''' While bCellDoubleClick is set, one selection change is swallowed and the flag is cleared, so
    ''' the next change reloads as usual. Otherwise it leaves add or edit mode by clearing both mode
    ''' flags, recomputes the buttons, then reloads the right panel.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try

            Cursor.Current = Cursors.WaitCursor
            If bCellDoubleClick = True Then
                bCellDoubleClick = False
                Exit Sub
            End If
            btnGhi.Enabled = False
            btnHuy.Enabled = False

            ' With both flags cleared, btnGhi_Click does nothing until Them or Sua is pressed
            ' again.
            blnCoThem = False
            blnCoSua = False
            prcSetting()

            LoadToRight()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.fps_SelectionChanged" & ex.Message)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode. blnCoSua sends the next Ghi click to the update branch, and every other
    ''' action stays disabled until Ghi or Huy. The code box is locked because the update branch
    ''' deletes card rows by the code shown in txtMaKH1.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            blnCoThem = False
            blnCoSua = True

            prcCard()

            btnSua.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnXoa.Enabled = False
            btnThem.Enabled = False
            btnPrint.Enabled = False
            ' A changed code would make the card delete in btnGhi_Click miss the stored rows.
            txtMaKH1.Enabled = False

            ColWidth(True)
            LoadToRight()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.Sua_click" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enters add mode. It clears the right panel, disables the other actions, unlocks the code box
    ''' and pre-ticks TTSuDung, so a new customer is saved as in use unless the user unticks it.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ColWidth(True)
            blnCoThem = True
            blnCoSua = False

            ' DeleteRight unchecks chkTTSuDung, so the True below must be set after this call.
            DeleteRight()
            ColWidthFPSCard()
            btnThem.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnPrint.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            txtMaKH1.Enabled = True
            chkTTSuDung.Checked = True
            txtMaKH1.Focus()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.Them_Click " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the districts for the chosen province only after loading has finished. Example:
    ''' TinhID 5 gives the filter "TinhID =5".
    ''' </summary>
    Private Sub cboTinh1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bLoad = True Then
            clsCommon.subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "TinhID =" & cboTinh1.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Saves for both modes. In add mode it checks, in order: code, name, staff name, that the
    ''' agent has customer groups, that the code is unused, and that card rows have no blanks or
    ''' duplicates. Only then does it write the customer and insert the cards. In edit mode it
    ''' checks the name and the cards, deletes the stored card rows, updates the record and
    ''' reinserts the cards. With neither flag set it does nothing.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim objNH As New clsKH_FFPInfo
        Dim objManager As New clsDAL("SQLSERVER")
        Try
            If blnCoThem = True Then
                Cursor.Current = Cursors.WaitCursor
                If txtMaKH1.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Mã Khách hàng không được trống")
                    txtMaKH1.Focus()
                Else
                    If txtTenKH1.Text.Trim = "" Then
                        clsCommon.uMsgboxInfo("Tên Khách hàng không được trống")
                        txtTenKH1.Focus()
                    Else
                        If txtNVPhuTrach1.Text.Trim = "" Then
                            clsCommon.uMsgboxInfo(" Nhân viên chăm sóc khách hàng không được trống")
                            txtMaNVPhuTrach1.Focus()
                        Else
                            ' With no groups loaded, the save stops before any query runs.
                            If cboNhomKH.Items.Count = 0 Then
                                clsCommon.uMsgboxInfo("Bạn chưa nhập nhóm khách hàng nào cho Đại lý này. Hãy nhập nhóm khách hàng trước")
                                Exit Sub
                            End If
                            ' The code is compared on its trimmed value, with quotes doubled for
                            ' the literal.
                            Dim sWhere As String = "MaKhachHang = '" & Replace(txtMaKH1.Text.Trim, "'", "''") & "'"
                            Dim _iCheck As Integer = fcnKiemtra(sWhere)
                            If _iCheck = 0 Then
                                Dim iRow As Integer
                                ' fcnCheckCardNull and fcnSameRow return -1 when the cards are
                                ' fine. Otherwise they return the index of the offending row,
                                ' which is then made active, selected in column 2 and scrolled
                                ' into view.
                                iRow = fcnCheckCardNull()
                                If iRow > -1 Then
                                    clsCommon.uMsgboxInfo("Mã thẻ trống! Hãy kiểm tra lại! ")
                                    fpsCard_Sheet1.SetActiveCell(iRow, 0)
                                    fpsCard_Sheet1.AddSelection(iRow, 2, 1, 1)
                                    fpsCard.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                                    Exit Sub
                                End If
                                iRow = fcnSameRow()
                                If iRow > -1 Then
                                    clsCommon.uMsgboxInfo("Trùng mã thẻ! Hãy kiểm tra lại! ")
                                    fpsCard_Sheet1.SetActiveCell(iRow, 0)
                                    fpsCard_Sheet1.AddSelection(iRow, 2, 1, 1)
                                    fpsCard.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                                    Exit Sub
                                End If
                                objNH = New clsKH_FFPInfo
                                GetData(objNH, True)
                                ' The customer row is written before the cards, so a failed card
                                ' insert still leaves the customer saved while the failure message
                                ' is shown.
                                objNH.Update(Nothing, "")

                                If fcnInsertCardNumber() = True Then
                                    clsCommon.uMsgboxInfo(" Thêm mới thành công ")
                                    ' A successful save reruns the search to refresh the list,
                                    ' then clicks Them again, so the form is ready for the next
                                    ' new customer.
                                    btnTKTimKiem.PerformClick()
                                    btnThem.PerformClick()

                                Else
                                    clsCommon.uMsgboxInfo(" Thêm mới không thành công ")
                                End If

                            Else
                                ' A non-zero result from fcnKiemtra means a row already has this
                                ' code.
                                clsCommon.uMsgboxInfo("Trùng mã khách hàng, Hãy nhập lại")
                                txtMaKH1.Focus()
                            End If
                        End If
                    End If
                End If
                Cursor.Current = Cursors.Default
            ElseIf blnCoSua = True Then
                Cursor.Current = Cursors.WaitCursor
                If txtTenKH1.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Tên Khách hàng không được trống")
                    txtTenKH1.Focus()
                Else
                    Dim _KhachHangID As Integer
                    Dim iRow As Integer
                    Dim sLevel As FarPoint.Win.Spread.SheetView
                    Dim strTemp As String
                    ' The record ID comes from column 3 of the child sheet when it has rows and a
                    ' selection, otherwise from column 3 of the main sheet. This is the same
                    ' choice prcSetting makes for the button states.
                    sLevel = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                    If sLevel.RowCount > 0 And sLevel.SelectionCount > 0 Then
                        _KhachHangID = CType(sLevel.GetValue(sLevel.ActiveRowIndex, 3), Integer)
                    Else
                        _KhachHangID = CType(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3), Integer)
                    End If
                    'Check Card 
                    iRow = fcnCheckCardNull()
                    If iRow > -1 Then
                        clsCommon.uMsgboxInfo("Mã thẻ trống! Hãy kiểm tra lại! ")
                        fpsCard_Sheet1.SetActiveCell(iRow, 0)
                        fpsCard_Sheet1.AddSelection(iRow, 2, 1, 1)
                        fpsCard.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                        Exit Sub
                    End If
                    iRow = fcnSameRow()
                    If iRow > -1 Then
                        clsCommon.uMsgboxInfo("Trùng mã thẻ! Hãy kiểm tra lại! ")
                        fpsCard_Sheet1.SetActiveCell(iRow, 0)
                        fpsCard_Sheet1.AddSelection(iRow, 2, 1, 1)
                        fpsCard.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                        Exit Sub
                    End If
                    objManager = New clsDAL("SQLSERVER")
                    ' Stored card rows are deleted by customer code and the agent in cboTKDaili,
                    ' so the grid's current rows become the whole stored set once they are
                    ' reinserted.
                    strTemp = " DELETE tblKH_FFP_CardDetail where FFBCode =N'" & Replace(txtMaKH1.Text, "'", "''") & "' and AgentCode =N'" & cboTKDaili.SelectedValue & "'"
                    objManager.fcnExecNonQuery(strTemp)

                    ' Unlike the add branch, the object is built from the record ID. GetData with
                    ' False then sets the form fields and the modifier stamps.
                    objNH = New clsKH_FFPInfo(_KhachHangID, "tblKH_FFPInfo")
                    GetData(objNH, False)
                    objNH.Update(Nothing, "")
                    If fcnInsertCardNumber() = True Then
                        clsCommon.uMsgboxInfo(" Cập nhật thành công ")

                        btnTKTimKiem.PerformClick()
                        ' With blnCoSua cleared, a further Ghi click does nothing until Sua or
                        ' Them is pressed.
                        blnCoSua = False
                        prcCard()
                    Else
                        clsCommon.uMsgboxInfo(" Cập nhật không thành công ")
                    End If
                End If
                Cursor.Current = Cursors.Default
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.Ghi_Click " & ex.Message)
        Finally
            objNH = Nothing
            objManager = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Pressing Enter in the staff code box runs the same lookup as the staff button.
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

    Private Sub btnNVPhuTrach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNVPhuTrach.Click
        Try
            GetNVPhuTrach()
        Catch ex As Exception
            clsCommon.uError("MainKH.btnNVPhuTrach1_click " & ex.Message)
        End Try
    End Sub

End Class
