' Builds and shows print previews of the receipt selected in the receipt grid, and reformats
' numeric text boxes when they lose focus. subIn and subInSaleOff follow the same path: they read
' the receipt ID from the active grid row, fetch DataSets through clsReceiptBUS, bind them to a
' typed Crystal report, push header text through report parameters, and open the report modally in
' frmReceiptViewer. Both dispose the viewer and report in Finally only after the dialog closes.
' CutText and GetNumOnly are string helpers for fixed-column text and loosely formatted numbers.
Imports obvezo.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Common functions"

    ''' <summary>
    ''' PrintType is passed unchanged to the main-report, payment and fee queries, so all three
    ''' datasets describe the same receipt variant. The report needs the subreports
    ''' rptReceiptPayments.rpt and rptReceiptFees.rpt and the parameters set below; a name that does
    ''' not match raises an error, which the outer Catch shows in a message box.
    ''' </summary>
    Private Sub subIn(ByVal PrintType As Integer)
        Dim frmViewer As New frmReceiptViewer
        Dim i As Integer
        Dim lngID As Int64
        Dim rptMainReceipt As New rptReceipts
        Dim dtsData As New DataSet
        Dim dtsData1 As New DataSet
        Dim dtsData2 As New DataSet
        Dim strTitle As String = ""
        Dim strPaxName As String = ""
        Dim strSaler As String
        Dim booHCM As Boolean = False
        Dim arrSuperior() As String
        Dim rptDoc As New ReportDocument
        Dim pvValue As New ParameterValues
        Dim pdvNamePV As New ParameterDiscreteValue

        Try

            Cursor.Current = Cursors.WaitCursor
            ' With no selection the method returns at once, but Finally still runs and disposes
            ' the objects created above. The ID is read from column 1 of the active row, not of
            ' the selection.
            If fpsReceipt_Sheet1.SelectionCount > 0 Then
                lngID = CInt(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1))
            Else
                Return
            End If

            ' Later steps read indexes 0 to 3 of this array, so it must hold at least four
            ' entries, or the header step throws into the outer Catch.
            arrSuperior = clsCommon.GetSuperiorAirlines(CStr(cboAgent.SelectedValue))


            dtsData = clsReceiptBUS.GetDataMainReport(lngID, PrintType, chkPrintAll.Checked)
            dtsData1 = clsReceiptBUS.GetDataSubReport(lngID, PrintType)

            ' The fee subreport source depends on the agent's COMM_HIDE setting: GetReceiptFee is
            ' used when CheckInHoaHong returns True, GetReceiptFee_NotComm otherwise.
            If clsReceiptBUS.CheckInHoaHong(cboAgent.SelectedValue, "COMM_HIDE") = True Then
                dtsData2 = clsReceiptBUS.GetReceiptFee(lngID, PrintType, chkPrintAll.Checked)
            Else

                dtsData2 = clsReceiptBUS.GetReceiptFee_NotComm(lngID, PrintType, chkPrintAll.Checked)
            End If
            strSaler = clsReceiptBUS.GetEmployName(txtUser.Text)

            rptMainReceipt.SetDataSource(dtsData.Tables(0))
            rptMainReceipt.OpenSubreport("rptReceiptPayments.rpt").SetDataSource(dtsData1.Tables(0))
            rptMainReceipt.OpenSubreport("rptReceiptFees.rpt").SetDataSource(dtsData2.Tables(0))

            ' booHCM becomes True as soon as any ticket row's column 0 does not begin with "738".
            ' One such ticket is enough to switch the header layout below, even if every other
            ' ticket matches.
            For i = 0 To fpsTicket_Sheet1.RowCount - 1
                If (Mid(fpsTicket_Sheet1.GetText(i, 0), 1, 3) <> "738") Then
                    booHCM = True
                End If
            Next i
            ' Debit receipts and receipts flagged above use a layout where SuperiorName holds the
            ' agent line (index 3), AgentCode is blanked and AgentName carries the agent's VAT
            ' code. Otherwise each of the four parameters gets its own entry from arrSuperior (0
            ' to 3).
            If chkKhachNo.Checked = True Or booHCM = True Then
                'truong hop mot chung tu co nhieu ve
                pdvNamePV.Value = "Đại lý : " & arrSuperior(3)
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("SuperiorName").ApplyCurrentValues(pvValue)
                pdvNamePV.Value = "Mã số Đại lý : " & arrSuperior(2)
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("SuperiorVatcode").ApplyCurrentValues(pvValue)
                pdvNamePV.Value = ""
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("AgentCode").ApplyCurrentValues(pvValue)
                pdvNamePV.Value = "Mã số thuế: " & clsReceiptBUS.GetAgentVatCode(CStr(cboAgent.SelectedValue))
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("AgentName").ApplyCurrentValues(pvValue)
            Else
                pdvNamePV.Value = arrSuperior(0)
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("SuperiorName").ApplyCurrentValues(pvValue)
                pdvNamePV.Value = "Mã số thuế (Vat Code): " & arrSuperior(1)
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("SuperiorVatcode").ApplyCurrentValues(pvValue)
                pdvNamePV.Value = "Mã số Đại lý : " & arrSuperior(2)
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("AgentCode").ApplyCurrentValues(pvValue)
                pdvNamePV.Value = "Đại lý : " & arrSuperior(3)
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("AgentName").ApplyCurrentValues(pvValue)

            End If

            ' Put visual ID in report 
            pdvNamePV.Value = arrSuperior(2)
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("KyHieu").ApplyCurrentValues(pvValue)

            pdvNamePV.Value = strSaler
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("Saler").ApplyCurrentValues(pvValue)

            ' Copyright
            pdvNamePV.Value = "© Copyright 2007-2008 Northwind Solutions Ltd., All rights reserved. Tel +00 0 0000000"
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("c").ApplyCurrentValues(pvValue)

            ' The debit flag takes priority over the receipt type. When cboType holds something
            ' other than S, R or V, strTitle stays empty and TieuDe is set to an empty string.
            If chkKhachNo.Checked = True Then
                strTitle = "GIẤY NHẬN NỢ (DEBIT RECEIPT)"
            Else
                If cboType.Text.ToString = "S" Then
                    strTitle = "PHIẾU THU TIỀN CƯỚC VẬN CHUYỂN (SALE RECEIPT)"
                ElseIf cboType.Text.ToString = "R" Then
                    strTitle = "PHIẾU CHI HOÀN TIỀN VÉ (REFUND RECEIPT)"
                ElseIf cboType.Text.ToString = "V" Then
                    strTitle = "HÓA ĐƠN VÉ HỦY (VOID RECEIPT)"
                End If
            End If
            pdvNamePV.Value = strTitle
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(pvValue)
            strPaxName = clsReceiptBUS.GetPaxName(lngID, chkPrintAll.Checked)
            pdvNamePV.Value = strPaxName
            pvValue.Add(pdvNamePV)
            ' If setting PaxName from the looked-up passenger names fails, the value is replaced
            ' by the customer name followed by " 'S PAXNAMES" and applied again. An error on that
            ' second attempt goes to the outer Catch.
            Try

                rptMainReceipt.DataDefinition.ParameterFields("PaxName").ApplyCurrentValues(pvValue)
            Catch ex As Exception
                pdvNamePV.Value = txtCustomerName.Text & " 'S PAXNAMES"
                pvValue.Add(pdvNamePV)
                rptMainReceipt.DataDefinition.ParameterFields("PaxName").ApplyCurrentValues(pvValue)
            End Try

            ' Set Report A4
            rptMainReceipt.PrintOptions.PaperSize = CType(PaperSize.PaperA4, PaperSize)
            frmViewer.CrystalReportViewer1.ReportSource = rptMainReceipt
            frmViewer.CrystalReportViewer1.Zoom(0)
            frmViewer.Text = "Print Receipt"
            ' Print and export buttons are shown only when CheckPrintPOST returns True for this
            ' receipt. Otherwise the user can preview the receipt but not print or export it from
            ' the viewer.
            If clsReceiptBUS.CheckPrintPOST(lngID) Then
                frmViewer.CrystalReportViewer1.ShowPrintButton = True
                frmViewer.CrystalReportViewer1.ShowExportButton = True
            Else
                frmViewer.CrystalReportViewer1.ShowPrintButton = False
                frmViewer.CrystalReportViewer1.ShowExportButton = False
            End If

            Cursor.Current = Cursors.Default
            ' ShowDialog blocks until the viewer closes, so the disposal in Finally cannot free
            ' the report while it is still on screen.
            frmViewer.ShowDialog()

        Catch exp As Exception
            MsgBox(exp.Message)
        Finally
            frmViewer.Dispose()
            rptMainReceipt.Close()
            rptMainReceipt.Dispose()
            rptDoc.Close()
            rptDoc.Dispose()
            frmViewer = Nothing
            rptMainReceipt = Nothing
            dtsData = Nothing
            dtsData1 = Nothing
            dtsData2 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the sale-off invoice the same way subIn builds a receipt, but with a single dataset
    ''' and no subreports. Its parameter values come mostly from the form's own fields. Errors are
    ''' reported through clsCommon.uError instead of a message box.
    ''' </summary>
    Private Sub subInSaleOff()
        Dim frmViewer As New frmReceiptViewer
        Dim lngID As Int64
        Dim rptMainReceipt As New rptSaleOff
        Dim dtsData As New DataSet
        Dim strSaler As String
        Dim rptDoc As New ReportDocument
        Dim pvValue As New ParameterValues
        Dim pdvNamePV As New ParameterDiscreteValue
        Try

            Cursor.Current = Cursors.WaitCursor
            If fpsReceipt_Sheet1.SelectionCount > 0 Then
                lngID = CInt(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1))
            Else
                Return
            End If

            ' The ID is narrowed with CInt before it is passed here and to CheckPrintPOST. IDs
            ' beyond the Integer range therefore fail in conversion and are reported by the Catch.
            dtsData = clsReceiptBUS.GetDataSaleOff(CInt(lngID), chkPrintAll.Checked)

            strSaler = clsReceiptBUS.GetEmployName(txtUser.Text)
            rptMainReceipt.SetDataSource(dtsData.Tables(0))

            ' Put data into report
            pdvNamePV.Value = cboAgent.Text
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("Agent").ApplyCurrentValues(pvValue)

            ' The issue date is written in words with unpadded numbers; for example, day 5 of
            ' month 3 gives "Ngày 5 tháng 3 năm " followed by the year.
            pdvNamePV.Value = "Ngày " & dtIssueDate.Value.Day & " tháng " & dtIssueDate.Value.Month & " năm " & dtIssueDate.Value.Year
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("Ngay").ApplyCurrentValues(pvValue)

            pdvNamePV.Value = strSaler
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("Saler").ApplyCurrentValues(pvValue)

            ' Sophieu and Tenkhach are copied from the form's text boxes, not reloaded for the
            ' selected ID, so they show whatever those boxes currently hold.
            pdvNamePV.Value = txtReCeiptNbr.Text
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("Sophieu").ApplyCurrentValues(pvValue)

            pdvNamePV.Value = txtCustomerName.Text
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("Tenkhach").ApplyCurrentValues(pvValue)

            ' Copyright
            pdvNamePV.Value = "© Copyright 2007-2008 Northwind Solutions Ltd., All rights reserved. Tel +00 0 0000000"
            pvValue.Add(pdvNamePV)
            rptMainReceipt.DataDefinition.ParameterFields("c").ApplyCurrentValues(pvValue)

            ' Set Report A4
            rptMainReceipt.PrintOptions.PaperSize = CType(PaperSize.PaperA4, PaperSize)
            frmViewer.CrystalReportViewer1.ReportSource = rptMainReceipt

            frmViewer.CrystalReportViewer1.Zoom(0)
            frmViewer.Text = "Print Sale Off Invoices"

            If clsReceiptBUS.CheckPrintPOST(CInt(lngID)) Then
                frmViewer.CrystalReportViewer1.ShowPrintButton = True
                frmViewer.CrystalReportViewer1.ShowExportButton = True
            Else
                frmViewer.CrystalReportViewer1.ShowPrintButton = False
                frmViewer.CrystalReportViewer1.ShowExportButton = False
            End If

            Cursor.Current = Cursors.Default
            frmViewer.ShowDialog()
        Catch exp As Exception
            clsCommon.uError(exp.Message)
        Finally
            frmViewer.Dispose()
            rptMainReceipt.Close()
            rptMainReceipt.Dispose()
            rptDoc.Close()
            rptDoc.Dispose()
            frmViewer = Nothing
            rptMainReceipt = Nothing
            dtsData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the trimmed substring at column lngCol, of width lngLength, from line lngRow
    ''' (1-based) of CRLF-separated text. For example, "A" CRLF "BCDEF" CRLF with row 2, column 2
    ''' and length 3 returns "CDE". Only lines that end in CRLF are counted, so a final line without
    ''' a terminator is never reached. On any error it reports through uError and returns an empty
    ''' string.
    ''' </summary>
    Private Function CutText(ByVal inpText As String, _
                            ByVal lngRow As Long, _
                            ByVal lngCol As Long, _
                            ByVal lngLength As Long) As String
        Dim tempRes As String
        Dim currLine As Integer
        Dim tempPos As Integer
        Dim currText As String
        Try
            currLine = 1
            tempRes = ""

            tempPos = InStr(inpText, vbCrLf)
            ' Each pass consumes one line and moves currLine up, so the loop stops with currText
            ' holding line lngRow, or the last terminated line if the text has fewer lines.
            Do While (tempPos > 0) And (currLine <= lngRow)
                currLine = currLine + 1
                currText = Mid(inpText, 1, tempPos - 1)
                ' A leading tab becomes eight spaces so that column positions count as on a
                ' fixed-width printout. A tab then found at position 9 gets a further expansion.
                If (Mid(currText, 1, 1) = vbTab) Then
                    currText = Space(8) & Mid(currText, 2)
                End If
                If (Mid(currText, 9, 1) = vbTab) Then
                    currText = Space(16) & Mid(currText, 2)
                End If
                inpText = Mid(inpText, tempPos + 2)
                tempPos = InStr(inpText, vbCrLf)
            Loop
            tempRes = Trim(Mid(currText, lngCol, lngLength))
        Catch exp As Exception
            clsCommon.uError(exp.Message)
        End Try
        Return tempRes
    End Function

    ''' <summary>
    ''' Keeps only digits and periods and converts the result. For example, "USD 1,250.50" becomes
    ''' "1250.50", which is 1250.5. Any conversion failure returns 0, including text with two
    ''' periods such as "1.2.3". A string longer than 255 characters overflows the Byte length and
    ''' also returns 0.
    ''' </summary>
    Private Function GetNumOnly(ByVal st As String) As Double
        Dim i As Byte
        Dim j As String
        Dim k As Byte
        Dim l As String
        Try

            k = Len(st)
            For i = 1 To k
                j = Mid(st, i, 1)
                If InStr("0123456789.", j) > 0 Then
                    l = l & j
                End If
            Next i
            Return CDbl(l)
        Catch exp As Exception
            Return 0.0
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Rewrites the field with NUMBER_FORMAT_STRING when its text is numeric and leaves non-numeric
    ''' text as typed. The handlers below apply the same rule to the other charge, penalty and
    ''' weight fields.
    ''' </summary>
    Private Sub txtCharge_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCharge.LostFocus
        Try
            If IsNumeric(txtCharge.Text) Then
                txtCharge.Text = CDbl(txtCharge.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            'No need to do nothing here
        End Try
    End Sub

    Private Sub txtChargeBSR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChargeBSR.LostFocus
        Try
            If IsNumeric(txtChargeBSR.Text) Then
                txtChargeBSR.Text = CDbl(txtChargeBSR.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            'No need to do nothing here
        End Try
    End Sub

    Private Sub txtChargeProvider_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChargeProvider.LostFocus
        Try
            If IsNumeric(txtChargeProvider.Text) Then
                txtChargeProvider.Text = CDbl(txtChargeProvider.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            'No need to do nothing here
        End Try
    End Sub

    Private Sub txtPenalty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenalty.LostFocus
        Try
            If IsNumeric(txtPenalty.Text) Then
                txtPenalty.Text = CDbl(txtPenalty.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            'No need to do nothing here
        End Try
    End Sub

    Private Sub txtPenaltyBSR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyBSR.LostFocus
        Try
            If IsNumeric(txtPenaltyBSR.Text) Then
                txtPenaltyBSR.Text = CDbl(txtPenaltyBSR.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            'No need to do nothing here
        End Try
    End Sub

    Private Sub txtPenaltyProvider_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyProvider.LostFocus
        Try
            If IsNumeric(txtPenaltyProvider.Text) Then
                txtPenaltyProvider.Text = CDbl(txtPenaltyProvider.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            'No need to do nothing here
        End Try
    End Sub

    ''' <summary>
    ''' Weight uses the same NUMBER_FORMAT_STRING as the money fields, so it is shown with the same
    ''' number formatting.
    ''' </summary>
    Private Sub txtWeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWeight.LostFocus
        Try
            If IsNumeric(txtWeight.Text) Then
                txtWeight.Text = CDbl(txtWeight.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            'No need to do nothing here
        End Try
    End Sub

End Class
