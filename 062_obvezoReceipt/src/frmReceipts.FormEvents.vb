' Event handlers for the receipts form: searching receipts through a modal filter dialog, loading
' the form with the user's permissions, deriving a ticket number from pasted ticket text,
' recalculating commissions, and saving a receipt together with its payment rows. Most handlers
' share btnGhi.Enabled as the marker that a receipt is being edited, so finding, exiting and
' moving to another grid row are blocked or prompted while it is True. Selecting a row in
' fpsReceipt loads that receipt and sets the buttons from its post status and the permission
' fields. Saving writes the receipt header first, then deletes and rewrites its payments. btnHuy
' and LockReceipt return the buttons to their idle state.
Imports obvezo.Auth
Imports obvezo.DAL
Imports System.Data.SqlClient
Imports obvezo.Core
Imports System.Drawing.Printing
Imports obvezo.Invoices
Imports FarPoint.Win.Spread

Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a WHERE fragment from the filter dialog and reloads the receipt list with it; nothing
    ''' is reloaded when the dialog is not closed with OK.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim frm As New frmFind(strAgentCode)
        Dim sSQLWhere As String = ""

        Try
            'If positions haven't process completed. Not allow find new Receipt
            If btnGhi.Enabled = True Then
                ' btnGhi is enabled only while a new or edited receipt is unsaved, so the search
                ' is refused until it is saved or cancelled.
                clsCommon.uMsgboxInfo("Please, Complete current Receipt process before Find!")
                Exit Sub
            End If

            ' Users who fail CheckSupervisor cannot type into the sales-user filter; the text box
            ' keeps whatever value the dialog gave it.
            If Not clsReceiptBUS.CheckSupervisor(strUserName) Then frm.txtUser_Sale.ReadOnly = True


            ' Show the modal dialog.
            strTicketNo = ""
            ' strTicketNo is cleared before the dialog opens, so a ticket number left from an
            ' earlier receipt does not carry over into the new search.
            frm.ShowDialog()

            If frm.DialogResult = DialogResult.OK Then
                ' Every fragment starts with " AND " and is simply appended, so the order of the
                ' filters does not matter. The agent condition is always added, even when the
                ' other fields are blank. Single quotes in user text are doubled before being
                ' embedded in the SQL literal.
                sSQLWhere &= " AND AgentCode = N'" & Convert.ToString(frm.cboAgent.SelectedValue).Replace("'", "''") & "' "

                If frm.dtIssueDateFrom.Checked And frm.dtIssueDateTo.Checked Then
                    ' The range applies only when both date pickers are checked. Dates are sent as
                    ' dd/MM/yyyy text and parsed with SQL Server style 103, which reads day first.
                    ' For example, 5 March 2024 becomes '05/03/2024'.
                    sSQLWhere &= " AND (ReceiptDate BETWEEN Convert(datetime,'" & Format(frm.dtIssueDateFrom.Value, "dd/MM/yyyy") & "',103) AND Convert(datetime,'" & Format(frm.dtIssueDateTo.Value, "dd/MM/yyyy") & "',103)) "
                End If

                If frm.txtCustomerCode.Text <> "" Then
                    sSQLWhere &= " AND CustomCode = N'" & frm.txtCustomerCode.Text.Replace("'", "''") & "' "
                End If

                If frm.txtReCeiptNbr.Text <> "" Then
                    ' The receipt number matches anywhere in the value: typing 123 finds a
                    ' ReceiptNbr such as "A12345".
                    sSQLWhere &= " AND ReceiptNbr LIKE '%" & frm.txtReCeiptNbr.Text.Replace("'", "''") & "%' "
                End If

                If frm.txtTicketNo.Text.Trim <> "" Then
                    ' A receipt matches if the text appears in a ticket number in tblRC_Auditors
                    ' or in a ticket group in tblRC_ReceiptDetails. The UNION combines both sets
                    ' of receipt IDs.
                    sSQLWhere &= " AND ID in (Select Receipt_ID from tblRC_Auditors where TKT_NO LIKE '%" & frm.txtTicketNo.Text.Replace("'", "''") & "%' union Select ReceiptID from tblRC_ReceiptDetails where ticketgroup LIKE '%" & frm.txtTicketNo.Text.Replace("'", "''") & "%' )"
                End If

                'User Sale
                If frm.txtUser_Sale.Text.Trim <> "" Then
                    sSQLWhere &= " AND User_Sale= '" & frm.txtUser_Sale.Text.Replace("'", "''") & "' "
                End If

                'Status Post[ Haven't Post / Posted]
                If frm.cboPostStatus.SelectedIndex = 1 Then
                    ' Index 0 adds no condition. Index 1 keeps receipts whose STATUS_POST is
                    ' anything but '00', and index 2 keeps only '00'. Those '00' receipts are the
                    ' ones fpsReceipt_SelectionChanged leaves editable.
                    sSQLWhere &= " AND STATUS_POST<>'00' "
                ElseIf frm.cboPostStatus.SelectedIndex = 2 Then
                    sSQLWhere &= " AND STATUS_POST='00' "
                End If

                'TicketType [ Ticket / EMD S / EMD A]
                If frm.cboTicketType.SelectedIndex = 1 Then
                    ' Combo positions 1, 2 and 3 map to ServiceType codes S, R and V. Index 0
                    ' leaves the service type unfiltered.
                    sSQLWhere &= " AND ServiceType='S' "
                ElseIf frm.cboTicketType.SelectedIndex = 2 Then
                    sSQLWhere &= " AND ServiceType='R' "
                ElseIf frm.cboTicketType.SelectedIndex = 3 Then
                    sSQLWhere &= " AND ServiceType='V' "
                End If

                'Passenger Name
                If frm.txtPaxName.Text <> "" Then
                    ' Passenger names are searched through the receipt details, so a receipt
                    ' matches if any of its detail rows contains the text.
                    sSQLWhere &= " AND ID in (Select ReceiptID from tblRC_ReceiptDetails where Passenger LIKE '%" & frm.txtPaxName.Text.Replace("'", "''") & "%') "
                End If

                LoadReceipt(False, sSQLWhere)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The dialog is disposed in Finally, so it is released whether the search succeeds, is
            ' cancelled or throws.
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' When the first line of pasted ticket text begins with DMB or *TKT, this builds the processed
    ''' ticket number from it. It does so only while a receipt is being edited.
    ''' </summary>
    Private Sub txtTicketFace_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTicketFace.TextChanged
        If txtTicketFace.Text.Trim <> "" Then
            Dim TicketNoProcess As String = ""

            Try
                ' The plain And operator evaluates every operand. A first line of 13 or more
                ' characters that trims to fewer than 3 or 4 makes Substring throw below, and the
                ' Catch reports that error.
                If txtTicketFace.Lines(0).Trim <> "" And txtTicketFace.Lines(0).Length >= 13 And btnGhi.Enabled = True Then

                    If txtTicketFace.Lines(0).Trim.Substring(0, 3).ToUpper = "DMB" Then
                        TicketNoProcess = txtTicketFace.Lines(0).Trim
                        ' Mid takes the 10 characters that follow the 3-letter prefix, and the
                        ' literal "738" goes in front. For example, "DMB1234567890" yields
                        ' "7381234567890".
                        txtTicketNoProcess.Text = "738" & Mid(TicketNoProcess, 4, 10)
                    ElseIf txtTicketFace.Lines(0).Trim.Substring(0, 4).ToUpper = "*TKT" Then
                        TicketNoProcess = txtTicketFace.Lines(0).Trim
                        ' The « character is removed first so it does not shift the positions. Mid
                        ' then starts at character 5, just after the 4-character prefix. For
                        ' example, "*TKT«1234567890" becomes "*TKT1234567890" and yields
                        ' "7381234567890".
                        TicketNoProcess = TicketNoProcess.Replace("«", "")
                        txtTicketNoProcess.Text = "738" & Mid(TicketNoProcess, 5, 10)
                    End If
                End If
            Catch ex As Exception
                clsCommon.uMsgboxInfo(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' When the typed user fails CheckUser, focus is put back in the box so the user has to correct
    ''' it.
    ''' </summary>
    Private Sub txtUser_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.LostFocus
        If Not clsReceiptBUS.CheckUser(txtUser.Text) Then
            clsCommon.uMsgboxInfo("User doesn't exists. Please recheck!")
            txtUser.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter recalculates both commissions, each only when its own inputs are ready. GetComm needs
    ''' a route and a numeric provider fare, and GetComm_Customer needs a route and a numeric
    ''' customer fare. Both can run on one key press. Nothing runs unless btnSaveTicket is enabled.
    ''' </summary>
    Private Sub txtRoute_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRoute.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter And btnSaveTicket.Enabled = True Then
            If txtRoute.Text.Trim <> "" And IsNumeric(txtFareProvider.Text) Then
                GetComm()
            End If

            If txtRoute.Text.Trim <> "" And IsNumeric(txtFare.Text) Then
                GetComm_Customer()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A change to the provider fare affects only the provider-side commission, so only GetComm is
    ''' called.
    ''' </summary>
    Private Sub txtFareProvider_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFareProvider.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter And btnSaveTicket.Enabled = True Then
            If txtRoute.Text.Trim <> "" And IsNumeric(txtFareProvider.Text) Then
                GetComm()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A change to the customer fare affects only the customer-side commission, so only
    ''' GetComm_Customer is called.
    ''' </summary>
    Private Sub txtFare_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFare.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter And btnSaveTicket.Enabled = True Then
            If txtRoute.Text.Trim <> "" And IsNumeric(txtFare.Text) Then
                GetComm_Customer()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The basic fare can change both commissions, so both are recalculated under the same input
    ''' conditions as the route field.
    ''' </summary>
    Private Sub txtFareBasic_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFareBasic.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter And btnSaveTicket.Enabled = True Then
            If txtRoute.Text.Trim <> "" And IsNumeric(txtFareProvider.Text) Then
                GetComm()
            End If

            If txtRoute.Text.Trim <> "" And IsNumeric(txtFare.Text) Then
                GetComm_Customer()
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a non-negative percentage is reformatted and the commission amount is recalculated
    ''' from the customer fare. Negative or non-numeric input leaves both fields unchanged.
    ''' </summary>
    Private Sub txtCommPercent_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCommPercent.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Enter Then
                If IsNumeric(txtCommPercent.Text) Then
                    If CDec(txtCommPercent.Text) >= 0 Then
                        txtCommPercent.Text = CDbl(txtCommPercent.Text).ToString(NUMBER_FORMAT_STRING)
                        ' Amount is percent times fare divided by 100, so 5 on a fare of 2,000,000
                        ' gives 100,000. A non-numeric fare makes CDbl throw. The empty Catch then
                        ' leaves the old amount, while the percentage stays reformatted.
                        txtCommAmount.Text = (CDbl(txtCommPercent.Text) * CDbl(txtFare.Text) / 100).ToString(NUMBER_FORMAT_STRING)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnAddTicket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTicket.Click
        ' ClearReceiptDetailProperties(True) resets the detail fields for a new ticket. Focus then
        ' moves to the ticket-face box, where pasted text fills in the ticket number.
        ClearReceiptDetailProperties(True)
        txtTicketFace.Focus()
    End Sub

    Private Sub txtFareBasic_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFareBasic.LostFocus
        ' These are the same recalculations as pressing Enter in the basic fare field, but without
        ' the btnSaveTicket check, so leaving the field recalculates even when no ticket is being
        ' saved.
        If txtRoute.Text.Trim <> "" And IsNumeric(txtFareProvider.Text) Then
            GetComm()
        End If

        If txtRoute.Text.Trim <> "" And IsNumeric(txtFare.Text) Then
            GetComm_Customer()
        End If
    End Sub

    Private Sub btnFindProvider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindProvider.Click
        subFindProvider()
    End Sub

    Private Sub txtProviderCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProviderCode.KeyDown
        Try
            ' The provider lookup runs only while a receipt is being edited.
            If e.KeyCode = Windows.Forms.Keys.Enter And btnGhi.Enabled = True Then
                subFindProvider()
                If txtProviderCode.Text <> "" Then
                    ' After the provider is resolved, each currency that has a code gets its buy
                    ' rate for that provider on the issue date. Blank currencies keep their
                    ' previous rate text.
                    If txtFareCurr.Text <> "" Then txtFareBBR.Text = clsCommon.GetRateOfExchange_Buy(txtFareCurr.Text, txtProviderCode.Text, dtIssueDate.Value.Date)
                    If txtTaxCurr.Text <> "" Then txtTaxBBR.Text = clsCommon.GetRateOfExchange_Buy(txtTaxCurr.Text, txtProviderCode.Text, dtIssueDate.Value.Date)
                    If txtChargeCurr.Text <> "" Then txtChargeBBR.Text = clsCommon.GetRateOfExchange_Buy(txtChargeCurr.Text, txtProviderCode.Text, dtIssueDate.Value.Date)
                    If txtPenaltyCurr.Text <> "" Then txtPenaltyBBR.Text = clsCommon.GetRateOfExchange_Buy(txtPenaltyCurr.Text, txtProviderCode.Text, dtIssueDate.Value.Date)
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("txtProviderCode_KeyDown: " & ex.Message)
        End Try
    End Sub

    Private Sub txtCustomerVatCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustomerVatCode.KeyPress
        ' Character 13 is Enter, which moves focus on to the processed ticket number field.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            txtTicketNoProcess.Focus()
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The print layout is chosen by the combo position, which the Load handler sets to 0.
        subIn(cboPrintType.SelectedIndex)
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        'If positions haven't process completed. Not allow close.
        If btnGhi.Enabled = True Then
            clsCommon.uMsgboxInfo("Please, Complete current Receipt process before Exit!")
            Exit Sub
        End If

        ' Closing is allowed only when no receipt edit is in progress, the same condition the Find
        ' handler checks.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets up the form in order: supervisor-only invoice controls, permission flags, locked
    ''' buttons, agent list, defaults, initial receipt list, then the payment grid and its keyboard
    ''' behaviour. Any error is shown and stops the remaining steps.
    ''' </summary>
    Private Sub frmReceipts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If clsReceiptBUS.CheckSupervisor(strUserName) Then
                btnCreateInvoices.Visible = True
                cboInvOption.Visible = True
            Else
                btnCreateInvoices.Visible = False
                cboInvOption.Visible = False
            End If

            'kiem tra quyen cho user voi chuc nang
            blnQuyenThemMoi = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            ' These fields are kept for the form's lifetime. Later handlers AND them into button
            ' states after a save, a cancel or a row change.
            blnQuyenSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnQuyenXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            blnQuyenPrint = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
            btnMoi.Enabled = blnQuyenThemMoi
            btnSua.Enabled = blnQuyenSua
            btnXoa.Enabled = blnQuyenXoa
            btnPrint.Enabled = blnQuyenPrint
            btnPrintSO.Enabled = blnQuyenPrint

            ' LockReceipt runs after the permission-based enabling, so Sua, Xoa and Post end up
            ' disabled until a receipt is selected. Print stays governed by blnQuyenPrint.
            LockReceipt()

            'Allow SortColumn
            fpsReceipt.Sheets(0).Columns(-1).AllowAutoSort = True

            ' The agent combo lists only codes inside strAgentCode, which is placed directly after
            ' IN. It must therefore already be a SQL list such as a parenthesized, quoted set of
            ' codes.
            clsCommon.subLoadComboData(cboAgent, "CODE", "NAME", "tblRC_Agents", " " & "CODE" & " IN " & strAgentCode)
            dtIssueDate.Value = Today
            ' New receipts start with post status "00", the value that fpsReceipt_SelectionChanged
            ' treats as editable.
            txtSTAPost.Text = "00"
            cboPrintType.SelectedIndex = 0
            cboType.SelectedIndex = 0

            ' The empty WHERE fragment loads the unfiltered list before the payment grid is
            ' initialised.
            LoadReceipt(False, "")
            InitPaymentFpread()
            blnLoad = True

            ColWidth_Payment()

            ' Enter is mapped in both input-map modes so it moves to the next column whether the
            ' spread itself or a cell editor inside it has focus. At the last column it wraps to
            ' the next row.
            With fpsPayment.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
                ' Use the ENTER key to move to the next editable cell 
                .Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
            End With
            With fpsPayment.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
                ' Use the ENTER key to move to the next editable cell 
                .Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
            End With


            ' The card-number field is shown only for agents that CheckFFBCodeVisible approves,
            ' judged by the agent selected at load time.
            txtCardNumber.Visible = clsReceiptBUS.CheckFFBCodeVisible(cboAgent.SelectedValue)
            lblCardNumber.Visible = txtCardNumber.Visible
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a cell of the receipt grid during an unsaved edit forces a decision: Yes saves
    ''' through btnGhi and No discards through btnHuy. The prompt names the receipt from column 0 of
    ''' the active row.
    ''' </summary>
    Private Sub fpsReceipt_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fpsReceipt.LeaveCell
        Try
            If btnGhi.Enabled Then
                If blnAddNew_Receipt Then
                    If clsCommon.uQuestionYesNo("Do you want to save new Receipt [" & fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 0).ToString & "] ?") = System.Windows.Forms.DialogResult.Yes Then
                        btnGhi.PerformClick()
                    Else
                        btnHuy.PerformClick()
                    End If
                Else
                    If clsCommon.uQuestionYesNo("Do you want to save changes Receipt [" & fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 0).ToString & "] ?") = System.Windows.Forms.DialogResult.Yes Then
                        btnGhi.PerformClick()
                    Else
                        btnHuy.PerformClick()
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("fpsReceipt_SelectionChanging: " & ex.Message)
        End Try
    End Sub


    Private Sub btnMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoi.Click
        ' Creating is refused when the issue month is locked for the selected agent; CheckKhoaSo
        ' receives the issue date's year and month.
        If clsInvoicesBUS.CheckKhoaSo(dtIssueDate.Value.Year, dtIssueDate.Value.Month, cboAgent.SelectedValue) Then
            clsCommon.uMsgboxInfo("This month [" & dtIssueDate.Value.ToString("MM/yyyy") & "] has locked by accounting. Can't create new receipt!")
        Else
            subMoi()
        End If
    End Sub

    Private Sub txtCustomerCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomerCode.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                ' After the customer lookup, the payer defaults to the customer name, which
                ' overwrites any payer already typed.
                subFindCustomer()
                txtPayer.Text = txtCustomerName.Text
            End If
        Catch ex As Exception
            clsCommon.uError("txtCustomerCode_KeyDown: " & ex.Message)
        End Try
    End Sub

    Private Sub btnCustomerFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerFind.Click
        subFindCustomer()
        txtPayer.Text = txtCustomerName.Text
    End Sub

    ''' <summary>
    ''' Validates, then updates the selected receipt and replaces its payments, then returns the
    ''' buttons to their non-editing state.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        ' This local shadows the form field of the same name and is always True. Where the field
        ' is meant, Me.blnQuyenThemMoi is used, so expressions like blnQuyenThemMoi And
        ' blnQuyenPrint reduce to blnQuyenPrint.
        Dim blnQuyenThemMoi As Boolean = True
        Try
            If Me.fcnCheckReceiptInput Then
                ' Payments are required only when the receipt has tickets. A receipt with no
                ' ticket rows skips the payment checks entirely.
                If fpsTicket_Sheet1.RowCount > 0 Then
                    If fpsPayment_Sheet1.RowCount > 0 Then
                        If Not fcnCheckPaymentValid() Then
                            clsCommon.uMsgboxInfo("Payment data is not valid!")
                            Exit Sub
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Payment hasn't been calculated !")
                        Exit Sub
                    End If
                End If

                ' Nothing is saved unless a receipt row is selected. The row's column 1 holds the
                ' receipt ID used as the update key.
                If Me.fpsReceipt_Sheet1.SelectionCount > 0 Then
                    Dim intPaymentID As Integer
                    Dim iLoop As Integer

                    intPaymentID = CInt(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1).ToString())

                    Dim objRC_Receipts As clsRC_Receipts = New clsRC_Receipts(intPaymentID, "tblRC_Receipts")
                    Me.AssignReceiptProperties(objRC_Receipts, False)

                    ' Payments are rewritten only after the header update succeeds: all existing
                    ' rows for the receipt are deleted, then the grid rows are inserted again.
                    If objRC_Receipts.Update(Nothing, "") Then

                        If clsReceiptBUS.DeletePaymentData(intPaymentID) Then
                            ' The loop runs to RowCount - 2, so the last row of the payment grid
                            ' is not written. Grid columns 0 to 7 are read in a fixed order into
                            ' the payment object's fields.
                            For iLoop = 0 To fpsPayment_Sheet1.RowCount - 2
                                Dim objRC_ReceiptPayments As New clsRC_ReceiptPayments
                                objRC_ReceiptPayments.sTenBang = "tblRC_ReceiptPayments"
                                objRC_ReceiptPayments.RECEIPTID = intPaymentID
                                objRC_ReceiptPayments.FOP = fpsPayment_Sheet1.GetText(iLoop, 0)
                                objRC_ReceiptPayments.CURR_CODE = fpsPayment_Sheet1.GetText(iLoop, 1)
                                objRC_ReceiptPayments.ROE = CDec(fpsPayment_Sheet1.GetText(iLoop, 2).ToString)
                                objRC_ReceiptPayments.AMOUNT = CDec(fpsPayment_Sheet1.GetText(iLoop, 3).ToString)
                                objRC_ReceiptPayments.AMOUNT_CUSTOMER = CDec(fpsPayment_Sheet1.GetText(iLoop, 4).ToString)
                                objRC_ReceiptPayments.AMOUNT_PROVIDER = CDec(fpsPayment_Sheet1.GetText(iLoop, 5).ToString)
                                objRC_ReceiptPayments.DOCNO = fpsPayment_Sheet1.GetText(iLoop, 6).ToString
                                objRC_ReceiptPayments.REMARKS = fpsPayment_Sheet1.GetText(iLoop, 7).ToString

                                objRC_ReceiptPayments.Update(Nothing, "")
                                objRC_ReceiptPayments = Nothing
                            Next
                        End If

                        ' Posting is enabled after any successful header update, even if
                        ' DeletePaymentData returned False and the payments were left unchanged.
                        btnPost.Enabled = True
                    Else
                        clsCommon.uMsgboxInfo("Save data faile!")
                    End If

                    objRC_Receipts = Nothing

                    ' The edit state is cleared and the editing buttons are disabled whether or
                    ' not the update succeeded.
                    blnAddNew_Receipt = False
                    btnMoi.Enabled = blnQuyenThemMoi And Me.blnQuyenThemMoi
                    btnCalculation.Enabled = False
                    btnGhi.Enabled = False
                    btnHuy.Enabled = False

                    btnSaveTicket.Enabled = False
                    btnGAB.Enabled = False
                    btnManual.Enabled = False
                    btnFace.Enabled = False
                    btnRevTicket.Enabled = False

                    btnPrint.Enabled = blnQuyenThemMoi And blnQuyenPrint
                    btnPrintSO.Enabled = blnQuyenThemMoi And blnQuyenPrint
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("btnGhi_Click: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the detail panels for the newly active row and sets the buttons from its post
    ''' status.
    ''' </summary>
    Private Sub fpsReceipt_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsReceipt.SelectionChanged
        Dim blnQuyenThemMoi As Boolean = True
        Dim blnDisable As Boolean = False
        Try

            strTicketNo = ""

            ' Column 1 holds the receipt ID. An empty cell makes CInt throw, which the Catch
            ' reports under the "LoadReceipt" label.
            Dim intReceiptID As Integer = CInt(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1).ToString())

            LoadReceiptData(intReceiptID)


            ' Any status other than "00" locks the receipt. For "00", edit, delete, new and post
            ' follow the permission fields.
            If txtSTAPost.Text.Trim <> "00" Then
                LockReceipt()
            Else
                btnSua.Enabled = blnQuyenThemMoi And blnQuyenSua
                btnXoa.Enabled = blnQuyenThemMoi And blnQuyenXoa
                btnMoi.Enabled = blnQuyenThemMoi And Me.blnQuyenThemMoi
                btnGhi.Enabled = False
                btnHuy.Enabled = False
                btnPost.Enabled = True

                ' Printing needs both payments and tickets. With either grid empty, blnDisable
                ' (False) keeps both print buttons off.
                If fpsPayment_Sheet1.RowCount > 0 And fpsTicket_Sheet1.RowCount > 0 Then
                    btnPrint.Enabled = blnQuyenThemMoi And blnQuyenPrint
                    btnPrintSO.Enabled = blnQuyenThemMoi And blnQuyenPrint
                Else
                    btnPrint.Enabled = blnDisable And blnQuyenPrint
                    btnPrintSO.Enabled = blnDisable And blnQuyenPrint
                End If

                btnCalculation.Enabled = False
            End If

            ColWidth_Payment()

            InitInvoicesType()

        Catch ex As Exception
            clsCommon.uError("LoadReceipt: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the buttons in the read-only state: no calculating, saving, editing, deleting, posting
    ''' or ticket changes, while printing follows blnQuyenPrint alone.
    ''' </summary>
    Private Sub LockReceipt()
        btnCalculation.Enabled = False
        btnGhi.Enabled = False
        btnHuy.Enabled = False
        btnSua.Enabled = False
        btnXoa.Enabled = False
        btnPost.Enabled = False
        btnPrint.Enabled = blnQuyenPrint
        btnPrintSO.Enabled = blnQuyenPrint
        btnRevTicket.Enabled = False
        btnSaveTicket.Enabled = False
    End Sub

    ''' <summary>
    ''' Abandons the edit by resetting the flags and buttons only. It reloads no data, so the screen
    ''' keeps the unsaved values until another receipt is selected.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Dim blnQuyenThemMoi As Boolean = True

        strTicketNo = ""

        btnGhi.Enabled = False
        btnHuy.Enabled = False
        btnMoi.Enabled = blnQuyenThemMoi And Me.blnQuyenThemMoi
        blnAddNew_Receipt = False

        btnManual.Enabled = False
        btnFace.Enabled = False
        btnGAB.Enabled = False
        btnSaveTicket.Enabled = False
        btnRevTicket.Enabled = False

        btnCalculation.Enabled = False
        blnAddNew_Receipt = False
    End Sub

    ''' <summary>
    ''' Starts a manual ticket entry, which requires a customer and a processed ticket number first.
    ''' </summary>
    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        Dim blnQuyenThemMoi As Boolean = True

        If txtCustomerCode.Text.Trim = "" Then
            clsCommon.uMsgboxInfo("Customer is empty!")
            txtCustomerCode.Focus()
        ElseIf txtTicketNoProcess.Text.Trim = "" Then
            clsCommon.uMsgboxInfo("TicketNo is not empty!")
        Else
            ClearReceiptDetailProperties(False)
            blnAddNew_ReceiptDetail = True
            ' Saving the ticket is possible only while the receipt itself is being edited.
            btnSaveTicket.Enabled = blnQuyenThemMoi And btnGhi.Enabled
            txtTicketNo.Text = txtTicketNoProcess.Text
            txtTicketNo.ReadOnly = True

            If txtTicketNo.Text.Length > 3 Then
                ' The first three characters of the ticket number become the provider code. For
                ' example, "7381234567890" gives "738", which is then looked up.
                txtProviderCode.Text = txtTicketNo.Text.Substring(0, 3)
                subFindProvider()
            End If

            ' Quantity defaults to 1, and focus moves there so Enter or leaving the field triggers
            ' subGetConj.
            txtQuantity.Text = "1"
            txtQuantity.Focus()
        End If
    End Sub

    Private Sub txtQuantity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQuantity.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If IsNumeric(txtQuantity.Text) Then
                ' IsNumeric accepts "1.5" and "1,000", so any dot or comma is rejected separately.
                ' "2" passes and calls subGetConj, while "2.0" is refused.
                If InStr(txtQuantity.Text, ".") > 0 Or InStr(txtQuantity.Text, ",") > 0 Then
                    clsCommon.uMsgboxInfo("Quantity must be integer!")
                Else
                    subGetConj()
                End If
            Else
                clsCommon.uMsgboxInfo("Quantity must be integer!")
            End If
        End If
    End Sub

    Private Sub txtQuantity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantity.LostFocus
        ' Same integer check as the Enter handler, except that a blank field is skipped so focus
        ' can leave it without a message.
        If txtQuantity.Text.Trim <> "" Then
            If IsNumeric(txtQuantity.Text) Then
                If InStr(txtQuantity.Text, ".") > 0 Or InStr(txtQuantity.Text, ",") > 0 Then
                    clsCommon.uMsgboxInfo("Quantity must be integer!")
                Else
                    subGetConj()
                End If
            Else
                clsCommon.uMsgboxInfo("Quantity must be integer!")
            End If
        End If
    End Sub


End Class
