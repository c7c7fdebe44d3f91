' Loads one receipt's ticket details and payments from SQL Server into the form. LoadReceipDetail
' lists the receipt's tickets in the fpsTicket grid and picks one row. It passes that row's ID to
' LoadReceipDetailData, which builds a clsRC_ReceiptDetails and hands it to
' OutputReceiptDetailProperties to fill the detail text boxes. LoadReceiptPayments fills the
' fpsPayment grid, appends a totals row that PayMentFormula fills with SUM formulas, and then
' copies the computed totals into the total labels. Each method catches its own exceptions and
' reports them through uError or uMsgboxInfo instead of passing them on.
Imports obvezo.Receipt.clsCommon
Imports obvezo.DAL.clsCommon
Imports obvezo.Invoices.clsCommon

Imports obvezo.Receipt.clsReceiptBUS
Imports obvezo.DAL
Imports obvezo.Receipt.clsSpread

Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

#Region "Report Detail Properties"
    '-------------------------------------------------------------------------------
    ' ***** Output Report Detail Information *****
    '-------------------------------------------------------------------------------
    Private Sub OutputReceiptDetailProperties(ByVal objRCD As clsRC_ReceiptDetails)
        ' A DBNull numeric field is replaced by "0" before CDec, so it shows as a formatted zero.
        ' A DBNull text field (currency codes, route, passenger, ticket numbers) shows as an empty
        ' box.
        Try
            'Is DBNull
            txtCharge.Text = CDec(IIf(IsDBNull(objRCD.CHARGE), "0", objRCD.CHARGE)).ToString(NUMBER_FORMAT_STRING)
            txtChargeProvider.Text = CDec(IIf(IsDBNull(objRCD.CHARGE_PROVIDER), "0", objRCD.CHARGE_PROVIDER)).ToString(NUMBER_FORMAT_STRING)
            txtChargeCurr.Text = IIf(IsDBNull(objRCD.CHARGECURRENCY_CODE), "", objRCD.CHARGECURRENCY_CODE)
            txtCommPercent.Text = CDec(IIf(IsDBNull(objRCD.COMM), "0", objRCD.COMM)).ToString(NUMBER_FORMAT_STRING)
            txtCommAmount.Text = CDec(IIf(IsDBNull(objRCD.COMM_AMT), "0", objRCD.COMM_AMT)).ToString(NUMBER_FORMAT_STRING)

            txtCommAmountCustomer.Text = CDec(IIf(IsDBNull(objRCD.COMM_AMT_CUSTOMER), "0", objRCD.COMM_AMT_CUSTOMER)).ToString(NUMBER_FORMAT_STRING)
            txtCommAmountProvider.Text = CDec(IIf(IsDBNull(objRCD.COMM_AMT_PROVIDER), "0", objRCD.COMM_AMT_PROVIDER)).ToString(NUMBER_FORMAT_STRING)

            txtFare.Text = CDec(IIf(IsDBNull(objRCD.FARE), "0", objRCD.FARE)).ToString(NUMBER_FORMAT_STRING)
            txtFareBuyer.Text = CDec(IIf(IsDBNull(objRCD.FARE_CUSTOMER), "0", objRCD.FARE_CUSTOMER)).ToString(NUMBER_FORMAT_STRING)
            txtFareProvider.Text = CDec(IIf(IsDBNull(objRCD.FARE_PROVIDER), "", objRCD.FARE_PROVIDER)).ToString(NUMBER_FORMAT_STRING)
            txtFareBasic.Text = IIf(IsDBNull(objRCD.FAREBASIS), "", objRCD.FAREBASIS)
            txtFareCurr.Text = IIf(IsDBNull(objRCD.FARECURRENCY_CODE), "", objRCD.FARECURRENCY_CODE)
            txtPenalty.Text = CDec(IIf(IsDBNull(objRCD.PENALTY), "0", objRCD.PENALTY)).ToString(NUMBER_FORMAT_STRING)
            txtPenaltyProvider.Text = CDec(IIf(IsDBNull(objRCD.PENALTY_PROVIDER), "0", objRCD.PENALTY_PROVIDER)).ToString(NUMBER_FORMAT_STRING)

            txtPenaltyCurr.Text = IIf(IsDBNull(objRCD.PENALTYCURRENCY_CODE), "", objRCD.PENALTYCURRENCY_CODE)
            txtQuantity.Text = IIf(IsDBNull(objRCD.QUANTITY), "", objRCD.QUANTITY)
            txtRemark.Text = IIf(IsDBNull(objRCD.REMARKS), "", objRCD.REMARKS)
            txtChargeBSR.Text = CDec(IIf(IsDBNull(objRCD.ROC), "0", objRCD.ROC)).ToString(NUMBER_FORMAT_STRING)

            txtChargeBBR.Text = CDec(IIf(IsDBNull(objRCD.ROC_BUY), "0", objRCD.ROC_BUY)).ToString(NUMBER_FORMAT_STRING)
            txtFareBSR.Text = CDec(IIf(IsDBNull(objRCD.ROF), "0", objRCD.ROF)).ToString(NUMBER_FORMAT_STRING)

            txtFareBBR.Text = CDec(IIf(IsDBNull(objRCD.ROF_BUY), "0", objRCD.ROF_BUY)).ToString(NUMBER_FORMAT_STRING)

            txtPenaltyBSR.Text = CDec(IIf(IsDBNull(objRCD.ROP), "0", objRCD.ROP)).ToString(NUMBER_FORMAT_STRING)

            txtPenaltyBBR.Text = CDec(IIf(IsDBNull(objRCD.ROP_BUY), "0", objRCD.ROP_BUY)).ToString(NUMBER_FORMAT_STRING)
            txtTaxBSR.Text = CDec(IIf(IsDBNull(objRCD.ROT), "0", objRCD.ROT)).ToString(NUMBER_FORMAT_STRING)

            txtTaxBBR.Text = CDec(IIf(IsDBNull(objRCD.ROT_BUY), "0", objRCD.ROT_BUY)).ToString(NUMBER_FORMAT_STRING)

            txtRoute.Text = IIf(IsDBNull(objRCD.ROUTE), "", objRCD.ROUTE)
            txtPassenger.Text = IIf(IsDBNull(objRCD.PASSENGER), "", objRCD.PASSENGER)
            cboType.Text = IIf(IsDBNull(objRCD.SERVICETYPE), "", objRCD.SERVICETYPE)
            txtTAX.Text = CDec(IIf(IsDBNull(objRCD.TAX), "0", objRCD.TAX)).ToString(NUMBER_FORMAT_STRING)

            txtTAXProvider.Text = CDec(IIf(IsDBNull(objRCD.TAX_PROVIDER), "0", objRCD.TAX_PROVIDER)).ToString(NUMBER_FORMAT_STRING)
            txtTaxCustomer.Text = CDec(IIf(IsDBNull(objRCD.TAX_CUSTOMER), "0", objRCD.TAX_CUSTOMER)).ToString(NUMBER_FORMAT_STRING)
            txtTaxCurr.Text = IIf(IsDBNull(objRCD.TAXCURRENCY_CODE), "", objRCD.TAXCURRENCY_CODE)
            txtTicketFace.Text = IIf(IsDBNull(objRCD.TICKETFACE), "", objRCD.TICKETFACE)
            txtTicketNo.Text = IIf(IsDBNull(objRCD.TICKETGROUP), "", objRCD.TICKETGROUP)
            txtConJunction.Text = IIf(IsDBNull(objRCD.TICKETCONJ), "", objRCD.TICKETCONJ)
            txtVAT.Text = CDec(IIf(IsDBNull(objRCD.VAT), "0", objRCD.VAT)).ToString(NUMBER_FORMAT_STRING)

            txtVATProvider.Text = CDec(IIf(IsDBNull(objRCD.VAT_PROVIDER), "0", objRCD.VAT_PROVIDER)).ToString(NUMBER_FORMAT_STRING)
            txtWeight.Text = IIf(IsDBNull(objRCD.WEIGHT), "", objRCD.WEIGHT)
            txtProviderCode.Text = IIf(IsDBNull(objRCD.PROVIDER_CODE), "", objRCD.PROVIDER_CODE)
            txtProviderName.Text = IIf(IsDBNull(objRCD.PROVIDER_NAME), "", objRCD.PROVIDER_NAME)


            ' Net VND is QUANTITY × (FARE×ROF + VAT + TAX×ROT + CHARGE×ROC + COMM_AMT×ROF −
            ' PENALTY×ROP); VAT has no rate and commission uses the fare rate. For example,
            ' QUANTITY 2, FARE 100, ROF 20, VAT 10, TAX 5, ROT 20 and the rest 0 give 4000 + 20 +
            ' 200 = 4220. These fields are read without DBNull checks, so a null one throws into
            ' the Catch and txtCardNumber below is left unchanged.
            lblNetVND.Text = "( Net VND: " & ((CDec(objRCD.FARE) * objRCD.QUANTITY * CDec(objRCD.ROF)) + objRCD.QUANTITY * CDec(objRCD.VAT) + objRCD.QUANTITY * CDec(objRCD.TAX) * objRCD.ROT + objRCD.QUANTITY * CDec(objRCD.CHARGE) * CDec(objRCD.ROC) + objRCD.QUANTITY * CDec(objRCD.COMM_AMT) * CDec(objRCD.ROF) - objRCD.QUANTITY * CDec(objRCD.PENALTY) * CDec(objRCD.ROP)).ToString(NUMBER_FORMAT_STRING) & " )"
            ' The card number depends on the agent currently selected in cboAgent, so it reflects
            ' that selection at the moment the detail is shown.
            txtCardNumber.Text = GetFFPCode(cboAgent.SelectedValue, objRCD.TICKETGROUP, objRCD.SERVICETYPE)

        Catch ex As Exception
            Call uError("OutputReceiptDetailProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks every detail box that OutputReceiptDetailProperties fills, except lblNetVND and
    ''' txtCardNumber, which keep their last values.
    ''' </summary>
    Private Sub ClearReceiptDetailProperties(Optional ByVal Face As Boolean = False)
        Try

            txtCharge.Text = ""
            txtChargeProvider.Text = ""
            txtChargeCurr.Text = ""
            txtCommPercent.Text = ""
            txtCommAmount.Text = ""
            txtCommAmountCustomer.Text = ""
            txtCommAmountProvider.Text = ""

            txtFare.Text = ""
            txtFareBuyer.Text = ""
            txtFareProvider.Text = ""
            txtFareBasic.Text = ""
            txtFareCurr.Text = ""
            txtPenalty.Text = ""
            txtPenaltyProvider.Text = ""

            txtPenaltyCurr.Text = ""
            txtQuantity.Text = ""
            txtRemark.Text = ""
            txtChargeBSR.Text = ""
            txtChargeBBR.Text = ""

            txtFareBSR.Text = ""
            txtFareBBR.Text = ""

            txtPenaltyBSR.Text = ""
            txtPenaltyBBR.Text = ""
            txtTaxBSR.Text = ""
            txtTaxBBR.Text = ""

            txtRoute.Text = ""
            txtPassenger.Text = ""
            cboType.Text = ""
            txtTAX.Text = ""

            txtTAXProvider.Text = ""
            txtTaxCustomer.Text = ""
            txtTaxCurr.Text = ""

            txtConJunction.Text = ""
            txtTicketNo.Text = ""
            txtVAT.Text = ""

            txtVATProvider.Text = ""
            txtWeight.Text = ""
            txtProviderCode.Text = ""
            txtProviderName.Text = ""
            txtTicketFace.Text = ""
        Catch ex As Exception
            Call uError("ClearReceiptDetailProperties: " & ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Shows the receipt's tickets and then loads the detail of one of them. The chosen row is the
    ''' ticket whose group equals strTicketNo, or the last ticket when strTicketNo is empty.
    ''' </summary>
    Private Sub LoadReceipDetail(ByVal intReceiptID As Integer)
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim i As Integer = 0
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strSQL As String

            ' Column 0 holds TICKETGROUP, which is matched against strTicketNo. Column 1 holds the
            ' detail ID that is passed to LoadReceipDetailData. Sorting by TICKETGROUP makes "last
            ' row" mean the highest ticket group.
            strSQL = "SELECT TICKETGROUP,ID FROM TBLRC_RECEIPTDETAILS WHERE RECEIPTID=" & CStr(intReceiptID) & " order by TICKETGROUP"
            fpsTicket.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")

            If fpsTicket_Sheet1.RowCount > 0 Then
                ' Exit For leaves i at the first row whose ticket group matches strTicketNo.
                For i = 0 To fpsTicket_Sheet1.RowCount - 1
                    If fpsTicket_Sheet1.GetText(i, 0).ToString = strTicketNo Then
                        Exit For
                    End If
                Next
                ' With no remembered ticket, the last row is selected and its detail is loaded.
                If strTicketNo = "" Then
                    fpsTicket_Sheet1.SetActiveCell(fpsTicket_Sheet1.RowCount - 1, 0)
                    fpsTicket_Sheet1.AddSelection(fpsTicket_Sheet1.RowCount - 1, 0, 1, 1)
                    fpsTicket.ShowActiveCell(0, 0)
                    LoadReceipDetailData(CInt(fpsTicket_Sheet1.GetValue(fpsTicket_Sheet1.RowCount - 1, 1)))
                Else
                    fpsTicket_Sheet1.SetActiveCell(i, 0)
                    ' This branch selects two columns of the matched row, while the empty-ticket
                    ' branch selects a single cell.
                    fpsTicket_Sheet1.AddSelection(i, 0, 1, 2)


                    fpsTicket.ShowActiveCell(0, 0)
                    LoadReceipDetailData(CInt(fpsTicket_Sheet1.GetValue(i, 1)))
                End If
            Else
                ' A receipt with no tickets clears the detail boxes and all three total labels.
                ClearReceiptDetailProperties()
                lblTotalBuy.Text = "" 'tinh tong cong
                lblTotalCustomer.Text = "" 'tinh tong cong
                lblTotalSale.Text = "" 'tinh tong cong
            End If
            ' Column widths are set after every load, whether or not the grid has rows.
            ColWidth_Ticket()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call uError("LoadReceipt: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    Private Sub LoadReceipDetailData(ByVal intID As Integer)
        Try
            Dim objflightInfo As clsRC_ReceiptDetails
            Cursor.Current = Cursors.WaitCursor
            objflightInfo = New clsRC_ReceiptDetails(intID, "tblRC_ReceiptDetails")

            Call OutputReceiptDetailProperties(objflightInfo)

            objflightInfo = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call uError("LoadReceiptDetailData: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the payment grid for a receipt. When payments exist, it adds a totals row whose
    ''' formula results also fill the sale, customer and buy labels.
    ''' </summary>
    Private Sub LoadReceiptPayments(ByVal intReceiptID As Integer)
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dst As New DataSet
        Dim i As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strSQL As String

            strSQL = "SELECT * FROM TBLRC_RECEIPTPAYMENTS WHERE RECEIPTID=" & CStr(intReceiptID)
            dst = objDAL.fcnExecQuery(strSQL, "tbl")

            With fpsPayment_Sheet1
                ' Setting RowCount to 0 first removes the previous receipt's rows and totals row
                ' before the new rows are written.
                .RowCount = 0
                If dst.Tables(0).Rows.Count > 0 Then
                    .RowCount = dst.Tables(0).Rows.Count
                    For i = 0 To dst.Tables(0).Rows.Count - 1
                        .SetValue(i, 0, dst.Tables(0).Rows(i)("FOP").ToString())
                        .SetValue(i, 1, dst.Tables(0).Rows(i)("CURR_CODE").ToString())
                        ' Numeric columns go through ToString and CDbl. A DBNull value becomes "",
                        ' which CDbl cannot convert, so the whole load stops in the Catch.
                        .SetValue(i, 2, CDbl(dst.Tables(0).Rows(i)("ROE").ToString()))
                        .SetValue(i, 3, CDbl(dst.Tables(0).Rows(i)("AMOUNT").ToString()))
                        .SetValue(i, 4, CDbl(dst.Tables(0).Rows(i)("AMOUNT_CUSTOMER").ToString()))
                        .SetValue(i, 5, CDbl(dst.Tables(0).Rows(i)("AMOUNT_PROVIDER").ToString()))
                        .SetValue(i, 6, dst.Tables(0).Rows(i)("DOCNO").ToString())
                        .SetValue(i, 7, dst.Tables(0).Rows(i)("REMARKS").ToString())
                    Next
                    ' The extra last row is the totals row. PayMentFormula treats row RowCount − 1
                    ' as totals and sums only the rows above it, so this increment must come
                    ' before that call.
                    .RowCount += 1
                    Call PayMentFormula()
                    ' The labels read the formula results from the totals row: column 3 gives the
                    ' sale total, column 4 the customer total and column 5 the buy total. This
                    ' only works after PayMentFormula has set the formulas.
                    lblTotalSale.Text = CDbl((.GetValue(.RowCount - 1, 3)).ToString()).ToString(NUMBER_FORMAT_STRING)
                    lblTotalCustomer.Text = CDbl((.GetValue(.RowCount - 1, 4)).ToString()).ToString(NUMBER_FORMAT_STRING)
                    lblTotalBuy.Text = CDbl((.GetValue(.RowCount - 1, 5)).ToString()).ToString(NUMBER_FORMAT_STRING)
                Else
                    ' With no payments the grid stays at zero rows and gets no totals row.
                    lblTotalSale.Text = ""
                    lblTotalCustomer.Text = ""
                    lblTotalBuy.Text = ""
                End If
            End With

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call uError("LoadReceiptPayments: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds one SUM formula each for the sale, customer and buy totals. Every payment row
    ''' contributes its rate (column C, ROE) multiplied by its amount (D AMOUNT, E AMOUNT_CUSTOMER,
    ''' F AMOUNT_PROVIDER). For two payment rows (RowCount 3), the sale formula is
    ''' "SUM(C1*D1,C2*D2)", and Spread's A1 row numbers are i + 1.
    ''' </summary>
    Private Sub PayMentFormula()

        Dim strStringBuy, strStringCustomer, strStringSale As String
        Dim i As Integer
        ' Formula = "SUM(C1*D1,C2*D2)"
        Try

            With fpsPayment_Sheet1
                For i = 0 To fpsPayment_Sheet1.RowCount - 2
                    ' The strings start as Nothing, which VB treats as equal to "", so the first
                    ' term is written without a leading comma.
                    If strStringSale = "" Then
                        strStringSale = strStringSale + "C" & i + 1 & "*D" & i + 1
                    Else
                        strStringSale = strStringSale + ",C" & i + 1 & "*D" & i + 1
                    End If

                    If strStringCustomer = "" Then
                        strStringCustomer = strStringCustomer + "C" & i + 1 & "*E" & i + 1
                    Else
                        strStringCustomer = strStringCustomer + ",C" & i + 1 & "*E" & i + 1
                    End If

                    If strStringBuy = "" Then
                        strStringBuy = strStringBuy + "C" & i + 1 & "*F" & i + 1
                    Else
                        strStringBuy = strStringBuy + ",C" & i + 1 & "*F" & i + 1
                    End If

                Next
                strStringSale = "SUM(" & strStringSale & ")"
                strStringBuy = "SUM(" & strStringBuy & ")"
                strStringCustomer = "SUM(" & strStringCustomer & ")"




                ' The totals row gets text cell types in columns 0, 1, 8 and 9, and the "Total
                ' pay" caption in column 2. Its formula cells in columns 3 to 5 get a red top
                ' border and a steel-blue background.
                .Cells(.RowCount - 1, 0).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                .Cells(.RowCount - 1, 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                .Cells(.RowCount - 1, 2).Text = "Total pay"
                .Cells(.RowCount - 1, 3).Formula = strStringSale
                .Cells(.RowCount - 1, 4).Formula = strStringCustomer
                .Cells(.RowCount - 1, 5).Formula = strStringBuy
                .Cells(.RowCount - 1, 8).CellType = New FarPoint.Win.Spread.CellType.TextCellType
                .Cells(.RowCount - 1, 9).CellType = New FarPoint.Win.Spread.CellType.TextCellType

                .Cells(.RowCount - 1, 3).Border = New FarPoint.Win.LineBorder(Color.Red, 1, False, True, False, False)

                .Cells(.RowCount - 1, 3).BackColor = Color.LightSteelBlue
                .Cells(.RowCount - 1, 4).Border = New FarPoint.Win.LineBorder(Color.Red, 1, False, True, False, False)

                .Cells(.RowCount - 1, 4).BackColor = Color.LightSteelBlue
                .Cells(.RowCount - 1, 5).Border = New FarPoint.Win.LineBorder(Color.Red, 1, False, True, False, False)

                .Cells(.RowCount - 1, 5).BackColor = Color.LightSteelBlue

                .Cells(.RowCount - 1, 2).Font = New Font("Tahoma", 10, FontStyle.Bold Or FontStyle.Italic)
                .Cells(.RowCount - 1, 2).BackColor = Color.LightSteelBlue
                .Cells(.RowCount - 1, 2).ForeColor = Color.Red
                ' Locking the totals row keeps its formulas from being edited like a payment line.
                .Rows(.RowCount - 1).Locked = True
            End With
        Catch ex As Exception
            ' Unlike the other methods, failures here are shown with uMsgboxInfo rather than
            ' uError.
            Call uMsgboxInfo("PayMentFormula: " & ex.Message)
        End Try
    End Sub
End Class
