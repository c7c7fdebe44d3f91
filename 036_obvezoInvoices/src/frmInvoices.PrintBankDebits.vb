' Builds a bank debit note for the invoice voucher picked in the header grid, and either previews
' it in a viewer window or sends it straight to the printer. Both routines follow the same path.
' They read the voucher id from the active grid row and reject a negative amount. They prefill an
' input dialog with the agent's bank details (G side) and the customer's (N side), and let the
' user confirm or edit them. They then fetch the report rows for the voucher and bind those rows
' and the dialog values to the report as parameters. The bank type chosen in the dialog picks one
' of two report layouts, the second of which also takes branch and city for each side.
#Region "Imports"
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
#End Region

Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

#Region "Báo nợ ngân hàng"
    'Báo nợ ngân hàng
    Private Sub subInBaoNoNganHang()
        'Khai báo
        Dim frm As New frmInvoicesViewer
        ' The input dialog is created before anything else so its text boxes can be prefilled from
        ' the agent and customer data before it is shown; it is disposed in Finally even when the
        ' routine exits before showing it.
        Dim frmInput As New frmInBaoNoNH
        Dim nMaPhieu As Long
        ' G variables receive the agent-side values read back from the dialog and N variables the
        ' customer-side values; the branch and city ones are only consumed by the second layout.
        Dim sTenDV_G, sSoCMND_G, sNgayCap_G, sNoiCap_G, sSoTK_G, sTenNH_G, sChiNhanhG, sTinhTpG As String
        Dim sTenDV_N, sSoCMND_N, sNgayCap_N, sNoiCap_N, sSoTK_N, sTenNH_N, sChiNhanhN, sTinhTpN As String
        ' Both layouts are created on every call although only one is bound and shown, and both
        ' are closed and disposed at the end.
        Dim rpt As New rptBNNganHang
        Dim rptTech As New rptBNNHTechCom
        Dim myDS As New DataSet
        Dim myDSAgent As New DataSet
        Dim myDSCustomer As New DataSet
        Dim dblTemp As Decimal

        'kiem tra so tien neu < 0 -> thong bao khong cho phep in
        Dim rpt_doc As New ReportDocument
        Dim pvCollection As New ParameterValues
        Dim pvDiscreteValue As New ParameterDiscreteValue

        ' Any exception inside, such as non-numeric amount text or a failing data call, is
        ' reported through clsCommon.uError and does not leave this routine.
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' With no selection the routine stops at once; otherwise the voucher id comes from
            ' column 1 of the active row, and that is the voucher the report is built for.
            If fpsHeader_Sheet1.SelectionCount > 0 Then
                nMaPhieu = CLng(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1))
            Else
                Exit Sub
            End If
            ' CDec throws on empty or non-numeric text, which lands in the Catch block; zero
            ' passes this test, and only strictly negative amounts get the message and stop the
            ' routine.
            If CDec(txtTienNT.Text) < 0 Then
                Call clsCommon.uMsgboxInfo("Số tiền trên phiếu phải >0")
                Exit Sub
            End If
            ' The agent currently chosen in cboDaiLy supplies the G-side defaults; only the first
            ' returned row is read, and with no rows the dialog's G fields keep their initial
            ' contents.
            myDSAgent = clsInvoicesBUS.GetAgentData(cboDaiLy.SelectedValue)
            If myDSAgent.Tables(0).Rows.Count > 0 Then
                'Tin giao dich G
                frmInput.txtDoiviG.Text = myDSAgent.Tables(0).Rows(0).Item("NAME") & ""
                frmInput.txtSoTaiKhoanG.Text = myDSAgent.Tables(0).Rows(0).Item("ACCOUNT") & ""
                frmInput.txtNganHangG.Text = myDSAgent.Tables(0).Rows(0).Item("BANK") & ""
                frmInput.txtChinhNhanhG.Text = myDSAgent.Tables(0).Rows(0).Item("BRANCH") & ""
                frmInput.txtTinhTpG.Text = myDSAgent.Tables(0).Rows(0).Item("CITY") & ""
            End If
            'Lay thông tin của Khách hàng
            myDSCustomer = clsInvoicesBUS.GetCustomerData(txtMaDT.Text)
            ' Customer data is looked up by the code in txtMaDT, and only its first row prefills
            ' the N side; N-side branch and city are not prefilled and come only from what the
            ' user types in the dialog.
            If myDSCustomer.Tables(0).Rows.Count > 0 Then
                'Tin giao dich n
                frmInput.txtDonViN.Text = myDSCustomer.Tables(0).Rows(0).Item("TenKhachHang") & ""
                frmInput.txtSoTaiKhoanN.Text = myDSCustomer.Tables(0).Rows(0).Item("SoTaiKhoan") & ""
                frmInput.txtNganHangN.Text = myDSCustomer.Tables(0).Rows(0).Item("NganHang") & ""
            End If
            ' The dialog is modal, so execution waits here; any result other than OK ends the
            ' routine with no report built.
            frmInput.ShowDialog()
            If frmInput.DialogResult = Windows.Forms.DialogResult.OK Then
                'Gan tu phan nhap
                sTenDV_G = frmInput.txtDoiviG.Text
                sSoCMND_G = frmInput.txtSoCMNDG.Text
                ' Issue dates are handed to the report as dd/MM/yyyy text, so day 5 of month 3
                ' appears as 05/03 followed by the four-digit year, exactly as formatted here.
                sNgayCap_G = frmInput.dtNgayCapG.Value.Date.ToString("dd/MM/yyyy")
                sNoiCap_G = frmInput.txtNoiCapG.Text
                sSoTK_G = frmInput.txtSoTaiKhoanG.Text
                sTenNH_G = frmInput.txtNganHangG.Text
                sChiNhanhG = frmInput.txtChinhNhanhG.Text
                sTinhTpG = frmInput.txtTinhTpG.Text
                sTenDV_N = frmInput.txtDonViN.Text
                sSoCMND_N = frmInput.txtSoCMNDN.Text
                sNgayCap_N = frmInput.dtNgayCapN.Value.Date.ToString("dd/MM/yyyy")
                sNoiCap_N = frmInput.txtNoiCapN.Text
                sSoTK_N = frmInput.txtSoTaiKhoanN.Text
                sTenNH_N = frmInput.txtNganHangN.Text
                sChiNhanhN = frmInput.txtChiNhanhN.Text
                sTinhTpN = frmInput.txtTinhTpN.Text

                ' The amount text is converted to Decimal implicitly here, so it must parse the
                ' same way it did for CDec above.
                dblTemp = txtTienNT.Text
                'Them doan chuyen tien thanh bang chu
                Dim sTienBangChu As String
                ' The format ###########0 rounds to a whole number with no group separators, so an
                ' amount of 1234.56 reaches DocSo as 1235; DocSo also gets the currency code from
                ' txtMaTT, and its result becomes the TienBangChu_NT parameter.
                sTienBangChu = clsInvoicesBUS.DocSo(dblTemp.ToString("###########0"), txtMaTT.Text)
                ' Only the first table of the returned data set is bound to whichever layout is
                ' chosen.
                myDS = clsInvoicesBUS.GetDataBaoNoNHReport(nMaPhieu)
                ' Index 1 selects the rptBNNganHang layout and index 0 the rptBNNHTechCom layout;
                ' any other index, such as -1 when nothing is selected, builds and shows no
                ' report.
                If frmInput.cboLoaiNganHang.SelectedIndex = 1 Then 'Chuan quy
                    ' This layout takes thirteen parameters: six per side (name, ID number, issue
                    ' date, issue place, account, bank) plus the amount in words; every name
                    ' passed to ParameterFields.Item must exist in the report definition.
                    rpt.SetDataSource(myDS.Tables(0))
                    'Add paramaters
                    pvDiscreteValue.Value = sTenDV_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("DonVi_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoCMND_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("SoCMND_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNgayCap_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("NgayCap_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNoiCap_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("NoiCap_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoTK_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("TaiKhoan_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenNH_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("Nganhang_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenDV_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("DonVi_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoCMND_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("SoCMND_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNgayCap_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("NgayCap_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNoiCap_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("NoiCap_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoTK_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("TaiKhoan_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenNH_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("Nganhang_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTienBangChu
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("TienBangChu_NT").ApplyCurrentValues(pvCollection)
                    ' The paper size is set on the report object itself, so it goes with the
                    ' report into the viewer and any printing done from there.
                    rpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    ' The viewer only references rpt; it is safe to close rpt in Finally because
                    ' ShowDialog below does not return until the viewer is closed.
                    frm.CrystalReportViewer1.ReportSource = rpt
                    frm.CrystalReportViewer1.Zoom(0)
                    frm.Text = "In Báo nợ ngân hàng"
                    ' The wait cursor is restored before the modal viewer opens, since ShowDialog
                    ' blocks until the user closes the preview.
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    frm.ShowDialog()
                ElseIf frmInput.cboLoaiNganHang.SelectedIndex = 0 Then 'Techcom
                    ' This layout takes seventeen parameters: the same twelve side fields as the
                    ' first layout, plus branch and city for each side, plus the amount in words.
                    rptTech.SetDataSource(myDS.Tables(0))
                    'Add paramaters
                    pvDiscreteValue.Value = sTenDV_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("DonVi_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoCMND_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("SoCMND_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNgayCap_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("NgayCap_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNoiCap_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("NoiCap_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoTK_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TaiKhoan_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenNH_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("Nganhang_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sChiNhanhG
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("ChiNhanhG").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTinhTpG
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TinhTpG").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenDV_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("DonVi_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoCMND_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("SoCMND_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNgayCap_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("NgayCap_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNoiCap_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("NoiCap_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoTK_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TaiKhoan_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenNH_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("Nganhang_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sChiNhanhN
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("ChiNhanhN").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTinhTpN
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TinhTpN").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTienBangChu
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TienBangChu_NT").ApplyCurrentValues(pvCollection)
                    ' A4 is set here too, independently of the first layout, since each branch
                    ' configures only its own report object.
                    rptTech.PrintOptions.PaperSize = PaperSize.PaperA4
                    frm.CrystalReportViewer1.ReportSource = rptTech
                    frm.CrystalReportViewer1.Zoom(0)
                    frm.Text = "In Báo nợ ngân hàng"
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    ' The same viewer form serves both layouts; only its ReportSource differs
                    ' between the two branches.
                    frm.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ' Only the exception message is shown; nothing is displayed after a failure, and
            ' cleanup still runs in Finally.
            Call clsCommon.uError(ex.Message)
        Finally
            ' Finally runs on the early Exit Sub paths too, so every object created at the top is
            ' released even when no report was shown.
            frmInput.Dispose()
            frm.Dispose()
            ' Both layouts are closed and disposed although only one was bound, because both were
            ' created unconditionally at the start.
            rpt.Close()
            rpt.Dispose()
            rptTech.Close()
            rptTech.Dispose()
            rpt_doc.Close()
            rpt_doc.Dispose()
            frm = Nothing
            rpt = Nothing
            myDS = Nothing
        End Try
    End Sub

    'Báo nợ ngân hàng
    Private Sub subInBaoNoNganHang_nCopies(ByVal nCopies As Integer)
        'Khai báo
        Dim frmInput As New frmInBaoNoNH
        ' Same flow as the preview routine, but the chosen layout goes straight to the printer in
        ' nCopies copies, with no viewer window.
        Dim nMaPhieu As Long
        Dim sTenDV_G, sSoCMND_G, sNgayCap_G, sNoiCap_G, sSoTK_G, sTenNH_G, sChiNhanhG, sTinhTpG As String
        Dim sTenDV_N, sSoCMND_N, sNgayCap_N, sNoiCap_N, sSoTK_N, sTenNH_N, sChiNhanhN, sTinhTpN As String
        Dim rpt As New rptBNNganHang
        Dim rptTech As New rptBNNHTechCom
        Dim myDS As New DataSet
        Dim myDSAgent As New DataSet
        Dim myDSCustomer As New DataSet
        Dim dblTemp As Decimal
        'kiem tra so tien neu < 0 -> thong bao khong cho phep in
        Dim rpt_doc As New ReportDocument
        Dim pvCollection As New ParameterValues
        Dim pvDiscreteValue As New ParameterDiscreteValue

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' As in the preview routine, nothing happens without a selection, and the voucher id
            ' is taken from column 1 of the active row.
            If fpsHeader_Sheet1.SelectionCount > 0 Then
                nMaPhieu = CLng(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1))
            Else
                Exit Sub
            End If
            ' A non-numeric amount throws here and is reported by the Catch block; only negative
            ' amounts are refused with the message.
            If CDec(txtTienNT.Text) < 0 Then
                Call clsCommon.uMsgboxInfo("Số tiền trên phiếu phải >0")
                Exit Sub
            End If
            ' Agent and customer lookups prefill the dialog exactly as in the preview routine,
            ' reading only the first row of each result.
            myDSAgent = clsInvoicesBUS.GetAgentData(Me.cboDaiLy.SelectedValue)
            If myDSAgent.Tables(0).Rows.Count > 0 Then
                'Tin giao dich G
                frmInput.txtDoiviG.Text = myDSAgent.Tables(0).Rows(0).Item("NAME") & ""
                frmInput.txtSoTaiKhoanG.Text = myDSAgent.Tables(0).Rows(0).Item("ACCOUNT") & ""
                frmInput.txtNganHangG.Text = myDSAgent.Tables(0).Rows(0).Item("BANK") & ""
                frmInput.txtChinhNhanhG.Text = myDSAgent.Tables(0).Rows(0).Item("BRANCH") & ""
                frmInput.txtTinhTpG.Text = myDSAgent.Tables(0).Rows(0).Item("CITY") & ""
            End If
            'Lay thông tin của Khách hàng
            myDSCustomer = clsInvoicesBUS.GetCustomerData(Me.txtMaDT.Text)
            If myDSCustomer.Tables(0).Rows.Count > 0 Then
                'Tin giao dich n
                frmInput.txtDonViN.Text = myDSCustomer.Tables(0).Rows(0).Item("TenKhachHang") & ""
                frmInput.txtSoTaiKhoanN.Text = myDSCustomer.Tables(0).Rows(0).Item("SoTaiKhoan") & ""
                frmInput.txtNganHangN.Text = myDSCustomer.Tables(0).Rows(0).Item("NganHang") & ""
            End If
            ' Printing waits for the modal dialog; cancelling it means nothing is sent to the
            ' printer.
            frmInput.ShowDialog()
            If frmInput.DialogResult = Windows.Forms.DialogResult.OK Then
                'Gan tu phan nhap
                sTenDV_G = frmInput.txtDoiviG.Text
                sSoCMND_G = frmInput.txtSoCMNDG.Text
                sNgayCap_G = frmInput.dtNgayCapG.Value.Date.ToString("dd/MM/yyyy")
                sNoiCap_G = frmInput.txtNoiCapG.Text
                sSoTK_G = frmInput.txtSoTaiKhoanG.Text
                sTenNH_G = frmInput.txtNganHangG.Text
                sChiNhanhG = frmInput.txtChinhNhanhG.Text
                sTinhTpG = frmInput.txtTinhTpG.Text
                sTenDV_N = frmInput.txtDonViN.Text
                sSoCMND_N = frmInput.txtSoCMNDN.Text
                sNgayCap_N = frmInput.dtNgayCapN.Value.Date.ToString("dd/MM/yyyy")
                sNoiCap_N = frmInput.txtNoiCapN.Text
                sSoTK_N = frmInput.txtSoTaiKhoanN.Text
                sTenNH_N = frmInput.txtNganHangN.Text
                sChiNhanhN = frmInput.txtChiNhanhN.Text
                sTinhTpN = frmInput.txtTinhTpN.Text

                ' The amount is converted again after the dialog, and then rounded to whole units
                ' for DocSo.
                dblTemp = txtTienNT.Text
                'Them doan chuyen tien thanh bang chu
                Dim sTienBangChu As String
                ' For example an amount of 250000.4 is passed as 250000, with txtMaTT supplying
                ' the currency code.
                sTienBangChu = clsInvoicesBUS.DocSo(dblTemp.ToString("###########0"), txtMaTT.Text)
                myDS = clsInvoicesBUS.GetDataBaoNoNHReport(nMaPhieu)
                ' The bank type index chooses the layout as before; an index other than 0 or 1
                ' prints nothing and reports no error.
                If frmInput.cboLoaiNganHang.SelectedIndex = 1 Then
                    'Chuan quy
                    rpt.SetDataSource(myDS.Tables(0))
                    'Add paramaters
                    pvDiscreteValue.Value = sTenDV_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("DonVi_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoCMND_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("SoCMND_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNgayCap_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("NgayCap_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNoiCap_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("NoiCap_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoTK_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("TaiKhoan_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenNH_G
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("Nganhang_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenDV_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("DonVi_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoCMND_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("SoCMND_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNgayCap_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("NgayCap_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNoiCap_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("NoiCap_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoTK_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("TaiKhoan_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenNH_N
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("Nganhang_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTienBangChu
                    pvCollection.Add(pvDiscreteValue)
                    rpt.DataDefinition.ParameterFields.Item("TienBangChu_NT").ApplyCurrentValues(pvCollection)
                    ' The paper size must be set before PrintToPrinter, since the job is produced
                    ' straight away with no chance to change it in a viewer.
                    rpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    ' PrintToPrinter takes copies, collated, start page and end page, so only page
                    ' 1 is printed, nCopies times and collated; with nCopies = 2 that page comes
                    ' out twice.
                    rpt.PrintToPrinter(nCopies, True, 1, 1)
                    ' The cursor is reset only after PrintToPrinter returns, so the wait cursor
                    ' stays up while the job is produced.
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                ElseIf frmInput.cboLoaiNganHang.SelectedIndex = 0 Then
                    'Techcom
                    rptTech.SetDataSource(myDS.Tables(0))
                    'Add paramaters
                    pvDiscreteValue.Value = sTenDV_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("DonVi_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoCMND_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("SoCMND_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNgayCap_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("NgayCap_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNoiCap_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("NoiCap_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoTK_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TaiKhoan_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenNH_G
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("Nganhang_G").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sChiNhanhG
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("ChiNhanhG").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTinhTpG
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TinhTpG").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenDV_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("DonVi_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoCMND_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("SoCMND_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNgayCap_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("NgayCap_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sNoiCap_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("NoiCap_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sSoTK_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TaiKhoan_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTenNH_N
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("Nganhang_N").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sChiNhanhN
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("ChiNhanhN").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTinhTpN
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TinhTpN").ApplyCurrentValues(pvCollection)
                    'Add paramaters
                    pvDiscreteValue.Value = sTienBangChu
                    pvCollection.Add(pvDiscreteValue)
                    rptTech.DataDefinition.ParameterFields.Item("TienBangChu_NT").ApplyCurrentValues(pvCollection)
                    rptTech.PrintOptions.PaperSize = PaperSize.PaperA4
                    ' As in the first branch, only page 1 of this layout is printed, in nCopies
                    ' collated copies.
                    rptTech.PrintToPrinter(nCopies, True, 1, 1)

                    System.Windows.Forms.Cursor.Current = Cursors.Default
                End If
            End If
        Catch ex As Exception
            ' A failure while binding parameters or printing shows only the message; copies
            ' already handed to the printer are not withdrawn.
            Call clsCommon.uError(ex.Message)
        Finally
            ' There is no viewer form in this routine, so only the dialog and the two layouts are
            ' released here.
            frmInput.Dispose()
            rpt.Close()
            rpt.Dispose()
            rptTech.Close()
            rptTech.Dispose()
            rpt_doc.Close()
            rpt_doc.Dispose()
            rpt = Nothing
            myDS = Nothing
        End Try
    End Sub
#End Region


End Class
