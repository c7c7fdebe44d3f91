Option Strict Off
Option Explicit On
Imports obvezo.DAL
Imports System.Data
Imports System.Data.SqlClient
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Imports ViewKHTiemNang = obvezo.ViewKHTiemNang


Partial Public Class frmMainKHTiemNang
    Inherits System.Windows.Forms.Form

#Region "GetData For Print"
    ''' <summary>
    ''' Builds the data set used for printing the detail view. With the default intID of -1 it
    ''' appends the caller's strDK filter. Otherwise it selects a single customer by ID, and strDK
    ''' is ignored.
    ''' </summary>
    Private Function fcnGetPrintChiTiet(Optional ByVal intID As Int32 = -1, Optional ByVal strDK As String = "") As DataSet
        Try
            Dim dstData As New DataSet
            Dim cnnLoad As New clsDAL("SQLSERVER")
            ' The fixed WHERE 1 = 1 lets either branch append a clause that starts with AND, so
            ' strDK must begin with " AND ..." (for example " AND TTSuDung = 1"). Style 103
            ' renders the birth date as dd/mm/yyyy text. The two flag columns become readable
            ' text, and MaNhomCha is returned under the alias TenKHCha.
            Dim strLoad As String = "SELECT MaNhomKH,TenNhom,MaKhachHang,TenKhachHang,TenGiaoDich,convert(nvarchar,Ngaysinh,103) as NgaySinh,DiaChi,MaSoThue,DienThoaiCQ, DienThoaiNR,SoFax,Email,WebSite,SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,NAME as DaiLy,CASE NhaCC WHEN 1 THEN 'Có' ELSE 'Không' END as NhaCC,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END as TTSuDung,GhiChu,NguoiDaiDien,SoDienThoaiNDD,MaNhomCha as TenKHCha  FROM vwKhachHangTiemNang WHERE 1 = 1 "
            If intID = -1 Then
                strLoad += strDK
            Else
                strLoad += " AND ID = " & intID
            End If
            ' The single result table is named "tbl", so callers read it as Tables(0) or
            ' Tables("tbl").
            dstData = cnnLoad.fcnExecQuery(strLoad, "tbl")
            Return dstData
        Catch Ex As Exception
            ' After an exception the error is reported and the function ends without a Return, so
            ' the caller receives Nothing instead of a data set.
            uError(" fcnGetPrintChiTiet : " & Ex.Message)
        End Try
    End Function

#End Region
#Region "Declare Support and Global Variable"

    ''' <summary>
    ''' Clears every input on the right-hand edit panel before a new record is entered or after a
    ''' save or delete. The agent combo cboDaili1 is not touched, so the current agent selection
    ''' carries over.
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
            ' Setting SelectedIndex to 0 needs each combo to hold at least one item. An empty
            ' combo throws, and the catch then skips the remaining resets, including chkHoaHong.
            cboTinh1.SelectedIndex = 0
            cboHuyen1.SelectedIndex = 0
            cboNhomKH.SelectedIndex = 0

            chkHoaHong.Checked = False
        Catch ex As Exception
            uError(" DeleteRight : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the toolbar back into browse state, using the grid's active row and the permission
    ''' flags loaded in frmMainKH_Load. Save and cancel are always disabled here, so callers use it
    ''' to leave add or edit mode.
    ''' </summary>
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim shView As SheetView
            'Set quyen
            Dim strMa As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1).Trim

            ' Column 1 of the master sheet holds the customer code. An empty code on the active
            ' row disables every row-dependent button.
            If strMa <> "" Then
                ' The grid is hierarchical. When the active master row has a child sheet with rows
                ' and a selection, that child row drives the buttons; otherwise the master sheet
                ' does.
                shView = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)

                ' VB's And evaluates both sides here, and every operand is Boolean, so each button
                ' is enabled only when all of its conditions and its permission flag hold.
                If shView.RowCount > 0 And shView.SelectionCount > 0 Then
                    btnSua.Enabled = shView.RowCount > 0 And shView.SelectionCount > 0 And blnSua
                    btnXoa.Enabled = shView.RowCount > 0 And shView.SelectionCount > 0 And blnXoa
                    btnPrint.Enabled = shView.RowCount > 0 And blnPrint
                    ' Transfer additionally requires the TTSuDung box, filled from the current
                    ' record, to be unchecked.
                    btnChuyen.Enabled = blnChuyen And Not chkTTSuDung.Checked And shView.RowCount > 0 And shView.SelectionCount > 0
                Else
                    btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                    btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                    btnPrint.Enabled = fps_Sheet1.Rows.Count > 0 And blnPrint
                    btnChuyen.Enabled = blnChuyen And Not chkTTSuDung.Checked And fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0
                End If
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
                btnPrint.Enabled = False
                btnChuyen.Enabled = False
            End If

            btnThem.Enabled = blnThem
            btnGhi.Enabled = False
            btnHuy.Enabled = False

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainKH_NhomKH :: prcSetting " & ex.Message)
        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------------------------
    ' Function name :   fcnKiemtra:
    ' Purpose       :   Kiem tra xem co ton tai code nay trong CSDL hay chua? (kiem tra trung Ma)
    ' Return        :   -1     :        Loi
    '                   0      :        Chua ton tai
    '                   ID     :        Da ton tai
    ' -----------------------------------------------------------------------------------------------------------
    Private Function fcnKiemtra(Optional ByVal strKiemTra As String = "") As Integer
        ' Looks up an existing record by a caller-supplied WHERE condition. It returns the first
        ' matching ID, 0 when nothing matches, and -1 when the query throws. strKiemTra is
        ' inserted verbatim, so callers must quote and escape values themselves, as btnGhi_Click
        ' does.
        Dim dstKT As DataSet
        Dim cnnKT As clsDAL
        Try
            Dim strSQL As String = "SELECT ID FROM vwKhachHangTiemNang WHERE " & strKiemTra
            dstKT = New DataSet
            cnnKT = New clsDAL("SQLSERVER")
            dstKT = cnnKT.fcnExecQuery(strSQL, "tbl")
            If dstKT.Tables(0).Rows.Count > 0 Then   'Co ton tai
                Return CInt(dstKT.Tables(0).Rows(0).Item(0))
            Else
                Return 0            ' return chua co' ton tai
            End If
        Catch Ex As Exception
            Return -1                 ' Co loi xay ra
        Finally
            dstKT = Nothing
            cnnKT = Nothing
        End Try

    End Function
    '------------------------------------------------------------------------------------------
    ' Name desrica : Do du lieu tu Form vao Class
    Private Sub GetData(ByRef objKhachHang As clsKH_KH_TiemNang, ByVal blnThemMoi As Boolean)
        ' Copies the edit panel into the passed object, which btnGhi_Click then saves with Update.
        ' blnThemMoi chooses between creation stamps and modification stamps.
        Try
            objKhachHang.Agent_Code = CStr(cboDaili1.SelectedValue)
            objKhachHang.DiaChi = txtDiaChi1.Text.Trim
            objKhachHang.DienThoaiCQ = txtDienThoaiCQ1.Text.Trim
            objKhachHang.DienThoaiNR = txtDienThoaiNR1.Text.Trim
            objKhachHang.Email = txtEmail1.Text.Trim
            objKhachHang.GhiChu = txtGhichu1.Text.Trim
            ' CInt on SelectedValue needs the district and province combos to have a selection.
            ' With Option Strict Off, a missing value fails here and the whole copy stops at the
            ' catch.
            objKhachHang.HuyenID = CInt(cboHuyen1.SelectedValue)
            objKhachHang.MaKhachHang = txtMaKH1.Text.Trim
            objKhachHang.MaNhomKH = CStr(cboNhomKH.SelectedValue)
            objKhachHang.MaNhomCha = txtMaNhomCha1.Text.Trim
            objKhachHang.MaNVPhuTrach = txtMaNVPhuTrach1.Text.Trim
            objKhachHang.MaSoThue = txtMaSoThue1.Text.Trim
            objKhachHang.NganHang = txtNganHang1.Text.Trim
            ' Only the date part of the picker is stored, so the time of day is dropped.
            objKhachHang.NgaySinh = dtNgaySinh1.Value.Date

            ' These two fields are stored exactly as typed, without the Trim applied to the other
            ' text fields.
            objKhachHang.NguoiDaiDien = txtNguoiDaiDien.Text
            objKhachHang.SoDienThoaiNDD = txtDienThoaiNDD.Text

            ' The three check boxes are stored as 1/0 integers rather than Booleans.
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
            ' The table name is set explicitly on every call, for both insert and update.
            objKhachHang.sTenBang = "tblKH_KH_TiemNang"
            objKhachHang.TenGiaoDich = txtTenGiaoDich1.Text.Trim
            objKhachHang.TinhID = CInt(cboTinh1.SelectedValue)
            objKhachHang.TenKhachHang = txtTenKH1.Text.Trim
            objKhachHang.WebSite = txtWebsite1.Text.Trim
            ' A new record gets NgayNhap/NguoiNhap and an edited one gets NgaySua/NguoiSua, each
            ' from today's date and strUserName. The other pair is left as the object already
            ' holds it.
            If blnThemMoi Then
                objKhachHang.NgayNhap = Today
                objKhachHang.NguoiNhap = strUserName
            Else
                objKhachHang.NguoiSua = strUserName
                objKhachHang.NgaySua = Today
            End If
        Catch e As Exception
            uError("MainKH.GetData" & e.Message)
        End Try
    End Sub

#End Region
#Region "Declare Browse and Minor control"
    ''' <summary>
    ''' Resolves the staff code typed in txtMaNVPhuTrach1. An exact match fills the staff name
    ''' directly. Otherwise a picker dialog opens, filtered by partial code and by the selected
    ''' agent.
    ''' </summary>
    Private Sub GetNVPhuTrach()
        Try
            Dim cnDAL As New clsDAL("SQLSERVER")
            Dim dsKT As New DataSet
            ' Single quotes are doubled so the code can sit inside the N'...' literal.
            Dim strsql As String = "SELECT MaNhanVien,TenNhanVien FROM tblNS_NhanVien WHERE MaNhanVien = N'" & txtMaNVPhuTrach1.Text.Trim.Replace("'", "''") & "'"

            dsKT = cnDAL.fcnExecQuery(strsql, "tbl")
            If dsKT.Tables(0).Rows.Count > 0 Then
                txtNVPhuTrach1.Text = dsKT.Tables(0).Rows(0)("TenNhanVien")
                txtGhichu1.Focus()
            Else
                Dim intTmp As Int32 = 0
                ' The agent filter is wrapped as ('code'), a one-item list, matching the "Code in
                ' (...)" form used for strAgentCode elsewhere. The code filter is a LIKE '%...%'
                ' substring match, so "NV1" also offers "NV10".
                Dim objEmployViewer As New obvezo.EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & txtMaNVPhuTrach1.Text.Replace("'", "''") & "%'", "('" & cboDaili1.SelectedValue & "')")
                objEmployViewer.ShowDialog()
                ' NhanVienID is read before Dispose. A value of 0 or less means the dialog closed
                ' without a choice, and the fields are left unchanged.
                intTmp = objEmployViewer.NhanVienID
                objEmployViewer.Dispose()
                If intTmp > 0 Then
                    ' The chosen employee is reloaded by ID so that both the code and the name
                    ' come from the stored record, replacing whatever partial code was typed.
                    Dim clsNVP As New clsNS_NhanVien(intTmp, "tblNS_NhanVien")
                    txtMaNVPhuTrach1.Text = clsNVP.MaNhanVien
                    txtNVPhuTrach1.Text = clsNVP.TenNhanVien
                    txtGhichu1.Focus()
                    clsNVP = Nothing
                End If
            End If

        Catch e As Exception
            uError("MainKH.GetNVPhuTrach " & e.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the parent customer code. It tries a direct ID lookup first and shows the customer
    ''' picker only when that returns 0. The result is written as code into txtMaNhomCha1 and name
    ''' into txtMaCha1.
    ''' </summary>
    Private Sub GetMaNhomCha()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frmCusView As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & txtMaNhomCha1.Text.Replace("'", "''") & "%'", strAgentCode)

            Dim intID As Integer
            ' strAgentCode is passed unchanged here. It is the same parenthesized list used in the
            ' "Code in" combo filters.
            intID = frmCusView.fcnGetKhachHangID(txtMaNhomCha1.Text, strAgentCode)
            If intID = 0 Then
                frmCusView.ShowDialog()
                intID = frmCusView.KhachHangID
            End If
            ' When no ID is found or chosen, the typed parent code is kept as is, and focus still
            ' moves on to the staff code.
            If intID > 0 Then
                Dim clsKH As New clsKH_KhachHang(intID, "tblKH_KhachHang")
                txtMaNhomCha1.Text = clsKH.MaKhachHang
                txtMaCha1.Text = clsKH.TenKhachHang
            End If
            txtMaNVPhuTrach1.Focus()
            frmCusView.Dispose()
            frmCusView = Nothing
            Cursor.Current = Cursors.Default
        Catch e As Exception
            uError("MainKH.GetNVPhuTrach " & e.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the user's rights first, because prcSetting and the button states depend on these
    ''' flags. It then fills the combos, loads the grid, applies browse-mode button states, and
    ''' finally sets bLoad.
    ''' </summary>
    Private Sub frmMainKH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            blnPrint = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
            ' Transfer rights come from the supervisor check instead of the per-function rights
            ' table.
            blnChuyen = CheckSupervisor(strUserName)

            btnThem.Enabled = blnThem

            btnShow.Text = "Hiện >> "
            grbTop.Height = 75
            Panel1.Width = Me.Width - 5

            cboIn.SelectedIndex = 0
            txtNVPhuTrach1.ReadOnly = True
            txtMaCha1.ReadOnly = True

            btnGhi.Enabled = False
            btnHuy.Enabled = False

            ' Subtracting DayOfYear - 1 days gives 1 January of the current year. For example, on
            ' day 45 this adds -44 days. The "to" date is 31 December, so the default search range
            ' covers the whole year.
            txtTKSNTu.Value = DateAdd(DateInterval.DayOfYear, -Now.DayOfYear + 1, Today)
            txtTKSNDen.Value = New Date(Today.Year, 12, 31)

            subLoadComboData(cboTinh1, "ID", "TenTinh", "tblDM_Tinh", "")
            subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "")

            subLoadComboData_IncludeAll(cboTKTinh, "ID", "TenTinh", "tblDM_Tinh", "")
            subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")

            ' strAgentCode must be a parenthesized list for this IN filter, and the same list
            ' limits the edit-panel agent combo.
            subLoadComboData(cboTKDaili, "Code", "Name", "tblRC_Agents", "Code in " & strAgentCode)

            subLoadComboData(cboDaili1, "Code", "Name", "tblRC_Agents", "Code in " & strAgentCode)
            ' Both group combos are filtered by cboTKDaili's current value, so they must be loaded
            ' after cboTKDaili is filled.
            subLoadComboData_IncludeAll_String(cboTKNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & cboTKDaili.SelectedValue & "'")

            subLoadComboData(cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & cboTKDaili.SelectedValue & "'")

            ' The initial grid load uses the same agent filter. ColWidthFps and prcSetting run
            ' afterwards because they read the loaded grid.
            LoadData(" Agent_Code =N'" & cboTKDaili.SelectedValue & "'")
            ColWidthFps()
            prcSetting()

            cboTTSuDung.SelectedIndex = 0

            fps.Sheets(0).Columns(-1).AllowAutoSort = True

            ' bLoad is set only after all combos are filled, so cboTinh1_SelectedIndexChanged
            ' ignores the index changes caused by the initial loading.
            chkHoaHong.Checked = False
            chkTTSuDung.Checked = False

            'Turn on flag bLoad de phan biet load dau
            bLoad = True
        Catch ex As Exception
            uError("MainKH.MainKH_Load" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the right panel from the grid only when Panel1 is wider than 290, then calls
    ''' ColWidth(False).
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If Panel1.Width > 290 Then
                LoadToRight()
            End If
            ColWidth(False)

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub

    Private Sub frmMainKH_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try

        Catch ex As Exception
            uError("Main.SizeChanged " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every selection move cancels any pending add or edit. It clears both mode flags, reloads the
    ''' right panel from the new row, and recomputes the browse buttons.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            ' A set bCellDoubleClick flag suppresses exactly one refresh and is cleared here, so
            ' the next selection change behaves normally.
            If bCellDoubleClick Then
                bCellDoubleClick = False
                Exit Sub
            End If
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            blnCoThem = False
            blnCoSua = False
            LoadToRight()

            prcSetting()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainKH.fps_SelectionChanged" & ex.Message)
        Finally

        End Try


    End Sub

    ' -----------------------------------------------------------------------------------------------------------------
    ' Name            :  Sua_click, Them_click
    ' ------------------------------------------------------------------------------------------------------------------
    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSua.Click
        ' Switches to edit mode. blnCoSua tells btnGhi_Click to update the selected record. Only
        ' save and cancel stay enabled until prcSetting restores browse state.
        Try
            Cursor.Current = Cursors.WaitCursor
            blnCoThem = False
            blnCoSua = True
            btnSua.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnXoa.Enabled = False
            btnThem.Enabled = False
            btnPrint.Enabled = False
            btnChuyen.Enabled = False
            ' The panel is reloaded after the mode change, so editing starts from the stored
            ' values of the active row.
            ColWidth(True)
            LoadToRight()
            Cursor.Current = Cursors.Default
        Catch e2 As Exception
            uError("MainKH.Sua_click" & e2.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches to add mode. The mode flags and ColWidth(True) are applied before the combo check,
    ''' so a failed check returns with blnCoThem already True and the buttons unchanged.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ColWidth(True)
            blnCoThem = True
            blnCoSua = False

            ' The check runs before DeleteRight, whose SelectedIndex = 0 resets need non-empty
            ' group, province and district combos.
            If Not CheckCBOData() Then
                uMsgboxInfo("Hoặc nhóm khách hàng hoặc tỉnh hoặc là huyện chưa có dữ liệu. Bạn hãy kiểm tra lại! ")
                Exit Sub
            End If

            DeleteRight()
            btnThem.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnPrint.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnChuyen.Enabled = False

            ' The customer code box is enabled because a new code can be typed in add mode.
            txtMaKH1.Enabled = True
            txtMaKH1.Focus()
            Cursor.Current = Cursors.Default
        Catch e3 As Exception
            uError("MainKH.Them_Click " & e3.Message)
        End Try

    End Sub

    ''' <summary>
    ''' When bLoad is set, reloads the district combo with only the districts of the chosen
    ''' province.
    ''' </summary>
    Private Sub cboTinh1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Neu day la lan load dau thi ko load huyen
        If Not bLoad Then Exit Sub
        'Load CBO Huyen
        subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "TinhID =" & cboTinh1.SelectedValue)
    End Sub

    ' -------------------------------------------------------------------------------------------------------------------
    ' Name      :          Ghi_Click
    ' -------------------------------------------------------------------------------------------------------------------
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        ' Saves the edit panel according to the mode flags. blnCoThem inserts a new record and
        ' blnCoSua updates the record behind the active grid row. When neither flag is set,
        ' nothing happens.
        Dim objKH As clsKH_KH_TiemNang
        Dim shView As SheetView
        Dim intThamchieu As Integer
        Dim intKT As Integer
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim strKT As String

            'Kiem tra lay du lieu tu form
            If blnCoThem Then
                ' The checks run in order, and only the first failing one is reported.
                If txtMaKH1.Text.Trim = "" Then
                    uMsgboxInfo("Mã Khách hàng không được trống")
                    txtMaKH1.Focus()
                ElseIf txtTenKH1.Text.Trim = "" Then
                    uMsgboxInfo("Tên Khách hàng không được trống")
                    txtTenKH1.Focus()
                ElseIf txtNVPhuTrach1.Text.Trim = "" Then
                    uMsgboxInfo(" Nhân viên chăm sóc khách hàng không được trống")
                    txtMaNVPhuTrach1.Focus()
                Else
                    ' Exit Sub here bypasses the Cursor reset below.
                    If cboNhomKH.Items.Count = 0 Then
                        uMsgboxInfo("Bạn chưa nhập nhóm khách hàng nào cho Đại lý này. Hãy nhập nhóm khách hàng trước")
                        Exit Sub
                    End If
                    'Kiem tra xem Khach Hang da co chua
                    strKT = "MaKhachHang =N'" & txtMaKH1.Text.Trim.Replace("'", "''") & "'"
                    ' Insert proceeds only when the lookup returns 0. A lookup error (-1) takes
                    ' the same path as a duplicate code and shows the duplicate message.
                    If fcnKiemtra(strKT) = 0 Then
                        'Khach hang chua co. Them vao moi

                        objKH = New clsKH_KH_TiemNang
                        GetData(objKH, True)
                        If objKH.Update(Nothing, "") Then
                            uMsgboxInfo("Thêm mới thành công!")
                            ' After a successful insert, the search is re-run to refresh the grid,
                            ' and the panel is cleared for the next entry while staying in add
                            ' mode.
                            btnTKTimKiem.PerformClick()
                            DeleteRight()
                            txtMaKH1.Focus()
                        End If
                    Else
                        'Khach hang co roi, ko them vao nay nua. Muon them thi khai bao ma khac' chu
                        uMsgboxInfo("Trùng mã khách hàng, Hãy nhập lại")
                        txtMaKH1.Focus()
                    End If
                End If
                Cursor.Current = Cursors.Default
            ElseIf blnCoSua Then
                If txtTenKH1.Text.Trim = "" Then
                    uMsgboxInfo("Tên Khách hàng không được trống")
                    txtTenKH1.Focus()
                Else
                    ' The target ID is read from column 3, taken from the selected child row when
                    ' there is one and otherwise from the master row, as in prcSetting.
                    shView = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                    If shView.RowCount > 0 And shView.SelectionCount > 0 Then
                        intThamchieu = CInt(shView.GetValue(shView.ActiveRowIndex, 3))
                    Else
                        intThamchieu = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
                    End If
                    'Kiem tra xem co ma nay trong CSDL chua? Neu co' roi thi OK
                    strKT = "MaKhachHang =N'" & txtMaKH1.Text.Trim.Replace("'", "''") & "'"
                    intKT = fcnKiemtra(strKT)

                    ' The code is accepted when no record has it, or when the only match is the
                    ' record being edited. For example, editing ID 42 with its own code returns 42
                    ' and is allowed, while a code owned by ID 57 is rejected.
                    If intKT = 0 Or intKT = intThamchieu Then
                        ' The record is loaded by ID first, and GetData then overwrites its fields
                        ' before Update.
                        objKH = New clsKH_KH_TiemNang(intThamchieu, "tblKH_KH_TiemNang")
                        GetData(objKH, False)
                        If objKH.Update(Nothing, "") Then
                            uMsgboxInfo("Sửa dữ liệu thành công!")
                            btnTKTimKiem.PerformClick()
                            LoadToRight()
                        End If
                    Else
                        ' Trung' Ma roi nen ko cho them nua,
                        uMsgboxInfo("Trùng mã khách hàng, Hãy nhập lại")
                        txtMaKH1.Focus()
                    End If
                End If
                Cursor.Current = Cursors.Default
            End If
        Catch e3 As Exception
            uError("MainKH.Ghi_Click " & e3.Message)
        Finally
            shView = Nothing
            objKH = Nothing
        End Try
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------
    ' Name          txtma..., 
    ' ----------------------------------------------------------------------------------------------------------------
    Private Sub txtMaNVPhuTrach1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNVPhuTrach1.KeyDown
        ' Pressing Enter in the staff code box runs the same lookup as the browse button.
        Try
            If e.KeyCode = Keys.Enter Then GetNVPhuTrach()
        Catch e3 As Exception
            uError("MainKH.txtNVPhuTrach1_KeyDown " & e3.Message)
        End Try
    End Sub

    Private Sub btnNVPhuTrach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNVPhuTrach.Click
        Try
            GetNVPhuTrach()
        Catch e4 As Exception
            uError("MainKH.btnNVPhuTrach1_click " & e4.Message)
        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' Name          :   btnXoa_click
    ' -----------------------------------------------------------------------------------------------
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' Deletes the customer on the active row after a Yes/No confirmation. Column 1 supplies
        ' the name shown in the prompt and column 3 the ID, from the child row when one is
        ' selected.
        Dim objKHSo As clsKH_KH_TiemNang
        Dim intID As Integer
        Dim shView As SheetView
        Try
            Cursor.Current = Cursors.WaitCursor
            shView = New SheetView
            Dim strText As String


            shView = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
            If shView.RowCount > 0 And shView.SelectionCount > 0 Then
                strText = shView.GetValue(shView.ActiveRowIndex, 1)
                intID = shView.GetValue(shView.ActiveRowIndex, 3)
            Else
                strText = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
                intID = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3)
            End If

            ' Only a Yes answer deletes anything. Any other answer leaves the grid and panel
            ' untouched.
            If uQuestionYesNo("Bạn có muốn xóa [" & strText & "] không?") = DialogResult.Yes Then
                objKHSo = New clsKH_KH_TiemNang(intID, "tblKH_KH_TiemNang")
                If objKHSo.Delete(Nothing, "") Then
                    uMsgboxInfo("Xóa dữ liệu thành công!")
                    ' After deletion the grid is refreshed, the panel is cleared, and the buttons
                    ' are recomputed for whichever row is now active.
                    btnTKTimKiem.PerformClick()
                    DeleteRight()
                    prcSetting()
                End If
            End If
            Cursor.Current = Cursors.Default
        Catch e2 As Exception
            uMsgboxInfo("MainDMTinh.Xoa" & e2.Message)
        Finally
            objKHSo = Nothing
            shView = Nothing
        End Try

    End Sub
#End Region
End Class
