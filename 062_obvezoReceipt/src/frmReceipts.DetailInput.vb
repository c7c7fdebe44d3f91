' Checks the receipt-detail entry controls on the receipts form and copies their values into a
' receipt detail object. fcnCheckReceipDetailInput works through the fields in a fixed order. At
' the first failure it shows a message, focuses the control concerned where it can, and returns
' False. Along the way it rewrites blank optional numeric boxes, and some rate boxes, as "0".
' AssignReceiptDetailProperties then reads those same text boxes with CDec and CInt, so it needs
' them to hold numeric text, and running the check first supplies that for the fields it covers.
' Both methods share only the form's controls as state, and the receipt id comes from the active
' row of the receipt grid.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

#Region "Code riêng"

    ''' <summary>
    ''' Returns True only when every check passes. A False result can still leave controls changed,
    ''' because defaults written before the failing check stay in place: a blank Charge becomes "0"
    ''' before a bad Penalty is reported. Any exception, such as CInt on a non-numeric quantity, is
    ''' logged through uError and turned into False.
    ''' </summary>
    Private Function fcnCheckReceipDetailInput() As Boolean
        Try
            If cboType.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Ticket type is empty!")
                cboType.Focus()
                Return False
            End If
            If txtTicketNo.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Ticket No is empty!")
                txtTicketNo.Focus()
                Return False
            End If
            If txtQuantity.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Quantity is empty!")
                txtQuantity.Focus()
                Return False
            End If
            ' Rejects a decimal point or comma anywhere in the quantity. Other non-integer text is
            ' not caught here; it reaches CInt below, and the exception handler turns it into
            ' False. Unlike the checks around it, this one does not move focus.
            If InStr(txtQuantity.Text, ".") > 0 Or InStr(txtQuantity.Text, ",") > 0 Then
                clsCommon.uMsgboxInfo("Quantity must be integer!")
                Return False
            End If
            If txtRoute.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Route is empty!")
                txtRoute.Focus()
                Return False
            End If
            ' A blank customer code and one unknown to clsReceiptBUS.CheckCustomer give the same
            ' message, so the user cannot tell the two cases apart. The provider pair below works
            ' the same way.
            If txtCustomerCode.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Customer dose not exists. Please, recheck!")
                txtCustomerCode.Focus()
                Return False
            End If
            If Not clsReceiptBUS.CheckCustomer(txtCustomerCode.Text.Trim) Then
                clsCommon.uMsgboxInfo("Customer dose not exists. Please, recheck!")
                txtCustomerCode.Focus()
                Return False
            End If
            If txtProviderCode.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Provider dose not exists. Please, recheck!")
                txtProviderCode.Focus()
                Return False
            End If
            If Not clsReceiptBUS.CheckProvider(txtProviderCode.Text.Trim) Then
                clsCommon.uMsgboxInfo("Provider dose not exists. Please, recheck!")
                txtProviderCode.Focus()
                Return False
            End If

            ' Passenger names are separated by hyphens, and their count must equal the quantity:
            ' "SMITH-JONES-LEE" splits into three parts and needs quantity 3. A blank passenger
            ' box still yields one empty element, so it passes with quantity 1 and is later filled
            ' with "PASS".
            Dim strPax() As String = Split(txtPassenger.Text, "-")
            If strPax.Length <> CInt(txtQuantity.Text) Then
                clsCommon.uMsgboxInfo("Number of PAX name is not equalled quality!")
                Return False
            End If

            If txtFareCurr.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Fare currency is empty!")
                txtFareCurr.Focus()
                Return False
            End If
            If Not IsNumeric(txtFareBSR.Text.Trim) Then
                clsCommon.uMsgboxInfo("Fare BSR must be numeric!")
                txtFareBSR.Focus()
                Return False
            End If
            If Not IsNumeric(txtFare.Text.Trim) Then
                clsCommon.uMsgboxInfo("Fare must be numeric!")
                txtFare.Focus()
                Return False
            End If
            ' For optional amounts a blank box is accepted and replaced with "0", so the CDec
            ' calls in AssignReceiptDetailProperties do not fail on empty text. Text that is not
            ' blank must be numeric.
            If txtFareProvider.Text.Trim <> "" Then
                If Not IsNumeric(txtFareProvider.Text.Trim) Then
                    clsCommon.uMsgboxInfo("FareProvider must be numeric!")
                    txtFareProvider.Focus()
                    Return False
                End If
            Else
                txtFareProvider.Text = "0"
            End If
            If txtFareBuyer.Text.Trim <> "" Then
                If Not IsNumeric(txtFareBuyer.Text.Trim) Then
                    clsCommon.uMsgboxInfo("FareBuyer must be numeric!")
                    txtFareBuyer.Focus()
                    Return False
                End If
            Else
                txtFareBuyer.Text = "0"
            End If

            If txtTAX.Text.Trim <> "" Then
                If Not IsNumeric(txtTAX.Text) Then
                    clsCommon.uMsgboxInfo("Tax must be numeric!")
                    txtTAX.Focus()
                    Return False
                End If
                ' Currency and BSR become required only for a positive tax; a tax of 0 or a
                ' negative tax skips both. The penalty block follows the same rule, while the
                ' charge block uses a nonzero test instead.
                If CDec(txtTAX.Text) > 0 Then
                    If txtTaxCurr.Text.Trim = "" Then
                        clsCommon.uMsgboxInfo("Tax currency is empty!")
                        txtTaxCurr.Focus()
                        Return False
                    End If
                    If Not IsNumeric(txtTaxBSR.Text) Then
                        clsCommon.uMsgboxInfo("Tax BSR must be numeric!")
                        txtTaxBSR.Focus()
                        Return False
                    End If
                End If
            Else
                ' With no tax entered, the tax BSR is also set to "0", overwriting whatever was
                ' typed there. The charge and penalty blocks do the same for their own BSR boxes.
                txtTAX.Text = "0"
                txtTaxBSR.Text = "0"
            End If

            If txtTAXProvider.Text.Trim <> "" Then
                If Not IsNumeric(txtTAXProvider.Text) Then
                    clsCommon.uMsgboxInfo("TAXProvider must be numeric!")
                    txtTAXProvider.Focus()
                    Return False
                End If
            Else
                txtTAXProvider.Text = "0"
            End If

            If txtTaxCustomer.Text.Trim <> "" Then
                If Not IsNumeric(txtTaxCustomer.Text) Then
                    clsCommon.uMsgboxInfo("TaxCustomer must be numeric!")
                    txtTaxCustomer.Focus()
                    Return False
                End If
            Else
                txtTaxCustomer.Text = "0"
            End If

            If txtCharge.Text.Trim <> "" Then
                If Not IsNumeric(txtCharge.Text) Then
                    clsCommon.uMsgboxInfo("Charge must be numeric!")
                    txtCharge.Focus()
                    Return False
                End If
                ' Any nonzero charge, negative included, requires a currency and a BSR. For
                ' example, a charge of -50 needs both, whereas a penalty of -50 would not.
                If CDec(txtCharge.Text) <> 0 Then
                    If txtChargeCurr.Text.Trim = "" Then
                        clsCommon.uMsgboxInfo("Charge currency is empty!")
                        txtChargeCurr.Focus()
                        Return False
                    End If
                    If Not IsNumeric(txtChargeBSR.Text) Then
                        clsCommon.uMsgboxInfo("Charge BSR must be numeric!")
                        txtChargeBSR.Focus()
                        Return False
                    End If
                End If
            Else
                txtCharge.Text = "0"
                txtChargeBSR.Text = "0"
            End If

            If txtChargeProvider.Text.Trim <> "" Then
                If Not IsNumeric(txtChargeProvider.Text) Then
                    clsCommon.uMsgboxInfo("ChargeProvider must be numeric!")
                    txtChargeProvider.Focus()
                    Return False
                End If
            Else
                txtChargeProvider.Text = "0"
            End If

            If txtPenalty.Text.Trim <> "" Then
                If Not IsNumeric(txtPenalty.Text) Then
                    clsCommon.uMsgboxInfo("Penalty must be numeric!")
                    txtPenalty.Focus()
                    Return False
                End If
                If CDec(txtPenalty.Text) > 0 Then
                    If txtPenaltyCurr.Text.Trim = "" Then
                        clsCommon.uMsgboxInfo("Penalty currency is empty!")
                        txtPenaltyCurr.Focus()
                        Return False
                    End If
                    If Not IsNumeric(txtPenaltyBSR.Text) Then
                        clsCommon.uMsgboxInfo("Penalty BSR must be numeric!")
                        txtPenaltyBSR.Focus()
                        Return False
                    End If
                End If
            Else
                txtPenalty.Text = "0"
                txtPenaltyBSR.Text = "0"
            End If

            If txtPenaltyProvider.Text.Trim <> "" Then
                If Not IsNumeric(txtPenaltyProvider.Text) Then
                    clsCommon.uMsgboxInfo("PenaltyProvider must be numeric!")
                    txtPenaltyProvider.Focus()
                    Return False
                End If
            Else
                txtPenaltyProvider.Text = "0"
            End If

            If txtVAT.Text.Trim <> "" Then
                If Not IsNumeric(txtVAT.Text) Then
                    clsCommon.uMsgboxInfo("VAT must be numeric!")
                    txtVAT.Focus()
                    Return False
                End If
            Else
                txtVAT.Text = "0"
            End If

            If txtVATProvider.Text.Trim <> "" Then
                If Not IsNumeric(txtVATProvider.Text) Then
                    clsCommon.uMsgboxInfo("VATProvider must be numeric!")
                    txtVATProvider.Focus()
                    Return False
                End If
            Else
                txtVATProvider.Text = "0"
            End If

            If txtWeight.Text.Trim <> "" Then
                If Not IsNumeric(txtWeight.Text) Then
                    clsCommon.uMsgboxInfo("Weight must be numeric!")
                    txtWeight.Focus()
                    Return False
                End If
            Else
                txtWeight.Text = "0"
            End If

            If txtCommPercent.Text.Trim <> "" Then
                If Not IsNumeric(txtCommPercent.Text) Then
                    clsCommon.uMsgboxInfo("CommPercent must be numeric!")
                    txtCommPercent.Focus()
                    Return False
                End If
            Else
                txtCommPercent.Text = "0"
            End If

            If txtCommAmount.Text.Trim <> "" Then
                If Not IsNumeric(txtCommAmount.Text) Then
                    clsCommon.uMsgboxInfo("CommAmount must be numeric!")
                    txtCommAmount.Focus()
                    Return False
                End If
            Else
                txtCommAmount.Text = "0"
            End If

            If txtCommAmountCustomer.Text.Trim <> "" Then
                If Not IsNumeric(txtCommAmountCustomer.Text) Then
                    clsCommon.uMsgboxInfo("CommAmountCustomer must be numeric!")
                    txtCommAmountCustomer.Focus()
                    Return False
                End If
            Else
                txtCommAmountCustomer.Text = "0"
            End If

            If txtCommAmountProvider.Text.Trim <> "" Then
                If Not IsNumeric(txtCommAmountProvider.Text) Then
                    clsCommon.uMsgboxInfo("CommAmountProvider must be numeric!")
                    txtCommAmountProvider.Focus()
                    Return False
                End If
            Else
                txtCommAmountProvider.Text = "0"
            End If

            ' This runs after the passenger-count check, so that check used the quantity as typed.
            ' A ticket number that is not numeric forces quantity to "1" and clears the
            ' conjunction box. For example, ticket "ABC123" with quantity 2 and two names passes
            ' the count check and then leaves with quantity 1.
            If Not IsNumeric(txtTicketNo.Text) Then
                txtQuantity.Text = "1"
                txtConJunction.Text = ""
            End If
            If txtPassenger.Text.Trim = "" Then
                txtPassenger.Text = "PASS"
            End If

            Return True
        Catch ex As Exception
            ' Errors from this function are logged under the prefix "subMoi:", so search for that
            ' text when tracing them.
            clsCommon.uError("subMoi: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the detail controls into objRCD. When blnAddNew is set it stamps the creating user
    ''' and date; otherwise it stamps the latest-change user and date and leaves the creation pair
    ''' as it was. Today.Date carries no time of day.
    ''' </summary>
    Private Sub AssignReceiptDetailProperties(ByRef objRCD As clsRC_ReceiptDetails, _
               ByVal blnAddNew As Boolean)
        Try
            If blnAddNew Then
                objRCD.CREATED_USER = strUserName
                objRCD.CREATED_DATE = Today.Date
            Else
                objRCD.LATEST_USER = strUserName
                objRCD.LATEST_DATE = Today.Date
            End If

            ' CDec and CInt throw on blank or non-numeric text. Such an exception leaves
            ' objRCD partly filled: the properties set before it keep their new values. The
            ' sub shows the error box and then passes the exception on to the caller.
            objRCD.CHARGE = CDec(txtCharge.Text)
            objRCD.CHARGE_PROVIDER = CDec(txtChargeProvider.Text)
            objRCD.CHARGECURRENCY_CODE = txtChargeCurr.Text
            objRCD.COMM = CDec(txtCommPercent.Text)
            objRCD.COMM_AMT = CDec(txtCommAmount.Text)
            objRCD.COMM_AMT_CUSTOMER = CDec(txtCommAmountCustomer.Text)
            objRCD.COMM_AMT_PROVIDER = CDec(txtCommAmountProvider.Text)
            ' Only the date part of the issue-date picker is kept.
            objRCD.DATEISSUE = dtIssueDate.Value.Date
            objRCD.FARE = CDec(txtFare.Text)
            objRCD.FARE_CUSTOMER = CDec(txtFareBuyer.Text)
            objRCD.FARE_PROVIDER = CDec(txtFareProvider.Text)
            objRCD.FAREBASIS = txtFareBasic.Text
            objRCD.FARECURRENCY_CODE = txtFareCurr.Text
            objRCD.PENALTY = CDec(txtPenalty.Text)
            objRCD.PENALTY_PROVIDER = CDec(txtPenaltyProvider.Text)
            objRCD.PENALTYCURRENCY_CODE = txtPenaltyCurr.Text
            ' Quantity may already have been reset to "1" by the check function when the ticket
            ' number is not numeric.
            objRCD.QUANTITY = CInt(txtQuantity.Text)
            ' The receipt id is read from column 1 of the active row of the receipt grid, so the
            ' detail is linked to whichever receipt is selected there. A cell value that cannot be
            ' converted to an integer makes CInt throw.
            objRCD.RECEIPTID = CInt(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1))
            objRCD.REMARKS = txtRemark.Text
            ' Rate boxes that are exactly empty become "0", but text made only of spaces is not
            ' empty and passes through unchanged. The check function already zeroes the charge,
            ' tax and penalty BSR boxes when their amounts are blank, while the BBR boxes are only
            ' defaulted here.
            objRCD.ROC = IIf(txtChargeBSR.Text = "", "0", txtChargeBSR.Text)
            objRCD.ROC_BUY = IIf(txtChargeBBR.Text = "", "0", txtChargeBBR.Text)
            objRCD.ROF = IIf(txtFareBSR.Text = "", "0", txtFareBSR.Text)
            objRCD.ROF_BUY = IIf(txtFareBBR.Text = "", "0", txtFareBBR.Text)
            objRCD.ROP = IIf(txtPenaltyBSR.Text = "", "0", txtPenaltyBSR.Text)
            objRCD.ROP_BUY = IIf(txtPenaltyBBR.Text = "", "0", txtPenaltyBBR.Text)
            objRCD.ROT = IIf(txtTaxBSR.Text = "", "0", txtTaxBSR.Text)
            objRCD.ROT_BUY = IIf(txtTaxBBR.Text = "", "0", txtTaxBBR.Text)
            objRCD.ROUTE = txtRoute.Text
            objRCD.PASSENGER = txtPassenger.Text
            objRCD.SERVICETYPE = cboType.Text
            objRCD.TAX = CDec(txtTAX.Text)
            objRCD.TAX_PROVIDER = CDec(txtTAXProvider.Text)
            objRCD.TAX_CUSTOMER = CDec(txtTaxCustomer.Text)
            objRCD.TAXCURRENCY_CODE = txtTaxCurr.Text
            objRCD.TICKETCONJ = txtConJunction.Text
            ' The ticket number box is stored as the ticket group. Its numeric or non-numeric form
            ' is what decided the quantity and conjunction reset in the check function.
            objRCD.TICKETGROUP = txtTicketNo.Text
            objRCD.TICKETFACE = txtTicketFace.Text
            objRCD.VAT = CDec(txtVAT.Text)
            objRCD.VAT_PROVIDER = CDec(txtVATProvider.Text)
            objRCD.WEIGHT = CDec(txtWeight.Text)

            ' The provider name is taken from its text box as shown; only the provider code was
            ' checked through clsReceiptBUS.CheckProvider.
            objRCD.PROVIDER_CODE = txtProviderCode.Text
            objRCD.PROVIDER_NAME = txtProviderName.Text
        Catch ex As Exception
            clsCommon.uError("AssignReceiptDetailProperties: " & ex.Message)
            ' Throw with no argument re-raises the same exception after the message is shown, so
            ' the caller receives it too and must handle a partly filled objRCD.
            Throw
        End Try
    End Sub

#End Region

#Region " Windows Form Designer generated code "

#End Region

End Class
