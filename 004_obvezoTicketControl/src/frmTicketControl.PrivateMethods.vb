' Drives a ticket-audit screen that lists unposted rows of tblRC_Auditors in a Spread grid, shows
' the active row's full record in edit boxes beside it, and writes edits back. LoadData builds and
' runs the query, binds the result, makes the first cell active, then calls LoadDataToRight to
' fill the boxes and prcSetting to set the buttons. UpdateData reads the same boxes back,
' recomputes both net amounts and saves the record, then saves the FFP code. TinhNetVND is an
' on-screen preview of the customer net amount that saves nothing. All of them share the grid's
' active row and its column order: 0 is the ticket number, 2 the check flag and 3 the record ID.
#Region "Imports"
Imports System.Drawing
Imports System.Windows.Forms

Imports obvezo.DAL

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model


#End Region

Partial Public Class frmTicketControl
    Inherits System.Windows.Forms.Form

#Region " Private Methods "

    ''' <summary>
    ''' Sets the three action buttons from the grid's current state, so call it after every reload
    ''' or selection change.
    ''' </summary>
    Private Sub prcSetting()
        Try
            ' Post needs a selected row whose column 2 (TKT_CHK, cast to integer in the query) is
            ' non-zero. VB's And does not short-circuit, so the cell is read even when the sheet
            ' is empty. Any exception from that read lands in the Catch, and then none of the
            ' three buttons is reassigned.
            Me.btnPost.Enabled = (Me.fps_Sheet1.RowCount > 0) And (Me.fps_Sheet1.SelectionCount > 0) And CBool(Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 2))

            ' Post All depends only on the grid having rows, not on the selection or on any check
            ' flag.
            Me.btnPostAll.Enabled = (Me.fps_Sheet1.RowCount > 0)

            ' Unpost needs a selected row with a ticket number in column 0. In VB's loose
            ' comparison an empty cell or a Nothing cell both equal "", so either one disables the
            ' button.
            Me.btnUnpost.Enabled = (Me.fps_Sheet1.RowCount > 0 And Me.fps_Sheet1.SelectionCount > 0) And (Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 0) <> "")

        Catch ex As Exception
            ' Failures are reported as an info box, not raised, so the caller carries on with
            ' whatever button states were already set.
            clsCommon.uMsgboxInfo("MainTicketControl.prcSetting : " & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' strDk is spliced verbatim between the built-in filters and ORDER BY. Callers therefore pass
    ''' either an empty string or a fragment that starts with a connector such as AND.
    ''' </summary>
    Private Sub LoadData(ByVal strDk As String)
        Try
            Dim objDAL As New clsDAL("SQLSERVER")
            Dim objDs As New DataSet
            Dim strQuery As String

            ' Only rows with STA_POST '00' are listed. The column order here fixes the grid
            ' indices that the other methods read: 0 TKT_NO, 2 TKT_CHK, 3 ID.
            strQuery = "SELECT TKT_NO, TKT_TYPE,cast(STA_CHK as integer) as TKT_CHK, ID, RECEIPT_ID, STA_POST FROM tblRC_Auditors WHERE STA_POST = '00' "
            ' The date range applies only when both pickers are checked; one checked picker alone
            ' adds no filter.
            If Me.dtTuNgay.Checked And Me.dtDenNgay.Checked Then
                ' Dates are written as dd/MM/yyyy and read back with SQL Server style 103, which
                ' is day/month/year, so day 5 of month 3 becomes '05/03/yyyy' and is not taken as
                ' May 3. Both ends are midnight, and UpdateData stores ISS_DATE as a date only, so
                ' rows on the end day are included.
                strQuery = strQuery & " AND ISS_DATE BETWEEN CONVERT(DATETIME,'" & Me.dtTuNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & Me.dtDenNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) "
            End If
            ' Appending strDk before ORDER BY keeps the extra condition inside the WHERE clause.
            strQuery = strQuery & strDk

            strQuery = strQuery & " ORDER BY TKT_NO, TKT_TYPE"

            ' Binding the DataSet replaces the grid contents wholesale, so any previous selection
            ' is lost.
            objDs = objDAL.fcnExecQuery(strQuery, "tbl")
            Me.fps.DataSource = objDs

            ' On a non-empty result the first cell is made active and selected before
            ' LoadDataToRight runs, because that method reads the active row. The view is then
            ' scrolled to it and the grid is focused.
            If Me.fps_Sheet1.RowCount > 0 Then
                Me.fps_Sheet1.SetActiveCell(0, 0)
                Me.fps_Sheet1.AddSelection(0, 0, 1, 1)
                Me.fps.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
                Me.LoadDataToRight()
                Me.fps.Focus()

            End If
            ' These run even when no rows came back, so the buttons are disabled for an empty
            ' result.
            Call Me.prcSetting()
            Call Col_width()

        Catch ex As Exception
            clsCommon.uError("MainVe.Loaddata : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the right-hand edit boxes from the record behind the active grid row. Receipt fields
    ''' come from the linked receipt record when there is one.
    ''' </summary>
    Private Sub LoadDataToRight()
        Try
            ' Returns early, leaving every box untouched, when the grid is empty or the active row
            ' has no ticket number.
            If (Me.fps_Sheet1.RowCount = 0) Or (Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 0) = "") Then
                Exit Sub
            End If

            Dim Id As Integer
            ' Column 3 holds the record ID from the query. The clsRC_Auditors object is loaded by
            ' that ID.
            Id = CInt(Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 3))

            Dim objAuditor As New clsRC_Auditors(Id, "tblRC_Auditors")

            ' The receipt boxes and cboType are set only when RECEIPT_ID is positive; for 0 or
            ' less none of them is assigned here.
            If objAuditor.RECEIPT_ID > 0 Then
                Dim objRC As New clsRC_Receipts(CType(objAuditor.RECEIPT_ID, Integer), "tblRC_Receipts")
                Me.txtReCeiptNbr.Text = objRC.ReceiptNbr
                Me.txtCustomerCode.Text = objRC.CustomCode
                Me.txtCustomerName.Text = objRC.CustomName
                Me.txtPayer.Text = objRC.Payer
                Me.txtPayerAdd.Text = objRC.Address
                Me.dtPayDate.Value = objRC.PayDate
                Me.txtCustomerVatCode.Text = objRC.VatCode
                Me.txtUser.Text = objRC.User_Sale
                ' dtPayerIDDate is filled from the receipt's PayDate as well.
                Me.dtPayerIDDate.Value = objRC.PayDate
                Me.cboType.Text = objAuditor.TKT_TYPE

            End If

            Me.txtAGENT_CODE.Text = objAuditor.AGENT_CODE
            ' Every amount is shown through NUMBER_FORMAT_STRING. UpdateData and TinhNetVND read
            ' these boxes back through IsNumeric and Decimal conversion, so the format must
            ' produce text that converts back.
            Me.txtCharge.Text = CType(objAuditor.CHARGE, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtChargeRoe.Text = CType(objAuditor.CHA_ROE, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtChargeRoe_Buy.Text = CType(objAuditor.CHA_ROE_BUY, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtChargeCurr.Text = objAuditor.CHA_CURR
            Me.txtChargeProvider.Text = CType(objAuditor.CHARGE_PROVIDER, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtCommPercent.Text = CType(objAuditor.COMM_PCT, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtCommission.Text = CType(objAuditor.COMM_CUST, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtCommissionProvider.Text = CType(objAuditor.COMM_PROVIDER, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtConJunction.Text = objAuditor.TKT_CONJ
            Me.txtCust_Code.Text = objAuditor.CUST_CODE
            Me.txtFare.Text = CType(objAuditor.FARE, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtFareCal.Text = objAuditor.FARE_CAL
            Me.txtFareCurr.Text = objAuditor.FARE_CURR
            Me.txtFareRoe.Text = CType(objAuditor.FARE_ROE, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtFareRoe_Buy.Text = CType(objAuditor.FARE_ROE_BUY, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtFareProvider.Text = CType(objAuditor.FARE_PROVIDER, Decimal).ToString(NUMBER_FORMAT_STRING)
            ' The two net boxes only display stored values; UpdateData recomputes NET_VND and
            ' NET_PROVIDER_VND from the component amounts and never reads these boxes.
            Me.txtNetVND.Text = CType(objAuditor.NET_VND, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtNetVNDPro.Text = CType(objAuditor.NET_PROVIDER_VND, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtPassenger.Text = objAuditor.PAX_NAME
            Me.txtPenalty.Text = CType(objAuditor.PENALTY, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtPenaltyCurr.Text = objAuditor.PENALTY_CURR
            Me.txtPenaltyProvider.Text = CType(objAuditor.PENALTY_PROVIDER, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtPenaltyRoe.Text = CType(objAuditor.PENALTY_ROE, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtPenaltyRoe_Buy.Text = CType(objAuditor.PENALTY_ROE_BUY, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtRemark.Text = objAuditor.REMARK
            Me.txtRoute.Text = objAuditor.ROUTE
            Me.txtSTA_PORTS.Text = objAuditor.STA_POST
            Me.txtTAX.Text = CType(objAuditor.TAX, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtTaxCurr.Text = objAuditor.TAX_CURR
            Me.txtTAXProvider.Text = CType(objAuditor.TAX_PROVIDER, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtTaxRoe.Text = CType(objAuditor.TAX_ROE, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtTaxRoe_Buy.Text = CType(objAuditor.TAX_ROE_BUY, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtTicketFace.Text = objAuditor.TICKETFACE
            Me.txtTicketNo.Text = objAuditor.TKT_NO
            Me.txtTKT_Type.Text = objAuditor.TKT_TYPE
            Me.txtVAT.Text = CType(objAuditor.VAT, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtVATCurr.Text = objAuditor.VAT_CURR
            Me.txtVATProvider.Text = CType(objAuditor.VAT_PROVIDER, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtVATRoe.Text = CType(objAuditor.VAT_ROE, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtVATRoe_Buy.Text = CType(objAuditor.VAT_ROE_BUY, Decimal).ToString(NUMBER_FORMAT_STRING)
            Me.txtProviderCode.Text = objAuditor.PROVIDER_CODE
            Me.dtISS_Date.Value = objAuditor.ISS_DATE
            ' The FFP code is looked up separately by ticket number and type, and UpdateData
            ' writes it back through Update_FFPCode with the same pair.
            Me.txtFFPCode.Text = GetFFPCode(objAuditor.TKT_NO, objAuditor.TKT_TYPE)


        Catch ex As Exception
            clsCommon.uError("MainVe.LoadDataToright : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the edit boxes into the record behind the active grid row. It relies on that row still
    ''' being the one LoadDataToRight displayed, because the ID is read again from column 3 here.
    ''' </summary>
    Private Sub UpdateData()
        Try
            ' The cell value goes through Object.ToString and then to Integer, so a cell that is
            ' empty or not numeric throws and ends up in the Catch.
            Dim str As String = CType(Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 3), Object).ToString()
            Dim Id As Integer = CType(str, Integer)
            Dim objAuditor As New clsRC_Auditors(Id, "tblRC_Auditors")

            ' Prefixing "" turns a Nothing Text into an empty string; every plain text field below
            ' follows this pattern.
            objAuditor.AGENT_CODE = "" & Me.txtAGENT_CODE.Text

            ''kiểm tra số
            If IsNumeric(Me.txtCharge.Text) Then
                ' Each amount follows the same three-way rule: numeric text is converted on
                ' assignment, empty text becomes 0, and anything else shows a message and exits.
                ' The record is then never saved; for example, Fare "abc" stops the save even if
                ' every other box is valid.
                objAuditor.CHARGE = Me.txtCharge.Text
            ElseIf Me.txtCharge.Text = "" Then
                objAuditor.CHARGE = 0
            Else : clsCommon.uMsgboxInfo("Changre  phải là kiểu số!")
                Exit Sub
            End If
            ''kiểm tra số
            If IsNumeric(Me.txtChargeRoe.Text) Then
                objAuditor.CHA_ROE = Me.txtChargeRoe.Text
            ElseIf Me.txtChargeRoe.Text = "" Then
                objAuditor.CHA_ROE = 0
            Else : clsCommon.uMsgboxInfo("ChanrgeRoe  phải là kiểu số!")
                Exit Sub
            End If

            ''kiểm tra số
            If IsNumeric(Me.txtChargeRoe_Buy.Text) Then
                objAuditor.CHA_ROE_BUY = Me.txtChargeRoe_Buy.Text
            ElseIf Me.txtChargeRoe_Buy.Text = "" Then
                objAuditor.CHA_ROE_BUY = 0
            Else : clsCommon.uMsgboxInfo("ChanrgeRoe_Buy phải là kiểu số!")
                Exit Sub
            End If

            objAuditor.CHA_CURR = "" & Me.txtChargeCurr.Text

            ''kiểm tra số
            If IsNumeric(Me.txtChargeProvider.Text) Then
                objAuditor.CHARGE_PROVIDER = Me.txtChargeProvider.Text
            ElseIf Me.txtChargeProvider.Text = "" Then
                objAuditor.CHARGE_PROVIDER = 0
            Else : clsCommon.uMsgboxInfo("ChanrgeProvide  phải là kiểu số!")
                Exit Sub
            End If

            If IsNumeric(Me.txtCommPercent.Text) Then
                objAuditor.COMM_PCT = Me.txtCommPercent.Text
            ElseIf Me.txtCommPercent.Text = "" Then
                objAuditor.COMM_PCT = 0
            Else : clsCommon.uMsgboxInfo("CommPercent phải là kiểu số!")
                Exit Sub
            End If

            ''kiểm tra số
            If IsNumeric(Me.txtCommission.Text) Then
                objAuditor.COMM_CUST = Me.txtCommission.Text
            ElseIf Me.txtCommission.Text = "" Then
                objAuditor.COMM_CUST = 0
            Else : clsCommon.uMsgboxInfo("Commission phải là kiểu số")
                Exit Sub
            End If

            ''kiểm tra số
            If IsNumeric(Me.txtCommissionProvider.Text) Then
                objAuditor.COMM_PROVIDER = Me.txtCommissionProvider.Text
            ElseIf Me.txtCommissionProvider.Text = "" Then
                objAuditor.COMM_PROVIDER = 0
            Else : clsCommon.uMsgboxInfo("CommissionProvider phải là kiểu số")
                Exit Sub
            End If

            objAuditor.TKT_CONJ = "" & Me.txtConJunction.Text
            objAuditor.CUST_CODE = "" & Me.txtCust_Code.Text


            ''kiểm tra số
            If IsNumeric(Me.txtFare.Text) Then
                objAuditor.FARE = Me.txtFare.Text
            ElseIf Me.txtFare.Text = "" Then
                objAuditor.FARE = 0
            Else : clsCommon.uMsgboxInfo("Fare phải là kiểu số")
                Exit Sub
            End If

            objAuditor.FARE_CAL = "" & Me.txtFareCal.Text

            objAuditor.FARE_CURR = "" & Me.txtFareCurr.Text

            ''kiểm tra số
            If IsNumeric(Me.txtFareRoe.Text) Then
                objAuditor.FARE_ROE = Me.txtFareRoe.Text
            ElseIf Me.txtFareRoe.Text = "" Then
                objAuditor.FARE_ROE = 0
            Else : clsCommon.uMsgboxInfo("FareRoe phải là kiểu số")
                Exit Sub
            End If

            ''kiểm tra số
            If IsNumeric(Me.txtFareRoe_Buy.Text) Then
                objAuditor.FARE_ROE_BUY = Me.txtFareRoe_Buy.Text
            ElseIf Me.txtFareRoe_Buy.Text = "" Then
                objAuditor.FARE_ROE_BUY = 0
            Else : clsCommon.uMsgboxInfo("FareRoe_Buy phải là kiểu số")
                Exit Sub
            End If

            ''kiểm tra số
            If IsNumeric(Me.txtFareProvider.Text) Then
                objAuditor.FARE_PROVIDER = Me.txtFareProvider.Text
            ElseIf Me.txtFareProvider.Text = "" Then
                objAuditor.FARE_PROVIDER = 0
            Else : clsCommon.uMsgboxInfo("FareProvider phải là kiểu số")
                Exit Sub
            End If

            objAuditor.PAX_NAME = "" & Me.txtPassenger.Text


            ''kiểm tra số
            If IsNumeric(Me.txtPenalty.Text) Then
                objAuditor.PENALTY = Me.txtPenalty.Text
            ElseIf Me.txtPenalty.Text = "" Then
                objAuditor.PENALTY = 0
            Else : clsCommon.uMsgboxInfo("Penalty phải là kiểu số!")
                Exit Sub
            End If
            objAuditor.PENALTY_CURR = "" & Me.txtPenaltyCurr.Text


            ''kiểm tra số
            If IsNumeric(Me.txtPenaltyProvider.Text) Then
                objAuditor.PENALTY_PROVIDER = Me.txtPenaltyProvider.Text
            ElseIf Me.txtPenaltyProvider.Text = "" Then
                objAuditor.PENALTY_PROVIDER = 0
            Else : clsCommon.uMsgboxInfo("PenaltyProvider phải là kiểu số!")
                Exit Sub
            End If

            ''kiểm tra số
            If IsNumeric(Me.txtPenaltyRoe.Text) Then
                objAuditor.PENALTY_ROE = Me.txtPenaltyRoe.Text
            ElseIf Me.txtPenaltyRoe.Text = "" Then
                objAuditor.PENALTY_ROE = 0
            Else : clsCommon.uMsgboxInfo("PenaltyRoe phải là kiểu số!")
                Exit Sub
            End If

            ''kiểm tra số
            If IsNumeric(Me.txtPenaltyRoe_Buy.Text) Then
                objAuditor.PENALTY_ROE_BUY = Me.txtPenaltyRoe_Buy.Text
            ElseIf Me.txtPenaltyRoe_Buy.Text = "" Then
                objAuditor.PENALTY_ROE_BUY = 0
            Else : clsCommon.uMsgboxInfo("PenaltyRoe phải là kiểu số!")
                Exit Sub
            End If

            objAuditor.REMARK = "" & Me.txtRemark.Text
            objAuditor.ROUTE = "" & Me.txtRoute.Text

            ' The check flag comes from grid column 2, not from an edit box, so ticking the grid
            ' cell is what gets stored.
            objAuditor.STA_CHK = CType(Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 2), String)
            If IsNumeric(Me.txtTAX.Text) Then
                objAuditor.TAX = Me.txtTAX.Text
            ElseIf Me.txtTAX.Text = "" Then
                objAuditor.TAX = 0
            Else : clsCommon.uMsgboxInfo("Tax phải là kiểu số!")
                Exit Sub
            End If

            objAuditor.TAX_CURR = "" & Me.txtTaxCurr.Text

            If IsNumeric(Me.txtTAXProvider.Text) Then
                objAuditor.TAX_PROVIDER = Me.txtTAXProvider.Text
            ElseIf Me.txtTAXProvider.Text = "" Then
                objAuditor.TAX_PROVIDER = 0
            Else : clsCommon.uMsgboxInfo("TaxProvider phải là kiểu số!")
                Exit Sub
            End If

            If IsNumeric(Me.txtTaxRoe.Text) Then
                objAuditor.TAX_ROE = Me.txtTaxRoe.Text
            ElseIf Me.txtTaxRoe.Text = "" Then
                objAuditor.TAX_ROE = 0
            Else : clsCommon.uMsgboxInfo("TaxRoe phải là kiểu số!")
                Exit Sub
            End If

            If IsNumeric(Me.txtTaxRoe_Buy.Text) Then
                objAuditor.TAX_ROE_BUY = Me.txtTaxRoe_Buy.Text
            ElseIf Me.txtTaxRoe_Buy.Text = "" Then
                objAuditor.TAX_ROE_BUY = 0
            Else : clsCommon.uMsgboxInfo("TaxRoe_Buy phải là kiểu số!")
                Exit Sub
            End If

            objAuditor.TICKETFACE = "" & Me.txtTicketFace.Text
            objAuditor.TKT_NO = "" & Me.txtTicketNo.Text
            objAuditor.TKT_TYPE = "" & Me.txtTKT_Type.Text


            If IsNumeric(Me.txtVAT.Text) Then
                objAuditor.VAT = Me.txtVAT.Text
            ElseIf Me.txtVAT.Text = "" Then
                objAuditor.VAT = 0
            Else : clsCommon.uMsgboxInfo("VAT phải là kiểu số!")
                Exit Sub
            End If

            objAuditor.VAT_CURR = "" & Me.txtVATCurr.Text

            If IsNumeric(Me.txtVATProvider.Text) Then
                objAuditor.VAT_PROVIDER = Me.txtVATProvider.Text
            ElseIf Me.txtVATProvider.Text = "" Then
                objAuditor.VAT_PROVIDER = 0
            Else : clsCommon.uMsgboxInfo("VATProvider phải là kiểu số!")
                Exit Sub
            End If

            If IsNumeric(Me.txtVATRoe.Text) Then
                objAuditor.VAT_ROE = Me.txtVATRoe.Text
            ElseIf Me.txtVATRoe.Text = "" Then
                objAuditor.VAT_ROE = 0
            Else : clsCommon.uMsgboxInfo("VATRoe phải là kiểu số!")
                Exit Sub
            End If

            If IsNumeric(Me.txtVATRoe_Buy.Text) Then
                objAuditor.VAT_ROE_BUY = Me.txtVATRoe_Buy.Text
            ElseIf Me.txtVATRoe_Buy.Text = "" Then
                objAuditor.VAT_ROE_BUY = 0
            Else : clsCommon.uMsgboxInfo("VATRoe_Buy phải là kiểu số!")
                Exit Sub
            End If

            ' Only the provider code is trimmed; the other text fields are stored exactly as
            ' typed.
            objAuditor.PROVIDER_CODE = Me.txtProviderCode.Text.Trim

            ' The time of day is dropped so that LoadData's midnight-to-midnight BETWEEN range
            ' matches this row.
            objAuditor.ISS_DATE = Me.dtISS_Date.Value.Date

            ' The customer net sums each amount times its sell rate, then subtracts penalty and
            ' commission. VAT and commission are both multiplied by FARE_ROE here. Example: FARE
            ' 100, TAX 20 and VAT 10 at rate 25000, COMM_CUST 5, everything else 0 gives 2,500,000
            ' + 500,000 + 250,000 − 125,000 = 3,125,000.
            objAuditor.NET_VND = ((objAuditor.FARE * objAuditor.FARE_ROE) + (objAuditor.TAX * objAuditor.TAX_ROE) + (objAuditor.CHARGE * objAuditor.CHA_ROE) _
                + (objAuditor.VAT * objAuditor.FARE_ROE)) - (objAuditor.PENALTY * objAuditor.PENALTY_ROE) - (objAuditor.COMM_CUST * objAuditor.FARE_ROE)


            ' The provider net uses the _BUY rates, with provider commission multiplied by
            ' FARE_ROE_BUY. Example: FARE_PROVIDER 100 at 24000 and COMM_PROVIDER 3, everything
            ' else 0, gives 2,400,000 − 72,000 = 2,328,000.
            objAuditor.NET_PROVIDER_VND = (objAuditor.FARE_PROVIDER * objAuditor.FARE_ROE_BUY + objAuditor.TAX_PROVIDER * objAuditor.TAX_ROE_BUY _
                                            + objAuditor.CHARGE_PROVIDER * objAuditor.CHA_ROE_BUY + objAuditor.VAT_PROVIDER * objAuditor.VAT_ROE_BUY) _
                                            - (objAuditor.PENALTY_PROVIDER * objAuditor.PENALTY_ROE_BUY) _
                                            - (objAuditor.COMM_PROVIDER * objAuditor.FARE_ROE_BUY)

            ' Every save clears USER_POST and stamps DATE_POST with today's date.
            objAuditor.USER_POST = ""
            objAuditor.DATE_POST = Today

            ' When the update reports failure the method exits after the message, so the FFP code
            ' is saved only after the auditor record is saved.
            If Not CType(objAuditor, clsEntity).Update(Nothing, "") Then
                clsCommon.uMsgboxInfo("Cập nhật kiểm soát thất bại! ")
                Exit Sub
            End If

            ' Cap nhat FFP
            Update_FFPCode(objAuditor.TKT_NO, objAuditor.TKT_TYPE, txtFFPCode.Text)

        Catch ex As Exception
            ' Conversion errors and update exceptions are reported through uError and not raised,
            ' so callers cannot tell that the save failed.
            clsCommon.uError("MainTicketControl.UpdateData : " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Recomputes the customer net amount on screen from the current boxes, without touching the
    ''' record. It also reformats six amount boxes as a side effect.
    ''' </summary>
    Private Sub TinhNetVND()
        Try
            Dim netvnd As Decimal = 0
            ' Numeric boxes are rewritten in NUMBER_FORMAT_STRING. A non-empty box that is not
            ' numeric gets a message and focus, and the method stops before the net is changed.
            ' Empty boxes pass and count as 0 below.
            If IsNumeric(Me.txtCharge.Text) Then
                Me.txtCharge.Text = CType(Me.txtCharge.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            ElseIf Me.txtCharge.Text <> "" Then
                clsCommon.uMsgboxInfo("Chanrge  phải là kiểu số")
                Me.txtCharge.Focus()
                Exit Sub
            End If
            If IsNumeric(Me.txtTAX.Text) Then
                Me.txtTAX.Text = CType(Me.txtTAX.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            ElseIf Me.txtTAX.Text <> "" Then
                clsCommon.uMsgboxInfo("Tax phải là kiểu số")
                Me.txtTAX.Focus()
                Exit Sub
            End If
            If IsNumeric(Me.txtFare.Text) Then
                Me.txtFare.Text = CType(Me.txtFare.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            ElseIf Me.txtFare.Text <> "" Then
                clsCommon.uMsgboxInfo("Fare phải là kiểu số")
                Me.txtFare.Focus()
                Exit Sub
            End If
            If IsNumeric(Me.txtVAT.Text) Then
                Me.txtVAT.Text = CType(Me.txtVAT.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            ElseIf Me.txtVAT.Text <> "" Then
                clsCommon.uMsgboxInfo("VAT phải là kiểu số")
                Me.txtVAT.Focus()
                Exit Sub
            End If
            If IsNumeric(Me.txtPenalty.Text) Then
                Me.txtPenalty.Text = CType(Me.txtPenalty.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            ElseIf Me.txtPenalty.Text <> "" Then
                clsCommon.uMsgboxInfo("Penalty phải là kiểu số")
                Me.txtPenalty.Focus()
                Exit Sub
            End If
            If IsNumeric(Me.txtCommission.Text) Then
                Me.txtCommission.Text = CType(Me.txtCommission.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            ElseIf Me.txtCommission.Text <> "" Then
                clsCommon.uMsgboxInfo("Commission phải là kiểu số")
                Me.txtCommission.Focus()
                Exit Sub
            End If

            ' Only six amounts are checked above; the rate boxes are not. A rate box that is not
            ' numeric makes fcnToDecimal throw, which the Catch reports. Here VAT uses the VAT
            ' rate. Example: Fare 100 at 25000, VAT 10 at 25000 and Commission 5, others empty,
            ' gives 2,500,000 + 250,000 − 125,000 = 2,625,000.
            netvnd = (fcnToDecimal(Me.txtFare.Text) * fcnToDecimal(Me.txtFareRoe.Text) + fcnToDecimal(Me.txtVAT.Text) * fcnToDecimal(Me.txtVATRoe.Text) _
                    - fcnToDecimal(Me.txtCommission.Text) * fcnToDecimal(Me.txtFareRoe.Text) + fcnToDecimal(Me.txtCharge.Text) * fcnToDecimal(Me.txtChargeRoe.Text) _
                    + fcnToDecimal(Me.txtTAX.Text) * fcnToDecimal(Me.txtTaxRoe.Text) - fcnToDecimal(Me.txtPenalty.Text) * fcnToDecimal(Me.txtPenaltyRoe.Text))
            ' The result is written with the same format that LoadDataToRight uses, so the box
            ' looks the same as a loaded value.
            Me.txtNetVND.Text = netvnd.ToString(NUMBER_FORMAT_STRING)
        Catch ex As Exception
            clsCommon.uError(" MainTicketControl.TinhNetVND : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Converts text to Decimal so that a blank box counts as zero in arithmetic.
    ''' </summary>
    Private Function fcnToDecimal(ByVal strValue As String) As Decimal
        ' VB string equality treats Nothing as equal to "", so Nothing also returns 0.
        If strValue = "" Then
            Return 0
        End If
        ' Any other text goes through VB's Decimal conversion, which throws an
        ' InvalidCastException on text that is not numeric; callers rely on their own Catch to
        ' handle it.
        Return CType(strValue, Decimal)
    End Function
#End Region

End Class
