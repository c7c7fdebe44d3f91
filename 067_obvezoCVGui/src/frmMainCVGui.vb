' Lists, searches, adds, edits, deletes and prints tblCV_Gui records through a FarPoint grid, an
' editor panel beside it and a search panel above it. On load, the form reads the user's rights
' through clsRight, fills the combos limited to the agent list in strAgentCode, and loads the
' grid. Selecting a row calls LoadDetail to copy that record into the editor, and ISXprcSetting
' then works out the edit, delete and print buttons from the rights and the active row. Add and
' edit both end in btnGhi_Click, which uses blnThemmoi to choose between a new clsCV_Gui and one
' loaded by the ID in grid column 13. Search and print build the same AND-prefixed condition
' string from the search controls and pass it to clsCVGui_BUS or to the Crystal report.
Imports PinkieControls
Imports obvezo.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports CrystalDecisions.Shared
Imports FarPoint.Win
Imports obvezo.EmployViewer


Public Class frmMainCVGui
    Inherits Form
    ''' <summary>
    ''' Login name: it is checked against clsRight for the four button rights, written as NguoiNhap
    ''' or NguoiSua on save, and matched against tblHT_NguoiDung.Ten to find the report's preparer
    ''' name.
    ''' </summary>
    Private strUserName As String
    ''' <summary>
    ''' Passed with the user name to every clsRight check, so it selects which function's rights
    ''' apply.
    ''' </summary>
    Private strFunctionCode As String
    ''' <summary>
    ''' Parenthesised SQL list such as the default ('HYV'), appended directly after IN in combo
    ''' filters, employee lookups and BUS loads, so it must keep that quoted, bracketed form.
    ''' </summary>
    Private strAgentCode As String
    ''' <summary>
    ''' True from Add until the next Edit; btnGhi_Click inserts when it is set and updates the
    ''' active grid row otherwise.
    ''' </summary>
    Dim blnThemmoi As Boolean = False
    ''' <summary>
    ''' Set by a double-click so that the next SelectionChanged is skipped once; otherwise that
    ''' handler would reload the row and disable Save and Cancel right after the double-click put
    ''' the form in edit mode.
    ''' </summary>
    Dim bCellDoubleClick As Boolean = False
    Const TABLE_NAME As String = "tblCV_Gui"
    ''' <summary>
    ''' Number of the record last shown by LoadDetail; on update it is handed to fcnCheckExist
    ''' alongside the typed number.
    ''' </summary>
    Dim strSoCongVan As String = ""
    ''' <summary>
    ''' Rights flags filled on load; blnGhi, blnHuy and blnHien are never assigned in this class, so
    ''' they stay False and Save and Cancel start disabled.
    ''' </summary>
    Dim blnThem, blnSua, blnXoa, blnIn, blnGhi, blnHuy, blnHien As Boolean
    ''' <summary>
    ''' Raised only after an edit is saved, not after an insert.
    ''' </summary>
    Public Event Save()

    ''' <summary>
    ''' Defaults let the form open without a caller; AgentCode must follow the same bracketed list
    ''' form as its default.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEV", Optional ByVal FunctionCode As String = "05.01", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Order matters here: rights are read first, then the combos are filled so cboTKDaily has a
    ''' value, then LoadCVGui filters by that agent, and only after that are the buttons enabled
    ''' from the rights and the row count.
    ''' </summary>
    Private Sub frmCVGui_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        blnIn = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
        fps.Sheets(0).Columns(-1).AllowAutoSort = True
        dtTKTuNgay.Checked = False : dtTKDenNgay.Checked = False
        ' CODE IN joined with strAgentCode gives, with the default list, CODE IN('HYV').
        clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        clsCommon.subLoadComboData(cboTKDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        clsCommon.subLoadComboData(cboLoaiCV, "ID", "TenLoaiCV", "tblDM_LoaiCV", "")
        ' The search type combo gets the IncludeAll variant; btnFind_Click adds a type clause only
        ' for values above zero.
        clsCommon.subLoadComboData_IncludeAll(cboTKLoaiCV, "ID", "TenLoaiCV", "tblDM_LoaiCV", "")
        LoadCVGui()

        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        ' Print needs both the right and at least one row.
        btnIn.Enabled = blnIn And fps_Sheet1.RowCount > 0
        btnGhi.Enabled = blnGhi
        btnHuy.Enabled = blnHuy

        ' Starts in list mode: the grid panel spans the whole form, the search panel is 92 pixels
        ' high, and the toggle caption reads Hiện >>, the exact text that Resize and btnHien_Click
        ' test for.
        pnlLeft.Width = Me.Width
        pnlTop.Height = 92
        btnHien.Text = "Hiện >>"
    End Sub

    Private Sub frmMainCVGui_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' Only in list mode does the grid follow the form width; in detail mode it keeps its
            ' narrow width.
            If btnHien.Text = "Hiện >>" Then pnlLeft.Width = Me.Width
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainCVGui_Resize:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            blnThemmoi = True 'neu la them moi
            Dim Temp As New clsCV_Gui
            ' Detail mode narrows the grid to the row header plus its first two columns plus 20
            ' pixels, e.g. 30 + 90 + 150 + 20 = 290, and hides the search panel, leaving the rest
            ' of the form to the editor.
            pnlLeft.Width = fps_Sheet1.RowHeader.Columns(0).Width + fps_Sheet1.Columns(0).Width + fps_Sheet1.Columns(1).Width + 20
            pnlTop.Height = 0

            ' Clears the editor. The sending date defaults to today and the active box starts
            ' ticked, which btnGhi_Click saves as Khoa 1.
            txtSoCongVan.Text = ""
            dtNgayGui.Value = Today
            txtMaNguoiSoan.Text = ""
            txtTenNguoiSoan.Text = ""
            txtMaNguoiDuyet.Text = ""
            txtTenNguoiDuyet.Text = ""
            txtNoiGui.Text = ""
            txtNoiDung.Text = ""
            txtGhiChu.Text = ""
            chkTTSuDung.Checked = True
            clsCommon.subLoadComboData(cboLoaiCV, "ID", "TenLoaiCV", "tblDM_LoaiCV", "")
            Temp = Nothing
            ' While adding, only Save and Cancel are enabled.
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnIn.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnThem.Enabled = False
            btnHien.Enabled = False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter resolves the typed drafter code. An exact match within strAgentCode fills the code and
    ''' name; otherwise a picker filtered by code LIKE the text opens, and a chosen ID above zero
    ''' loads that employee through clsNS_NhanVien. Focus moves on to the approver code only when an
    ''' employee was found.
    ''' </summary>
    Private Sub txtMaNguoiSoan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNguoiSoan.KeyDown
        Dim dsNhanVien As New DataSet
        Try
            If e.KeyCode = Keys.Enter Then
                dsNhanVien = GetNhanVien(txtMaNguoiSoan.Text)
                If dsNhanVien.Tables(0).Rows.Count > 0 Then
                    txtMaNguoiSoan.Text = dsNhanVien.Tables(0).Rows(0).Item("MaNhanVien")
                    txtTenNguoiSoan.Text = dsNhanVien.Tables(0).Rows(0).Item("TenNhanVien")
                    txtMaNguoiDuyet.Focus()
                Else 'neu ko tim thay -> tim kiem trong danh muc nhan vien
                    Dim intNhanVienID As Integer = 0
                    ' Quotes are doubled before the text goes into the LIKE filter; the agent list
                    ' here is built from cboDaily alone, unlike the approver lookup below.
                    Dim frmTemp As New frmEmloyViewer("MaNhanVien LIKE '%" & txtMaNguoiSoan.Text.Replace("'", "''") & "%'", "('" & cboDaily.SelectedValue & "')")
                    frmTemp.ShowDialog()
                    intNhanVienID = frmTemp.NhanVienID
                    frmTemp.Dispose()
                    If intNhanVienID > 0 Then
                        Dim Temp As New clsNS_NhanVien(intNhanVienID, "tblNS_NhanVien")
                        txtMaNguoiSoan.Text = Temp.MaNhanVien
                        txtTenNguoiSoan.Text = Temp.TenNhanVien
                        txtMaNguoiDuyet.Focus()
                        Temp = Nothing
                    End If
                End If

            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiSoan_KeyDown:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as for the drafter, but the fallback picker receives the full strAgentCode list
    ''' rather than just the selected agent, and focus moves to txtNoiGui.
    ''' </summary>
    Private Sub txtMaNguoiDuyet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNguoiDuyet.KeyDown
        Dim dsNhanVien As New DataSet
        Try
            If e.KeyCode = Keys.Enter Then
                dsNhanVien = GetNhanVien(txtMaNguoiDuyet.Text)
                If dsNhanVien.Tables(0).Rows.Count > 0 Then
                    txtMaNguoiDuyet.Text = dsNhanVien.Tables(0).Rows(0).Item("MaNhanVien")
                    txtTenNguoiDuyet.Text = dsNhanVien.Tables(0).Rows(0).Item("TenNhanVien")
                    txtNoiGui.Focus()
                Else 'neu ko tim thay -> tim kiem trong danh muc nhan vien
                    Dim intNhanVienID As Integer = 0
                    Dim frmTemp As New frmEmloyViewer("MaNhanVien LIKE '%" & txtMaNguoiDuyet.Text.Replace("'", "''") & "%'", strAgentCode)
                    frmTemp.ShowDialog()
                    intNhanVienID = frmTemp.NhanVienID
                    frmTemp.Dispose()
                    If intNhanVienID > 0 Then
                        Dim Temp As New clsNS_NhanVien(intNhanVienID, "tblNS_NhanVien")
                        txtMaNguoiDuyet.Text = Temp.MaNhanVien
                        txtTenNguoiDuyet.Text = Temp.TenNhanVien
                        txtNoiGui.Focus()
                        Temp = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiDuyet_KeyDown:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Validates in field order and stops at the first empty field, focusing it. The drafter is
    ''' tested by name, so a code that was typed but never resolved by a lookup is rejected; the
    ''' approver is tested by code only.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If txtSoCongVan.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập số công văn!")
                txtSoCongVan.Focus()
                Exit Sub
            End If
            If txtTenNguoiSoan.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập mã người soạn!")
                txtMaNguoiSoan.Focus()
                Exit Sub
            End If
            If txtMaNguoiDuyet.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập mã người duyệt!")
                txtMaNguoiDuyet.Focus()
                Exit Sub
            End If
            If txtNoiGui.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập nơi gửi công văn!")
                txtNoiGui.Focus()
                Exit Sub
            End If
            If txtNoiDung.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập tom tắt nội dung!")
                txtNoiDung.Focus()
                Exit Sub
            End If

            ' Insert path: the typed number must not already exist, then a fresh object is filled
            ' with NguoiNhap and NgayNhap as its entry audit fields.
            If blnThemmoi Then 'NEU LA THEM MOI
                'check so cong van ton tai chua
                If clsCVGui_BUS.fcnCheckExist(txtSoCongVan.Text, "") Then clsCommon.uMsgboxInfo("Số công văn này đã có!") : Exit Sub
                Dim CVGui As New clsCV_Gui
                CVGui.sTenBang = TABLE_NAME
                CVGui.SoCongVan = txtSoCongVan.Text
                CVGui.LoaiCongVanID = cboLoaiCV.SelectedValue
                CVGui.NgayGui = Today
                CVGui.NgayGui = dtNgayGui.Value.Date
                CVGui.Agent_Code = cboDaily.SelectedValue
                CVGui.MaNguoiSoan = txtMaNguoiSoan.Text
                CVGui.MaNguoiDuyet = txtMaNguoiDuyet.Text
                CVGui.Noigui = txtNoiGui.Text
                CVGui.NoiDung = txtNoiDung.Text
                CVGui.Ghichu = txtGhiChu.Text
                CVGui.NguoiNhap = strUserName
                CVGui.NgayNhap = Today
                ' The check box maps to Khoa as 1 when ticked and 0 when not; LoadDetail reverses
                ' this, treating any nonzero value as ticked.
                If chkTTSuDung.Checked = True Then
                    CVGui.Khoa = 1
                Else
                    CVGui.Khoa = 0
                End If

                ' Only on a true result is the grid reloaded and the editor cleared for another
                ' entry; LoadCVGui also disables Save and Cancel, so a further record needs Add
                ' again.
                If CVGui.Update(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    btnHien.Enabled = True
                    btnThem.Enabled = blnThem
                    btnIn.Enabled = True
                    LoadCVGui()
                    txtSoCongVan.Text = ""
                    CVGui.NgayGui = Today
                    txtMaNguoiSoan.Text = ""
                    txtTenNguoiSoan.Text = ""
                    txtMaNguoiDuyet.Text = ""
                    txtTenNguoiDuyet.Text = ""
                    txtNoiGui.Text = ""
                    txtNoiDung.Text = ""
                    txtGhiChu.Text = ""

                End If
            Else 'NguoiNhap:Nguoi dung hien tai -> NgayNhap:Hien tai
                'check so cong van ton tai chua
                If clsCVGui_BUS.fcnCheckExist(txtSoCongVan.Text, strSoCongVan) Then clsCommon.uMsgboxInfo("Số công văn này đã có!") : Exit Sub
                ' Update path: the record ID comes from grid column 13 of the active row, so the
                ' row that was active when editing began must still be active at save time.
                Dim intID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 13)
                Dim CVGui As New clsCV_Gui(intID, TABLE_NAME)

                CVGui.SoCongVan = txtSoCongVan.Text
                CVGui.LoaiCongVanID = cboLoaiCV.SelectedValue
                CVGui.NgayGui = Today
                CVGui.NgayGui = dtNgayGui.Value
                CVGui.Agent_Code = cboDaily.SelectedValue
                CVGui.MaNguoiSoan = txtMaNguoiSoan.Text
                CVGui.MaNguoiDuyet = txtMaNguoiDuyet.Text
                CVGui.Noigui = txtNoiGui.Text
                CVGui.NoiDung = txtNoiDung.Text
                CVGui.Ghichu = txtGhiChu.Text
                ' NguoiSua and NgaySua record who edited the record and when; NguoiNhap is not
                ' touched here.
                CVGui.NguoiSua = strUserName
                CVGui.NgaySua = Today
                If chkTTSuDung.Checked = True Then
                    CVGui.Khoa = 1
                Else
                    CVGui.Khoa = 0
                End If

                If CVGui.Update(Nothing, "") Then
                    ' Listeners are notified before the success message and before the grid
                    ' reload.
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    btnHien.Enabled = True
                    btnIn.Enabled = True
                    btnThem.Enabled = blnThem
                    LoadCVGui()
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click :: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode for the active row. It uses the same narrowed layout as Add, but the toggle
    ''' caption switches to &lt;&lt; Ẩn and the editor is refilled from the database by the ID in
    ''' column 13.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Dim intID As Integer = 0
        Try
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnIn.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnThem.Enabled = False
            btnHien.Enabled = False

            blnThemmoi = False

            pnlLeft.Width = fps_Sheet1.RowHeader.Columns(0).Width + fps_Sheet1.Columns(0).Width + fps_Sheet1.Columns(1).Width + 20
            pnlTop.Height = 0
            btnHien.Text = "<< Ẩn"
            ' An empty or non-numeric column 13 makes CInt throw, which the Catch reports.
            intID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 13))
            LoadDetail(intID)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click :: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Column 1 supplies the number shown in the confirmation and column 13 the ID. Nothing is
    ''' deleted unless the user answers Yes, and the grid is reloaded afterwards.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim intID As Integer
            Dim strSoCV As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            intID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 13))
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa công văn [" & strSoCV & "] không?") = DialogResult.Yes Then
                Dim DTO As New clsCV_Gui(intID, TABLE_NAME)
                DTO.Delete(Nothing, "")
                LoadCVGui()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the editor in step with the grid. Each new selection reloads the row's detail,
    ''' recomputes edit, delete and print, and leaves Save and Cancel disabled, which ends any add
    ''' or edit in progress without saving.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            If bCellDoubleClick = True Then
                bCellDoubleClick = False
                Exit Sub
            End If
            Dim intID As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 13))
            LoadDetail(intID)

            ISXprcSetting()
            btnThem.Enabled = blnThem
            btnHien.Enabled = True
            btnIn.Enabled = blnIn And fps_Sheet1.RowCount > 0
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only button states are reset; the editor keeps its text and the layout stays as it is until
    ''' a selection or the toggle changes them.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Try
            btnThem.Enabled = blnThem
            btnIn.Enabled = blnIn And fps_Sheet1.RowCount > 0
            btnHuy.Enabled = False
            btnGhi.Enabled = False
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click is a shortcut for Edit; the flag makes the following selection change skip
    ''' its reload.
    ''' </summary>
    Private Sub fps_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        bCellDoubleClick = True
        btnSua.PerformClick()
    End Sub

    ''' <summary>
    ''' Each filled search control adds one clause that starts with AND, so any combination can be
    ''' joined; with nothing filled, the string stays empty. Text filters use N-prefixed LIKE with
    ''' quotes doubled.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim strSQL As String = ""

            If Me.txtTKSoCongVan.Text.Trim <> "" Then
                strSQL = strSQL & " AND SoCongVan LIKE N'%" & txtTKSoCongVan.Text.Replace("'", "''") & "%' "
            End If

            If Me.txtTKNoiDung.Text.Trim <> "" Then
                strSQL = strSQL & " AND NoiDung LIKE N'%" & txtTKNoiDung.Text.Replace("'", "''") & "%' "
            End If

            If cboTKDaily.SelectedValue <> "" Then strSQL = strSQL & " AND Agent_Code = N'" & cboTKDaily.SelectedValue & "' "
            If cboTKLoaiCV.SelectedValue > 0 Then strSQL = strSQL & " AND LoaiCongVanID = " & cboTKLoaiCV.SelectedValue

            ' Both bounds are written as dd/MM/yyyy and read back with SQL Server style 103, and
            ' NgayGui is converted the same way, so the comparison is by date; e.g. day 5 of month
            ' 3 becomes '05/03/' plus the year. An unchecked picker adds no bound.
            If dtTKTuNgay.Checked = True Then strSQL = strSQL & " AND Convert(datetime,NgayGui,103) >= convert(datetime,'" & Format(dtTKTuNgay.Value, "dd/MM/yyyy") & "',103) "
            If dtTKDenNgay.Checked = True Then strSQL = strSQL & " AND Convert(datetime,NgayGui,103) <= convert(datetime,'" & Format(dtTKDenNgay.Value, "dd/MM/yyyy") & "',103) "

            If txtTKTenNguoiSoan.Text.Trim <> "" Then
                strSQL = strSQL & " AND NguoiSoan LIKE N'%" & txtTKTenNguoiSoan.Text.Replace("'", "''") & "%' "
            End If

            ' The grid is replaced by the filtered result, and print is enabled only if rows came
            ' back.
            LoadCVGuiDK(strSQL)
            btnIn.Enabled = blnIn And fps_Sheet1.RowCount > 0
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Enter in any search field runs the search.
    ''' </summary>
    Private Sub TiemKiem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKSoCongVan.KeyDown, dtTKTuNgay.KeyDown, dtTKDenNgay.KeyDown, txtTKTenNguoiSoan.KeyDown, txtTKNoiDung.KeyDown
        If e.KeyCode = Keys.Enter Then btnFind.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the employee picker directly, without first trying an exact match, filtered by the
    ''' drafter code text and the selected agent; a chosen ID fills the drafter code and name.
    ''' </summary>
    Private Sub btnDSNhanVienGui_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSNhanVienGui.Click
        Dim dsNhanVien As New DataSet
        Try
            dsNhanVien = GetNhanVien(txtMaNguoiSoan.Text)

            Dim intNhanVienID As Integer = 0
            Dim frmTemp As New frmEmloyViewer("MaNhanVien LIKE '%" & txtMaNguoiSoan.Text.Replace("'", "''") & "%'", "('" & cboDaily.SelectedValue & "')")
            frmTemp.ShowDialog()
            intNhanVienID = frmTemp.NhanVienID
            frmTemp.Dispose()
            If intNhanVienID > 0 Then
                Dim Temp As New clsNS_NhanVien(intNhanVienID, "tblNS_NhanVien")
                txtMaNguoiSoan.Text = Temp.MaNhanVien
                txtTenNguoiSoan.Text = Temp.TenNhanVien
                txtMaNguoiDuyet.Focus()
                Temp = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiSoan_KeyDown:: " & ex.Message)
        End Try
        dsNhanVien = Nothing
    End Sub

    ''' <summary>
    ''' Approver counterpart of the drafter button; unlike the Enter key lookup for the approver,
    ''' this one limits the picker to the selected agent.
    ''' </summary>
    Private Sub btnDSNhanVienDuyet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSNhanVienDuyet.Click
        Dim dsNhanVien As New DataSet
        Try
            dsNhanVien = GetNhanVien(txtMaNguoiDuyet.Text)

            Dim intNhanVienID As Integer = 0
            Dim frmTemp As New frmEmloyViewer("MaNhanVien LIKE '%" & txtMaNguoiDuyet.Text.Replace("'", "''") & "%'", "('" & cboDaily.SelectedValue & "')")
            frmTemp.ShowDialog()
            intNhanVienID = frmTemp.NhanVienID
            frmTemp.Dispose()
            If intNhanVienID > 0 Then
                Dim Temp As New clsNS_NhanVien(intNhanVienID, "tblNS_NhanVien")
                txtMaNguoiDuyet.Text = Temp.MaNhanVien
                txtTenNguoiDuyet.Text = Temp.TenNhanVien
                txtNoiGui.Focus()
                Temp = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiSoan_KeyDown:: " & ex.Message)
        End Try
        dsNhanVien = Nothing
    End Sub

    ''' <summary>
    ''' Toggles between list mode and detail mode by the button's caption, so the captions here, in
    ''' Load and in Resize must stay identical. Entering detail mode also loads the active row into
    ''' the editor.
    ''' </summary>
    Private Sub btnHien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHien.Click
        Dim intID As Integer = 0
        Try
            If btnHien.Text = "Hiện >>" Then
                pnlLeft.Width = fps_Sheet1.RowHeader.Columns(0).Width + fps_Sheet1.Columns(0).Width + fps_Sheet1.Columns(1).Width + 20
                pnlTop.Height = 0
                intID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 13))
                LoadDetail(intID)
                btnHien.Text = "<< Ẩn"
            ElseIf btnHien.Text = "<< Ẩn" Then
                btnHien.Text = "Hiện >>"
                pnlLeft.Width = Me.Width
                pnlTop.Height = 92
            End If
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves through the editor in a fixed order: date, type, number, agent, drafter code,
    ''' then after a lookup the approver code, destination, note, active box and content.
    ''' </summary>
    Private Sub dtNgayGui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtNgayGui.KeyDown
        If e.KeyCode = Keys.Enter Then cboLoaiCV.Focus()
    End Sub

    Private Sub cboLoaiCV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLoaiCV.KeyDown
        If e.KeyCode = Keys.Enter Then txtSoCongVan.Focus()
    End Sub
    Private Sub txtSoCongVan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoCongVan.KeyDown
        If e.KeyCode = Keys.Enter Then cboDaily.Focus()
    End Sub

    Private Sub cboDaily_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDaily.KeyDown
        If e.KeyCode = Keys.Enter Then txtMaNguoiSoan.Focus()
    End Sub
    Private Sub txtNoiGui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoiGui.KeyDown
        If e.KeyCode = Keys.Enter Then txtGhiChu.Focus()
    End Sub

    Private Sub txtGhiChu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGhiChu.KeyDown
        If e.KeyCode = Keys.Enter Then chkTTSuDung.Focus()
    End Sub

    Private Sub chkTTSuDung_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkTTSuDung.KeyDown
        If e.KeyCode = Keys.Enter Then txtNoiDung.Focus()
    End Sub

    ''' <summary>
    ''' This builds the same clauses as btnFind, except that there is no type filter.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim strSQL As String = ""
        Try

            If Me.txtTKSoCongVan.Text.Trim <> "" Then
                strSQL = strSQL & " AND SoCongVan LIKE N'%" & txtTKSoCongVan.Text.Replace("'", "''") & "%' "
            End If

            If Me.txtTKNoiDung.Text.Trim <> "" Then
                strSQL = strSQL & " AND NoiDung LIKE N'%" & txtTKNoiDung.Text.Replace("'", "''") & "%' "
            End If

            If cboTKDaily.SelectedValue <> "" Then strSQL = strSQL & " AND Agent_Code = N'" & cboTKDaily.SelectedValue & "' "

            If dtTKTuNgay.Checked = True Then strSQL = strSQL & " AND Convert(datetime,NgayGui,103) >= convert(datetime,'" & Format(dtTKTuNgay.Value, "dd/MM/yyyy") & "',103) "
            If dtTKDenNgay.Checked = True Then strSQL = strSQL & " AND Convert(datetime,NgayGui,103) <= convert(datetime,'" & Format(dtTKDenNgay.Value, "dd/MM/yyyy") & "',103) "

            If txtTKTenNguoiSoan.Text.Trim <> "" Then
                strSQL = strSQL & " AND NguoiSoan LIKE N'%" & txtTKTenNguoiSoan.Text.Replace("'", "''") & "%' "
            End If
            ' The conditions go to subIn, which loads its own data through fcnGetData rather than
            ' using the grid contents.
            subIn(strSQL)

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid for the agent chosen in the search combo, within strAgentCode, then
    ''' activates the first cell and selects every cell so ISXprcSetting sees an active row and a
    ''' nonzero selection count. Disabling Save and Cancel ends any add or edit.
    ''' </summary>
    Private Sub LoadCVGui()
        Dim CVGui As New clsCVGui_BUS()
        Try
            fps.DataSource = clsCVGui_BUS.LoadData(" AND Agent_Code ='" & cboTKDaily.SelectedValue & "'", strAgentCode)
            fps_Sheet1.SetActiveCell(0, 0)
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            ISXprcSetting()

            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadCVGui:: " & ex.Message)
        Finally
            CVGui = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Unlike LoadCVGui, it leaves the active cell, the selection and the Save and Cancel buttons
    ''' as they are.
    ''' </summary>
    Private Sub LoadCVGuiDK(ByVal strDieuKien As String)
        Try
            fps.DataSource = clsCVGui_BUS.LoadData(strDieuKien, strAgentCode)
            ISXprcSetting()

        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadCVGuiDK:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enables Edit, Delete and Print only when the active row's first column has text, the sheet
    ''' has rows and a selection, and the user holds the matching right; in every other case all
    ''' three are disabled.
    ''' </summary>
    Private Sub ISXprcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim intID As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            If intID <> "" Then
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                btnIn.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnIn

                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnIn.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the editor for one record from vwCV_Gui, which also supplies the drafter and approver
    ''' names; if no row has that ID, the editor is left unchanged. strSoCongVan is captured first
    ''' so that a later update can be checked for a duplicate number.
    ''' </summary>
    Private Sub LoadDetail(ByVal intID As Integer)
        Dim DAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim DTO As New clsCV_Gui(intID, TABLE_NAME)
        Try
            Dim strSQL As String = "SELECT * FROM vwCV_Gui WHERE ID=" & intID
            ds = DAL.fcnExecQuery(strSQL, "tbl")
            With ds.Tables(0)
                If .Rows.Count > 0 Then
                    strSoCongVan = .Rows(0).Item("SoCongVan").ToString
                    txtSoCongVan.Text = .Rows(0).Item("SoCongVan").ToString
                    ' The date passes through its string form and CDate, so reading it back
                    ' depends on the current culture.
                    dtNgayGui.Value = CDate(.Rows(0).Item("NgayGui").ToString)
                    clsCommon.fcnComboIndex(cboDaily, .Rows(0).Item("Agent_Code"))
                    txtMaNguoiSoan.Text = .Rows(0).Item("MaNguoiSoan").ToString
                    txtTenNguoiSoan.Text = .Rows(0).Item("NguoiSoan").ToString
                    txtMaNguoiDuyet.Text = .Rows(0).Item("MaNguoiDuyet").ToString
                    txtTenNguoiDuyet.Text = .Rows(0).Item("NguoiDuyet").ToString
                    txtNoiGui.Text = .Rows(0).Item("Noigui").ToString
                    txtNoiDung.Text = .Rows(0).Item("NoiDung").ToString
                    ' A null note becomes an empty box.
                    txtGhiChu.Text = IIf(IsDBNull(.Rows(0).Item("GhiChu")), "", .Rows(0).Item("GhiChu"))
                    ' The type is taken from the clsCV_Gui object loaded by the same ID, not from
                    ' the view row.
                    clsCommon.fcnComboIndex(cboLoaiCV, DTO.LoaiCongVanID)
                    If .Rows(0).Item("Khoa") = 0 Then
                        chkTTSuDung.Checked = False
                    Else
                        chkTTSuDung.Checked = True
                    End If
                End If
            End With
        Catch ex As Exception
            clsCommon.uError("LoadDetail: " & ex.Message)
        Finally
            DAL = Nothing
            ds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one employee by exact code, limited to the agents in strAgentCode; callers test
    ''' Rows.Count to choose between filling the fields and opening the picker.
    ''' </summary>
    Private Function GetNhanVien(ByVal strMaNhanVien As String) As DataSet
        Dim dsMaNhanVien As DataSet
        Dim DAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "SELECT MaNhanVien, TenNhanVien FROM tblNS_NhanVien WHERE MaNHanVien=N'" & Replace(strMaNhanVien, "'", "''") & "' AND AGent_Code In " & strAgentCode
            dsMaNhanVien = DAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("GetNhanVien:: " & ex.Message)
            Exit Try
        End Try
        Return dsMaNhanVien
    End Function

    ''' <summary>
    ''' Builds and shows the printed report. The rows come from fcnGetData with the search
    ''' conditions, the header parameters from the tblRC_Agents row of the agent picked in the
    ''' search combo, a logo subreport from the same agent, and the preparer name from the logged-in
    ''' user's employee record.
    ''' </summary>
    Private Sub subIn(ByVal strDieuKien As String)
        Dim frmReportViewer As New frmReportViewer
        frmReportViewer.Text = "In báo cáo công văn gửi"
        Dim rptCVGui As New rptCVGui
        Dim dsData As New DataSet
        Dim dsAgent As New DataSet
        Dim dsNguoiNhap As New DataSet
        Dim DAL As New clsDAL("SQLSERVER")
        Dim dsTrong As New DataSet
        Dim CrPVL As New ParameterValues
        Dim CrDPV As New ParameterDiscreteValue
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim blnCheckExist As String()
            blnCheckExist = clsCommon.GetSuperiorAirlines(cboTKDaily.SelectedValue)
            dsData = clsCVGui_BUS.fcnGetData(strDieuKien)
            ' An empty result ends here with a message; the Finally block still disposes the
            ' viewer and the report.
            If dsData.Tables(0).Rows.Count = 0 Then
                MsgBox("Không có dữ liệu để in.", MsgBoxStyle.Information, "In ấn")
                Exit Sub
            End If

            ' Row 0 is read without a count check, so the selected search agent must exist in
            ' tblRC_Agents; otherwise the exception is reported by the Catch.
            dsAgent = DAL.fcnExecQuery("Select * from tblRC_Agents Where Code='" & cboTKDaily.SelectedValue & "'", "tbl")

            rptCVGui.SetDataSource(dsData.Tables(0))

            'truyền tham số DaiLy
            CrDPV.Value = dsAgent.Tables(0).Rows(0).Item("NAME")
            CrPVL.Add(CrDPV)
            rptCVGui.DataDefinition.ParameterFields.Item("TenDaiLy").ApplyCurrentValues(CrPVL)

            'truyền tham số DiaChi
            CrDPV.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("ADDRESS")), "", dsAgent.Tables(0).Rows(0).Item("ADDRESS"))
            ' The address value, like the phone, fax, email and website values below, has a null
            ' replaced by an empty string before it is added.
            CrPVL.Add(CrDPV)
            rptCVGui.DataDefinition.ParameterFields.Item("DiaChi").ApplyCurrentValues(CrPVL)

            'truyền tham số dienthoai
            CrDPV.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("TEL")), "", dsAgent.Tables(0).Rows(0).Item("TEL"))
            CrPVL.Add(CrDPV)
            rptCVGui.DataDefinition.ParameterFields.Item("Tel").ApplyCurrentValues(CrPVL)

            'truyền tham số FAX
            CrDPV.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("FAX")), "", dsAgent.Tables(0).Rows(0).Item("FAX"))
            CrPVL.Add(CrDPV)
            rptCVGui.DataDefinition.ParameterFields.Item("Fax").ApplyCurrentValues(CrPVL)

            'truyền tham số EMAIL
            CrDPV.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("EMAIL")), "", dsAgent.Tables(0).Rows(0).Item("EMAIL"))
            CrPVL.Add(CrDPV)
            rptCVGui.DataDefinition.ParameterFields.Item("Email").ApplyCurrentValues(CrPVL)

            'truyền tham số WEBSITE
            CrDPV.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("WEBSITE")), "", dsAgent.Tables(0).Rows(0).Item("WEBSITE"))
            CrPVL.Add(CrDPV)
            rptCVGui.DataDefinition.ParameterFields.Item("Website").ApplyCurrentValues(CrPVL)

            'truyen du lieu cho subreport
            dsTrong = DAL.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & cboTKDaily.SelectedValue & "'", "tbl")
            ' The rptLogo.rpt subreport gets its own data source, holding only the agent's logo
            ' column.
            Dim reportObj As ReportDocument
            reportObj = rptCVGui.OpenSubreport("rptLogo.rpt")
            reportObj.SetDataSource(dsTrong.Tables(0))

            'xu ly in ten nguoi lap bao cao (chinh la nguoi nhap)
            dsNguoiNhap = DAL.fcnExecQuery("Select tblNS_Nhanvien.MaNhanVien, TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(strUserName, "'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien ", "tbl")
            ' The login account is joined to its employee record; with no match, the preparer
            ' parameter is an empty string.
            If dsNguoiNhap.Tables(0).Rows.Count > 0 Then
                CrDPV.Value = dsNguoiNhap.Tables(0).Rows(0).Item("TenNhanVien")
            Else : CrDPV.Value = ""
            End If
            CrPVL.Add(CrDPV)
            rptCVGui.DataDefinition.ParameterFields.Item("tenlapbc").ApplyCurrentValues(CrPVL)

            'truyền tham số công ty thực hiện (copyright)
            CrDPV.Value = ("© Copyright 2007-2008 Sample Software Ltd., All rights reserved. Tel +00 0 0000000").ToString
            CrPVL.Add(CrDPV)
            rptCVGui.DataDefinition.ParameterFields.Item("c").ApplyCurrentValues(CrPVL)

            ' The report is fixed to A4 before it is attached to the viewer.
            rptCVGui.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4

            frmReportViewer.CrystalReportViewer1.ReportSource = rptCVGui
            Cursor.Current = Cursors.Default
            ' ShowDialog blocks until the viewer closes, so the disposal in Finally runs only
            ' after the user is done with the report.
            frmReportViewer.ShowDialog()

        Catch ex As Exception
            clsCommon.uError("subIn:: " & ex.Message)
        Finally
            frmReportViewer.Dispose()
            rptCVGui.Close()
            rptCVGui.Dispose()
            frmReportViewer = Nothing
            rptCVGui = Nothing
            dsData = Nothing
        End Try
    End Sub

End Class
