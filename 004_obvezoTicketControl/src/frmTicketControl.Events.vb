' Event handlers for the ticket control form. They compute the provider net amount in VND from six
' provider fields and their exchange-rate boxes, and filter the audit grid by agent, customer,
' receipt, ticket and sales staff. They also toggle the check flag and post or unpost rows of
' tblRC_Auditors. In the grid, column 2 holds the check flag, column 3 the audit row ID and column
' 4 the receipt ID; columns 3 to 5 are hidden. The idgoc field is written when a cell is left and
' compared on the next selection, and bload gates the agent-change search until loading ends.
' After a successful post or unpost, clicking the search button reloads the grid with the current
' filters before the right pane is refreshed.
Imports obvezo.TicketControl.clsCommon
Imports obvezo.CustomerViewer
Imports obvezo.DAL

Partial Public Class frmTicketControl
    Inherits System.Windows.Forms.Form

#Region "TinhNetVNDProvider"
    ''' <summary>
    ''' Each provider field is checked in a fixed order: charge, tax, fare, VAT, penalty,
    ''' commission. A numeric value is rewritten in NUMBER_FORMAT_STRING. The first non-numeric,
    ''' non-empty field shows a message, takes focus and ends the method, so txtNetVNDPro keeps its
    ''' old value.
    ''' </summary>
    Private Sub TinhNetVNDProvider()
        Try
            Dim NetVNDProvider As Decimal = 0
            If IsNumeric(txtChargeProvider.Text) Then
                txtChargeProvider.Text = CDec(txtChargeProvider.Text).ToString(NUMBER_FORMAT_STRING)
            Else
                ' An empty field gets no message here. The sum below counts an empty field as
                ' zero.
                If txtChargeProvider.Text <> "" Then
                    uMsgboxInfo("ChanrgeProvider  phải là kiểu số")
                    txtChargeProvider.Focus()
                    Exit Sub
                End If
            End If
            If IsNumeric(txtTAXProvider.Text) Then
                txtTAXProvider.Text = CDec(txtTAXProvider.Text).ToString(NUMBER_FORMAT_STRING)
            Else
                If txtTAXProvider.Text <> "" Then
                    uMsgboxInfo("TaxProvider phải là kiểu số")
                    txtTAXProvider.Focus()
                    Exit Sub
                End If
            End If
            If IsNumeric(txtFareProvider.Text) Then
                txtFareProvider.Text = CDec(txtFareProvider.Text).ToString(NUMBER_FORMAT_STRING)
            Else
                If txtFareProvider.Text <> "" Then
                    uMsgboxInfo("FareProvider phải là kiểu số")
                    txtFareProvider.Focus()
                    Exit Sub
                End If
            End If
            If IsNumeric(txtVATProvider.Text) Then
                txtVATProvider.Text = CDec(txtVATProvider.Text).ToString(NUMBER_FORMAT_STRING)
            Else
                If txtVATProvider.Text <> "" Then
                    uMsgboxInfo("VATProvider phải là kiểu số")
                    txtVATProvider.Focus()
                    Exit Sub
                End If
            End If
            If IsNumeric(txtPenaltyProvider.Text) Then
                txtPenaltyProvider.Text = CDec(txtPenaltyProvider.Text).ToString(NUMBER_FORMAT_STRING)
            Else
                If txtPenaltyProvider.Text <> "" Then
                    uMsgboxInfo("PenaltyProvider phải là kiểu số")
                    txtPenaltyProvider.Focus()
                    Exit Sub
                End If
            End If
            If IsNumeric(txtCommissionProvider.Text) Then
                txtCommissionProvider.Text = CDec(txtCommissionProvider.Text).ToString(NUMBER_FORMAT_STRING)
            Else
                If txtCommissionProvider.Text <> "" Then
                    uMsgboxInfo("CommissionProvider phải là kiểu số")
                    txtCommissionProvider.Focus()
                    Exit Sub
                End If
            End If

            ' Net = Fare×FareRoe + VAT×VATRoe − Commission×FareRoe + Charge×ChargeRoe + Tax×TaxRoe
            ' − Penalty×PenaltyRoe. Commission is converted with the fare rate, not a rate of its
            ' own. Example: fare 100 and commission 5 at a fare rate of 23000, other amounts 0,
            ' gives 2,300,000 − 115,000 = 2,185,000.
            NetVNDProvider = (fcnToDecimal(txtFareProvider.Text) * fcnToDecimal(txtFareRoe_Buy.Text) + fcnToDecimal(txtVATProvider.Text) * fcnToDecimal(txtVATRoe_Buy.Text) - fcnToDecimal(txtCommissionProvider.Text) * fcnToDecimal(txtFareRoe_Buy.Text) + _
                      fcnToDecimal(txtChargeProvider.Text) * fcnToDecimal(txtChargeRoe_Buy.Text) + fcnToDecimal(txtTAXProvider.Text) * fcnToDecimal(txtTaxRoe_Buy.Text) - fcnToDecimal(txtPenaltyProvider.Text) * fcnToDecimal(txtPenaltyRoe_Buy.Text))
            txtNetVNDPro.Text = CDec(NetVNDProvider).ToString(NUMBER_FORMAT_STRING)

        Catch ex As Exception
            ' Errors are only reported through uError, prefixed with the method name, and are not
            ' rethrown to the Leave or KeyDown handler.
            uError(" MainTicketControl.TinhNetVNDProvider : " & ex.Message)
        End Try
    End Sub
#End Region
#Region "Form events"
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The agent combo is filled from tblRC_Agents, limited by the strAgentCode list. The first
    ''' grid load uses the agent that ends up selected.
    ''' </summary>
    Private Sub frmTicketControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN " & strAgentCode)
            LoadData(" AND Agent_Code =N'" & cboDaily.SelectedValue & "'")
            btnCustomerFind.Enabled = False
            ' Subtracting DayOfYear − 1 days from today gives January 1 of the current year. For
            ' example, on March 5 (day 64) it subtracts 63 days.
            dtTuNgay.Value = DateAdd(DateInterval.DayOfYear, -Now.DayOfYear + 1, Today)
            dtDenNgay.Value = Today

            ' Both pickers are first checked and then unchecked, so both end up unchecked with
            ' their values already set.
            dtTuNgay.Checked = True
            dtDenNgay.Checked = True
            dtTuNgay.Checked = False
            dtDenNgay.Checked = False
            txtNetVND.ReadOnly = True

            ' bload is set last so that SelectedIndexChanged events fired while the combo is being
            ' filled do not start a search.
            bload = True
        Catch ex As Exception
            uError("MainTicketControl_Load : " & ex.Message)
        End Try
    End Sub
#End Region
#Region "Column Width Fpcs"
    ''' <summary>
    ''' Column 0 gets 6/14 of the grid width and columns 1 and 2 each get 2/13. For a 700-pixel grid
    ''' that is 300 and about 107.7. Columns 3 to 5 are hidden with width 0, but handlers still read
    ''' the IDs stored in them.
    ''' </summary>
    Private Sub Col_width()
        With fps_Sheet1
            Dim totalWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 23
            fps_Sheet1.Columns(0).Width = fps.Width / 14 * 6
            fps_Sheet1.Columns(1).Width = fps.Width / 13 * 2
            fps_Sheet1.Columns(2).Width = fps.Width / 13 * 2

            fps_Sheet1.Columns(3).Width = 0
            fps_Sheet1.Columns(4).Width = 0
            fps_Sheet1.Columns(5).Width = 0
        End With
    End Sub
#End Region
#Region "btnTimKiem_Click"
    ''' <summary>
    ''' The filter string begins with " AND " so that LoadData can append it to its own conditions.
    ''' Only the agent filter is always present; each other filter is added only when its box is not
    ''' blank.
    ''' </summary>
    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The grid is unbound before LoadData fills it again.
            fps.DataSource = Nothing
            Dim strWhere As String = ""
            strWhere = strWhere & (" AND tblRC_Auditors.AGENT_CODE = '" & cboDaily.SelectedValue & "'")
            If txtMaKH.Text.Trim <> "" Then
                strWhere = strWhere & " AND tblRC_Auditors.CUST_CODE = N'" & SqlText(txtMaKH.Text.Trim) & "'"
            End If
            If Me.txtTKReceiptNBR.Text.Trim <> "" Then
                ' Receipt and ticket numbers match as substrings through LIKE '%…%'. Customer code
                ' and staff code must match exactly.
                strWhere = strWhere & " AND tblRC_Auditors.RECEIPT_NBR LIKE '%" & SqlText(txtTKReceiptNBR.Text.Trim) & "%'"
            End If
            If txtTicketNo_Find.Text.Trim <> "" Then
                strWhere = strWhere & " AND tblRC_Auditors.TKT_NO LIKE '%" & SqlText(txtTicketNo_Find.Text.Trim) & "%'"
            End If
            If Me.txtUser_Sale.Text.Trim <> "" Then
                ' The sales user name is converted to an employee code first. When GetEmployCode
                ' finds nothing or fails, it returns "", so the filter becomes STAFF_CODE = '' and
                ' matches only rows with an empty staff code.
                strWhere = strWhere & " AND tblRC_Auditors.STAFF_CODE = '" & SqlText(GetEmployCode(txtUser_Sale.Text.Trim)) & "'"
            End If
            LoadData(strWhere)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainVe.btnTimKiem_Click : " & ex.Message)
        End Try
    End Sub
#End Region

#Region "fps_SelectionChanged"
    ''' <summary>
    ''' A selection in column 2 toggles the row's check flag between 1 and 0 and saves it through
    ''' UpdateData. A selection in any other column only loads the row into the right pane.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim colIndex As Integer = fps_Sheet1.ActiveColumnIndex
            If colIndex = 2 Then
                Dim id As Integer = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3).ToString)
                ' idgoc holds the audit ID of the row last left (set in fps_LeaveCell). The right
                ' pane is reloaded only when the checkbox click lands on a different row.
                If idgoc <> id Then
                    LoadDataToRight()
                End If
                If fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 2) = 1 Then
                    fps_Sheet1.SetValue(fps_Sheet1.ActiveRowIndex, 2, 0)
                Else
                    fps_Sheet1.SetValue(fps_Sheet1.ActiveRowIndex, 2, 1)
                End If
                UpdateData()
            Else
                LoadDataToRight()
            End If
            prcSetting()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainTicketControl.fps_SelectionChanged : " & ex.Message)
        End Try
    End Sub
#End Region
#Region "Button Event"
#Region "btnPost"
    ''' <summary>
    ''' The month of dtISS_Date must be open for the selected agent. Then only the active row is
    ''' posted, and only if its check flag is set. Posting sets STA_POST '01', STA_CHK '1', the
    ''' posting user and today's date.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim StrQuery As String
        Dim IDRowclick As Integer
        Dim dts As DataSet
        Dim objDal As DAL.clsDAL
        StrQuery = ""
        dts = New DataSet
        objDal = New DAL.clsDAL("SQLSERVER")
        Try
            If CheckKhoaSo(dtISS_Date.Value.Year, dtISS_Date.Value.Month, cboDaily.SelectedValue) Then
                clsCommon.uMsgboxInfo("Tháng này [" & dtISS_Date.Value.ToString("MM/yyyy") & "] đã khóa sổ. Không Post được!")
                Exit Sub
            Else
                ' The plain And evaluates all three tests. An empty grid or an empty selection
                ' skips posting without a message.
                If fps_Sheet1.RowCount > 0 And fps_Sheet1.SelectionCount > 0 And Me.fps_Sheet1.ActiveRowIndex >= 0 Then
                    If CBool(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 2)) Then
                        IDRowclick = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3)
                        ' The date is written as dd/MM/yyyy and converted with SQL Server style
                        ' 103, which reads that day/month/year order.
                        StrQuery = "UPDATE tblRC_Auditors " & _
                                " SET STA_POST = '01', " & _
                                " STA_CHK = '1', " & _
                                " USER_POST = N'" & SqlText(strUserName) & "', " & _
                                " DATE_POST = convert(datetime,'" & Today.ToString("dd/MM/yyyy") & "',103) " & _
                                " WHERE ID = " & IDRowclick
                        If objDal.fcnExecNonQuery(StrQuery) = False Then
                            clsCommon.uMsgboxInfo("Post không thành công!")
                        Else
                            ' After posting, the search is re-run, prcSetting is called and the
                            ' right pane is reloaded, in that order.
                            btnTimKiem.PerformClick()
                            prcSetting()
                            LoadDataToRight()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            uError("MainTicketControl.btnPost_click : " & ex.Message)
        Finally
            objDal = Nothing
            dts = Nothing
        End Try

    End Sub
#End Region
#Region "btnUnpost"
    ''' <summary>
    ''' After the closed-month check and a yes/no confirmation, Unpost works on the whole receipt of
    ''' the active row. It deletes every audit row with that RECEIPT_ID, then sets the receipt's
    ''' Status_Post back to '00'.
    ''' </summary>
    Private Sub btnUnpost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnpost.Click
        Dim IDRowclick As Integer
        Dim objDAL As DAL.clsDAL
        objDAL = New DAL.clsDAL("SQLSERVER")
        Try
            If CheckKhoaSo(dtISS_Date.Value.Year, dtISS_Date.Value.Month, cboDaily.SelectedValue) Then
                clsCommon.uMsgboxInfo("Tháng này [" & dtISS_Date.Value.ToString("MM/yyyy") & "] đã khóa sổ. Không Unpost được!")
                Exit Sub
            Else
                If clsCommon.uQuestionYesNo("Bạn có muốn gửi Receipt này quay lại quầy vé để xem xét lại không ") = DialogResult.Yes Then

                    ' If any audit row of the receipt already has a payment, nothing is deleted.
                    If CheckPayment() Then
                        clsCommon.uMsgboxInfo("Số Receipt [" & txtReCeiptNbr.Text & "] có chứa số vé đã thanh toán." & vbCrLf & _
                                                "Đề nghị hủy thanh toán cua những vé này trước khi Unpost!")
                        Exit Sub
                    End If

                    IDRowclick = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 4)
                    Dim strsql As String = "DELETE FROM tblRC_Auditors WHERE RECEIPT_ID = " & IDRowclick
                    ' AndAlso skips the delete when the receipt ID is 0 or less, and that case
                    ' shows the same failure message as a failed delete. The receipt status update
                    ' runs only after the delete has succeeded.
                    If IDRowclick > 0 AndAlso objDAL.fcnExecNonQuery(strsql) Then
                        strsql = "UPDATE tblRC_Receipts SET Status_Post = '00' WHERE ID = " & IDRowclick
                        If (objDAL.fcnExecNonQuery(strsql) = False) Then
                            clsCommon.uMsgboxInfo("Unpost thất bại!")
                        Else
                            btnTimKiem.PerformClick()
                            prcSetting()
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Unpost thất bại!")
                    End If
                End If
            End If

        Catch ex As Exception
            uError("MainTicket.btnUnPost_Click : " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub
#End Region
#Region "btnCustView_Click"
    ''' <summary>
    ''' The customer ID is first looked up directly from the typed code. The viewer dialog, filtered
    ''' by that code as a substring, opens only when the lookup returns 0. A positive ID then fills
    ''' both the code and the name boxes.
    ''' </summary>
    Private Sub btnCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustView.Click
        Try
            Dim objCSF As frmCustomerViewer
            Dim aa As Integer
            Dim LoadCS As String = ""
            Cursor.Current = Cursors.WaitCursor
            objCSF = New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & SqlText(Me.txtMaKH.Text) & "%'", _
                                                          strAgentCode)
            aa = objCSF.fcnGetKhachHangID(txtMaKH.Text, strAgentCode)
            If aa = 0 Then
                objCSF.ShowDialog()
                aa = objCSF.KhachHangID
            End If
            If aa > 0 Then
                Dim KhachHang As clsKH_KhachHang = New clsKH_KhachHang(aa, "tblKH_KhachHang")
                Me.txtMaKH.Text = KhachHang.MaKhachHang
                Me.txtCustView.Text = KhachHang.TenKhachHang
            End If
            objCSF.Dispose()
            objCSF = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainTicket.btnCustView : " & ex.Message)
        End Try
    End Sub
#End Region
#End Region
#Region "Fare KeyDown"
    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter in the customer code box runs the same lookup as the customer button.
                btnCustView.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uError("MainTicketControl.txtCust_Code : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Leaving any selling-side amount recomputes the selling net through TinhNetVND. The
    ''' provider-side handlers below do the same through TinhNetVNDProvider, on Leave or on Enter.
    ''' </summary>
    Private Sub txtFare_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenalty.Leave, txtCharge.Leave, txtTAX.Leave, txtVAT.Leave, txtFare.Leave, txtCommission.Leave
        TinhNetVND()
    End Sub
    Private Sub txtFareProvider_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyProvider.Leave, txtChargeProvider.Leave, txtTAXProvider.Leave, txtFareProvider.Leave, txtVATProvider.Leave, txtCommissionProvider.Leave
        TinhNetVNDProvider()
    End Sub
    Private Sub txtFare_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPenalty.KeyDown, txtCharge.KeyDown, txtTAX.KeyDown, txtVAT.KeyDown, txtFare.KeyDown, txtCommission.KeyDown
        If e.KeyCode = Keys.Enter Then TinhNetVND()
    End Sub
    Private Sub txtFareProvider_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPenaltyProvider.KeyDown, txtChargeProvider.KeyDown, txtTAXProvider.KeyDown, txtFareProvider.KeyDown, txtVATProvider.KeyDown, txtCommissionProvider.KeyDown
        If e.KeyCode = Keys.Enter Then
            TinhNetVNDProvider()
        End If
    End Sub
#End Region
#Region "CheckAll"
    ''' <summary>
    ''' Wired to Click, not CheckedChanged. Every listed row is ticked on screen first. Yes saves
    ''' STA_CHK "1" one row at a time through clsRC_Auditors, keyed by the ID in column 3. No
    ''' re-runs the search so the unsaved ticks are replaced by stored values.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.Click
        Try
            If fps_Sheet1.RowCount = 0 Then
                ' The checkbox is always reset to unchecked, here and at the end, so it acts like
                ' a button.
                chkAll.Checked = False
                uMsgboxInfo("Không có vé nào trong danh sách! Hãy xem lại ")
                Exit Sub
            End If
            Dim i As Integer
            For i = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(i, 2, 1)
            Next
            If uQuestionYesNo("Bạn có chắc chắn muốn lưu dữ liệu hay không") = Windows.Forms.DialogResult.Yes Then
                Dim IDRowclick As Integer
                Dim objvn As clsRC_Auditors
                For i = 0 To fps_Sheet1.RowCount - 1
                    IDRowclick = CInt(fps_Sheet1.GetValue(i, 3))
                    objvn = New clsRC_Auditors(IDRowclick, "tblRC_Auditors")
                    objvn.STA_CHK = "1"
                    objvn.Update()
                Next
            Else
                btnTimKiem.PerformClick()
            End If
            chkAll.Checked = False
        Catch ex As Exception
            clsCommon.uError("MainTicketControl.chkAll_checkedChanged : " & ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Changing agent re-runs the search only after the form has finished loading.
    ''' </summary>
    Private Sub cboDaily_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaily.SelectedIndexChanged
        If bload = True Then
            btnTimKiem.PerformClick()
        End If
    End Sub
    Private Sub txtTKReceiptNBR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKReceiptNBR.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnTimKiem.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Works like chkAll but clears every tick and saves STA_CHK "0".
    ''' </summary>
    Private Sub chkUnCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUnCheck.Click
        Try
            If fps_Sheet1.RowCount = 0 Then
                chkUnCheck.Checked = False
                uMsgboxInfo("Không có vé nào trong danh sách! Hãy xem lại ")
                Exit Sub
            End If
            Dim i As Integer
            For i = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(i, 2, 0)
            Next
            If uQuestionYesNo("Bạn có chắc chắn  muốn lưu dữ liệu hay không ") = Windows.Forms.DialogResult.Yes Then
                Dim IDRowclick As Integer
                Dim objvn As clsRC_Auditors
                For i = 0 To fps_Sheet1.RowCount - 1
                    IDRowclick = CInt(fps_Sheet1.GetValue(i, 3))
                    objvn = New clsRC_Auditors(IDRowclick, "tblRC_Auditors")
                    objvn.STA_CHK = "0"
                    objvn.Update()
                Next
            Else
                btnTimKiem.PerformClick()
            End If
            chkUnCheck.Checked = False
        Catch ex As Exception
            clsCommon.uError("MainTicketControl.chkAll_checkedChanged : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' All ticked rows are posted with one UPDATE, but only if every issue month among them is open
    ''' for the agent.
    ''' </summary>
    Private Sub btnPostAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPostAll.Click
        Dim StrQuery As String
        Dim dts As DataSet
        Dim i As Integer
        Dim objDAL As DAL.clsDAL
        StrQuery = ""
        dts = New DataSet
        objDAL = New DAL.clsDAL("SQLSERVER")
        Dim strWhere As String = ""
        Try
            ' The first closed-month check is taken from the right pane's issue date; each ticked
            ' row's own month is checked below.
            If CheckKhoaSo(dtISS_Date.Value.Year, dtISS_Date.Value.Month, cboDaily.SelectedValue) Then
                clsCommon.uMsgboxInfo("Tháng này [" & dtISS_Date.Value.ToString("MM/yyyy") & "] đã khóa sổ. Không Post được!")
                Exit Sub
            Else
                If fps_Sheet1.RowCount > 0 Then
                    For i = 0 To fps_Sheet1.RowCount - 1
                        ' The ticked IDs are joined into an IN list. For example, rows with IDs 12
                        ' and 15 give " (12,15)". With nothing ticked the method exits without a
                        ' message.
                        If CBool(fps_Sheet1.GetValue(i, 2)) Then
                            If strWhere = "" Then
                                strWhere = " (" & fps_Sheet1.GetValue(i, 3).ToString
                            Else
                                strWhere = strWhere & "," & fps_Sheet1.GetValue(i, 3).ToString
                            End If
                        End If
                    Next
                    If strWhere = "" Then Exit Sub
                    strWhere = strWhere & ")"
                    ' Each ticked row's own issue month must also be open.
                    dts = objDAL.fcnExecQuery("SELECT DISTINCT YEAR(Convert(Datetime,iss_date,103)), MONTH(Convert(Datetime,iss_date,103)) FROM tblRC_Auditors WHERE ID IN " & strWhere, "tbl")
                    ' The first closed month found stops the whole post, so none of the ticked
                    ' rows are updated.
                    For Each dr As DataRow In dts.Tables(0).Rows
                        If CheckKhoaSo(CInt(dr(0)), CInt(dr(1)), cboDaily.SelectedValue) Then
                            clsCommon.uMsgboxInfo("Tháng này [" & CInt(dr(1)).ToString("00") & "/" & CInt(dr(0)).ToString() & "] đã khóa sổ. Không Post được!")
                            Exit Sub
                        End If
                    Next
                    ' Sets the same values as the single-row post, applied to every ID in the
                    ' list.
                    StrQuery = "UPDATE tblRC_Auditors " & _
                                " SET STA_POST = '01', " & _
                                " STA_CHK = '1', " & _
                                " USER_POST = N'" & SqlText(strUserName) & "', " & _
                                " DATE_POST = convert(datetime,'" & Today.ToString("dd/MM/yyyy") & "',103) " & _
                                " WHERE ID IN " & strWhere

                    If objDAL.fcnExecNonQuery(StrQuery) = False Then
                        clsCommon.uMsgboxInfo("POST ALL không thành công!")
                    Else
                        btnTimKiem.PerformClick()
                        prcSetting()
                        LoadDataToRight()
                    End If
                End If
            End If
        Catch ex As Exception
            uError("MainTicketControl.btnPost_click : " & ex.Message)
        Finally
            objDAL = Nothing
            dts = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Records the audit ID of the row being left; fps_SelectionChanged compares it against the row
    ''' that is clicked next.
    ''' </summary>
    Private Sub fps_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fps.LeaveCell
        idgoc = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3).ToString)
    End Sub
    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        ' Space only turns an unticked row into a ticked one and saves it; it never clears a tick.
        If e.KeyCode = Keys.Space Then
            If fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 2) = 0 Then
                fps_Sheet1.SetValue(fps_Sheet1.ActiveRowIndex, 2, 1)
                UpdateData()
            End If
        End If
    End Sub
    Private Sub frmTicketControl_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Column widths are recomputed from the new grid width.
        Col_width()
    End Sub
    ''' <summary>
    ''' Returns MANHANVIEN of the first user whose TEN equals the given name. Returns "" when no
    ''' user matches, and also after reporting an error.
    ''' </summary>
    Private Function GetEmployCode(ByVal UserName As String) As String
        Dim objDal As DAL.clsDAL
        Dim dts As DataSet
        Dim sSQL As String
        objDal = New DAL.clsDAL("SQLSERVER")
        dts = New DataSet

        Try
            sSQL = "SELECT MANHANVIEN FROM TBLHT_NGUOIDUNG WHERE TEN=N'" & SqlText(UserName) & "'"
            dts = objDal.fcnExecQuery(sSQL, "tbl")
            If dts.Tables(0).Rows.Count > 0 Then
                Return dts.Tables(0).Rows(0).Item(0).ToString()
            Else
                Return ""
            End If
        Catch ex As Exception
            uError("GetEmployCode: " & ex.Message)
            Return ""
        Finally
            dts = Nothing
            objDal = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one payment exists for the receipt. A failed query also returns
    ''' True, after showing its message, so Unpost stops without deleting anything.
    ''' </summary>
    Private Function CheckPayment() As Boolean
        Dim objDAL As DAL.clsDAL
        Dim Ds As DataSet
        Dim sSQL As String

        objDAL = New DAL.clsDAL("SQLSERVER")
        Ds = New DataSet

        Try
            ' Finds payments for any audit row of the receipt selected in the grid (column 4),
            ' the same rows that Unpost deletes.
            sSQL = "select * from tblRC_Payments where adt_id in (select id from tblRC_Auditors where RECEIPT_ID = " & _
            CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 4)).ToString() & _
            ")"
            Ds = objDAL.fcnExecQuery(sSQL, "tbl")
            If Ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsKiemTra_BUS.LoadData:: " & ex.Message)
            Return True
        Finally
            objDAL = Nothing
            Ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value stays inside its quoted SQL literal. For example, O'Brien
    ''' becomes O''Brien.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

End Class
