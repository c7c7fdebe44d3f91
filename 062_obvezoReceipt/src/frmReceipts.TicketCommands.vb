' Handles the ticket-level commands of the receipts form: turning a pasted ticket face into detail
' fields, saving or removing a receipt detail line, deleting or posting a whole receipt, and
' starting a ticket request that Timer1 then follows. btnFace_Click fills the detail fields, sets
' blnAddNew_ReceiptDetail and then calls btnSaveTicket.PerformClick, so a parsed ticket is saved
' straight away when the save button is enabled. Saving and posting both expand a ticket group
' into one number per unit of QUANTITY and check each number against the Auditors data before
' writing. Handlers share context through form fields such as strTicketNo and
' blnAddNew_ReceiptDetail, and through the active rows of fpsReceipt_Sheet1 and fpsTicket_Sheet1,
' where column 1 holds the record ID. Receipt editing and deletion go ahead only while txtSTAPost
' reads "00".
Imports obvezo.Invoices
Imports obvezo.CurrenciesView
Imports obvezo.CustomerView
Imports obvezo.DAL
Imports System.Drawing.Printing

Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

#Region " btnSaveTicket_Click "
    ''' <summary>
    ''' Saves one receipt detail line once fcnCheckReceipDetailInput accepts the input.
    ''' blnAddNew_ReceiptDetail picks the path: True inserts a new detail under the active receipt,
    ''' and False updates the detail selected in fpsTicket_Sheet1. Both paths refuse to save if any
    ''' ticket number generated from the group already exists in Auditors.
    ''' </summary>
    Private Sub btnSaveTicket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTicket.Click
        ' Stays True unless the expansion loop finds a generated number in Auditors; it is tested
        ' after the loop, so one conflict cancels the whole save.
        Dim _redtail As Boolean = True
        Dim _amount As Decimal = 0
        Dim check2 As String = ""
        Dim ds As New DataSet
        Dim dal As New clsDAL("SQLSERVER")
        Dim strstring As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The form-level strTicketNo becomes the base number for the expansion loops below, so
            ' it must be set before either branch runs.
            strTicketNo = txtTicketNo.Text
            If fcnCheckReceipDetailInput() Then
                Dim ticketno As String
                Dim strTicket As String
                If blnAddNew_ReceiptDetail Then
                    ' CheckTicketNo returns the literal "OK" on success. Any other string is shown
                    ' as the reason, and the add-new flag is cleared, so the next save click takes
                    ' the update branch.
                    strstring = clsReceiptBUS.CheckTicketNo(txtTicketNo.Text, cboType.Text)
                    If strstring <> "OK" Then
                        clsCommon.uMsgboxInfo("Lỗi số vé " & txtTicketNo.Text & " : " & strstring)
                        blnAddNew_ReceiptDetail = False
                        Exit Sub
                    End If
                    ' The duplicate check is scoped by trimmed ticket number, type and the receipt
                    ' ID in column 1 of the active fpsReceipt row. If that cell does not convert,
                    ' CInt throws and the outer Catch reports it.
                    If clsReceiptBUS.CheckTicketExits(txtTicketNo.Text.Trim, cboType.Text.Trim, CInt(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1).ToString())) Then
                        clsCommon.uMsgboxInfo("This ticketNo has existed. Please, recheck!")
                        Exit Sub
                    End If
                    Dim objReceiptDetail As New clsRC_ReceiptDetails
                    objReceiptDetail.sTenBang = "tblRC_ReceiptDetails"
                    ' True tells AssignReceiptDetailProperties that this is a new record; the
                    ' update branch passes False.
                    Call AssignReceiptDetailProperties(objReceiptDetail, True)
                    ' With a QUANTITY of 0 or less the loop body never runs, so no Auditors check
                    ' takes place before the insert.
                    For i As Integer = 0 To objReceiptDetail.QUANTITY - 1
                        ticketno = objReceiptDetail.TICKETGROUP
                        If IsNumeric(ticketno) Then
                            ' A numeric TICKETGROUP expands into QUANTITY consecutive numbers.
                            ' The first three characters of txtTicketNo stay as a prefix and
                            ' the rest is incremented by i. Example: "7381234567890" with
                            ' quantity 3 gives "7381234567890", "7381234567891" and
                            ' "7381234567892". The serial part passes through CLng and is padded
                            ' back with zeros to its length, as posting does.
                            strTicket = Mid(strTicketNo, 1, 3) & clsReceiptBUS.Fill_To_String(Str(CLng(CDbl(Mid(strTicketNo, 4, strTicketNo.Length - 3)) + i)).Trim, strTicketNo.Length - 3, "0")
                        Else
                            strTicket = ticketno
                        End If
                        ' Exit For stops at the first conflicting number, so only that number is
                        ' reported.
                        If clsReceiptBUS.CheckTicketExitsAuditors(strTicket, objReceiptDetail.SERVICETYPE) Then
                            clsCommon.uMsgboxInfo("Ticket No [" & strTicket & "] has existed in Auditors. Recheck before save!")
                            _redtail = False
                            Exit For
                        End If
                    Next
                    If Not _redtail Then
                        Exit Sub
                    End If
                    ' A receipt already found in Auditors takes no new lines. strTicket in the
                    ' message holds the last number generated by the loop.
                    If clsReceiptBUS.CheckReceiptExitsAuditors(objReceiptDetail.RECEIPTID) Then
                        clsCommon.uMsgboxInfo("Can't add Ticket No [" & strTicket & "]. This Receipt nimber has been posted!")
                        Exit Sub
                    End If
                    ' After a successful save the card-number row is rebuilt: FFPCodeDelete
                    ' removes any existing row for this ticket, and FFPCodeUpdate inserts a new
                    ' one only when a card number is entered. Clearing the box therefore removes
                    ' the stored number.
                    If objReceiptDetail.Update(Nothing, "") Then
                        If txtCardNumber.Visible Then
                            Call FFPCodeDelete()
                            If txtCardNumber.Text.Trim <> "" Then
                                Call FFPCodeUpdate()
                            End If
                        End If
                        ' Reloads the details of the active receipt so the grid shows the new
                        ' line.
                        Call LoadReceipDetail(CInt(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1).ToString()))
                    Else
                        clsCommon.uMsgboxInfo("Save data faile!")
                    End If
                    objReceiptDetail = Nothing
                    ' The flag is reset whether the save worked or not, so a later click without a
                    ' new ticket face edits rather than adds.
                    blnAddNew_ReceiptDetail = False
                Else
                    ' The update branch needs a selected ticket row, because the detail ID is read
                    ' from column 1 of the active row.
                    If fpsTicket_Sheet1.SelectionCount > 0 Then
                        ' Loads the existing detail by its ID before AssignReceiptDetailProperties
                        ' overwrites its fields from the form.
                        Dim objReceiptDetail As New clsRC_ReceiptDetails(CInt(fpsTicket_Sheet1.GetValue(fpsTicket_Sheet1.ActiveRowIndex, 1).ToString()), "tblRC_ReceiptDetails")
                        Call AssignReceiptDetailProperties(objReceiptDetail, False)
                        ' Runs the same group expansion and Auditors check as the insert branch,
                        ' with the same base number taken from strTicketNo.
                        For i As Integer = 0 To objReceiptDetail.QUANTITY - 1
                            ticketno = objReceiptDetail.TICKETGROUP
                            If IsNumeric(ticketno) Then
                                strTicket = Mid(strTicketNo, 1, 3) & clsReceiptBUS.Fill_To_String(Str(CLng(CDbl(Mid(strTicketNo, 4, strTicketNo.Length - 3)) + i)).Trim, strTicketNo.Length - 3, "0")
                            Else
                                strTicket = ticketno
                            End If
                            If clsReceiptBUS.CheckTicketExitsAuditors(strTicket, objReceiptDetail.SERVICETYPE) Then
                                clsCommon.uMsgboxInfo("Ticket No [" & strTicket & "] has existed in Auditors. Recheck before save!")
                                _redtail = False
                                Exit For
                            End If
                        Next
                        If Not _redtail Then
                            Exit Sub
                        End If
                        If objReceiptDetail.Update(Nothing, "") Then
                            If txtCardNumber.Visible Then
                                Call FFPCodeDelete()
                                If txtCardNumber.Text.Trim <> "" Then
                                    Call FFPCodeUpdate()
                                End If
                            End If
                            ' Only the update branch calls UpdateTicketFaceStatus_to_5 for the
                            ' saved group and service type.
                            Call clsReceiptBUS.UpdateTicketFaceStatus_to_5(objReceiptDetail.TICKETGROUP, objReceiptDetail.SERVICETYPE)
                            ' Net VND = FARE·QUANTITY·ROF + QUANTITY·VAT + QUANTITY·TAX·ROT +
                            ' QUANTITY·CHARGE·ROC − QUANTITY·COMM_AMT·ROF − QUANTITY·PENALTY·ROP.
                            ' VAT gets no rate, and commission uses the fare rate. Example: FARE
                            ' 100, QUANTITY 2, ROF 10, VAT 50, TAX 20, ROT 10, COMM_AMT 5, the
                            ' rest 0 gives 2000 + 100 + 400 − 100 = 2400.
                            lblNetVND.Text = "( Net VND: " & (objReceiptDetail.FARE * objReceiptDetail.QUANTITY * objReceiptDetail.ROF + objReceiptDetail.QUANTITY * objReceiptDetail.VAT + objReceiptDetail.QUANTITY * objReceiptDetail.TAX * objReceiptDetail.ROT + objReceiptDetail.QUANTITY * objReceiptDetail.CHARGE * objReceiptDetail.ROC - objReceiptDetail.QUANTITY * objReceiptDetail.COMM_AMT * objReceiptDetail.ROF - objReceiptDetail.QUANTITY * objReceiptDetail.PENALTY * objReceiptDetail.ROP).ToString(NUMBER_FORMAT_STRING) & " )"
                        Else
                            clsCommon.uMsgboxInfo("Save data faile!")
                        End If
                        objReceiptDetail = Nothing
                        blnAddNew_ReceiptDetail = False
                    End If
                End If
                ' Focus goes back to the ticket number box so the next ticket can be entered.
                Me.txtTicketNoProcess.Focus()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("btnSaveTicket_Click: " & ex.Message)
        End Try
    End Sub
#End Region

#Region " FFPCodeUpdate "
    ''' <summary>
    ''' Inserts one row into tblKH_FFPInfo_Auditors keyed by agent, ticket number and type, holding
    ''' the card number. Each value has its single quotes doubled so it stays inside its SQL
    ''' literal. Errors are shown as info messages and not rethrown, so the caller's save still
    ''' counts as done.
    ''' </summary>
    Private Sub FFPCodeUpdate()
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            ' Only txtTicketNo.Text is recorded, so with a QUANTITY above 1 the card number is
            ' stored against the first number of the group alone.
            Dim strSQL As String = "INSERT INTO tblKH_FFPInfo_Auditors(AGENT_CODE,TKT_NO,TKT_TYPE,FFPCODE) VALUES( '" & Replace(CStr(cboAgent.SelectedValue), "'", "''") & "', '" & Replace(txtTicketNo.Text, "'", "''") & "', '" & Replace(cboType.Text, "'", "''") & "', '" & Replace(txtCardNumber.Text, "'", "''") & "')"
            objDAL.fcnExecNonQuery(strSQL)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("AirlineCardNumberUpdate: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub
#End Region

#Region " FFPCodeDelete "
    ''' <summary>
    ''' Deletes rows matching the same three keys that FFPCodeUpdate writes, so calling it first and
    ''' then FFPCodeUpdate replaces rather than duplicates the card-number row. Errors are shown,
    ''' not rethrown.
    ''' </summary>
    Private Sub FFPCodeDelete()
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "DELETE FROM tblKH_FFPInfo_Auditors WHERE AGENT_CODE='" & Replace(CStr(cboAgent.SelectedValue), "'", "''") & "'  AND TKT_NO='" & Replace(txtTicketNo.Text, "'", "''") & "'  AND TKT_TYPE ='" & Replace(cboType.Text, "'", "''") & "'"
            objDAL.fcnExecNonQuery(strSQL)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("AirlineCardNumberUpdate: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub
#End Region

#Region " btnSua_Click "
    ''' <summary>
    ''' Switches the receipt into edit mode only while txtSTAPost reads "00"; for any other value
    ''' the click does nothing. Clearing both add-new flags makes later saves update existing
    ''' records.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        If txtSTAPost.Text = "00" Then
            blnAddNew_Receipt = False
            blnAddNew_ReceiptDetail = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnCalculation.Enabled = True
            ' The next line sets btnPost.Enabled again and wins, so Post stays disabled while
            ' editing.
            btnPost.Enabled = True
            btnPost.Enabled = False
            btnMoi.Enabled = False
            btnManual.Enabled = True
            btnGAB.Enabled = True
            btnFace.Enabled = True
            ' The ticket-level buttons depend on a selected ticket row, because removal and the
            ' update branch of saving both read the active row of fpsTicket_Sheet1.
            If fpsTicket_Sheet1.SelectionCount > 0 Then
                btnRevTicket.Enabled = True
                btnSaveTicket.Enabled = True
            Else
                btnRevTicket.Enabled = False
                btnSaveTicket.Enabled = False
            End If
            cboType.Focus()
        End If
    End Sub
#End Region

#Region " btnPost_Click "
    ''' <summary>
    ''' Posts the active receipt to accounting. DeleteAuditorsData runs first, then every ticket
    ''' number of every detail row in vwReceipts is expanded and checked against Auditors.
    ''' TransferDataToAccounting runs only if no duplicate was found, and on success the grid
    ''' reloads and edit, delete and post are disabled.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim status As Boolean = True
        Dim ds As New DataSet
        Dim dal As New clsDAL("SQLSERVER")
        Dim Irow, i, j As Integer
        Dim strTicketNo As String
        Dim strSQL As String
        Dim strTicket As String = ""
        Dim lenTicket As Integer = 0
        Try
            Cursor.Current = Cursors.WaitCursor
            If fpsReceipt_Sheet1.RowCount > 0 Then
                ' Irow is the receipt ID from column 1, converted implicitly from its text.
                ' strTicketNo here is a local that hides the form field, so posting leaves the
                ' field unchanged.
                Irow = fpsReceipt_Sheet1.GetText(fpsReceipt_Sheet1.ActiveRowIndex, 1)
                strTicketNo = fpsReceipt_Sheet1.GetText(fpsReceipt_Sheet1.ActiveRowIndex, 0).ToString
                ' The duplicate check and the transfer run only when DeleteAuditorsData returns
                ' True; otherwise the handler ends with no message.
                If clsReceiptBUS.DeleteAuditorsData(Irow) Then
                    strSQL = "SELECT * FROM vwReceipts WHERE ReceiptID=" & Irow
                    ds = dal.fcnExecQuery(strSQL, "tbl")
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        ' Here the whole TICKETGROUP is incremented and padded back to its own
                        ' length, unlike saving, which keeps a three-character prefix. Example:
                        ' "0012345" with QUANTITY 3 gives "0012345", "0012346" and "0012347". Str
                        ' puts a leading space before positive numbers, hence the Trim.
                        For j = 0 To CInt(ds.Tables(0).Rows(i).Item("QUANTITY")) - 1
                            strTicket = ds.Tables(0).Rows(i).Item("TICKETGROUP")
                            If (IsNumeric(strTicket)) Then
                                lenTicket = strTicket.Length
                                strTicket = Str(CLng(strTicket) + j).Trim
                                strTicket = clsReceiptBUS.Fill_To_String(strTicket, lenTicket, "0")
                            Else
                                strTicket = ds.Tables(0).Rows(i).Item("TICKETGROUP")
                            End If
                            ' The loops do not stop at a duplicate: each one shows its own
                            ' message, and the post is cancelled only after every number has been
                            ' checked.
                            If clsReceiptBUS.CheckTicketExitsAuditors(strTicket, ds.Tables(0).Rows(i).Item("SERVICETYPE")) Then
                                clsCommon.uMsgboxInfo("Ticket No is duplicate. Recheck before Post!")
                                status = False
                            End If
                        Next
                    Next
                    If Not status Then
                        Exit Sub
                    End If
                    ' The current strUserName is passed along with the receipt ID; any failure is
                    ' reported as an error and leaves the buttons unchanged.
                    If clsReceiptBUS.TransferDataToAccounting(Irow, strUserName) Then
                        Call LoadReceiptData(Irow)
                        btnXoa.Enabled = False
                        btnSua.Enabled = False
                        btnPost.Enabled = False
                    Else
                        clsCommon.uError("Post data to Accounting fail!")
                    End If
                End If
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("Post: " & ex.Message)
        Finally
            ' Runs on every path, including the early Exit Sub after a duplicate.
            dal = Nothing
            ds = Nothing
        End Try
    End Sub


#End Region

#Region " btnGAB_Click "
    ''' <summary>
    ''' Starts a request for ticket data using the number in txtTicketNoProcess and enables Timer1
    ''' to follow it up. A customer is required, and A_strFace, A_strTicketNo and Count are reset
    ''' before each request.
    ''' </summary>
    Private Sub btnGAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGAB.Click
        Try
            If txtCustomerCode.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Customer is empty!")
                txtCustomerCode.Focus()
                Exit Sub
            End If
            A_strFace = ""
            A_strTicketNo = ""
            Count = 0
            If txtTicketNoProcess.Text <> "" Then
                ' Only numbers starting with "738" are handled, and characters 4 to 13 become
                ' A_strTicketNo, e.g. "7381234567890" gives "1234567890". A trimmed entry shorter
                ' than three characters makes Substring throw, and the Catch shows the message.
                If (txtTicketNoProcess.Text.Trim).Substring(0, 3) = "738" Then
                    A_strTicketNo = Mid(txtTicketNoProcess.Text.Trim, 4, 10)
                    ' When CheckTicketFaceScan is True the timer starts at once. Otherwise the old
                    ' ticket is deleted and a new request is inserted, and the timer starts only
                    ' if both calls succeed.
                    If clsReceiptBUS.CheckTicketFaceScan(A_strTicketNo, cboType.Text) Then
                        Timer1.Enabled = True
                    Else
                        'Delete TKT in dt30Info before insert ar tblGAB_TktRequire table!
                        If clsReceiptBUS.DeleteTicket(A_strTicketNo, cboType.Text) Then
                            'Insert TKT info ar Info20 return table tblGAB_TktRequire
                            If clsReceiptBUS.InsertTicketRequire(A_strTicketNo, cboType.Text) Then
                                Timer1.Enabled = True
                            End If
                        End If
                    End If
                End If
            End If
            txtTicketNoProcess.Focus()
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub
#End Region

#Region " btnFace_Click "
    ''' <summary>
    ''' Fills the detail fields from the pasted ticket face and then saves them. The first line's
    ''' header picks the parser: "DMB" goes to GAB_TKTInfomation, "XS " to PTLenhSaoAbacus, a line
    ''' accepted by CheckCityCode to OTHER_TicketInformation, and "*TKT" to phantich_SAOTKT.
    ''' Anything else is rejected. Because CheckCityCode is tested before "*TKT", a line that passes
    ''' it never reaches phantich_SAOTKT.
    ''' </summary>
    Private Sub btnFace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFace.Click
        ' Never changes from True, so btnSaveTicket ends up enabled exactly when btnGhi is.
        Dim _tiketconfirm As Boolean = True
        If txtCustomerCode.Text.Trim = "" Then
            clsCommon.uMsgboxInfo("Customer is empty!")
            txtCustomerCode.Focus()
            Exit Sub
        End If
        ' With no ticket number given, it is derived from the first line of the ticket face,
        ' with "738" put in front. A "DMB" header supplies characters 4 to 13 and a "*TKT"
        ' header supplies characters 5 to 14. Example: "DMB1234567890..." gives
        ' "7381234567890". This happens only while btnGhi is enabled and the line has 13
        ' characters or more.
        If txtTicketNoProcess.Text.Trim = "" Then
            Dim _strStringFace As String = ""
            Try
                ' And evaluates all three conditions rather than short-circuiting, and any
                ' exception from reading the face is only shown; the checks below still run.
                If txtTicketFace.Lines(0).Trim <> "" And txtTicketFace.Lines(0).Length >= 13 And btnGhi.Enabled Then
                    If txtTicketFace.Lines(0).Trim.Substring(0, 3).ToUpper = "DMB" Then
                        _strStringFace = txtTicketFace.Lines(0).Trim()
                        txtTicketNoProcess.Text = "738" & Mid(_strStringFace, 4, 10)
                    ElseIf txtTicketFace.Lines(0).Trim.Substring(0, 4).ToUpper = "*TKT" Then
                        _strStringFace = txtTicketFace.Lines(0).Trim()
                        txtTicketNoProcess.Text = "738" & Mid(_strStringFace, 5, 10)
                    End If
                End If
            Catch ex As Exception
                clsCommon.uMsgboxInfo(ex.Message)
            End Try
        End If

        Try
            If txtTicketNoProcess.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("TicketNo is not empty!")
                Exit Sub
            End If

            If txtTicketFace.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Ticket Face is empty!")
                Exit Sub
            End If
            ' A blank first line is rejected before the Substring calls that read its header.
            If txtTicketFace.Lines(0).Trim() = "" Then
                clsCommon.uError("TICKET FACE invalid format. Recopy again!")
                Exit Sub
            End If
            If txtTicketFace.Lines(0).Trim.Substring(0, 3).ToUpper = "DMB" Then

                GAB_TKTInfomation(txtTicketFace)

            ElseIf txtTicketFace.Lines(0).Trim.Substring(0, 3).ToUpper = "XS " Then
                Call PTLenhSaoAbacus(txtTicketFace)
            ElseIf CheckCityCode(txtTicketFace.Lines(0).Trim) Then
                OTHER_TicketInformation(txtTicketFace.Text)
            ElseIf txtTicketFace.Lines(0).Trim.Substring(0, 4).ToUpper = "*TKT" Then
                Call phantich_SAOTKT(txtTicketFace)
            Else
                clsCommon.uError("TICKET FACE invalid format. Recopy again!")
                Exit Sub
            End If
            ' Setting the flag here makes the save started by PerformClick take the insert branch.
            blnAddNew_ReceiptDetail = True
            btnSaveTicket.Enabled = _tiketconfirm And btnGhi.Enabled
            txtTicketNo.Text = txtTicketNoProcess.Text
            ' The provider code is the first three characters of the ticket number. Buy rates are
            ' fetched only for the currencies the parser filled in, using the issue date.
            If txtTicketNo.Text.Length > 3 Then
                txtProviderCode.Text = txtTicketNo.Text.Substring(0, 3)
                Call subFindProvider()
                If txtProviderCode.Text <> "" Then
                    If txtFareCurr.Text <> "" Then
                        txtFareBBR.Text = clsCommon.GetRateOfExchange_Buy(txtFareCurr.Text, txtProviderCode.Text, dtIssueDate.Value.Date)
                    End If
                    If txtTaxCurr.Text <> "" Then
                        txtTaxBBR.Text = clsCommon.GetRateOfExchange_Buy(txtTaxCurr.Text, txtProviderCode.Text, dtIssueDate.Value.Date)
                    End If
                    If txtChargeCurr.Text <> "" Then
                        txtChargeBBR.Text = clsCommon.GetRateOfExchange_Buy(txtChargeCurr.Text, txtProviderCode.Text, dtIssueDate.Value.Date)
                    End If
                    If txtPenaltyCurr.Text <> "" Then
                        txtPenaltyBBR.Text = clsCommon.GetRateOfExchange_Buy(txtPenaltyCurr.Text, txtProviderCode.Text, dtIssueDate.Value.Date)
                    End If
                End If
            End If
            txtQuantity.Text = "1"
            txtQuantity.Focus()
            ' Type "V" has every amount zeroed and the route set to "VOIDED", so no commission is
            ' worked out. Other types get their commission from GetComm and GetComm_Customer.
            If cboType.Text = "V" Then
                txtCharge.Text = "0"
                txtChargeProvider.Text = "0"
                txtCommPercent.Text = "0"
                txtCommAmount.Text = "0"
                txtCommAmountCustomer.Text = "0"
                txtCommAmountProvider.Text = "0"
                txtFare.Text = "0"
                txtFareBuyer.Text = "0"
                txtFareProvider.Text = "0"
                txtFareBasic.Text = ""
                txtPenalty.Text = "0"
                txtPenaltyProvider.Text = "0"
                txtRoute.Text = "VOIDED"
                txtTAX.Text = "0"
                txtTaxCustomer.Text = "0"
                txtTAXProvider.Text = "0"
                txtVAT.Text = "0"
                txtVATProvider.Text = "0"
            Else
                GetComm()
                GetComm_Customer()
            End If

            ' PerformClick raises Click only when btnSaveTicket is enabled and visible; otherwise
            ' the parsed fields wait for a manual save.
            btnSaveTicket.PerformClick()
            txtTicketNoProcess.Focus()

        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Whatever the new text, txtSTAPost itself is disabled. The print buttons follow
    ''' blnQuyenPrint, except that a "00" status with an empty ticket grid or payment grid disables
    ''' them. status is never set to False here.
    ''' </summary>
    Private Sub txtSTAPost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSTAPost.TextChanged
        Dim status As Boolean = True
        If txtSTAPost.Text = "00" Then
            If fpsTicket_Sheet1.RowCount > 0 And fpsPayment_Sheet1.RowCount > 0 Then
                Me.txtSTAPost.Enabled = False
                Me.btnPrint.Enabled = status And blnQuyenPrint
                Me.btnPrintSO.Enabled = status And blnQuyenPrint
            Else
                Me.txtSTAPost.Enabled = False
                Me.btnPrint.Enabled = False
                Me.btnPrintSO.Enabled = False
            End If
        Else
            Me.txtSTAPost.Enabled = False
            Me.btnPrint.Enabled = status And blnQuyenPrint
            Me.btnPrintSO.Enabled = status And blnQuyenPrint
        End If
    End Sub



#Region " btnXoa_Click "
    ''' <summary>
    ''' Deletes the whole selected receipt after confirmation, only while txtSTAPost reads "00" and
    ''' only if the receipt is not found in Auditors. On success the receipt list reloads through
    ''' LoadReceipt(False, ""). strTicketNo is cleared first, whatever happens next.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        strTicketNo = ""
        If txtSTAPost.Text = "00" Then
            If fpsReceipt_Sheet1.SelectionCount > 0 Then
                Dim strReceiptNo As String = fpsReceipt_Sheet1.GetText(fpsReceipt_Sheet1.ActiveRowIndex, 0)
                ' The receipt ID comes from the column 1 text by implicit conversion to Integer.
                Dim ReceiptID As Integer = fpsReceipt_Sheet1.GetText(fpsReceipt_Sheet1.ActiveRowIndex, 1)
                If clsCommon.uQuestionYesNo("Do you really want to delete Receipt [" & strReceiptNo & "] ?") = DialogResult.Yes Then
                    If clsReceiptBUS.CheckReceiptExitsAuditors(ReceiptID) Then
                        clsCommon.uMsgboxInfo("Receipt [" & strReceiptNo & "] has been posted. Can't delete!")
                        Exit Sub
                    End If
                    If clsReceiptBUS.DeleteReceiptsData(ReceiptID) Then
                        clsCommon.uMsgboxInfo("Receipt [" & strReceiptNo & "] has been deleted successfully!")
                        Call LoadReceipt(False, "")
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region " btnRevTicket_Click "
    ''' <summary>
    ''' Removes the selected ticket detail by the ID in column 1 of fpsTicket_Sheet1 after
    ''' confirmation. It then clears strTicketNo and reloads the details of the active receipt. The
    ''' IDs are read before the selection is checked, and any exception is reported through the
    ''' Catch.
    ''' </summary>
    Private Sub btnRevTicket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevTicket.Click
        Try
            Dim ReceiptDetailId As Integer
            Dim ReceiptID As Integer
            ReceiptDetailId = fpsTicket_Sheet1.GetValue(fpsTicket_Sheet1.ActiveRowIndex, 1)
            ReceiptID = fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1)
            Dim ticketNo As String = fpsTicket_Sheet1.GetValue(fpsTicket_Sheet1.ActiveRowIndex, 0).ToString()
            If fpsTicket_Sheet1.SelectionCount > 0 Then
                If clsCommon.uQuestionYesNo("Do you really want to remove Ticket [" & ticketNo & "]?") = DialogResult.Yes Then
                    Dim objReceiptDetail As New clsRC_ReceiptDetails(ReceiptDetailId, "tblRC_ReceiptDetails")
                    If objReceiptDetail.Delete(Nothing, "") Then
                        strTicketNo = ""
                        Call LoadReceipDetail(ReceiptID)
                    Else
                        clsCommon.uMsgboxInfo("Remove Ticket faile!")
                    End If
                    objReceiptDetail = Nothing
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("btnRevTicket_Click: " & ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Pressing Enter while btnGhi is enabled refreshes the fare sell rate for the issue date. It
    ''' also refreshes the buy rate when a provider code is known, both formatted with
    ''' NUMBER_FORMAT_STRING.
    ''' </summary>
    Private Sub txtFareCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFareCurr.KeyDown
        If e.KeyCode = Keys.Enter And btnGhi.Enabled Then
            txtFareBSR.Text = clsCommon.GetRateOfExchange(txtFareCurr.Text, Me.dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            If (txtProviderCode.Text <> "") Then
                txtFareBBR.Text = clsCommon.GetRateOfExchange_Buy(txtFareCurr.Text, txtProviderCode.Text, Me.dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the fare handler, but the penalty sell rate is assigned without
    ''' NUMBER_FORMAT_STRING, so it takes the default conversion to text.
    ''' </summary>
    Private Sub txtPenaltyCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPenaltyCurr.KeyDown
        If e.KeyCode = Keys.Enter And btnGhi.Enabled Then
            txtPenaltyBSR.Text = clsCommon.GetRateOfExchange(txtPenaltyCurr.Text, Me.dtIssueDate.Value)
            If txtProviderCode.Text <> "" Then
                txtPenaltyBBR.Text = clsCommon.GetRateOfExchange_Buy(txtPenaltyCurr.Text, txtProviderCode.Text, Me.dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the penalty handler for the tax currency: the sell rate is unformatted, and the
    ''' buy rate is formatted and fetched only when a provider code is set.
    ''' </summary>
    Private Sub txtTaxCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxCurr.KeyDown
        If e.KeyCode = Keys.Enter And btnGhi.Enabled Then
            txtTaxBSR.Text = clsCommon.GetRateOfExchange(txtTaxCurr.Text, Me.dtIssueDate.Value)
            If txtProviderCode.Text <> "" Then
                txtTaxBBR.Text = clsCommon.GetRateOfExchange_Buy(txtTaxCurr.Text, txtProviderCode.Text, Me.dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub


End Class
