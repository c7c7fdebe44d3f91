Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports obvezo.EmployViewer

Public Class frmMainCVNhan
    Inherits Form
    Private strUserName As String
    Private strFunctionCode As String
    ''' <summary>
    ''' A parenthesised list of quoted agent codes appended after "IN" in SQL text, e.g. "CODE IN"
    ''' &amp; "('HYV')" gives "CODE IN('HYV')".
    ''' </summary>
    Private strAgentCode As String
    ''' <summary>
    ''' Set True by btnThem and False by btnSua; btnGhi reads it to choose between inserting and
    ''' updating.
    ''' </summary>
    Dim blnThemmoi As Boolean = False
    ''' <summary>
    ''' Set by a double-click so the SelectionChanged event that follows is skipped and does not
    ''' undo the editing state that btnSua has just set.
    ''' </summary>
    Dim bCellDoubleClick As Boolean = False
    Const TABLE_NAME As String = "tblCV_Nhan"
    ''' <summary>
    ''' Document number as last loaded by LoadDetail; in edit mode it is passed to the duplicate
    ''' check together with the typed number.
    ''' </summary>
    Dim strSoCongVan As String = ""
    ''' <summary>
    ''' Add/edit/delete/print rights for this user and function code, read once in Load and combined
    ''' with row state when enabling buttons.
    ''' </summary>
    Dim blnThem, blnSua, blnXoa, blnIn As Boolean

    Public Sub New(Optional ByVal UserName As String = "DEV", Optional ByVal FunctionCode As String = "05.02", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    Private Sub frmCVNhan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        blnIn = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
        fps.Sheets(0).Columns(-1).AllowAutoSort = True
        ' Unchecked date pickers mean DieuKienTim adds no date bound.
        dtTKTuNgay.Checked = False : dtTKDenNgay.Checked = False
        clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        clsCommon.subLoadComboData(cboTKDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        clsCommon.subLoadComboData(cboLoaiCV, "ID", "TenLoaiCV", "tblDM_LoaiCV", "")
        ' The search type combo gets an extra "all" entry; DieuKienTim only filters by type when
        ' the selected value is above 0.
        clsCommon.subLoadComboData_IncludeAll(cboTKLoaiCV, "ID", "TenLoaiCV", "tblDM_LoaiCV", "")
        LoadCVNhan()

        btnThem.Enabled = blnThem
        btnIn.Enabled = blnIn And fps_Sheet1.RowCount > 0
        btnGhi.Enabled = False
        btnHuy.Enabled = False

        ' Start in list-only mode: the grid panel takes the full width and the search panel is 92
        ' high. The text "Hiện >>" marks this mode, and Resize and btnHien test it.
        pnlLeft.Width = Me.Width
        pnlTop.Height = 92
        btnHien.Text = "Hiện >>"
    End Sub

    Private Sub frmMainCVNhan_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Only in list-only mode does the grid keep tracking the window width; in detail mode its
        ' narrow width is kept.
        If btnHien.Text = "Hiện >>" Then pnlLeft.Width = Me.Width
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub SetEditing()
        btnGhi.Enabled = True
        btnHuy.Enabled = True
        btnIn.Enabled = False
        btnSua.Enabled = False
        btnXoa.Enabled = False
        btnThem.Enabled = False
        btnHien.Enabled = False
        ' Narrow the grid to its row header plus its first two columns plus 20 pixels so the
        ' detail pane shows, and hide the search panel while editing.
        pnlLeft.Width = fps_Sheet1.RowHeader.Columns(0).Width + fps_Sheet1.Columns(0).Width + fps_Sheet1.Columns(1).Width + 20
        pnlTop.Height = 0
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            blnThemmoi = True
            SetEditing()
            txtSoCongVan.Text = ""
            dtNgayNhan.Value = Today
            txtMaNguoiNhan.Text = ""
            txtTenNguoiNhan.Text = ""
            txtNoiGui.Text = ""
            txtNoiDung.Text = ""
            txtGhiChu.Text = ""
            chkTTSuDung.Checked = True
            ' The type combo is reloaded so a new entry starts from a fresh list.
            clsCommon.subLoadComboData(cboLoaiCV, "ID", "TenLoaiCV", "tblDM_LoaiCV", "")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With blnTimChinhXac set, an exact code match within the user's agents fills code and name
    ''' directly. Otherwise, or when nothing matches, a picker opens filtered by a partial code
    ''' match and the agent in cboDaily; a NhanVienID above 0 means a person was picked.
    ''' </summary>
    Private Sub ChonNguoiNhan(ByVal blnTimChinhXac As Boolean)
        Try
            If blnTimChinhXac Then
                Dim dsNhanVien As DataSet = GetNhanVien(txtMaNguoiNhan.Text)
                If dsNhanVien.Tables(0).Rows.Count > 0 Then
                    txtMaNguoiNhan.Text = dsNhanVien.Tables(0).Rows(0).Item("MaNhanVien")
                    txtTenNguoiNhan.Text = dsNhanVien.Tables(0).Rows(0).Item("TenNhanVien")
                    txtNoiGui.Focus()
                    Exit Sub
                End If
            End If
            ' Single quotes are doubled so the typed code stays inside the LIKE literal, e.g. O'N
            ' becomes O''N.
            Dim frmTemp As New frmEmloyViewer("MaNhanVien LIKE '%" & txtMaNguoiNhan.Text.Replace("'", "''") & "%'", "('" & cboDaily.SelectedValue & "')")
            frmTemp.ShowDialog()
            If frmTemp.NhanVienID > 0 Then
                Dim Temp As New clsNS_NhanVien(frmTemp.NhanVienID, "tblNS_NhanVien")
                txtMaNguoiNhan.Text = Temp.MaNhanVien
                txtTenNguoiNhan.Text = Temp.TenNhanVien
                txtNoiGui.Focus()
            End If
            ' The picker is disposed whether or not a person was chosen.
            frmTemp.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("ChonNguoiNhan:: " & ex.Message)
        End Try
    End Sub

    Private Sub txtMaNguoiNhan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNguoiNhan.KeyDown
        If e.KeyCode = Keys.Enter Then ChonNguoiNhan(True)
    End Sub

    Private Sub btnDSNhanVienNhan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSNhanVienNhan.Click
        ChonNguoiNhan(False)
    End Sub

    Private Sub btnGhi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If txtSoCongVan.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập số công văn!")
                txtSoCongVan.Focus()
                Exit Sub
            End If
            ' The name box is only filled by a lookup, so an empty name means no recipient was
            ' resolved; focus goes to the code box so a lookup can be started.
            If txtTenNguoiNhan.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập mã người nhận!")
                txtMaNguoiNhan.Focus()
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

            Dim CVNhan As clsCV_Nhan
            If blnThemmoi Then
                ' A new number must not exist at all; in edit mode the loaded number is also
                ' passed so the record's own number can be told apart.
                If clsCVNhan_BUS.fcnCheckExist(txtSoCongVan.Text, "") Then clsCommon.uMsgboxInfo("Số công văn này đã có!") : Exit Sub
                CVNhan = New clsCV_Nhan
                CVNhan.sTenBang = TABLE_NAME
                CVNhan.NguoiNhap = strUserName
                CVNhan.NgayNhap = Today
            Else
                If clsCVNhan_BUS.fcnCheckExist(txtSoCongVan.Text, strSoCongVan) Then clsCommon.uMsgboxInfo("Số công văn này đã có!") : Exit Sub
                ' Edit mode re-reads the record by the ID in column 12 of the active grid row
                ' before overwriting its fields.
                CVNhan = New clsCV_Nhan(CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 12)), TABLE_NAME)
                CVNhan.NguoiSua = strUserName
                CVNhan.NgaySua = Today
            End If
            CVNhan.SoCongVan = txtSoCongVan.Text
            CVNhan.LoaiCongVanID = cboLoaiCV.SelectedValue
            CVNhan.NgayNhan = dtNgayNhan.Value.Date
            CVNhan.Agent_Code = cboDaily.SelectedValue
            CVNhan.MaNguoiNhan = txtMaNguoiNhan.Text
            CVNhan.NoiGui = txtNoiGui.Text
            CVNhan.NoiDung = txtNoiDung.Text
            CVNhan.Ghichu = txtGhiChu.Text
            ' A ticked box is stored as Khoa = 1 and an unticked one as 0; LoadDetail reads any
            ' non-zero value as ticked.
            If chkTTSuDung.Checked = True Then CVNhan.Khoa = 1 Else CVNhan.Khoa = 0

            ' After a successful write, LoadCVNhan refreshes the grid and turns Ghi and Huy off
            ' again; in add mode the text inputs are also cleared for the next entry.
            If CVNhan.Update(Nothing, "") Then
                clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                btnHien.Enabled = True
                btnThem.Enabled = blnThem
                LoadCVNhan()
                If blnThemmoi Then
                    txtSoCongVan.Text = ""
                    txtMaNguoiNhan.Text = ""
                    txtTenNguoiNhan.Text = ""
                    txtNoiGui.Text = ""
                    txtNoiDung.Text = ""
                    txtGhiChu.Text = ""
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click :: " & ex.Message)
        End Try
    End Sub

    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            blnThemmoi = False
            SetEditing()
            btnHien.Text = "<< Ẩn"
            ' SetEditing has already narrowed the grid, so the toggle text is switched to the
            ' detail-mode label to match.
            LoadDetail(CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 12)))
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click :: " & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 1 gives the number shown in the confirmation prompt, and column 12 gives the
            ' ID of the record to delete.
            Dim strSoCV As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            Dim intID As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 12))
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa công văn [" & strSoCV & "] không?") = DialogResult.Yes Then
                Dim DTO As New clsCV_Nhan(intID, TABLE_NAME)
                DTO.Delete(Nothing, "")
                LoadCVNhan()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click" & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            ' This is the selection change that follows a double-click: clear the flag and keep
            ' the editing state btnSua has just set.
            If bCellDoubleClick = True Then
                bCellDoubleClick = False
                Exit Sub
            End If
            ' A normal selection change shows the row and returns to browse mode, dropping any
            ' unsaved edit.
            LoadDetail(CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 12)))
            ISXprcSetting()
            btnThem.Enabled = blnThem
            btnHien.Enabled = True
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel only restores the button states; the detail fields and the panel layout stay as they
    ''' are.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        btnThem.Enabled = blnThem
        btnHien.Enabled = True
        btnHuy.Enabled = False
        btnGhi.Enabled = False
        ISXprcSetting()
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        bCellDoubleClick = True
        btnSua.PerformClick()
    End Sub

    ''' <summary>
    ''' Returns zero or more " AND ..." clauses for LoadData and fcnGetData to append to their
    ''' conditions, or "" when no criteria are set. For example, number 12 with type 3 gives " AND
    ''' SoCongVan LIKE N'%12%'  AND LoaiCongVanID = 3". Both date bounds are inclusive and compare
    ''' NgayNhan and the picker values as dd/MM/yyyy, style 103.
    ''' </summary>
    Private Function DieuKienTim() As String
        Dim strSQL As String = ""
        If Me.txtTKSoCongVan.Text.Trim <> "" Then strSQL &= " AND SoCongVan LIKE N'%" & txtTKSoCongVan.Text.Replace("'", "''") & "%' "
        If Me.txtTKNoiDung.Text.Trim <> "" Then strSQL &= " AND NoiDung LIKE N'%" & txtTKNoiDung.Text.Replace("'", "''") & "%' "
        If cboTKDaily.SelectedValue <> "" Then strSQL &= " AND Agent_Code = N'" & cboTKDaily.SelectedValue & "' "
        If cboTKLoaiCV.SelectedValue > 0 Then strSQL &= " AND LoaiCongVanID = " & cboTKLoaiCV.SelectedValue
        If dtTKTuNgay.Checked = True Then strSQL &= " AND Convert(datetime,NgayNhan,103) >= convert(datetime,'" & Format(dtTKTuNgay.Value, "dd/MM/yyyy") & "',103) "
        If dtTKDenNgay.Checked = True Then strSQL &= " AND Convert(datetime,NgayNhan,103) <= convert(datetime,'" & Format(dtTKDenNgay.Value, "dd/MM/yyyy") & "',103) "
        If txtTKTenNguoiNhan.Text.Trim <> "" Then strSQL &= " AND NguoiNhan LIKE N'%" & txtTKTenNguoiNhan.Text.Replace("'", "''") & "%' "
        Return strSQL
    End Function

    ''' <summary>
    ''' The search replaces the grid's data source with the rows matching the current criteria
    ''' within the user's agents.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            fps.DataSource = clsCVNhan_BUS.LoadData(DieuKienTim(), strAgentCode)
            ISXprcSetting()
            btnIn.Enabled = blnIn And fps_Sheet1.RowCount > 0
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the text and date search boxes runs the search; the search combos are not wired
    ''' here.
    ''' </summary>
    Private Sub TiemKiem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKSoCongVan.KeyDown, dtTKTuNgay.KeyDown, dtTKDenNgay.KeyDown, txtTKTenNguoiNhan.KeyDown, txtTKNoiDung.KeyDown
        If e.KeyCode = Keys.Enter Then btnFind.PerformClick()
    End Sub

    ''' <summary>
    ''' Toggles between list-only mode and list-plus-detail mode; opening the detail also loads the
    ''' active row.
    ''' </summary>
    Private Sub btnHien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHien.Click
        Try
            If btnHien.Text = "Hiện >>" Then
                pnlLeft.Width = fps_Sheet1.RowHeader.Columns(0).Width + fps_Sheet1.Columns(0).Width + fps_Sheet1.Columns(1).Width + 20
                pnlTop.Height = 0
                LoadDetail(CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 12)))
                btnHien.Text = "<< Ẩn"
            Else
                btnHien.Text = "Hiện >>"
                pnlLeft.Width = Me.Width
                pnlTop.Height = 92
            End If
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Printing uses the current search criteria, not the rows currently shown in the grid.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIn.Click
        subIn(DieuKienTim())
    End Sub

    ''' <summary>
    ''' Reloads every record of the agent selected in cboTKDaily, ignoring the other search fields.
    ''' It then makes row 0 active and selects the whole sheet so ISXprcSetting sees a selection.
    ''' </summary>
    Private Sub LoadCVNhan()
        Try
            fps.DataSource = clsCVNhan_BUS.LoadData(" AND Agent_Code ='" & cboTKDaily.SelectedValue & "'", strAgentCode)
            fps_Sheet1.SetActiveCell(0, 0)
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            ISXprcSetting()
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadCVNhan:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Edit, delete and print need the matching right and an active row whose column 0 is not
    ''' blank. AndAlso stops before GetText when the sheet is empty or nothing is selected.
    ''' </summary>
    Private Sub ISXprcSetting()
        Dim blnCo As Boolean = fps_Sheet1.RowCount > 0 AndAlso fps_Sheet1.SelectionCount > 0 AndAlso fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim <> ""
        btnSua.Enabled = blnCo And blnSua
        btnXoa.Enabled = blnCo And blnXoa
        btnIn.Enabled = blnCo And blnIn
    End Sub

    ''' <summary>
    ''' Fills the detail pane from vwCV_Nhan by ID. If no row matches, the fields keep their
    ''' previous values, and errors are reported through uError instead of being thrown.
    ''' </summary>
    Private Sub LoadDetail(ByVal intID As Integer)
        Try
            Dim ds As DataSet = Query("SELECT * FROM vwCV_Nhan WHERE ID=@p0", intID)
            With ds.Tables(0)
                If .Rows.Count > 0 Then
                    ' Keeping the loaded number lets btnGhi compare against it in edit mode.
                    strSoCongVan = .Rows(0).Item("SoCongVan").ToString
                    txtSoCongVan.Text = strSoCongVan
                    dtNgayNhan.Value = CDate(.Rows(0).Item("NgayNhan"))
                    clsCommon.fcnComboIndex(cboDaily, .Rows(0).Item("Agent_Code"))
                    clsCommon.fcnComboIndex(cboLoaiCV, .Rows(0).Item("LoaiCongVanID"))
                    txtMaNguoiNhan.Text = .Rows(0).Item("MaNguoiNhan").ToString
                    txtTenNguoiNhan.Text = .Rows(0).Item("NguoiNhan").ToString
                    txtNoiGui.Text = .Rows(0).Item("NoiGui").ToString
                    txtNoiDung.Text = .Rows(0).Item("NoiDung").ToString
                    txtGhiChu.Text = .Rows(0).Item("GhiChu").ToString
                    chkTTSuDung.Checked = (.Rows(0).Item("Khoa") <> 0)
                End If
            End With
        Catch ex As Exception
            clsCommon.uError("LoadDetail: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exact code match, limited to the agents in strAgentCode, which is joined into the SQL as an
    ''' IN list.
    ''' </summary>
    Private Function GetNhanVien(ByVal strMaNhanVien As String) As DataSet
        Return Query("SELECT MaNhanVien, TenNhanVien FROM tblNS_NhanVien WHERE MaNhanVien=@p0 AND Agent_Code In " & strAgentCode, strMaNhanVien)
    End Function

    Private Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataSet
        ' The Using block disposes the connection and the command even when Fill throws.
        Using cn As New SqlConnection(New clsDAL("SQLSERVER").sConn), cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim ds As New DataSet
            ' Fill opens and closes the connection itself, so no explicit Open call is needed.
            Call New SqlDataAdapter(cmd).Fill(ds, "tbl")
            Return ds
        End Using
    End Function

    ''' <summary>
    ''' Builds the received-documents report for the given criteria and shows it modally. When there
    ''' is no data it shows a message and exits; the Finally block still disposes the viewer and the
    ''' report on every path.
    ''' </summary>
    Private Sub subIn(ByVal strDieuKien As String)
        Dim frmReportViewer As New frmReportViewer
        frmReportViewer.Text = "In báo cáo công văn đến"
        Dim rpt As New rptCVNhan
        Dim CrPVL As New ParameterValues
        Dim CrDPV As New ParameterDiscreteValue
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim dsData As DataSet = clsCVNhan_BUS.fcnGetData(strDieuKien)
            If dsData.Tables(0).Rows.Count = 0 Then
                MsgBox("Không có dữ liệu để in.", MsgBoxStyle.Information, "In ấn")
                Exit Sub
            End If
            rpt.SetDataSource(dsData.Tables(0))

            ' Header data comes from the agent selected in cboTKDaily; Rows(0) assumes that agent
            ' exists.
            Dim drAgent As DataRow = Query("Select * from tblRC_Agents Where Code=@p0", cboTKDaily.SelectedValue).Tables(0).Rows(0)
            ' Each pair maps a report parameter name to a tblRC_Agents column; DBNull values are
            ' passed as "".
            Dim arrThamSo(,) As String = {{"TenDaiLy", "NAME"}, {"DiaChi", "ADDRESS"}, {"Tel", "TEL"}, {"Fax", "FAX"}, {"Email", "EMAIL"}, {"Website", "WEBSITE"}}
            For i As Integer = 0 To arrThamSo.GetUpperBound(0)
                CrDPV.Value = IIf(IsDBNull(drAgent.Item(arrThamSo(i, 1))), "", drAgent.Item(arrThamSo(i, 1)))
                CrPVL.Add(CrDPV)
                rpt.DataDefinition.ParameterFields.Item(arrThamSo(i, 0)).ApplyCurrentValues(CrPVL)
            Next

            ' The logo subreport gets the same agent's logo column as its data.
            rpt.OpenSubreport("rptLogo.rpt").SetDataSource(Query("select logo from tblRC_Agents Where CODE=@p0", cboTKDaily.SelectedValue).Tables(0))

            ' The report author parameter is the employee name linked to the logged-in user name,
            ' or "" when no link exists.
            Dim dsNguoiNhap As DataSet = Query("Select TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten=@p0 and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien ", strUserName)
            If dsNguoiNhap.Tables(0).Rows.Count > 0 Then CrDPV.Value = dsNguoiNhap.Tables(0).Rows(0).Item("TenNhanVien") Else CrDPV.Value = ""
            CrPVL.Add(CrDPV)
            rpt.DataDefinition.ParameterFields.Item("tenlapbc").ApplyCurrentValues(CrPVL)

            CrDPV.Value = "© Copyright 2007-2008 Sample Software Ltd., All rights reserved. Tel +00 0 0000000"
            CrPVL.Add(CrDPV)
            rpt.DataDefinition.ParameterFields.Item("c").ApplyCurrentValues(CrPVL)

            rpt.PrintOptions.PaperSize = PaperSize.PaperA4
            frmReportViewer.CrystalReportViewer1.ReportSource = rpt
            Cursor.Current = Cursors.Default
            frmReportViewer.ShowDialog()
        Catch ex As Exception
            clsCommon.uError("subIn:: " & ex.Message)
        Finally
            frmReportViewer.Dispose()
            rpt.Close()
            rpt.Dispose()
            frmReportViewer = Nothing
            rpt = Nothing
        End Try
    End Sub

End Class
