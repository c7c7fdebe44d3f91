' Handles data entry and receipt-level work for the receipts form. Leaving a currency box fills
' that group's BSR and BBR boxes from clsCommon lookups keyed on the currency text, the issue date
' and, for BBR, the provider code, and Enter in most fields moves focus onward. subMoi inserts a
' placeholder row into tblRC_Receipts through InsertReceipt_Default, then calls LoadReceipt(True)
' so the last row of the ID-ordered list is loaded. LoadReceipt queries the grid and passes the
' chosen row's ID to LoadReceiptData, which fills the header, then the details, then the payments.
' The Assign methods copy form fields into a clsRC_Receipts object, and OutputReceiptProperties
' copies one back onto the form.
Imports obvezo.DAL
Imports System.Data.SqlClient

Imports FarPoint
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class frmReceipts

    Inherits System.Windows.Forms.Form

#Region "Functions And Subs Designed By Plain Form"


    ''' <summary>
    ''' Enter in the charge currency box refreshes the charge BSR and BBR the same way leaving the
    ''' box does. Unlike the LostFocus handlers, it has no blank-text check. It acts only while
    ''' btnGhi is enabled, which is the state subMoi and subMoiReceipDetail set.
    ''' </summary>
    Private Sub txtChargeCurr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChargeCurr.KeyDown
        If e.KeyCode = Keys.Enter And btnGhi.Enabled Then
            ' BSR is assigned as GetRateOfExchange returns it, without the NUMBER_FORMAT_STRING
            ' formatting that BBR gets.
            txtChargeBSR.Text = clsCommon.GetRateOfExchange(txtChargeCurr.Text, dtIssueDate.Value)
            ' BBR is looked up only when a provider code has been entered. With a blank provider
            ' code, the BBR box keeps whatever it held before.
            If (txtProviderCode.Text <> "") Then
                txtChargeBBR.Text = clsCommon.GetRateOfExchange_Buy(txtChargeCurr.Text, txtProviderCode.Text, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leaving the fare currency box fills the fare BSR and, if a provider code is present, the
    ''' fare BBR. A blank or whitespace-only currency skips both lookups. The charge, penalty and
    ''' tax handlers below repeat this pattern, each for its own box pair.
    ''' </summary>
    Private Sub txtFareCurr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFareCurr.LostFocus
        If txtFareCurr.Text.Trim() <> "" And btnGhi.Enabled Then
            txtFareBSR.Text = clsCommon.GetRateOfExchange(txtFareCurr.Text, dtIssueDate.Value)
            If (txtProviderCode.Text <> "") Then
                txtFareBBR.Text = clsCommon.GetRateOfExchange_Buy(txtFareCurr.Text, txtProviderCode.Text, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as the charge Enter handler, but skipped when the currency box is blank.
    ''' </summary>
    Private Sub txtChargeCurr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChargeCurr.LostFocus
        If txtChargeCurr.Text.Trim() <> "" And btnGhi.Enabled Then
            txtChargeBSR.Text = clsCommon.GetRateOfExchange(txtChargeCurr.Text, dtIssueDate.Value)
            If (txtProviderCode.Text <> "") Then
                txtChargeBBR.Text = clsCommon.GetRateOfExchange_Buy(txtChargeCurr.Text, txtProviderCode.Text, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Penalty group: fills txtPenaltyBSR and txtPenaltyBBR from txtPenaltyCurr.
    ''' </summary>
    Private Sub txtPenaltyCurr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyCurr.LostFocus
        If txtPenaltyCurr.Text.Trim() <> "" And btnGhi.Enabled Then
            txtPenaltyBSR.Text = clsCommon.GetRateOfExchange(txtPenaltyCurr.Text, dtIssueDate.Value)
            If (txtProviderCode.Text <> "") Then
                txtPenaltyBBR.Text = clsCommon.GetRateOfExchange_Buy(txtPenaltyCurr.Text, txtProviderCode.Text, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tax group: fills txtTaxBSR and txtTaxBBR from txtTaxCurr.
    ''' </summary>
    Private Sub txtTaxCurr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxCurr.LostFocus
        If txtTaxCurr.Text.Trim() <> "" And btnGhi.Enabled Then
            txtTaxBSR.Text = clsCommon.GetRateOfExchange(txtTaxCurr.Text, dtIssueDate.Value)
            If (txtProviderCode.Text <> "") Then
                txtTaxBBR.Text = clsCommon.GetRateOfExchange_Buy(txtTaxCurr.Text, txtProviderCode.Text, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Makes Enter act like Tab for every listed control. The arguments ask for forward order, tab
    ''' stops only, nested controls included, and wrap-around at the end. txtRemark is not in this
    ''' list because it has its own handler.
    ''' </summary>
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSTAPost.KeyPress, cboAgent.KeyPress, dtIssueDate.KeyPress, cboType.KeyPress, txtUser.KeyPress, txtReCeiptNbr.KeyPress, txtPayer.KeyPress, txtPayerAdd.KeyPress, dtPayerIDDate.KeyPress, txtPayerID.KeyPress, txtCustomerCode.KeyPress, txtCustomerName.KeyPress, txtTicketNoProcess.KeyPress, txtWeight.KeyPress, txtChargeBSR.KeyPress, txtChargeCurr.KeyPress, txtCharge.KeyPress, txtChargeProvider.KeyPress, txtTaxBSR.KeyPress, txtTaxCurr.KeyPress, txtTAX.KeyPress, txtTAXProvider.KeyPress, txtCommAmount.KeyPress, txtCommPercent.KeyPress, txtVAT.KeyPress, txtFareBSR.KeyPress, txtFareCurr.KeyPress, txtTicketNo.KeyPress, txtConJunction.KeyPress, txtQuantity.KeyPress, txtRoute.KeyPress, txtFare.KeyPress, txtFareProvider.KeyPress, txtVATProvider.KeyPress, txtCommAmountProvider.KeyPress, txtFareBasic.KeyPress, dtDatePost.KeyPress, txtUserPost.KeyPress, txtPenaltyBSR.KeyPress, txtPenaltyCurr.KeyPress, txtPenalty.KeyPress, txtPenaltyProvider.KeyPress, txtPassenger.KeyPress, dtPayDate.KeyPress, txtProviderCode.KeyPress, txtProviderName.KeyPress, txtCardNumber.KeyPress, txtFareBBR.KeyPress, txtTaxBBR.KeyPress, txtChargeBBR.KeyPress, txtPenaltyBBR.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter in txtRemark jumps straight to btnSaveTicket instead of the next tab stop.
    ''' </summary>
    Private Sub txtRemark_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemark.KeyDown
        If e.KeyCode = Keys.Enter Then btnSaveTicket.Focus()
    End Sub
    ''' <summary>
    ''' Fetches the payment figures for the receipt in the active grid row and writes them into row
    ''' 0 of the payment sheet. It then adds a second row, runs PayMentFormula, and copies that last
    ''' row's amounts into the three total labels.
    ''' </summary>
    Private Sub btnCalculation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalculation.Click
        Dim dt As New DataSet
        Dim intReceipDetailID As Integer

        Try
            ' The guard tests the ticket sheet's row count, while the ID below comes from the
            ' receipt sheet's active row.
            If fpsTicket_Sheet1.RowCount > 0 Then
                ' CType throws if the ID cell is empty or not numeric; the Catch below reports the
                ' message.
                intReceipDetailID = CType(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, COL_Receipt_ID), Integer)
                dt = clsReceiptBUS.GetPaymentAmount(intReceipDetailID)
                ' When no payment row comes back, the payment sheet and the labels keep their
                ' previous contents.
                If dt.Tables(0).Rows.Count > 0 Then
                    ' Setting RowCount to 0 and then 1 discards any earlier rows, so only a fresh
                    ' row 0 remains to be filled.
                    fpsPayment_Sheet1.RowCount = 0
                    fpsPayment_Sheet1.RowCount = 1
                    With fpsPayment_Sheet1
                        .SetValue(0, COL_Payment_FOP, dt.Tables(0).Rows(0).Item("FOP"))
                        .SetValue(0, COL_Payment_Currency, dt.Tables(0).Rows(0).Item("CURR"))
                        .SetValue(0, COL_Payment_ROE, dt.Tables(0).Rows(0).Item("ROE"))
                        .SetValue(0, COL_Payment_Amount, dt.Tables(0).Rows(0).Item("AMOUNT"))
                        .SetValue(0, COL_Payment_AmountCutomer, dt.Tables(0).Rows(0).Item("AMOUNTCUSTOMER"))
                        .SetValue(0, COL_Payment_AmountProvider, dt.Tables(0).Rows(0).Item("AMOUNTPROVIDER"))
                        ' The labels read row RowCount - 1, which is row 1 after this increment,
                        ' so the totals show whatever PayMentFormula puts in that added row.
                        .RowCount += 1
                        Call PayMentFormula()
                        ' If the cell is empty, GetValue returns Nothing and the ToString call
                        ' throws; the Catch reports it and the remaining labels are not updated.
                        lblTotalSale.Text = CDec(.GetValue(.RowCount - 1, COL_Payment_Amount).ToString()).ToString(NUMBER_FORMAT_STRING)
                        lblTotalCustomer.Text = CDec(.GetValue(.RowCount - 1, COL_Payment_AmountCutomer).ToString()).ToString(NUMBER_FORMAT_STRING)
                        lblTotalBuy.Text = CDec(.GetValue(.RowCount - 1, COL_Payment_AmountProvider).ToString()).ToString(NUMBER_FORMAT_STRING)
                    End With
                End If
            Else
                clsCommon.uMsgboxInfo("No ticket to calculate!")
                Exit Sub
            End If
        Catch ex As Exception
            clsCommon.uError("btnCalculation_Click: " & ex.Message)
        Finally
            dt = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Selecting all text lets a new ticket number replace the old one as soon as typing starts.
    ''' </summary>
    Private Sub txtTicketNoProcess_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTicketNoProcess.GotFocus
        txtTicketNoProcess.SelectAll()
    End Sub
    ''' <summary>
    ''' Payment column widths are recomputed on every resize of the form.
    ''' </summary>
    Private Sub frmReceipts_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColWidth_Payment()

    End Sub


#End Region ' Functions And Subs Designed By Plain Form
#Region " Receipt Functions And Subs"

    ''' <summary>
    ''' Creates the database row first. If InsertReceipt_Default fails, nothing on the form changes.
    ''' On success it sets button states, clears payment totals and payer and customer fields, and
    ''' reloads the grid so the new receipt becomes the loaded one.
    ''' </summary>
    Private Sub subMoi()
        Try
            If InsertReceipt_Default() = False Then
                clsCommon.uMsgboxInfo("Can't create new Receipt!")
                Exit Sub
            End If
            ' Only users for whom CheckSupervisor returns True may edit txtUser; other users get
            ' it read-only, and focus starts on cboType.
            If clsReceiptBUS.CheckSupervisor(strUserName) = True Then
                txtUser.ReadOnly = False
                txtUser.Focus()
            Else
                txtUser.ReadOnly = True
                cboType.Focus()
            End If
            blnAddNew_Receipt = True
            btnMoi.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnXoa.Enabled = False
            btnSua.Enabled = False
            btnCalculation.Enabled = True
            btnManual.Enabled = True
            btnGAB.Enabled = True
            btnFace.Enabled = True

            lblTotalBuy.Text = ""
            lblTotalCustomer.Text = ""
            lblTotalSale.Text = ""
            fpsPayment_Sheet1.RowCount = 0
            txtCustomerCode.Text = ""
            txtCustomerName.Text = ""
            txtPayer.Text = ""
            txtPayerAdd.Text = ""
            txtPayerID.Text = ""

            ' An empty condition makes LoadReceipt filter by the selected agent and the issue
            ' date. These are the same values InsertReceipt_Default just wrote, so the new row is
            ' in the list, and blnAddNew = True selects the last row by ID.
            LoadReceipt(True, "")
            ClearReceiptDetailProperties(False)
        Catch ex As Exception

            clsCommon.uError("subMoi: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: seller via CheckUser, payer, type, customer code, customer
    ''' name, then the CheckCustomer lookup. The first failure shows a message, moves focus to the
    ''' field and returns False. Any exception also returns False.
    ''' </summary>
    Private Function fcnCheckReceiptInput() As Boolean
        Try
            If clsReceiptBUS.CheckUser(txtUser.Text) = False Then
                clsCommon.uMsgboxInfo("Saler doesn't exists. Please recheck!")
                txtUser.Focus()
                Return False
            End If
            If txtPayer.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Payer is empty!")
                txtPayer.Focus()
                Return False
            End If

            If cboType.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Receipt type is empty!")
                cboType.Focus()
                Return False
            End If

            If txtCustomerCode.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Customer is empty!")
                txtCustomerCode.Focus()
                Return False
            End If

            ' A blank name gives the same message as a blank code and sends focus to the code box,
            ' not the name box.
            If txtCustomerName.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Customer is empty!")
                txtCustomerCode.Focus()
                Return False
            End If
            If clsReceiptBUS.CheckCustomer(txtCustomerCode.Text) = False Then
                clsCommon.uMsgboxInfo("Customer Code not found!")
                txtCustomerCode.Focus()
                Return False
            End If

            Return True

        Catch ex As Exception

            clsCommon.uError("subMoi: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills objRC with starting values rather than form input: a number from GetReceiptNumber for
    ''' the issue year and agent, status "00", type "S", the current user as seller, blank payer
    ''' fields, and the issue date for both dates. blnAddNew decides whether the CREATED or the
    ''' LATEST audit pair is set. An exception is reported and leaves the object partly filled.
    ''' </summary>
    Private Sub AssignReceiptPropertiesDefault(ByRef objRC As clsRC_Receipts, ByVal blnAddNew As Boolean)
        Try
            objRC.ReceiptNbr = clsReceiptBUS.GetReceiptNumber(dtIssueDate.Value.Year, CStr(cboAgent.SelectedValue))
            objRC.ReceiptDate = dtIssueDate.Value.Date
            objRC.PayDate = dtIssueDate.Value.Date
            objRC.Payer = ""
            objRC.Status_Post = "00"
            objRC.ServiceType = "S"
            objRC.User_Sale = strUserName
            objRC.ID_Num = ""
            objRC.Date_ID = Today
            objRC.AgentCode = cboAgent.SelectedValue.ToString()
            objRC.Address = ""
            If blnAddNew = True Then
                objRC.CREATED_USER = strUserName
                objRC.CREATED_DATE = Date.Today.Date
            Else
                objRC.LATEST_USER = strUserName
                objRC.LATEST_DATE = Date.Today.Date
            End If
        Catch ex As Exception

            clsCommon.uError("AssignReceiptPropertiesDefault: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes a minimal receipt row straight to tblRC_Receipts and returns True only when
    ''' fcnExecNonQuery reports success. Exceptions return False with no message; subMoi then shows
    ''' its generic failure text.
    ''' </summary>
    Private Function InsertReceipt_Default() As Boolean
        Dim objDAL As New obvezo.clsDAL("SQLSERVER")
        Dim strSql As String
        Dim strReceiptNumber As String = "000000"
        Try
            strReceiptNumber = clsReceiptBUS.GetReceiptNumber_InCode(dtIssueDate.Value.Year, CStr(cboAgent.SelectedValue))
            ' "000000" is treated as the failure result of GetReceiptNumber_InCode. It is also the
            ' initial value, so a number that is never assigned reads the same way.
            If strReceiptNumber = "000000" Then
                Return False
            End If
            ' Dates are sent as dd/MM/yyyy text and parsed with SQL Server convert style 103,
            ' which reads them day-first; for example, the fifth of March goes as 05/03/yyyy.
            ' Single quotes in string values are doubled. Status '00' and type 'S' match
            ' AssignReceiptPropertiesDefault, but PayDate here comes from dtPayDate rather than
            ' the issue date.
            strSql = "INSERT INTO tblRC_Receipts(ReceiptNbr,ReceiptDate,PayDate,Status_Post,ServiceType,User_Sale,Date_ID,AgentCode,CREATED_USER,CREATED_DATE) " & _
                        "VALUES(N'" & Replace(strReceiptNumber, "'", "''") & "',convert(datetime,'" & dtIssueDate.Value.Date.ToString("dd/MM/yyyy") & "',103) ,convert(datetime,'" & dtPayDate.Value.Date.ToString("dd/MM/yyyy") & "',103) ,'00', 'S','" & Replace(strUserName, "'", "''") & "',convert(datetime,'" & Date.Today.Date.ToString("dd/MM/yyyy") & "',103) ,'" & Replace(CStr(cboAgent.SelectedValue), "'", "''") & "','" & Replace(strUserName, "'", "''") & "',convert(datetime,'" & Date.Today.Date.ToString("dd/MM/yyyy") & "',103))"
            If objDAL.fcnExecNonQuery(strSql) = True Then
                Return True
            Else
                Return False

            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copies every header field from the form into objRC, using the same blnAddNew rule for the
    ''' CREATED or LATEST audit fields.
    ''' </summary>
    Private Sub AssignReceiptProperties(ByRef objRC As clsRC_Receipts, ByVal blnAddNew As Boolean)
        Try
            objRC.ReceiptNbr = txtReCeiptNbr.Text
            objRC.ReceiptDate = dtIssueDate.Value.Date
            objRC.PayDate = dtPayDate.Value.Date
            objRC.Payer = txtPayer.Text
            objRC.ServiceType = cboType.Text
            objRC.Status_Post = txtSTAPost.Text
            objRC.User_Sale = txtUser.Text
            objRC.VatCode = txtCustomerVatCode.Text
            objRC.ID_Num = txtPayerID.Text
            objRC.Date_ID = dtPayerIDDate.Value.Date
            objRC.CustomCode = txtCustomerCode.Text
            objRC.CustomName = txtCustomerName.Text
            ' If no agent is selected, SelectedValue is Nothing and ToString throws. The error is
            ' reported and Address is left unassigned.
            objRC.AgentCode = cboAgent.SelectedValue.ToString()
            objRC.Address = txtPayerAdd.Text
            If blnAddNew = True Then
                objRC.CREATED_USER = strUserName
                objRC.CREATED_DATE = Date.Today.Date
            Else
                objRC.LATEST_USER = strUserName
                objRC.LATEST_DATE = Date.Today.Date
            End If
        Catch ex As Exception

            clsCommon.uError("AssignReceiptProperties: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Shows a loaded receipt on the form. The post fields are unlocked while they are written and
    ''' locked again at the end. Nullable values go through IIf with IsDBNull, which falls back to
    ''' "" for text and Today for dates. IIf evaluates both branches before choosing one.
    ''' </summary>
    Private Sub OutputReceiptProperties(ByVal objRC As clsRC_Receipts)
        Try
            txtSTAPost.ReadOnly = False
            txtUserPost.ReadOnly = False
            dtDatePost.Enabled = True
            txtReCeiptNbr.Text = objRC.ReceiptNbr.ToString()
            dtIssueDate.Value = objRC.ReceiptDate
            dtPayDate.Value = IIf(IsDBNull(objRC.PayDate), Today, objRC.PayDate)
            txtPayer.Text = IIf(IsDBNull(objRC.Payer), "", objRC.Payer)
            cboType.Text = IIf(IsDBNull(objRC.ServiceType), "", objRC.ServiceType)
            txtCustomerVatCode.Text = IIf(IsDBNull(objRC.VatCode), "", objRC.VatCode)
            txtCustomerName.Text = IIf(IsDBNull(objRC.CustomName), "", objRC.CustomName)
            txtSTAPost.Text = IIf(IsDBNull(objRC.Status_Post), "", objRC.Status_Post)
            txtUser.Text = IIf(IsDBNull(objRC.User_Sale), "", objRC.User_Sale)
            txtPayerID.Text = IIf(IsDBNull(objRC.ID_Num), "", objRC.ID_Num)
            dtPayerIDDate.Value = IIf(IsDBNull(objRC.Date_ID), Today, objRC.Date_ID)
            txtCustomerCode.Text = IIf(IsDBNull(objRC.CustomCode), "", objRC.CustomCode)
            ' Must run after txtCustomerCode is filled, because the commission check reads the
            ' code from the box.
            chkPrintCommission.Checked = clsReceiptBUS.Check_InHoaHong_Customer(txtCustomerCode.Text)
            clsCommon.fcnComboIndex(cboAgent, objRC.AgentCode)
            txtPayerAdd.Text = IIf(IsDBNull(objRC.Address), "", objRC.Address)
            txtUserPost.Text = IIf(IsDBNull(objRC.User_Post), "", objRC.User_Post)

            ' A status of "00" shows today's date as the post date. Any other status shows the
            ' stored Date_Post.
            If txtSTAPost.Text = "00" Then
                dtDatePost.Value = Today
            Else
                dtDatePost.Value = objRC.Date_Post
            End If
            txtSTAPost.ReadOnly = True
            txtUserPost.ReadOnly = True
            dtDatePost.Enabled = False
        Catch ex As Exception

            clsCommon.uError("AssignReceiptProperties: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the header fields to blanks, with type "S" and today's ID date. The post status, post
    ''' user and post date fields are not touched.
    ''' </summary>
    Private Sub ClearReceiptProperties()

        Try
            txtReCeiptNbr.Text = ""
            txtPayer.Text = ""
            cboType.Text = "S"
            txtCustomerVatCode.Text = ""
            txtCustomerName.Text = ""
            txtUser.Text = ""
            txtPayerID.Text = ""
            dtPayerIDDate.Value = Today
            txtCustomerCode.Text = ""
            txtPayerAdd.Text = ""
        Catch ex As Exception

            clsCommon.uError("AssignReceiptProperties: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the receipt grid. Supervisors see every seller's receipts; other users see only
    ''' rows where User_Sale is their own name. blnAddNew picks the last row; otherwise the first
    ''' row is loaded, btnSua and btnXoa are disabled, and focus moves to the grid. An empty result
    ''' disables the ticket buttons and clears the header, details and payments.
    ''' </summary>
    Private Sub LoadReceipt(Optional ByVal blnAddNew As Boolean = False, Optional ByVal strDieuKien As String = "")
        Dim objDAL As New obvezo.clsDAL("SQLSERVER")
        Dim strSql As String
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            fpsReceipt_Sheet1.RowCount = 0

            If clsReceiptBUS.CheckSupervisor(strUserName) = True Then
                strSql = "SELECT ReceiptNbr,ID FROM tblRC_Receipts WHERE (1=1) "
            Else
                strSql = "SELECT ReceiptNbr,ID FROM tblRC_Receipts WHERE User_Sale = N'" & Replace(strUserName, "'", "''") & "' "
            End If

            ' strDieuKien is appended as raw SQL after an existing WHERE condition, so it has to
            ' begin with its own AND. It replaces the agent and date filters entirely.
            If strDieuKien <> "" Then
                strSql += strDieuKien
            Else
                strSql += " AND AgentCode = N'" & Replace(cboAgent.SelectedValue.ToString(), "'", "''") & "' "
                ' Both sides go through convert style 103, so the issue date is compared using the
                ' same day-first text format used for the insert.
                strSql += " AND Convert(datetime,ReceiptDate,103) = Convert(datetime,'" & dtIssueDate.Value.Date.ToString("dd/MM/yyyy") & "',103)"
            End If

            strSql += " Order by ID"

            ' ColWidth_Receipt runs after binding because the columns come from this result set.
            fpsReceipt.DataSource = objDAL.fcnExecQuery(strSql, "tbl")

            Call ColWidth_Receipt()

            If fpsReceipt_Sheet1.RowCount > 0 Then
                If blnAddNew = True Then
                    fpsReceipt_Sheet1.SetActiveCell(fpsReceipt_Sheet1.RowCount - 1, COL_Receipt_Number)
                    fpsReceipt_Sheet1.AddSelection(fpsReceipt_Sheet1.RowCount - 1, COL_Receipt_Number, 1, 1)
                    fpsReceipt.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
                    LoadReceiptData(CInt(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.RowCount - 1, COL_Receipt_ID)))
                Else
                    btnSua.Enabled = False 'Not allow modify if load data
                    btnXoa.Enabled = False 'Not allow delete if load data
                    fpsReceipt_Sheet1.SetActiveCell(0, COL_Receipt_Number)
                    ' This selection covers two columns, whereas the blnAddNew branch selects one.
                    fpsReceipt_Sheet1.AddSelection(0, COL_Receipt_Number, 1, 2)
                    fpsReceipt.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
                    LoadReceiptData(CInt(fpsReceipt_Sheet1.GetValue(0, COL_Receipt_ID)))
                    fpsReceipt.Focus()
                End If
            Else
                btnPost.Enabled = False
                btnManual.Enabled = False
                btnFace.Enabled = False
                btnGAB.Enabled = False
                btnSaveTicket.Enabled = False
                btnRevTicket.Enabled = False

                ClearReceiptProperties()
                ' Passing ID 0 to LoadReceipDetail is used here to empty the detail area when no
                ' receipts match.
                LoadReceipDetail(0)
                fpsPayment_Sheet1.RowCount = 0
                lblTotalBuy.Text = ""
                lblTotalCustomer.Text = ""
                lblTotalSale.Text = ""
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadReceipt: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loads one receipt by ID. It builds clsRC_Receipts from the ID and the table name, shows the
    ''' header, then loads details, then payments. OutputReceiptProperties runs first, so the header
    ''' is already on the form before the later loads.
    ''' </summary>
    Private Sub LoadReceiptData(ByVal intID As Integer)
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            'Load receipt data

            Dim objRC As New clsRC_Receipts(intID, "tblRC_Receipts")
            OutputReceiptProperties(objRC)

            'Load Receipt Detail
            LoadReceipDetail(intID)

            'Load others
            LoadReceiptPayments(intID)

            'Clear 
            objRC = Nothing

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadReceiptData: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enters add mode without inserting anything into the database, unlike subMoi. It sets the
    ''' seller to the current user and locks both the number and seller boxes. Only btnMoi, btnGhi
    ''' and btnHuy change state here.
    ''' </summary>
    Private Sub subMoiReceipDetail()
        Try
            blnAddNew_Receipt = True
            btnMoi.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True

            txtUser.Text = strUserName

            txtReCeiptNbr.ReadOnly = True
            txtUser.ReadOnly = True

            cboType.Focus()
        Catch ex As Exception

            clsCommon.uError("subMoi: " & ex.Message)
        End Try
    End Sub

#End Region

End Class
