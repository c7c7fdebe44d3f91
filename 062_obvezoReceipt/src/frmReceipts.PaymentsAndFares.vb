' Backs the receipt form's payment-method grid, ticket grid, customer and provider lookup,
' conjunction-ticket suffix and fare, commission and tax boxes. In the payment grid the last row
' serves as a totals row: edits, row insertion and deletion skip it, and validation compares its
' columns 3 to 5 with the sale, customer and buying total labels. Leaving a currency or rate cell
' rewrites the three amount columns of that row, and amount edits and row deletions call
' PayMentFormula. btnGhi.Enabled works as the edit-mode switch for grid actions and ticket
' buttons. blnAddNew_ReceiptDetail decides whether the fare and tax boxes copy their value into
' related boxes.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports obvezo.CustomerViewer
Imports obvezo.CurrenciesView
Imports obvezo.Invoices

Partial Public Class frmReceipts
	Inherits System.Windows.Forms.Form
#Region " Payment Method "

#Region " Events "
    ''' <summary>
    ''' Acts on the sheet's active cell, and only in rows other than the totals row while btnGhi is
    ''' enabled. Column 1 holds the currency code, column 2 the exchange rate, and columns 3 to 5
    ''' the sale, customer and buying amounts.
    ''' </summary>
    Private Sub fpsPayment_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fpsPayment.LeaveCell
        Dim dblSoTien As Double
        Dim dblTyGia As Double = 0

        dblSoTien = 0
        Try
            '//Currency
            If fpsPayment_Sheet1.ActiveColumnIndex = 1 And fpsPayment_Sheet1.ActiveRowIndex <> fpsPayment_Sheet1.RowCount - 1 And btnGhi.Enabled Then
                ' These start at 1 but are overwritten at once. Under Option Strict Off an empty
                ' cell's Nothing converts to 0, so a blank amount stays 0 after rescaling.
                Dim decBBQT As Decimal = 1
                Dim decTUTUC As Decimal = 1
                Dim decTKNT As Decimal = 1
                Dim decGiaTri As Decimal = 1

                decBBQT = fpsPayment_Sheet1.GetValue(fpsPayment_Sheet1.ActiveRowIndex, 3)
                decTUTUC = fpsPayment_Sheet1.GetValue(fpsPayment_Sheet1.ActiveRowIndex, 4)
                decTKNT = fpsPayment_Sheet1.GetValue(fpsPayment_Sheet1.ActiveRowIndex, 5)
                decGiaTri = fpsPayment_Sheet1.GetValue(fpsPayment_Sheet1.ActiveRowIndex, 2)

                Dim strTente As String = CStr(fpsPayment_Sheet1.GetText(fpsPayment_Sheet1.ActiveRowIndex, 1)).ToString

                ' A rate of zero means the code has no rate for the issue date, so the user picks
                ' a currency in a dialog. The chosen code is written back to column 1 and looked
                ' up again.
                dblTyGia = GetRateOfExchange(strTente, dtIssueDate.Value)
                If dblTyGia = 0 Then
                    uMsgboxInfo("Currency is not found!")

                    Dim vCurrencies_View As CurrenciesView.frmCurrenciesView = New CurrenciesView.frmCurrenciesView(strTente)
                    vCurrencies_View.ShowDialog()
                    strTente = vCurrencies_View.MATIEN
                    fpsPayment_Sheet1.SetValue(fpsPayment_Sheet1.ActiveRowIndex, 1, strTente)
                    dblTyGia = GetRateOfExchange(strTente, dtIssueDate.Value)

                    vCurrencies_View.Dispose()
                    vCurrencies_View = Nothing
                    ' If the second lookup also gives zero, the row keeps its old rate and
                    ' amounts, and the divisions below never divide by zero.
                    If dblTyGia = 0 Then Exit Sub
                End If
                fpsPayment_Sheet1.SetValue(fpsPayment_Sheet1.ActiveRowIndex, 2, dblTyGia)
                ' Converts each amount from the old rate to the new one as amount × old rate ÷ new
                ' rate. For example, 4,000,000 at old rate 1 becomes 4,000,000 × 1 ÷ 25,000 = 160
                ' when the new rate is 25,000.
                fpsPayment_Sheet1.SetValue(fpsPayment_Sheet1.ActiveRowIndex, 3, CDbl(decBBQT * decGiaTri) / dblTyGia)
                fpsPayment_Sheet1.SetValue(fpsPayment_Sheet1.ActiveRowIndex, 4, CDbl(decTUTUC * decGiaTri) / dblTyGia)
                fpsPayment_Sheet1.SetValue(fpsPayment_Sheet1.ActiveRowIndex, 5, CDbl(decTKNT * decGiaTri) / dblTyGia)
            ElseIf fpsPayment_Sheet1.ActiveColumnIndex = 2 And fpsPayment_Sheet1.ActiveRowIndex <> fpsPayment_Sheet1.RowCount - 1 And btnGhi.Enabled Then
                If IsNumeric(fpsPayment_Sheet1.GetValue(fpsPayment_Sheet1.ActiveRowIndex, 2)) And Not fpsPayment_Sheet1.GetValue(fpsPayment_Sheet1.ActiveRowIndex, 2) = 0 Then
                    dblTyGia = CDbl(fpsPayment_Sheet1.GetValue(fpsPayment_Sheet1.ActiveRowIndex, 2))

                    ' Unlike the currency branch, this ignores the row's current amounts and fills
                    ' each column from the form's whole totals. With a sale total of 2,500,000 and
                    ' a rate of 25,000, column 3 becomes 100.
                    fpsPayment_Sheet1.SetValue(fpsPayment_Sheet1.ActiveRowIndex, 3, CDec(lblTotalSale.Text) / dblTyGia)
                    fpsPayment_Sheet1.SetValue(fpsPayment_Sheet1.ActiveRowIndex, 4, CDec(lblTotalCustomer.Text) / dblTyGia)
                    fpsPayment_Sheet1.SetValue(fpsPayment_Sheet1.ActiveRowIndex, 5, CDec(lblTotalBuy.Text) / dblTyGia)
                End If
            ElseIf (fpsPayment_Sheet1.ActiveColumnIndex = 3 Or _
                fpsPayment_Sheet1.ActiveColumnIndex = 4 Or _
                fpsPayment_Sheet1.ActiveColumnIndex = 5) And _
                fpsPayment_Sheet1.ActiveRowIndex <> fpsPayment_Sheet1.RowCount - 1 And btnGhi.Enabled Then

                ' Editing any amount column hands recalculation to PayMentFormula.
                PayMentFormula()
            End If
        Catch ex As Exception
            uError("fpsPayment_LeaveCell: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks every row except the totals row, stops at the first row with a blank payment type or
    ''' currency, or with non-numeric text in columns 2 to 4, and marks the result invalid. It then
    ''' compares each totals-row column 3 to 5 with its label. Each mismatch shows its own message,
    ''' so up to three messages can appear. If an exception occurs, the function ends without a
    ''' Return and gives the Boolean default, False.
    ''' </summary>
    Private Function fcnCheckPaymentValid() As Boolean
        Dim result As Boolean = True
        Dim strMessage As String()

        Try
            Dim index As Integer
            With fpsPayment_Sheet1
                For index = 0 To .RowCount - 2
                    'INSERT 0 value when value missed
                    If .GetText(index, 2) = "" Then .SetValue(index, 2, 0)
                    If .GetText(index, 3) = "" Then .SetValue(index, 3, 0)
                    If .GetText(index, 4) = "" Then .SetValue(index, 4, 0)

                    If .GetText(index, 0).ToString = "" Or .GetText(index, 1).ToString = "" Then
                        result = False
                        Exit For
                    End If
                    If Not IsNumeric(.GetText(index, 2)) Or Not IsNumeric(.GetText(index, 3)) Or Not IsNumeric(.GetText(index, 4)) Then
                        result = False
                        Exit For
                    End If
                Next index

                'MESSAGE BOC
                If CDec(.Cells(.RowCount - 1, 3).Text) <> CDec(lblTotalSale.Text) Then
                    ReDim strMessage(4)
                    ' The five pieces are joined by String.Concat. The paid amount is formatted
                    ' with digit grouping and two decimals, such as 1,234,567.50 under a culture
                    ' that uses commas for grouping.
                    strMessage(0) = "TOTAL SALE PAY [" : strMessage(1) = CDbl(.Cells(.RowCount - 1, 3).Value).ToString("###,###,####,##0.00") : strMessage(2) = "] must be equalled TOTAL SALE [" : strMessage(3) = Me.lblTotalSale.Text : strMessage(4) = "]!"
                    uMsgboxInfo(String.Concat(strMessage))
                    result = False
                End If
                If CDec(.Cells(.RowCount - 1, 4).Text) <> CDec(lblTotalCustomer.Text) Then
                    ReDim strMessage(4)
                    strMessage(0) = "TOTAL CUSTOMER PAY [" : strMessage(1) = CDbl(.Cells(.RowCount - 1, 4).Value).ToString("###,###,####,##0.00") : strMessage(2) = "] must be equalled TOTAL CUSTOMER [" : strMessage(3) = Me.lblTotalCustomer.Text : strMessage(4) = "]!"
                    uMsgboxInfo(String.Concat(strMessage))
                    result = False
                End If
                If CDec(.Cells(.RowCount - 1, 5).Text) <> CDec(lblTotalBuy.Text) Then
                    ReDim strMessage(4)
                    strMessage(0) = "TOTAL BUYING PAY [" : strMessage(1) = CDbl(.Cells(.RowCount - 1, 5).Value).ToString("###,###,####,##0.00") : strMessage(2) = "] must be equalled TOTAL BUYING [" : strMessage(3) = Me.lblTotalBuy.Text : strMessage(4) = "]!"
                    uMsgboxInfo(String.Concat(strMessage))
                    result = False
                End If
                'MESSAGE EOC
            End With

            Return result
        Catch ex As Exception
            uError("fcnCheckPaymentValid: " + ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Grid buttons and the Enter key both call PaymentButton_Click, which does nothing unless the
    ''' active column is the add or delete column.
    ''' </summary>
    Private Sub fpsPayment_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fpsPayment.ButtonClicked
        PaymentButton_Click()
    End Sub

    Private Sub fpsPayment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpsPayment.KeyDown
        If e.KeyCode = Keys.Enter Then
            PaymentButton_Click()
        End If
    End Sub
#End Region

#Region " Routines "
    ''' <summary>
    ''' Fills column 0 with a read-only combo of payment types loaded from tblDM_LoaiHinhTT, sorted
    ''' by name, and maps Enter to move to the next column. If the query returns no rows, the array
    ''' stays Nothing and is still assigned as the combo's item list.
    ''' </summary>
    Private Sub InitPaymentFpread()
        Dim arrLoaiTT() As String

        Dim ds As New DataSet
        Dim objDAL As New obvezo.clsDAL("SQLSERVER")
        Try
            Dim strSuDung As String
            strSuDung = "SELECT * FROM tblDM_LoaiHinhTT ORDER BY TenLoaiHinh"
            ds = objDAL.fcnExecQuery(strSuDung, "tbl")

            If ds.Tables(0).Rows.Count > 0 Then
                Dim I As Integer

                ReDim arrLoaiTT(ds.Tables(0).Rows.Count - 1)

                For I = 0 To ds.Tables(0).Rows.Count - 1
                    arrLoaiTT(I) = ds.Tables(0).Rows(I).Item("TenLoaiHinh").ToString
                Next I
            End If

            Dim cboLoaiTT As FarPoint.Win.Spread.CellType.ComboBoxCellType
            cboLoaiTT = New FarPoint.Win.Spread.CellType.ComboBoxCellType
            cboLoaiTT.Items = arrLoaiTT
            cboLoaiTT.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
            cboLoaiTT.Editable = False

            ' Columns(0, 0) is the range from column 0 to column 0, so only the payment-type
            ' column gets the combo.
            fpsPayment.ActiveSheet.Columns(0, 0).CellType = cboLoaiTT

            Dim NewImap As InputMap
            ' Enter is remapped both when a child of the grid has focus, such as an open editor,
            ' and when the grid itself has focus, so it advances columns in either state.
            NewImap = fpsPayment.GetInputMap(InputMapMode.WhenAncestorOfFocused)
            NewImap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)

            NewImap = fpsPayment.GetInputMap(InputMapMode.WhenFocused)
            NewImap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumn)
        Catch ex As Exception
            uError("InitPaymentFpread: " + ex.Message)
        Finally
            objDAL = Nothing
            ds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Splits the usable width into 44 equal units: 3, 2.5, 4, 6, 6, 6, 10 and 4.5 units, then 1
    ''' unit plus one pixel for each button column, which adds up to 44. With an 840-pixel usable
    ''' width, one unit is about 19.1 and column 0 gets about 57.
    ''' </summary>
    Private Sub ColWidth_Payment()
        Dim nWidth As Integer
        With fpsPayment_Sheet1
            ' The row header width and a fixed margin are taken off so that all columns fit
            ' without a horizontal scroll bar.
            nWidth = fpsPayment.Width - .RowHeader.Columns(0).Width - 20
            .Columns(0).Width = (nWidth / 44) * 3
            .Columns(1).Width = ((nWidth / 44) * 5) / 2
            .Columns(2).Width = (nWidth / 44) * 4
            .Columns(3).Width = (nWidth / 44) * 6
            .Columns(4).Width = (nWidth / 44) * 6
            .Columns(5).Width = (nWidth / 44) * 6
            .Columns(6).Width = (nWidth / 44) * 10
            .Columns(7).Width = ((nWidth / 44) * 9) / 2
            .Columns(8).Width = (nWidth / 44) + 1
            .Columns(9).Width = (nWidth / 44) + 1
        End With
    End Sub
    ''' <summary>
    ''' Column 0 gets the full width and column 1 is collapsed to zero width. It stays in the sheet
    ''' as a hidden value column.
    ''' </summary>
    Private Sub ColWidth_Receipt()
        Dim nWidth As Integer
        With fpsReceipt_Sheet1
            nWidth = fpsReceipt.Width - .RowHeader.Columns(0).Width - 22
            .Columns(0).Width = nWidth
            .Columns(1).Width = 0.0
        End With
    End Sub

    ''' <summary>
    ''' Column 1 is hidden the same way. fpsTicket_SelectionChanged reads the receipt number from
    ''' that hidden column.
    ''' </summary>
    Private Sub ColWidth_Ticket()
        Dim nWidth As Integer
        With fpsTicket_Sheet1
            nWidth = fpsTicket.Width - .RowHeader.Columns(0).Width - 22
            .Columns(0).Width = nWidth
            .Columns(1).Width = 0.0
        End With
    End Sub

    ''' <summary>
    ''' Only works in edit mode and never on the totals row. Column 8 inserts a blank row below the
    ''' active row. Column 9 deletes the active row after confirmation, moves to the totals row and
    ''' recalculates.
    ''' </summary>
    Private Sub PaymentButton_Click()
        Try
            If btnGhi.Enabled = True Then
                If fpsPayment_Sheet1.ActiveColumnIndex = 8 And fpsPayment_Sheet1.ActiveRowIndex <> fpsPayment_Sheet1.RowCount - 1 Then
                    'an (+) -> them ROW
                    fpsPayment_Sheet1.AddRows(fpsPayment_Sheet1.ActiveRowIndex + 1, 1)
                    ' Puts the cursor back on column 0 of the active row, so typing can start with
                    ' the payment type.
                    fpsPayment_Sheet1.SetActiveCell(fpsPayment_Sheet1.ActiveRowIndex, 0)
                ElseIf fpsPayment_Sheet1.ActiveColumnIndex = 9 And fpsPayment_Sheet1.ActiveRowIndex <> fpsPayment_Sheet1.RowCount - 1 Then
                    'an xo(-) neu not last row -> xoa ROW
                    If uQuestionYesNo("Do you really want to delete this row ?") = Windows.Forms.DialogResult.Yes Then
                        fpsPayment_Sheet1.RemoveRows(fpsPayment_Sheet1.ActiveRowIndex, 1)
                        fpsPayment_Sheet1.SetActiveCell(fpsPayment_Sheet1.RowCount - 1, 0)
                        ' Recalculates after deletion so the totals row no longer counts the
                        ' removed row.
                        PayMentFormula()
                    End If
                End If
            End If
        Catch ex As Exception
            uError("PaymentButton_Click: " + ex.Message)
        End Try
    End Sub
#End Region

#End Region

#Region " Ticket Grid "

    '=========================================================================
    '   Purpose : Deciding what will happen when select another row in grid
    '=========================================================================
    Private Sub fpsTicket_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsTicket.SelectionChanged
        Dim intReceiptNo As Integer
        ' Reads the receipt number from the hidden column 1. An empty cell converts to 0 under
        ' CInt.
        intReceiptNo = CInt(fpsTicket_Sheet1.GetValue(fpsTicket_Sheet1.ActiveRowIndex, 1))

        LoadReceipDetailData(intReceiptNo)

        ' The ticket editing buttons follow btnGhi, so they become active only when the form is in
        ' edit mode.
        btnGAB.Enabled = btnGhi.Enabled
        btnManual.Enabled = btnGhi.Enabled
        btnFace.Enabled = btnGhi.Enabled

        btnSaveTicket.Enabled = btnGhi.Enabled
        btnRevTicket.Enabled = btnGhi.Enabled
    End Sub

#End Region

#Region " Ticket Master "

    '//For Agent - Fill all information & focus on ticket number processing
    Private Sub subFindCustomer()
        ' First asks the viewer for an exact ID from the typed code and agent. Only when that
        ' gives 0 does it open the search dialog, filtered by a LIKE on the code. A positive ID
        ' loads the customer, fills the payer fields and moves focus to the ticket number;
        ' otherwise focus returns to the code box.
        Dim frmViewer As CustomerViewer.frmCustomerViewer

        ' The viewer is created before Try so that Finally always has an instance to dispose.
        ' Single quotes are doubled so the typed code stays inside the SQL string literal of the
        ' filter.
        frmViewer = New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & txtCustomerCode.Text.Replace("'", "''") & "%' AND TTSuDung=1", strAgentCode)
        Try
            Dim KhachHangID As Integer

            Cursor.Current = Cursors.WaitCursor
            KhachHangID = frmViewer.fcnGetKhachHangID(txtCustomerCode.Text, strAgentCode)
            If KhachHangID = 0 Then
                frmViewer.ShowDialog()
                KhachHangID = frmViewer.KhachHangID
            End If

            If KhachHangID > 0 Then
                Dim objCustomer As clsKH_KhachHang = New clsKH_KhachHang(KhachHangID, "tblKH_KhachHang")

                txtCustomerCode.Text = objCustomer.MaKhachHang    'MaCC
                txtCustomerName.Text = objCustomer.TenKhachHang   'TenCC
                ' IIf turns database nulls for address and VAT code into empty text before they
                ' are assigned to the text boxes.
                txtPayerAdd.Text = IIf(IsDBNull(objCustomer.DiaChi), "", objCustomer.DiaChi)   'Add
                txtCustomerVatCode.Text = IIf(IsDBNull(objCustomer.MaSoThue), "", objCustomer.MaSoThue)   'MaSoThue

                txtTicketNoProcess.Focus()
            Else
                txtCustomerCode.Focus()
            End If

            ' Runs whether or not a customer was found, using whatever text is now in the code
            ' box. It chooses print type index 0 with commission, or index 1 without.
            If clsReceiptBUS.Check_InHoaHong_Customer(txtCustomerCode.Text) Then
                chkPrintCommission.Checked = True
                cboPrintType.SelectedIndex = 0
            Else
                chkPrintCommission.Checked = False
                cboPrintType.SelectedIndex = 1
            End If

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("subFindCustomer: " + ex.Message)
        Finally
            frmViewer.Dispose()
            frmViewer = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup sequence as subFindCustomer, but the filter adds NhaCC=1 so the dialog lists
    ''' only providers, and no print settings are changed.
    ''' </summary>
    Private Sub subFindProvider()
        Dim frmViewer As CustomerViewer.frmCustomerViewer
        frmViewer = New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & txtProviderCode.Text.Replace("'", "''") & "%' AND TTSuDung=1 AND NhaCC=1", strAgentCode)
        Try
            Dim KhachHangID As Integer

            Cursor.Current = Cursors.WaitCursor

            KhachHangID = frmViewer.fcnGetKhachHangID(txtProviderCode.Text, strAgentCode)
            If KhachHangID = 0 Then
                frmViewer.ShowDialog()
                KhachHangID = frmViewer.KhachHangID
            End If

            If KhachHangID > 0 Then
                Dim objCustomer As clsKH_KhachHang = New clsKH_KhachHang(KhachHangID, "tblKH_KhachHang")

                txtProviderCode.Text = objCustomer.MaKhachHang    'MaCC
                txtProviderName.Text = objCustomer.TenKhachHang   'TenCC
            Else
                txtProviderCode.Focus()
            End If

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("subFindProvider: " + ex.Message)
        Finally
            frmViewer.Dispose()
            frmViewer = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the conjunction suffix from the two characters at positions 12 and 13 of the ticket
    ''' number plus the quantity minus one. For example, ticket 1234567890110 has coupon "10", and a
    ''' quantity of 3 gives 12, so the suffix is "-12". Str adds a leading space for positive
    ''' numbers, and Mid from Length - 1 keeps the last two characters of a two-digit result.
    ''' </summary>
    Private Sub subGetConj()
        Dim intLast, intQuantity As Integer
        Try
            If IsNumeric(txtTicketNo.Text) Then
                Cursor.Current = Cursors.WaitCursor
                If Not txtQuantity.Text.Trim = "" And Not txtTicketNo.Text = "" Then
                    ' Rejects decimal separators before CInt, which would otherwise round a value
                    ' such as 2.5 without a message.
                    If InStr(txtQuantity.Text, ".") > 0 Or InStr(txtQuantity.Text, ",") > 0 Then
                        uMsgboxInfo("Quantity must be integer!")
                        Exit Sub
                    End If
                    intQuantity = CInt(txtQuantity.Text)
                    ' A quantity of zero or less leaves the suffix and focus unchanged.
                    If intQuantity > 1 Then
                        Dim strCoupon As String = Mid(txtTicketNo.Text, 12, 2)
                        intLast = CInt(strCoupon) + intQuantity - 1
                        strCoupon = Str(intLast)
                        txtConJunction.Text = "-" & Mid(strCoupon, strCoupon.Length - 1)
                        txtConJunction.ReadOnly = True
                        txtProviderCode.Focus()
                    ElseIf intQuantity = 1 Then
                        txtConJunction.Text = ""
                        txtConJunction.ReadOnly = True
                        txtProviderCode.Focus()
                    End If
                End If
                Cursor.Current = Cursors.Default
            Else
                ' A non-numeric ticket number resets the quantity to 1 and clears the suffix.
                txtQuantity.Text = "1"
                txtConJunction.Text = ""
            End If
        Catch ex As Exception
            uError("subMoi: " + ex.Message)
        End Try
    End Sub

#Region " FARE & COMM "

#Region "  EVENTs "

    '=========================================================================
    '   Purpose : dis moi se copy ghe xuong Fare mua
    '   Biz Rule:
    '=========================================================================
    Private Sub txtFare_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFare.LostFocus
        ' In add mode a numeric fare is formatted and copied to the buyer and provider fares. In
        ' any other case the text is still formatted. For non-numeric text CDbl throws, the empty
        ' Catch swallows the error, and the text stays as typed.
        Try
            If IsNumeric(txtFare.Text) And blnAddNew_ReceiptDetail Then
                txtFare.Text = CDbl(txtFare.Text).ToString(NUMBER_FORMAT_STRING)
                txtFareBuyer.Text = txtFare.Text
                txtFareProvider.Text = txtFare.Text
            Else
                txtFare.Text = CDbl(txtFare.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFareBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFareBuyer.LostFocus
        Try
            If IsNumeric(txtFareBuyer.Text) Then
                txtFareBuyer.Text = CDbl(txtFareBuyer.Text).ToString(NUMBER_FORMAT_STRING)

                ' Focus moves on to the commission percent after a valid buyer fare.
                txtCommPercent.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Like the other LostFocus handlers below, this reformats only numeric text with
    ''' NUMBER_FORMAT_STRING. Any error is swallowed, so invalid input stays in the box.
    ''' </summary>
    Private Sub txtFareBSR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFareBSR.LostFocus
        Try
            If IsNumeric(txtFareBSR.Text) Then
                txtFareBSR.Text = CDbl(txtFareBSR.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFareProvider_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFareProvider.LostFocus
        Try
            If IsNumeric(txtFareProvider.Text) Then
                txtFareProvider.Text = CDbl(txtFareProvider.Text).ToString(NUMBER_FORMAT_STRING)
            End If
            'dis moi tinh lai comm-provider, sau khi fware-provider bi thay doi
            If Not txtRoute.Text.Trim = "" And IsNumeric(txtFareProvider.Text) Then
                GetComm()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCommAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommAmount.LostFocus
        Try
            If IsNumeric(txtCommAmount.Text) Then
                txtCommAmount.Text = CDbl(txtCommAmount.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCommAmountProvider_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommAmountProvider.LostFocus
        Try
            If IsNumeric(txtCommAmountProvider.Text) Then
                txtCommAmountProvider.Text = CDbl(txtCommAmountProvider.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtVAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVAT.LostFocus
        Try
            If IsNumeric(txtVAT.Text) Then
                txtVAT.Text = CDbl(txtVAT.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtVATProvider_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATProvider.LostFocus
        Try
            If IsNumeric(txtVATProvider.Text) Then
                txtVATProvider.Text = CDbl(txtVATProvider.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    '//hien thi neu la them thi` copy sang customer & provider
    Private Sub txtTAX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTAX.LostFocus
        Try
            ' Outside add mode nothing happens, not even formatting. In add mode the tax is copied
            ' into the provider and customer tax boxes.
            If IsNumeric(txtTAX.Text) And blnAddNew_ReceiptDetail Then
                txtTAX.Text = CDbl(txtTAX.Text).ToString(NUMBER_FORMAT_STRING)
                txtTAXProvider.Text = CDbl(txtTAX.Text).ToString(NUMBER_FORMAT_STRING)
                txtTaxCustomer.Text = CDbl(txtTAX.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtTAXProvider_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTAXProvider.LostFocus
        Try
            If IsNumeric(txtTAXProvider.Text) Then
                txtTAXProvider.Text = CDbl(txtTAXProvider.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtTaxBSR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxBSR.LostFocus
        Try
            If IsNumeric(txtTaxBSR.Text) Then
                txtTaxBSR.Text = CDbl(txtTaxBSR.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

#End Region

End Class
