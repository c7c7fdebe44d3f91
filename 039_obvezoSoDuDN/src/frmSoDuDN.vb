Partial Public Class frmSoDuDN

	' application-specific data
	Private strAgentCode As String = "('ALS')"
	''' <summary>
	''' Function code passed to the clsRight checks in the Load handler, which decide whether New,
	''' Edit and Delete are allowed.
	''' </summary>
	Private strFunctionCode As String
	''' <summary>
	''' The user name is used for the permission checks, for the creator and modifier audit fields
	''' written by AssignHeaderProperties, and to look up the preparer's name on the printed report.
	''' </summary>
	Private strUserName As String
	''' <summary>
	''' Set to True in the Load handler once both agent combos have been filled.
	''' </summary>
	Private bLoad As Boolean = False
	''' <summary>
	''' Mode flag read by btnGhi_Click. btnMoi_Click sets it to True, and saving then inserts a new
	''' header. When it is False, saving updates the header in the active grid row. btnSua_Click,
	''' btnHuy_Click and the end of btnGhi_Click reset it to False.
	''' </summary>
	Private blnThemMoiSoDuDK As Boolean = False
	Private bCheckTK As Boolean = True
	''' <summary>
	''' Account code that LoadDuDK tries to reselect after the list reloads. It is set after a
	''' successful insert. New, Delete, Find and Print clear it, so the reload falls back to the
	''' first row.
	''' </summary>
	Private strSoTaiKoan As String = ""
	''' <summary>
	''' Permissions are read once in the Load handler. They are then combined with the grid state
	''' each time New, Edit or Delete is re-enabled.
	''' </summary>
	Private blnQuyenThemMoi, blnQuyenSua, blnQuyenXoa As Boolean
	''' <summary>
	''' Custom format with grouping separators and exactly two decimals. Under a culture using comma
	''' grouping and a dot decimal, 1234567.5 shows as "1,234,567.50" and 0 shows as "0.00".
	''' </summary>
	Private Const NUMBER_FORMAT_STRING As String = "###,###,###,##0.00"
	''' <summary>
	''' Table name handed to clsKT_DuDK when a header record is loaded or saved.
	''' </summary>
	Private Const DUDK_TABLE_NAME As String = "tblKT_DuDK"
	''' <summary>
	''' Table name set on each clsKT_DuDK_DT line object before it is saved.
	''' </summary>
	Private Const DUDKDT_TABLE_NAME As String = "tblKT_DuDK_DT"

    ''' <summary>
    ''' AgentCode must stay a parenthesised SQL list such as "('X','Y')", because the Load handler
    ''' appends it directly after "CODE IN ". The value replaces the field's initial value.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEV", Optional ByVal FunctionCode As String = "03.07", Optional ByVal AgentCode As String = "('STA')")
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' get the username can function code
		strUserName = UserName
		strFunctionCode = FunctionCode
        ' From here on, both agent combos and the customer picker are limited to this agent list.
        strAgentCode = AgentCode
	End Sub

    ''' <summary>
    ''' Startup order matters: permissions, then the button lock, then the agent combos. LoadNam and
    ''' LoadDuDK come after the combos because both read cboDaily.SelectedValue. Any exception is
    ''' shown as a message and stops the remaining steps.
    ''' </summary>
    Private Sub frmSoDuDN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' INITIALIZE PRIVELEGES
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Each permission is queried separately with the same user and function code.
            blnQuyenThemMoi = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnQuyenSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnQuyenXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            btnMoi.Enabled = blnQuyenThemMoi
            btnSua.Enabled = blnQuyenSua
            btnXoa.Enabled = blnQuyenXoa
            ' The header grid has not been filled yet, and LockHeader disables Edit and Delete
            ' again right after this. Only New keeps its permission-based state until a header row
            ' is selected.
            btnSua.Enabled = blnQuyenSua And fpsHeader_Sheet1.RowCount > 0
            btnXoa.Enabled = blnQuyenXoa And fpsHeader_Sheet1.RowCount > 0

            ' LOCK THE HEADER SECTION
            LockHeader()

            ' Column index -1 addresses all columns, so every header column can be sorted by
            ' clicking its heading.
            fpsHeader.Sheets(0).Columns.Item(-1).AllowAutoSort = True
            ' cboDaily drives the editing fields and the initial list. cboTKDaiLy drives the
            ' search and print filters. Both are filled from the same agent list.
            clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
            clsCommon.subLoadComboData(cboTKDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
            bLoad = True

            ' Fills both year combos from cboDaily's agent, newest year first.
            LoadNam()
            ' The initial list always uses the current calendar year, not the year selected in
            ' cboNam.
            LoadDuDK()
            Header_Colwidth()
            Line_Colwidth()

            ' Enter in the detail grid moves to the next column and wraps to the next row at the
            ' end. It is mapped both for when the grid itself has focus and for when one of its
            ' editors has focus.
            Dim myKeystrokeMapping As FarPoint.Win.Spread.InputMap = fpsLine.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

            myKeystrokeMapping.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
            myKeystrokeMapping = fpsLine.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
            myKeystrokeMapping.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)

            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Widths are percentages of the control's current width, so the Resize handler can call this
    ''' again. The visible columns add up to 258 percent of the control width.
    ''' </summary>
    Private Sub Header_Colwidth()
        fpsHeader_Sheet1.Columns(0).Width = (fpsHeader.Width / 100 * 20)
        fpsHeader_Sheet1.Columns(1).Width = (fpsHeader.Width / 100 * 58)
        fpsHeader_Sheet1.Columns(2).Width = (fpsHeader.Width / 100 * 20)
        fpsHeader_Sheet1.Columns(3).Width = (fpsHeader.Width / 100 * 30)
        fpsHeader_Sheet1.Columns(4).Width = (fpsHeader.Width / 100 * 30)
        fpsHeader_Sheet1.Columns(5).Width = (fpsHeader.Width / 100 * 20)
        fpsHeader_Sheet1.Columns(6).Width = (fpsHeader.Width / 100 * 30)
        fpsHeader_Sheet1.Columns(7).Width = (fpsHeader.Width / 100 * 20)
        fpsHeader_Sheet1.Columns(8).Width = (fpsHeader.Width / 100 * 30)
        ' Column 9 holds the record ID. It is hidden at width zero but read by the selection, save
        ' and delete code.
        fpsHeader_Sheet1.Columns(9).Width = 0.0
    End Sub
    ''' <summary>
    ''' Columns 0 and 1 are the narrow per-row delete and add buttons handled in
    ''' fpsLine_ButtonClicked. Columns 2 to 5 hold customer code, name, foreign amount and local
    ''' amount.
    ''' </summary>
    Private Sub Line_Colwidth()
        fpsLine_Sheet1.Columns(0).Width = (fpsLine.Width / 100 * 5)
        fpsLine_Sheet1.Columns(1).Width = (fpsLine.Width / 100 * 5)
        fpsLine_Sheet1.Columns(2).Width = (fpsLine.Width / 100 * 10)
        fpsLine_Sheet1.Columns(3).Width = (fpsLine.Width / 100 * 37)
        fpsLine_Sheet1.Columns(4).Width = (fpsLine.Width / 100 * 20)
        fpsLine_Sheet1.Columns(5).Width = (fpsLine.Width / 100 * 20)
    End Sub
    '*******************************
    '**  Lock HEADER
    '*******************************
    Private Sub LockHeader()
        ' Disables every save, cancel and edit action. New is left untouched, so a user with
        ' insert rights can still start a record.
        btnHachToan.Enabled = False
        btnGhi.Enabled = False
        btnHuy.Enabled = False
        btnSua.Enabled = False
        btnXoa.Enabled = False
    End Sub

    ''' <summary>
    ''' Lists the distinct years in tblKT_InvMonth for cboDaily's agent into both year combos, then
    ''' selects the first (largest) year. If no rows come back, both combos stay empty with no
    ''' selection.
    ''' </summary>
    Private Sub LoadNam()
        Dim DataSet As New System.Data.DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            Dim i As Short
            Try
                strSQL = "SELECT DISTINCT NAM FROM tblKT_InvMonth WHERE AGENTCODE='" & cboDaily.SelectedValue & "' ORDER BY Nam DESC"
                DataSet = objDAL.fcnExecQuery(strSQL, "tbl")
                If DataSet.Tables(0).Rows.Count > 0 Then
                    For i = 0 To DataSet.Tables(0).Rows.Count - 1
                        ' Years are added as text. AssignHeaderProperties later converts
                        ' cboNam.Text back with CInt.
                        cboNam.Items.Add(DataSet.Tables(0).Rows(i)(0).ToString)
                        cboNamTK.Items.Add(DataSet.Tables(0).Rows(i)(0).ToString)
                    Next i
                    cboNam.SelectedIndex = 0
                    cboNamTK.SelectedIndex = 0
                End If

            Catch ex As Exception
                clsCommon.uError("LoadNam: " & ex.Message)
            End Try
        Finally
            ' Runs whether or not the query failed, releasing the local references.
            DataSet = Nothing
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' An empty DieuKien lists cboDaily's agent for the current year. Otherwise DieuKien is
    ''' appended after "WHERE (1=1)", so it must begin with " AND". The result is bound to the
    ''' header grid. One row is then made active, and its fields and detail lines are loaded.
    ''' </summary>
    Private Sub LoadDuDK(Optional ByVal DieuKien As String = "")
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim i As Long
        Try
            Dim strSQL As String
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If DieuKien = "" Then
                strSQL = "SELECT MA_TK,TEN_TK,MA_TT,DUDK_NT,DUDK,NGUOINHAP,NGAYNHAP,NGUOISUA,NGAYSUA,ID FROM tblKT_DuDK WHERE AGENT_CODE = N'" & cboDaily.SelectedValue.ToString & "' AND NAM =" & Now.Date.Year & " order by MA_TK"
            Else
                ' "(1=1)" is always true, which lets every filter built by btnFind_Click start
                ' with AND, even when it holds a single condition.
                strSQL = "SELECT MA_TK,TEN_TK,MA_TT,DUDK_NT,DUDK,NGUOINHAP,NGAYNHAP,NGUOISUA,NGAYSUA,ID FROM tblKT_DuDK  WHERE (1=1) " & DieuKien
            End If
            ' Binding replaces every header row. The SELECT column order fixes the grid layout:
            ' account code in column 0, name in column 1, ID in column 9.
            fpsHeader.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
            If fpsHeader_Sheet1.RowCount > 0 Then
                ' Linear search on column 0 for strSoTaiKoan. If nothing matches, the VB For loop
                ' leaves i one past the last index. For example, with 3 rows and no match, i ends
                ' at 3, so the test below falls through to the first row.
                For i = 0 To fpsHeader_Sheet1.RowCount - 1
                    If fpsHeader_Sheet1.GetText(i, 0).ToString = strSoTaiKoan Then
                        Exit For
                    End If
                Next
                ' When no account is remembered, or it is not in the new list (for example, a
                ' record saved for a year other than the current one), the first row is used
                ' instead.
                If strSoTaiKoan <> "" And i < fpsHeader_Sheet1.RowCount Then
                    fpsHeader_Sheet1.SetActiveCell(i, 0)
                    fpsHeader_Sheet1.AddSelection(i, 0, 1, 2)
                    fpsHeader.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
                    ' Column 9 is the record ID passed to LoadDuDKData.
                    LoadDuDKData(fpsHeader_Sheet1.GetValue(i, 9))
                Else
                    ' In the fallback branch Edit and Delete stay disabled until the header
                    ' selection changes and re-enables them.
                    btnSua.Enabled = False
                    btnXoa.Enabled = False
                    fpsHeader_Sheet1.SetActiveCell(0, 0)
                    fpsHeader_Sheet1.AddSelection(0, 0, 1, 2)
                    fpsHeader.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
                    LoadDuDKData(fpsHeader_Sheet1.GetValue(0, 9))
                End If
                fpsHeader.Focus()
            Else
                ' No matching headers: the input fields and detail grid are emptied, so nothing
                ' from the previous record stays visible.
                ClearReceiptProperties()
                fpsLine_Sheet1.RowCount = 0
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
            Header_Colwidth()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadDuDK: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads one header record by ID through the clsKT_DuDK constructor and copies it into the
    ''' input fields. It then reloads the detail grid for the same ID. Errors are reported and leave
    ''' the fields partly filled.
    ''' </summary>
    Private Sub LoadDuDKData(ByVal intID As Integer)
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim objDuDK As New clsKT_DuDK(intID, DUDK_TABLE_NAME)
            OutputDuDKProperties(objDuDK)
            LoadDuDK_NT(intID)
            objDuDK = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadDuDKData: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the input fields into objDUDK. AddNew chooses whether the creator or the modifier
    ''' audit pair is stamped with the user and today's date. It returns False after showing a
    ''' message and focusing the bad box, and callers must stop saving when that happens. An empty
    ''' or non-numeric year makes CInt throw, which is caught and also returns False.
    ''' </summary>
    Private Function AssignHeaderProperties(ByRef objDUDK As clsKT_DuDK, ByVal AddNew As Boolean) As Boolean
        Try
            objDUDK.AGENT_CODE = cboDaily.SelectedValue
            objDUDK.MA_TK = txtMaTK.Text
            objDUDK.MA_TT = txtMaTT.Text
            objDUDK.NAM = CInt(cboNam.Text)
            objDUDK.TEN_TK = txtTenTK.Text
            If AddNew Then
                objDUDK.NGUOINHAP = strUserName
                objDUDK.NGAYNHAP = Today()
            Else
                objDUDK.NGUOISUA = strUserName
                objDUDK.NGAYSUA = Today()
            End If
            ' IsNumeric accepts the grouped text written by the LostFocus handlers, so CDec turns
            ' "1,234,567.50" back into 1234567.5 under the same culture.
            If IsNumeric(txtDuDK.Text) Then
                objDUDK.DUDK = CDec(txtDuDK.Text)
            Else
                clsCommon.uMsgboxInfo("Dư đầu kì phải là kiểu số!")
                txtDuDK.Focus()
                Return False
            End If
            If IsNumeric(txtDuDKNT.Text) Then
                objDUDK.DUDK_NT = CDec(txtDuDKNT.Text)
            Else
                clsCommon.uMsgboxInfo("Dư đầu kì nguyên tệ phải là kiểu số!")
                txtDuDKNT.Focus()
                Return False
            End If
            Return True

        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reverse of AssignHeaderProperties. It selects the agent in cboDaily and writes the amounts
    ''' with NUMBER_FORMAT_STRING so they match what LostFocus produces.
    ''' </summary>
    Private Sub OutputDuDKProperties(ByVal objDUDK As clsKT_DuDK)
        Try
            clsCommon.fcnComboIndex(cboDaily, objDUDK.AGENT_CODE)
            txtMaTK.Text = objDUDK.MA_TK
            txtTenTK.Text = objDUDK.TEN_TK
            txtDuDK.Text = objDUDK.DUDK.ToString(NUMBER_FORMAT_STRING)
            cboNam.Text = objDUDK.NAM.ToString
            txtMaTT.Text = objDUDK.MA_TT
            txtDuDKNT.Text = objDUDK.DUDK_NT.ToString(NUMBER_FORMAT_STRING)
        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the header text boxes and removes every detail row, including the total row. The
    ''' agent and year combos keep their current values.
    ''' </summary>
    Private Sub ClearReceiptProperties()
        Try
            txtDuDK.Text = ""
            txtDuDKNT.Text = ""
            txtMaTK.Text = ""
            txtMaTT.Text = ""
            txtTenTK.Text = ""
            fpsLine_Sheet1.RowCount = 0
        Catch ex As Exception
            clsCommon.uError("AssignReceiptProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the detail lines for one header ID into columns 2 to 5. It adds one extra last row
    ''' that PayMentFormula turns into the totals row. For example, 3 detail records give RowCount
    ''' 4: rows 0 to 2 hold data and row 3 holds the totals.
    ''' </summary>
    Private Sub LoadDuDK_NT(ByVal intDuDKID As Integer)
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDataSet As New DataSet
        Dim strSQL As String
        Dim i As Integer
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            strSQL = "SELECT * FROM tblKT_DuDK_DT WHERE DuDK_ID = " & intDuDKID
            objDataSet = objDAL.fcnExecQuery(strSQL, "tbl")
            With fpsLine_Sheet1
                ' Clearing first removes both old lines and the old totals row. When no detail
                ' records exist, the grid stays empty and no totals row is created.
                .RowCount = 0
                If objDataSet.Tables(0).Rows.Count > 0 Then
                    .RowCount = objDataSet.Tables(0).Rows.Count + 1
                    For i = 0 To objDataSet.Tables(0).Rows.Count - 1
                        .SetValue(i, 2, objDataSet.Tables(0).Rows(i)("Ma_DT").ToString)
                        .SetValue(i, 3, objDataSet.Tables(0).Rows(i)("Ten_DT").ToString)
                        ' The amounts are stored as Decimal so that the SUM formulas in the totals
                        ' row add them as numbers.
                        .SetValue(i, 4, CDec(objDataSet.Tables(0).Rows(i)("DuDK_NT").ToString))
                        .SetValue(i, 5, CDec(objDataSet.Tables(0).Rows(i)("DuDK").ToString))
                    Next i
                    ' Must run after RowCount is set, because it formats whatever row is currently
                    ' last.
                    Call PayMentFormula()
                End If
            End With
            Line_Colwidth()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadReceiptPayments: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills one detail object from grid row Row. The parent ID is found again through
    ''' clsSoDuDN_BUS.GetSoDuDN_ID from account, currency, agent and year, so the header with those
    ''' exact values must already be saved. Blank text cells become "", and non-numeric amounts
    ''' become 0.
    ''' </summary>
    Private Sub AssignLinesProperties(ByRef objDuDKDT As clsKT_DuDK_DT, ByVal Row As Integer)
        Try
            objDuDKDT.DuDK_ID = CInt(clsSoDuDN_BUS.GetSoDuDN_ID(txtMaTK.Text, txtMaTT.Text, CStr(cboDaily.SelectedValue), CInt(cboNam.Text)))
            objDuDKDT.Ma_DT = "" & fpsLine_Sheet1.GetText(Row, 2)
            objDuDKDT.Ten_DT = "" & fpsLine_Sheet1.GetText(Row, 3)
            objDuDKDT.DuDK_NT = IIf(IsNumeric(fpsLine_Sheet1.GetText(Row, 4)), CType(fpsLine_Sheet1.GetText(Row, 4), Decimal), 0)
            objDuDKDT.DuDK = IIf(IsNumeric(fpsLine_Sheet1.GetText(Row, 5)), CType(fpsLine_Sheet1.GetText(Row, 5), Decimal), 0)
        Catch ex As Exception
            clsCommon.uError("AssignLinesProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the four header fields in order and stops at the first empty one. Then it checks the
    ''' detail balance and either inserts or updates depending on blnThemMoiSoDuDK. Afterwards it
    ''' leaves editing mode with Save, Cancel and Detail disabled.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim blnSuccess As Boolean = True
        Try
            If txtMaTK.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin mã tài khoản!")
                txtMaTK.Focus()
                Exit Sub
            End If
            If txtMaTT.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin mã tiền tệ!")
                txtMaTT.Focus()
                Exit Sub
            End If
            If txtDuDK.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập số dư dầu kỳ!")
                txtDuDK.Focus()
                Exit Sub
            End If
            If txtDuDKNT.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập số dư dầu kỳ nguyên tệ!")
                txtDuDKNT.Focus()
                Exit Sub
            End If
            ' The balance check runs only when detail rows exist. A header with no lines is saved
            ' without comparing totals.
            If fpsLine_Sheet1.RowCount > 0 Then
                If Not CheckDetailSheet() Then
                    Exit Sub
                End If
            End If
            Dim i, strID As Integer
            If blnThemMoiSoDuDK Then
                Dim objDuDK As clsKT_DuDK
                Dim objDuDKDT As clsKT_DuDK_DT
                ' The same account, currency, agent and year combination may exist only once. A
                ' duplicate stops the save before anything is written.
                If clsSoDuDN_BUS.KiemtraSODUDN(txtMaTK.Text, txtMaTT.Text, CStr(cboDaily.SelectedValue), CInt(cboNam.Text)) Then
                    clsCommon.uMsgboxInfo("Số dư đầu kì này đã có!")
                    Exit Sub
                Else
                    ' Add new to the Header
                    objDuDK = New clsKT_DuDK
                    objDuDK.sTenBang = DUDK_TABLE_NAME
                    If Not AssignHeaderProperties(objDuDK, True) Then
                        Exit Sub
                    End If
                    ' Detail lines are written only when the header insert succeeds, because
                    ' AssignLinesProperties looks up the new header's ID.
                    If objDuDK.Update(Nothing, "") Then
                        ' Remembered so that LoadDuDK below can reselect the new record.
                        strSoTaiKoan = txtMaTK.Text
                        ' Add to the Details
                        For i = 0 To fpsLine_Sheet1.RowCount - 2
                            objDuDKDT = New clsKT_DuDK_DT
                            objDuDKDT.sTenBang = DUDKDT_TABLE_NAME
                            Call AssignLinesProperties(objDuDKDT, i)
                            objDuDKDT.Update(Nothing, "")
                            objDuDKDT = Nothing
                        Next
                    Else
                        clsCommon.uMsgboxInfo("Thêm mới số dư đầu năm thất bại!")
                    End If
                    objDuDK = Nothing
                End If
                ' Reloads the current-year list after the insert attempt, whether or not it
                ' succeeded.
                LoadDuDK()
            Else
                ' edit
                If fpsHeader_Sheet1.SelectionCount > 0 Then
                    strID = CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9).ToString)
                    Dim objDuDK As New clsKT_DuDK(strID, DUDK_TABLE_NAME)
                    If Not AssignHeaderProperties(objDuDK, False) Then Exit Sub
                    If objDuDK.Update(Nothing, "") Then
                        ' Lines are replaced wholesale: all existing lines for the ID are deleted,
                        ' then every grid line is inserted again. When the delete reports False,
                        ' no lines are written. The header grid is not reloaded after an edit.
                        If clsSoDuDN_BUS.DeleteLinesData(strID) Then
                            ' Add to the Details
                            For i = 0 To fpsLine_Sheet1.RowCount - 2
                                Dim objDuDKDT As New clsKT_DuDK_DT
                                objDuDKDT.sTenBang = DUDKDT_TABLE_NAME
                                Call AssignLinesProperties(objDuDKDT, i)
                                objDuDKDT.Update(Nothing, "")
                                objDuDKDT = Nothing
                            Next
                        End If
                        clsCommon.uMsgboxInfo("Cập nhật dữ liệu thành công!")
                    Else
                        clsCommon.uMsgboxInfo("Không cập nhật được dữ liệu!")
                    End If
                    objDuDK = Nothing
                End If
            End If
            blnThemMoiSoDuDK = False
            ' blnSuccess is never changed in this method, so New depends only on the insert
            ' permission.
            btnMoi.Enabled = blnSuccess And blnQuyenThemMoi
            btnHachToan.Enabled = False
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Ghi: " & ex.Message)
        End Try
    End Sub

    Private Function CheckDetailSheet() As Boolean
        Try

            Dim i, j As Integer
            Dim TienTK, TienTKNT As Decimal
            TienTK = 0
            TienTKNT = 0
            If fpsLine_Sheet1.RowCount > 0 Then
                For i = 0 To fpsLine_Sheet1.RowCount - 2
                    ' Columns 2 to 5 are customer code, customer name, foreign amount and local
                    ' amount. All four are required.
                    For j = 2 To 5
                        If fpsLine_Sheet1.GetText(i, j) = "" Then
                            clsCommon.uMsgboxInfo("Dữ liệu hạch toán chi tiết chưa đầy đủ!")
                            Return False
                        End If
                    Next
                Next
                For i = 0 To fpsLine_Sheet1.RowCount - 2
                    TienTK = TienTK + CDec(fpsLine_Sheet1.GetText(i, 5))
                    TienTKNT = TienTKNT + CDec(fpsLine_Sheet1.GetText(i, 4))
                Next
                ' The local amount is compared before the foreign amount, so at most one mismatch
                ' message is shown per save.
                If (CDec(txtDuDK.Text) <> TienTK) Then
                    clsCommon.uMsgboxInfo("Tổng số tiền hạch toán KHÁC với tiền tổng!")
                    Return False
                ElseIf (CDec(txtDuDKNT.Text) <> TienTKNT) Then
                    clsCommon.uMsgboxInfo("Tổng số tiền nguyên tệ hạch toán KHÁC với tiền tổng nguyên tệ!")
                    Return False
                Else
                    Return True

                End If
            End If

        Catch ex As Exception

            clsCommon.uError(ex.Message)
        End Try

    End Function

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enters insert mode with empty fields. Clearing strSoTaiKoan means a later reload starts from
    ''' the first row, unless a successful save sets it again.
    ''' </summary>
    Private Sub btnMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoi.Click
        blnThemMoiSoDuDK = True
        ClearReceiptProperties()
        btnMoi.Enabled = False
        btnGhi.Enabled = True
        btnHuy.Enabled = True
        btnXoa.Enabled = False
        btnSua.Enabled = False
        btnIn.Enabled = False
        btnHachToan.Enabled = True
        strSoTaiKoan = ""
        cboDaily.Focus()
    End Sub

    ''' <summary>
    ''' Starts a fresh detail grid for the current amounts. Both header amounts must be numeric
    ''' first. Any existing lines are discarded.
    ''' </summary>
    Private Sub btnHachToan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHachToan.Click
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If Not IsNumeric(txtDuDK.Text) Or Not IsNumeric(txtDuDKNT.Text) Then
                clsCommon.uMsgboxInfo("Nhập đầy đủ dữ liệu trước khi hạch toán")
                Exit Sub
            End If
            With fpsLine_Sheet1
                .RowCount = 0
                ' Two rows are needed: row 0 for the first entry and row 1 for the totals.
                ' PayMentFormula always formats the last row.
                .RowCount += 2
                ' Row 0 gets zero amounts so the SUM formulas start from numbers.
                fpsLine_Sheet1.SetValue(0, 4, 0)
                fpsLine_Sheet1.SetValue(0, 5, 0)
                Call PayMentFormula()

                fpsLine_Sheet1.ActiveRowIndex = 0
                fpsLine_Sheet1.SetActiveCell(0, 2)
                fpsLine.Focus()
                System.Windows.Forms.Cursor.Current = Cursors.Default
            End With
        Catch ex As Exception
            clsCommon.uError("btnCalculation_Click: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Leaves insert or edit mode without reloading anything. Values typed into the fields remain
    ''' on screen until another header row is selected.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Dim blnSuccess As Boolean
        blnSuccess = True
        btnGhi.Enabled = False
        btnHuy.Enabled = False
        btnMoi.Enabled = blnSuccess And blnQuyenThemMoi
        blnThemMoiSoDuDK = False

    End Sub

    ''' <summary>
    ''' Loads the active header row's record and returns the buttons to browse state, with Edit,
    ''' Delete and New governed by permissions. It does not change blnThemMoiSoDuDK.
    ''' </summary>
    Private Sub fpsHeader_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsHeader.SelectionChanged
        Dim blnSuccess As Boolean
        blnSuccess = True
        Try
            ' Column 9 holds the header ID, whatever row is active.
            Dim strID As Integer = CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9).ToString)
            LoadDuDKData(strID)
            btnSua.Enabled = blnSuccess And blnQuyenSua
            btnXoa.Enabled = blnSuccess And blnQuyenXoa
            btnMoi.Enabled = blnSuccess And blnQuyenThemMoi
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            btnHachToan.Enabled = False
        Catch ex As Exception
            clsCommon.uError("LoadReceipt: " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Enters edit mode for the loaded record. Detail is offered only when no lines are shown yet,
    ''' so existing lines are edited in place rather than replaced by an empty grid.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        blnThemMoiSoDuDK = False
        btnMoi.Enabled = False
        btnGhi.Enabled = True
        btnHuy.Enabled = True
        btnSua.Enabled = False
        btnXoa.Enabled = False
        btnIn.Enabled = False
        If fpsLine_Sheet1.RowCount > 0 Then
            btnHachToan.Enabled = False
        Else
            btnHachToan.Enabled = True
        End If
        cboDaily.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the active header after confirmation. The prompt shows column 1, the account name,
    ''' and the record is identified by hidden column 9. On success the current-year list reloads
    ''' and selects its first row.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        If fpsHeader_Sheet1.SelectionCount > 0 Then
            Dim actRow As Integer
            Dim strSoTaiKhoan As String = fpsHeader_Sheet1.GetText(fpsHeader_Sheet1.ActiveRowIndex, 1)
            ' Despite its name, this holds the header ID from column 9, not a row index.
            actRow = CInt(fpsHeader_Sheet1.GetText(fpsHeader_Sheet1.ActiveRowIndex, 9))
            If clsCommon.uQuestionYesNo("Bạn có thực sự muốn xóa tài khoản [" & strSoTaiKhoan & "] không ?") = DialogResult.Yes Then
                If clsSoDuDN_BUS.DeleteHeadersData(actRow) Then
                    clsCommon.uMsgboxInfo("Tài khoản [" & strSoTaiKhoan & "] đã được xóa!")
                    strSoTaiKoan = ""
                    LoadDuDK()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the filter from the search panel. The agent condition is always included; year,
    ''' account and currency are added only when filled in. Quotes in typed values are doubled. For
    ''' example, account 131 with no year gives " AND AGENT_CODE = N'X'  AND MA_TK = '131' ". This
    ''' is passed to LoadDuDK to follow "WHERE (1=1)".
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim strTK As String = ""
        Try
            strSoTaiKoan = ""
            strTK = strTK & " AND AGENT_CODE = N'" & cboTKDaiLy.SelectedValue & "' "
            If cboNamTK.Text <> "" Then strTK = strTK & " AND NAM = " & cboNamTK.Text & " "
            If txtTKMaTK.Text.Trim() <> "" Then strTK = strTK & " AND MA_TK = '" & txtTKMaTK.Text.Trim().Replace("'", "''") & "' "
            If txtTKMaTT.Text.Trim() <> "" Then strTK = strTK & " AND MA_TT = N'" & txtTKMaTT.Text.Trim().Replace("'", "''") & "' "
            LoadDuDK(strTK)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' On Enter, an exactly matching currency code is accepted as typed. Otherwise the currency
    ''' picker opens, pre-filtered with the text, and its MATIEN replaces the box content.
    ''' </summary>
    Private Sub txtMaTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTT.KeyDown

        Dim objDataSet As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            If e.KeyCode = Keys.Enter Then
                Dim strSQL As String = "SELECT CODE FROM tblRC_Currencies WHERE CODE =N'" & txtMaTT.Text.Trim().Replace("'", "''") & "'"
                objDataSet = objDAL.fcnExecQuery(strSQL, "tbl")
                If objDataSet.Tables(0).Rows.Count > 0 Then
                    Exit Sub
                End If
                ' The picker is modal, so MATIEN is read only after it closes.
                Dim objfrmCurrenciesView As New obvezo.CurrenciesView.frmCurrenciesView(txtMaTT.Text.Trim().ToString())
                objfrmCurrenciesView.ShowDialog()
                txtMaTT.Text = objfrmCurrenciesView.MATIEN
                objfrmCurrenciesView.Dispose()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        Finally
            objDataSet = Nothing
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' An exact account match just fills the name. Otherwise the account picker opens with the
    ''' typed text, and both code and name are taken from it.
    ''' </summary>
    Private Sub btnDSTaiKhoan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSTaiKhoan.Click
        Dim DataSet As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim sql As String = "SELECT MA_TK,TEN_TK FROM tblKT_TaiKhoan WHERE MA_TK =N'" & txtMaTK.Text.Trim().Replace("'", "''") & "'"
            DataSet = objDAL.fcnExecQuery(sql, "tbl")
            If DataSet.Tables(0).Rows.Count > 0 Then
                txtTenTK.Text = DataSet.Tables(0).Rows(0).Item(1)
                Exit Sub
            End If
            Dim objfrmAccountView As New obvezo.AccountViewer.frmAccountView(txtMaTK.Text.Trim().ToString())
            objfrmAccountView.ShowDialog()
            txtMaTK.Text = objfrmAccountView.MATK
            txtTenTK.Text = objfrmAccountView.TENTK
            objfrmAccountView.Dispose()

        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the account box runs the same lookup as the button.
    ''' </summary>
    Private Sub txtMaTK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTK.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                btnDSTaiKhoan.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time any detail cell is left. It reads the customer code in column 2 of the active
    ''' row. An exact match fills the name in column 3. Otherwise the customer picker opens, and the
    ''' chosen customer's code and name overwrite columns 2 and 3.
    ''' </summary>
    Private Sub fpsLine_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fpsLine.LeaveCell
        Dim DataSet As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim strMaKH As String = ""
        Try
            strMaKH = fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, 2)
            ' An empty cell reads as Nothing, and in VB Nothing equals "". Rows without a code,
            ' such as the totals row, therefore skip the lookup.
            If strMaKH = "" Then Exit Sub
            Dim sql As String = "SELECT MaKhachHang,TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" & strMaKH.Replace("'", "''") & "'"
            DataSet = objDAL.fcnExecQuery(sql, "tbl")
            If DataSet.Tables(0).Rows.Count > 0 Then
                fpsLine_Sheet1.SetValue(fpsLine_Sheet1.ActiveRowIndex, 3, DataSet.Tables(0).Rows(0).Item(1))
            Else
                ' The picker filter is a substring match limited to the constructor's agent list.
                ' For example, "KH1" also finds "KH10".
                Dim objfrmCustomerViewer As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & strMaKH.Replace("'", "''") & "%'", strAgentCode)
                objfrmCustomerViewer.ShowDialog()
                ' The picker's KhachHangID is used to load the full customer record.
                Dim objCustomer As New clsKH_KhachHang(objfrmCustomerViewer.KhachHangID, "tblKH_KhachHang")
                objfrmCustomerViewer.Dispose()
                fpsLine_Sheet1.SetValue(fpsLine_Sheet1.ActiveRowIndex, 2, objCustomer.MaKhachHang)
                fpsLine_Sheet1.SetValue(fpsLine_Sheet1.ActiveRowIndex, 3, objCustomer.TenKhachHang)
            End If
        Catch ex As Exception
            clsCommon.uError("MainfrmSoDuDN.fpsline_LeaveCell : " & ex.Message)
        Finally
            DataSet = Nothing
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on a header row behaves like pressing Edit.
    ''' </summary>
    Private Sub fpsHeader_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fpsHeader.DoubleClick
        btnSua.PerformClick()
    End Sub

    ''' <summary>
    ''' Search-panel counterpart of txtMaTK_KeyDown.
    ''' </summary>
    Private Sub txtTKMaTK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKMaTK.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                btnTKDSTaiKhoan.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as btnDSTaiKhoan_Click, but it fills the search fields instead of the editing
    ''' fields.
    ''' </summary>
    Private Sub btnTKDSTaiKhoan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTKDSTaiKhoan.Click
        Dim ds As New DataSet
        Dim dc As New clsDAL("SQLSERVER")
        Try
            Dim sql As String = "SELECT MA_TK,TEN_TK FROM tblKT_TaiKhoan WHERE MA_TK =N'" & txtTKMaTK.Text.Trim().Replace("'", "''") & "'"
            ds = dc.fcnExecQuery(sql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtTKTenTK.Text = ds.Tables(0).Rows(0).Item(1)
                Exit Sub
            End If
            Dim frm As New obvezo.AccountViewer.frmAccountView(txtTKMaTK.Text.Trim().ToString())
            frm.ShowDialog()
            txtTKMaTK.Text = frm.MATK
            txtTKTenTK.Text = frm.TENTK
            frm.Dispose()

        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        Finally
            ds = Nothing
            dc = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Search-panel counterpart of txtMaTT_KeyDown. Any error here is ignored without a message.
    ''' </summary>
    Private Sub txtTKMaTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKMaTT.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim DataSet As New DataSet
                Dim objDAL As New clsDAL("SQLSERVER")
                Dim strSQL As String = "SELECT CODE FROM tblRC_Currencies WHERE CODE =N'" & txtTKMaTT.Text.Trim().Replace("'", "''") & "'"
                DataSet = objDAL.fcnExecQuery(strSQL, "tbl")
                If DataSet.Tables(0).Rows.Count > 0 Then
                    Exit Sub
                End If
                Dim objfrmCurrenciesView As New obvezo.CurrenciesView.frmCurrenciesView(txtTKMaTT.Text.Trim().ToString())
                objfrmCurrenciesView.ShowDialog()
                txtTKMaTT.Text = objfrmCurrenciesView.MATIEN
                objfrmCurrenciesView.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Row buttons work only while Save is enabled, meaning in insert or edit mode. The column 1
    ''' button adds a line below the active row, and the column 0 button deletes the active row
    ''' after confirmation. Each change re-runs PayMentFormula so the totals row stays last.
    ''' </summary>
    Private Sub fpsLine_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fpsLine.ButtonClicked
        If btnGhi.Enabled Then
            If fpsLine_Sheet1.ActiveColumnIndex = 1 Then
                If fpsLine_Sheet1.RowCount = 0 Then
                    ' An empty grid gets a line plus a totals row, the same start as
                    ' btnHachToan_Click.
                    fpsLine_Sheet1.AddRows(fpsLine_Sheet1.ActiveRowIndex + 1, 2)
                    fpsLine_Sheet1.SetValue(0, 4, 0)
                    fpsLine_Sheet1.SetValue(0, 5, 0)
                    Call PayMentFormula()

                Else
                    fpsLine_Sheet1.AddRows(fpsLine_Sheet1.ActiveRowIndex + 1, 1)

                    fpsLine_Sheet1.SetValue(fpsLine_Sheet1.ActiveRowIndex + 1, 4, 0)
                    fpsLine_Sheet1.SetValue(fpsLine_Sheet1.ActiveRowIndex + 1, 5, 0)
                    Call PayMentFormula()

                End If
                fpsLine_Sheet1.SetActiveCell(fpsLine_Sheet1.ActiveRowIndex + 1, 2)
            ElseIf fpsLine_Sheet1.ActiveColumnIndex = 0 Then
                If clsCommon.uQuestionYesNo("Do you really want to delete this row ?") = DialogResult.Yes Then
                    fpsLine_Sheet1.RemoveRows(fpsLine_Sheet1.ActiveRowIndex, 1)
                    ' After a delete the cursor goes to the last row, which is the totals row.
                    fpsLine_Sheet1.SetActiveCell(fpsLine_Sheet1.RowCount - 1, 0)
                    Call PayMentFormula()

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter in these header fields moves focus forward to the next tab stop, including nested
    ''' controls, and wraps around.
    ''' </summary>
    Private Sub cboNam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        cboNam.KeyPress, cboDaily.KeyPress, txtMaTK.KeyPress, txtMaTT.KeyPress, txtDuDK.KeyPress, txtDuDKNT.KeyPress, _
        txtTenTK.KeyPress, btnHachToan.KeyPress
        If e.KeyChar = ChrW(13) Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Reformats a numeric entry on leaving the box. For example, "1234567.5" becomes
    ''' "1,234,567.50". Non-numeric text is left as is for AssignHeaderProperties to reject.
    ''' </summary>
    Private Sub txtDuDK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuDK.LostFocus
        Try
            If IsNumeric(txtDuDK.Text) Then
                txtDuDK.Text = CDbl(txtDuDK.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtDuDKNT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuDKNT.LostFocus
        Try
            If IsNumeric(txtDuDKNT.Text) Then
                txtDuDKNT.Text = CDbl(txtDuDKNT.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Column widths are proportional, so they are recomputed whenever the form size changes.
    ''' </summary>
    Private Sub frmSoDuDN_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Header_Colwidth()
        Line_Colwidth()
    End Sub

    ''' <summary>
    ''' For VND, in any letter case, pressing Enter copies the foreign amount into the local amount.
    ''' For example, 5000 gives "5,000.00". Other currencies leave the local amount alone.
    ''' </summary>
    Private Sub txtDuDKNT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDuDKNT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtDuDKNT.Text) Then
                If txtMaTT.Text.Trim().ToUpper = "VND" Then
                    txtDuDK.Text = CDec(txtDuDKNT.Text).ToString(NUMBER_FORMAT_STRING)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the current last row into the totals row. Its button columns become plain text, column
    ''' 3 gets a label, and columns 4 and 5 get SUM formulas over every row above, in 1-based A1
    ''' notation. The row is then locked. For example, RowCount 4 gives "SUM(E1:E3)", covering rows
    ''' 0 to 2. With no rows at all, the index is -1 and the error is shown as a message.
    ''' </summary>
    Private Sub PayMentFormula()
        Try
            With fpsLine_Sheet1

                .Cells(.RowCount - 1, 0).CellType = New FarPoint.Win.Spread.CellType.TextCellType()
                .Cells(.RowCount - 1, 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType()
                .Cells(.RowCount - 1, 3).Text = "Total details"
                .Cells(.RowCount - 1, 4).Formula = "SUM(E1:E" & .RowCount - 1 & ")"
                .Cells(.RowCount - 1, 5).Formula = "SUM(F1:F" & .RowCount - 1 & ")"
                .Cells(.RowCount - 1, 4).Border = New FarPoint.Win.LineBorder(Color.Red, 1, False, True, False, False)
                .Cells(.RowCount - 1, 4).BackColor = Color.LightSteelBlue
                .Cells(.RowCount - 1, 5).Border = New FarPoint.Win.LineBorder(Color.Red, 1, False, True, False, False)
                .Cells(.RowCount - 1, 5).BackColor = Color.LightSteelBlue
                .Cells(.RowCount - 1, 3).Font = New Font("Tahoma", 10, FontStyle.Bold Or FontStyle.Italic)
                .Cells(.RowCount - 1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                .Cells(.RowCount - 1, 3).BackColor = Color.LightSteelBlue
                .Cells(.RowCount - 1, 3).ForeColor = Color.Red
                .Rows(.RowCount - 1).Locked = True
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("PayMentFormula: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the records matching strDieuKien with rptSoDuDauNam. Header parameters come from
    ''' cboTKDaiLy's agent row, with null contact fields printed empty. The preparer is the current
    ''' user's employee name, or empty if none. The logo subreport is fed from cboDaily's agent. The
    ''' viewer is shown modally, and the Finally block disposes the viewer and report on every path,
    ''' including the early no-data exit.
    ''' </summary>
    Private Sub subIn(ByVal strDieuKien As String)
        Dim taoboi() As String
        Dim discreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim sessionCurExchange As CrystalDecisions.Shared.ParameterValues
        Dim ds, ds2, ds0, ds1 As System.Data.DataSet
        Dim objfrmReportViewer As New frmReportViewer
        Dim objDAL As clsDAL
        Dim oRpt As New rptSoDuDauNam
        ds = New System.Data.DataSet
        ds0 = New System.Data.DataSet
        ds1 = New System.Data.DataSet
        objDAL = New clsDAL("SQLSERVER")
        ds2 = New System.Data.DataSet
        sessionCurExchange = New CrystalDecisions.Shared.ParameterValues
        discreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            taoboi = clsCommon.GetSuperiorAirlines(cboTKDaiLy.SelectedValue)

            ' An empty result shows a message and stops before any parameter is set.
            ds = clsSoDuDN_BUS.fcnGetData(strDieuKien)
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Không có dữ liệu để in.", MsgBoxStyle.Information, "In ấn")
                Exit Sub
            End If
            oRpt.SetDataSource(ds.Tables(0))

            ds0 = objDAL.fcnExecQuery("Select * from tblRC_Agents Where Code='" & cboTKDaiLy.SelectedValue & "'", "tbl")
            ' Assumes the agent query returns a row. If none does, Rows(0) throws, and the catch
            ' reports it.
            discreteValue.Value = ds0.Tables(0).Rows(0).Item("NAME")
            sessionCurExchange.Add(discreteValue)
            oRpt.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(sessionCurExchange)
            discreteValue.Value = IIf(IsDBNull(ds0.Tables(0).Rows(0).Item("ADDRESS")), "", ds0.Tables(0).Rows(0).Item("ADDRESS"))
            sessionCurExchange.Add(discreteValue)
            oRpt.DataDefinition.ParameterFields("DiaChiDaiLy").ApplyCurrentValues(sessionCurExchange)
            discreteValue.Value = IIf(IsDBNull(ds0.Tables(0).Rows(0).Item("TEL")), "", ds0.Tables(0).Rows(0).Item("TEL"))
            sessionCurExchange.Add(discreteValue)
            oRpt.DataDefinition.ParameterFields("Tel").ApplyCurrentValues(sessionCurExchange)
            discreteValue.Value = IIf(IsDBNull(ds0.Tables(0).Rows(0).Item("FAX")), "", ds0.Tables(0).Rows(0).Item("FAX"))
            sessionCurExchange.Add(discreteValue)
            oRpt.DataDefinition.ParameterFields("Fax").ApplyCurrentValues(sessionCurExchange)
            discreteValue.Value = IIf(IsDBNull(ds0.Tables(0).Rows(0).Item("EMAIL")), "", ds0.Tables(0).Rows(0).Item("EMAIL"))
            sessionCurExchange.Add(discreteValue)
            oRpt.DataDefinition.ParameterFields("Email").ApplyCurrentValues(sessionCurExchange)
            discreteValue.Value = IIf(IsDBNull(ds0.Tables(0).Rows(0).Item("WEBSITE")), "", ds0.Tables(0).Rows(0).Item("WEBSITE"))
            sessionCurExchange.Add(discreteValue)
            oRpt.DataDefinition.ParameterFields("WebSite").ApplyCurrentValues(sessionCurExchange)
            ' Maps the login name to an employee through the user table. With no match, the
            ' preparer parameter is empty.
            ds1 = objDAL.fcnExecQuery("Select tblNS_Nhanvien.MaNhanVien, TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & strUserName.Replace("'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien ", "tbl")
            If ds1.Tables(0).Rows.Count > 0 Then
                discreteValue.Value = ds1.Tables(0).Rows(0).Item("TenNhanVien")
            Else
                discreteValue.Value = ""
            End If

            sessionCurExchange.Add(discreteValue)

            oRpt.DataDefinition.ParameterFields("tenlapbc").ApplyCurrentValues(sessionCurExchange)
            ' Fixed footer text passed into the report's "c" parameter.
            discreteValue.Value = "© Copyright 2007-2008 Example Software Co., All rights reserved. Tel +00 0 0000000".ToString
            sessionCurExchange.Add(discreteValue)
            oRpt.DataDefinition.ParameterFields("c").ApplyCurrentValues(sessionCurExchange)
            ' The logo comes from cboDaily's agent, which can differ from the cboTKDaiLy agent
            ' used for the data and header.
            ds2 = objDAL.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & cboDaily.SelectedValue & "'", "tbl")
            oRpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            ' The subreport is addressed by its file name inside the main report and gets its own
            ' data table.
            oRpt.OpenSubreport("rptLogo.rpt").SetDataSource(ds2.Tables(0))
            objfrmReportViewer.CrystalReportViewer1.ReportSource = oRpt
            System.Windows.Forms.Cursor.Current = Cursors.Default
            objfrmReportViewer.ShowDialog()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("subIn:: " & ex.Message)
        Finally
            objfrmReportViewer.Dispose()
            objfrmReportViewer = Nothing
            oRpt.Close()
            oRpt.Dispose()
            oRpt = Nothing
            ds = Nothing
        End Try

	End Sub

    ''' <summary>
    ''' Builds the same filter as btnFind_Click and prints with it. The header grid is not reloaded,
    ''' although strSoTaiKoan is cleared.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim strTK As String = ""
        Try
            strSoTaiKoan = ""
            strTK = strTK & " AND AGENT_CODE = N'" & cboTKDaiLy.SelectedValue & "' "
            If cboNamTK.Text <> "" Then strTK = strTK & " AND NAM = " & cboNamTK.Text & " "
            If txtTKMaTK.Text.Trim() <> "" Then strTK = strTK & " AND MA_TK = '" & txtTKMaTK.Text.Trim().Replace("'", "''") & "' "
            If txtTKMaTT.Text.Trim() <> "" Then strTK = strTK & " AND MA_TT = N'" & txtTKMaTT.Text.Trim().Replace("'", "''") & "' "
            subIn(strTK)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)

        End Try

    End Sub
End Class 'frmSoDuDN
