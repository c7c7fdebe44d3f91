' Builds a Crystal Reports document of type rptCTGhiSo and either shows it or prints it, and
' handles keyboard and grid events on the invoice form. Both print routines fetch rows from
' clsInvoicesBUS using the selected voucher type, the selected agent and txtSoCTGS. They then fill
' three report parameters from agent lookups and from the creator of the active fpsHeader row. One
' routine shows the result in a modal frmInvoicesViewer; the other sends it straight to the
' printer. The other handlers share the fpsHeader active row, column 3 check marks, and the
' form-level DiaChi, strUserName, strAgentCode and strDieuKien values.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.SqlClient

Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
#End Region

#Region "PrintReport"
    ''' <summary>
    ''' Shows the report in a modal viewer and releases the viewer and the report afterwards.
    ''' </summary>
    Private Sub subInPhieuKeToan()
        Dim rptForm As New frmInvoicesViewer()
        Dim rpt As New rptCTGhiSo
        Dim ds As New DataSet
        Dim ogj As String
        Dim myReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim PValues As New ParameterValues()
        Dim PDValue As New ParameterDiscreteValue()
        Dim intPiece As Long
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Exit Sub inside Try still runs Finally, so the viewer and report are disposed even
            ' when no voucher number is entered.
            If (txtSoCTGS.Text.Trim = "") Then Exit Sub

            ' DiaChi is a form-level field, so each print overwrites the value other code in the
            ' form may read.
            DiaChi = clsInvoicesBUS.GetAgentAddress(cboDaiLy.SelectedValue)
            Dim ogc As String = clsInvoicesBUS.GetAgentCompany(cboDaiLy.SelectedValue)
            ' Column 1 of the active header row is passed to GetCreatedName, so the active row
            ' must match the voucher in txtSoCTGS.
            intPiece = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1)

            ds = clsInvoicesBUS.GetDataCTGhiSoReport(cboLoaiCT.SelectedValue, cboDaiLy.SelectedValue, txtSoCTGS.Text)
            ' Only the first table of the returned DataSet is bound to the report.
            rpt.SetDataSource(ds.Tables(0))


            ' One PDValue and one PValues object are reused for every parameter; Clear before each
            ' Add keeps exactly one value per ApplyCurrentValues call.
            PDValue.Value = ogc
            PValues.Add(PDValue)
            rpt.DataDefinition.ParameterFields("SuperiorName").ApplyCurrentValues(PValues)

            PValues.Clear()
            PDValue.Value = DiaChi
            PValues.Add(PDValue)
            rpt.DataDefinition.ParameterFields("AgentName").ApplyCurrentValues(PValues)

            PValues.Clear()
            PDValue.Value = clsInvoicesBUS.GetCreatedName(intPiece, strUserName)
            PValues.Add(PDValue)
            rpt.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(PValues)

            rpt.PrintOptions.PaperSize = PaperSize.PaperA4

            rptForm.CrystalReportViewer1.ReportSource = rpt
            rptForm.Text = "In Phiếu kế toán khác"
            Cursor.Current = Cursors.Default
            ' ShowDialog blocks until the viewer closes, so Finally disposes the report only after
            ' the user is done with it.
            rptForm.ShowDialog()

        Catch ex As Exception
            ' Any failure is reported by message only, and Finally still releases the report
            ' objects.
            clsCommon.uError(ex.Message)
        Finally
            rptForm.Dispose()
            rptForm = Nothing
            rpt.Close()
            rpt.Dispose()
            rpt = Nothing
            ds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same data and parameter steps as subInPhieuKeToan, but prints nCopies copies
    ''' without showing a viewer.
    ''' </summary>
    Private Sub subInPhieuKeToan_nCopies(ByVal nCopies As Integer)
        Dim rpt As New rptCTGhiSo
        Dim ds As New DataSet
        Dim ogj As String
        Dim myReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim PValues As New ParameterValues()
        Dim PDValue As New ParameterDiscreteValue()
        Dim intPiece As Long
        Try
            Cursor.Current = Cursors.WaitCursor
            If (txtSoCTGS.Text.Trim = "") Then Exit Sub

            DiaChi = clsInvoicesBUS.GetAgentAddress(cboDaiLy.SelectedValue)
            Dim ogc As String = clsInvoicesBUS.GetAgentCompany(cboDaiLy.SelectedValue)
            intPiece = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1)

            ds = clsInvoicesBUS.GetDataCTGhiSoReport(cboLoaiCT.SelectedValue, cboDaiLy.SelectedValue, txtSoCTGS.Text)
            rpt.SetDataSource(ds.Tables(0))


            PDValue.Value = ogc
            PValues.Add(PDValue)
            rpt.DataDefinition.ParameterFields("SuperiorName").ApplyCurrentValues(PValues)

            PValues.Clear()
            PDValue.Value = DiaChi
            PValues.Add(PDValue)
            rpt.DataDefinition.ParameterFields("AgentName").ApplyCurrentValues(PValues)

            PValues.Clear()
            PDValue.Value = clsInvoicesBUS.GetCreatedName(intPiece, strUserName)
            PValues.Add(PDValue)
            rpt.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(PValues)

            rpt.PrintOptions.PaperSize = PaperSize.PaperA4

            ' Arguments are copies, collated, start page 1 and end page 1. For example, nCopies =
            ' 3 prints page 1 three times, and later pages are not printed.
            rpt.PrintToPrinter(nCopies, True, 1, 1)

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            clsCommon.uError(ex.Message)
        Finally
            rpt.Close()
            rpt.Dispose()
            rpt = Nothing
            ds = Nothing
        End Try
    End Sub
#End Region

#Region "Trans Management"
    Private Sub btnThanhToan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThanhToan.Click
        Dim frm As frmThanhToanVe
        Try
            ' Passes the agent code, the text in column 2 of the active header row, the user and
            ' txtMaDT to the payment dialog.
            frm = New frmThanhToanVe(strAgentCode, fpsHeader_Sheet1.GetText(fpsHeader_Sheet1.ActiveRowIndex, 2), strUserName, txtMaDT.Text)
            frm.ShowDialog()
            frm.Dispose()
            ' Reloads the header grid with strDieuKien only after the dialog has closed.
            LoadHeader(strDieuKien)
        Catch ex As Exception
            MsgBox("Thanhtoan: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Validating"
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboDaiLy.KeyPress, cboLoaiCT.KeyPress, txtSoCT.KeyPress, dtNgayCT.KeyPress, txtMaDT.KeyPress, txtHoTen.KeyPress, txtDienGiai.KeyPress, txtSoCTGS.KeyPress, dtNgayCTGS.KeyPress, txtTienNT.KeyPress, txtTienVND.KeyPress, txtTyGia.KeyPress, txtKemTheo.KeyPress, txtHopDong.KeyPress, txtMaTT.KeyPress, txtDiaChi.KeyPress, txtCustomerName.KeyPress
        ' Enter moves focus forward to the next tab stop, wrapping at the end, so the listed
        ' fields can be filled without Tab.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
#End Region

#Region "Control Events Handling"
    Private Sub txtSoCT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoCT.KeyDown
        ' KeyDown fires before KeyPress, so the copy into txtSoCTGS happens before
        ' Control_KeyPress moves focus. It happens only while btnGhi is enabled.
        If btnGhi.Enabled = True Then
            If e.KeyCode = Keys.Enter Then
                txtSoCTGS.Text = txtSoCT.Text
            End If
        End If
    End Sub
#Region "Validating Numeric Data"
    Private Sub txtTyGia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTyGia.LostFocus
        ' Non-numeric text is left as typed; numeric text is rewritten with NUMBER_FORMAT_STRING.
        If IsNumeric(txtTyGia.Text) Then
            txtTyGia.Text = CDec(txtTyGia.Text).ToString(NUMBER_FORMAT_STRING)
        End If
    End Sub
#End Region

    Private Sub dtNgayCT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtNgayCT.KeyDown
        ' Like txtSoCT, Enter copies the date into dtNgayCTGS only while btnGhi is enabled.
        If (e.KeyCode = Keys.Enter) And (btnGhi.Enabled = True) Then
            dtNgayCTGS.Value = dtNgayCT.Value
        End If
    End Sub
#End Region

    Private Sub fpsHeader_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpsHeader.KeyDown
        If e.KeyCode = Keys.Space Then
            ' Space inverts the check value in column 3 of the active row.
            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 3, Not fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 3))
        End If
    End Sub

    Private Sub chkCheckAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckAll.CheckedChanged
        Dim i As Integer
        ' Unchecking chkCheckAll clears column 3 in every row as well, because each row gets the
        ' box's current state.
        For i = 0 To fpsHeader_Sheet1.Rows.Count - 1
            fpsHeader_Sheet1.SetValue(i, 3, chkCheckAll.Checked)
        Next
    End Sub
End Class
