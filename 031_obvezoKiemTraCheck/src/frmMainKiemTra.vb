Imports obvezo.Common
Imports obvezo.DAL
Imports obvezo.KH
Public Class frmMainKiemTra

    ''' <summary>
    ''' The AgentCode default shows the expected shape: a parenthesised, quoted list. The load
    ''' handler appends it directly after "CODE IN" to filter the agent combo, and it is also passed
    ''' to the customer viewer, the data load and the ticket info form.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "OBVEZO", Optional ByVal FunctionCode As String = "04.02", Optional ByVal AgentCode As String = "('ALS')", Optional ByVal Unpost As Boolean = True)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
        blnUnpost = Unpost
    End Sub

#Region "Variable declare"
    Private strUserName As String
    Private strFunctionCode As String
    Private strAgentCode As String
    ''' <summary>
    ''' The False initialiser is replaced by the constructor argument, whose default is True. When
    ''' the flag is True the Unpost button is shown and searches exclude rows whose STA_POST is
    ''' '00'.
    ''' </summary>
    Private blnUnpost As Boolean = False
#End Region
#Region "Privated Function"
    ''' <summary>
    ''' Lets every column of the grid be sorted by clicking, fills the agent combo, and sets the
    ''' default date range.
    ''' </summary>
    Private Sub frmMainKiemTra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fps.Sheets(0).Columns(-1).AllowAutoSort = True
        Call clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        ' Moves today back by (day of year − 1) days, which gives 1 January of the current year.
        ' For example, day 64 is shifted by −63 days.
        Me.dtTuNgay.Value = DateAdd(DateInterval.DayOfYear, -Now.DayOfYear + 1, Now.Date)
        Me.dtDenNgay.Value = Today()
        Me.dtTuNgay.Checked = True
        Me.dtDenNgay.Checked = True
        ' After the check/uncheck sequence both date pickers end up unchecked, so btnFind applies
        ' no date filter until the user ticks both.
        Me.dtTuNgay.Checked = False
        Me.dtDenNgay.Checked = False
        ' When unposting is allowed, the button is visible but starts disabled.
        ' fps_SelectionChanged enables it only for a row whose column 12 is zero.
        If Not blnUnpost Then Me.btnUnpost.Visible = False Else Me.btnUnpost.Enabled = False
    End Sub
    ''' <summary>
    ''' Binds the grid to the rows returned for the given WHERE fragment. When at least one row
    ''' comes back, it makes the first cell active, selected and scrolled into view. An empty result
    ''' leaves no active cell.
    ''' </summary>
    Private Sub LoadKiemTraDK(ByVal strDieuKien As String, ByVal strAgentCode As String)
        Try
            fps.DataSource = clsKiemTra_BUS.LoadData(strDieuKien, strAgentCode)
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.SetActiveCell(0, 0) : fps_Sheet1.AddSelection(0, 0, 1, 1)
                fps.ShowActiveCell(0, 0)
            End If
        Catch ex As Exception
            Call clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub
    Private Sub LoadKiemTra()
        Try
            ' Filters on the agent chosen in the combo and on an issue date equal to the current
            ' moment, both converted with SQL Server style 103 (dd/mm/yyyy).
            LoadKiemTraDK(" C.Agent_Code ='" & Me.cboDaily.SelectedValue & "' and convert(datetime,C.ISS_DATE,103) = convert(datetime,'" & Now & "',103)", strAgentCode)
        Catch ex As Exception
            Call clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub
    ' tìm khách hàng 
    Private Sub subFindCustomer()
        ' The viewer is created before the lookup so it can be shown as a fallback. Its filter is
        ' a LIKE match on the typed code, with single quotes doubled so the text stays inside the
        ' SQL literal.
        Dim fKH As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(Me.txtCustomerCode.Text, "'", "''") & "%'", Me.strAgentCode)

        Try
            Cursor.Current = Cursors.WaitCursor
            ' A result of 0 means the typed code did not resolve to one customer. In that case the
            ' user picks from the viewer, and its KhachHangID becomes the answer. If the dialog
            ' ends without a valid ID, the code box regains focus instead.
            Dim nID As Integer = fKH.fcnGetKhachHangID(Me.txtCustomerCode.Text, Me.strAgentCode)
            If nID = 0 Then fKH.ShowDialog() : nID = fKH.KhachHangID
            If nID > 0 Then
                ' Reloads the customer by ID so both boxes show the stored code and name rather
                ' than the partial text the user typed.
                Dim objKH As New clsKH_KhachHang(nID, "tblKH_KhachHang")
                Me.txtCustomerCode.Text = objKH.MaKhachHang
                Me.txtCustomerName.Text = objKH.TenKhachHang
            Else
                Me.txtCustomerCode.Focus()
            End If

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call clsCommon.uError("subFindCustomer: " & ex.Message)
        Finally
            ' Runs whether or not the lookup failed, so the viewer form is always released.
            fKH.Dispose()
            fKH = Nothing
        End Try
    End Sub

    Private Sub btnCustomerFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerFind.Click
        Call subFindCustomer()
    End Sub

    Private Sub txtCustomerCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomerCode.KeyDown
        Try
            ' Only Enter triggers a lookup; other keys pass through to the text box.
            If e.KeyCode = Keys.Enter Then
                Call subFindCustomer()
            End If
        Catch ex As Exception
            Call clsCommon.uError("txtCustomerCode_KeyDown: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a WHERE fragment from whichever search fields are filled, then reloads the grid. The
    ''' agent clause is the one written without a leading AND; every later clause starts with AND
    ''' and is appended after it.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strDieuKien As String = ""
            ' An empty combo selection adds no agent clause.
            If Me.cboDaily.SelectedValue <> "" Then strDieuKien &= " C.Agent_Code = N'" & Me.cboDaily.SelectedValue & "' "
            If Me.txtCustomerCode.Text.Trim() <> "" Then strDieuKien &= " AND C.CUST_CODE = N'" & Replace(Me.txtCustomerCode.Text, "'", "''") & "' "
            ' The date range is used only when both pickers are checked. Dates are written as
            ' dd/MM/yyyy to match style 103 in convert, so day and month are not swapped by the
            ' server.
            If (Me.dtTuNgay.Checked And Me.dtDenNgay.Checked) Then strDieuKien &= " AND (C.ISS_DATE" & _
                " BETWEEN convert(datetime,'" & Me.dtTuNgay.Value.Date.ToString("dd/MM/yyyy") & "',103)" & _
                " AND convert(datetime,'" & Me.dtDenNgay.Value.Date.ToString("dd/MM/yyyy") & "',103))"
            ' Receipt number, ticket number, staff code and passenger name are substring matches
            ' (%text%). Their quotes are doubled before being embedded.
            If Me.txtReceiptNbr.Text.Trim() <> "" Then strDieuKien &= " AND C.RECEIPT_NBR LIKE N'%" & Replace(Me.txtReceiptNbr.Text, "'", "''") & "%' "
            If Me.txtTKT_NO.Text.Trim() <> "" Then strDieuKien &= " AND C.tkt_no LIKE N'%" & Replace(Me.txtTKT_NO.Text, "'", "''") & "%' "
            If Me.txtNguoiBan.Text.Trim() <> "" Then strDieuKien &= " AND C.STAFF_CODE LIKE N'%" & Replace(Me.txtNguoiBan.Text, "'", "''") & "%' "
            If Me.txtPAXName.Text.Trim() <> "" Then strDieuKien &= " AND C.PAX_NAME LIKE N'%" & Replace(Me.txtPAXName.Text, "'", "''") & "%' "
            ' Hides rows already at status '00'. That is the status Unpost writes, so an unposted
            ' ticket drops out of the list when btnUnpost_Click re-runs the search.
            If blnUnpost Then strDieuKien &= " AND C.STA_POST<>'00' "

            Call LoadKiemTraDK(strDieuKien, strAgentCode)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub cboDaily_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDaily.KeyPress
        ' Enter in any search field moves focus to the Find button without running the search; a
        ' further Enter or a click performs it.
        If e.KeyChar = Chr(13) Then Me.btnFind.Focus()
    End Sub
    Private Sub txtCustomerName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustomerName.KeyPress
        If e.KeyChar = Chr(13) Then Me.btnFind.Focus()
    End Sub
    Private Sub dtTuNgay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtTuNgay.KeyPress
        If e.KeyChar = Chr(13) Then Me.btnFind.Focus()
    End Sub
    Private Sub dtDenNgay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDenNgay.KeyPress
        If e.KeyChar = Chr(13) Then Me.btnFind.Focus()
    End Sub
    Private Sub txtReceiptNbr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReceiptNbr.KeyPress
        If e.KeyChar = Chr(13) Then Me.btnFind.Focus()
    End Sub
    Private Sub txtTKT_NO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKT_NO.KeyPress
        If e.KeyChar = Chr(13) Then Me.btnFind.Focus()
    End Sub
    Private Sub txtNguoiBan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNguoiBan.KeyPress
        If e.KeyChar = Chr(13) Then Me.btnFind.Focus()
    End Sub
    Private Sub txtPAXName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPAXName.KeyPress
        If e.KeyChar = Chr(13) Then Me.btnFind.Focus()
    End Sub
    ''' <summary>
    ''' Splits the usable grid width into 101 shares. The shares given to columns 1–14 (9.5, 3.5, 8,
    ''' 11, 5, 14, 7, 4, 4, 9, 3, 9, 7, 7) add up to 101. Column 0 is hidden by a zero width but
    ''' still holds the agent code read by the unpost logic.
    ''' </summary>
    Private Sub ColWidth()
        Try
            With fps_Sheet1
                ' Usable width is the grid width minus the row header and a 20-pixel margin. For
                ' example, 1010 usable pixels give 10 per share, so column 1 gets 95 and column 6
                ' gets 140.
                Dim intColWidth As Integer = CType(Me.fps.Width - .RowHeader.Columns(0).Width - 20, Integer)
                .Columns(0).Width = 0
                .Columns(1).Width = intColWidth / 101 * 19 / 2
                .Columns(2).Width = intColWidth / 101 * 7 / 2
                .Columns(3).Width = intColWidth / 101 * 8
                .Columns(4).Width = intColWidth / 101 * 11
                .Columns(5).Width = intColWidth / 101 * 5
                .Columns(6).Width = intColWidth / 101 * 14
                .Columns(7).Width = intColWidth / 101 * 7
                .Columns(8).Width = intColWidth / 101 * 4
                .Columns(9).Width = intColWidth / 101 * 4
                .Columns(10).Width = intColWidth / 101 * 9
                .Columns(11).Width = intColWidth / 101 * 3
                .Columns(12).Width = intColWidth / 101 * 9
                .Columns(13).Width = intColWidth / 101 * 7
                .Columns(14).Width = intColWidth / 101 * 7
            End With
        Catch ex As Exception
            Call clsCommon.uMsgboxInfo("frmMainTrinhDo.ColWidth:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the column widths on every resize so the proportions follow the form size.
    ''' </summary>
    Private Sub frmMainKiemTra_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Call Me.ColWidth()
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick

        ' Shows details for the ticket number in column 1 of the active row, using the same user,
        ' function and agent context as this form. The modal form is disposed after it closes or
        ' fails.
        Dim frmInfo As New obvezo.TicketInfo.frmTicketInfo(strUserName, strFunctionCode, strAgentCode)

        Try
            frmInfo.TicketNo = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            frmInfo.ShowDialog()
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        Finally
            frmInfo.Dispose()
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            ' Unpost is allowed only when column 12 of the active row is exactly zero. Empty or
            ' non-numeric text makes CDec throw, and the catch disables the button.
            If CDec(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 12)) = 0 Then btnUnpost.Enabled = True Else btnUnpost.Enabled = False
        Catch ex As Exception
            btnUnpost.Enabled = False
        End Try
    End Sub
    Private Sub btnUnpost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnpost.Click
        Try
            If fps_Sheet1.RowCount > 0 And fps_Sheet1.ActiveRowIndex >= 0 Then
                ' Column 3 holds the issue date as dd/MM/yyyy text. Characters 7–10 give the year
                ' and characters 4–5 give the month, and that period's closing status is checked
                ' before any change is made.
                Dim nYear As Integer = CInt(Mid(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3), 7, 4))
                Dim nMonth As Integer = CInt(Mid(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3), 4, 2))
                Dim strAgent As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
                ' A True result means the month is closed, so the unpost is refused with a
                ' message.
                If clsKiemTra_BUS.CheckKhoaSo(nYear, nMonth, strAgent) Then
                    clsCommon.uMsgboxInfo("Tháng [" & nMonth.ToString & "/" & nYear.ToString & "] đã khóa sổ. Không thể Unpost!")
                    Exit Sub
                End If
                If clsCommon.uQuestionYesNo("Bạn có thực sự muốn đưa số vé [" & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1) & "] này trở lại Bộ phận Kiểm soát không?") = Windows.Forms.DialogResult.Yes Then

                    If Unpost() Then
                        clsCommon.uMsgboxInfo("Unpost thành công!")
                        ' Re-running the search rebuilds the filter from the current fields and
                        ' refreshes the grid, including the button state.
                        Me.btnFind.PerformClick()
                    Else : clsCommon.uMsgboxInfo("Unpost thành không thành công!")
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks for an auditor row matching the active grid row's agent, ticket number, issue date and
    ''' ticket type with sta_post '02'. It returns True if one exists. A query error also yields
    ''' True, after showing the message.
    ''' </summary>
    Private Function CheckKetChuyen() As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dts As New DataSet
        Try
            Dim Sql As String = "select * from tblRC_Auditors where " & _
                                "Agent_Code='" & Replace(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0), "'", "''") & _
                                "' and tkt_no='" & Replace(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1), "'", "''") & _
                                "' and Convert(Datetime,iss_date,103)=Convert(Datetime,'" & Replace(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3), "'", "''") & _
                                "',103) and tkt_type='" & Replace(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 2), "'", "''") & _
                                "' and sta_post='02'"
            dts = objDAL.fcnExecQuery(Sql, "tbl")
            If dts.Tables(0).Rows.Count > 0 Then Return True Else Return False
        Catch ex As Exception
            Call clsCommon.uMsgboxInfo("clsKiemTra_BUS.LoadData:: " & ex.Message) : Return True
        Finally
            objDAL = Nothing
            dts = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Resets sta_post to '00' and sta_chk to '0' for every auditor row matching the active row's
    ''' agent, receipt number (column 5), issue date and ticket type. Rows sharing those four values
    ''' are all updated. An exception shows its message and returns False.
    ''' </summary>
    Private Function Unpost() As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim Sql As String = "UPDATE tblRC_Auditors SET " & _
                                "sta_post='00', sta_chk='0' where " & _
                                "Agent_Code='" & Replace(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0), "'", "''") & _
                                "' and Receipt_Nbr='" & Replace(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 5), "'", "''") & _
                                "' and Convert(Datetime,iss_date,103)=Convert(Datetime,'" & Replace(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3), "'", "''") & _
                                "',103) and tkt_type='" & Replace(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 2), "'", "''") & _
                                "' "
            Return objDAL.fcnExecNonQuery(Sql)
        Catch ex As Exception
            Call clsCommon.uMsgboxInfo("clsKiemTra_BUS.LoadData:: " & ex.Message) : Return False
        Finally
            objDAL = Nothing
        End Try
    End Function
#End Region
End Class
