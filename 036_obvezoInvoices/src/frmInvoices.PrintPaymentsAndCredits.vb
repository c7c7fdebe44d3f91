' Builds the rptInvoices Crystal report for the voucher header in the fpsHeader grid, then either
' prints it or shows it in a viewer dialog. All three routines take the same path. They read the
' header ID from column 1 of the active row and the agent's name, address and company from
' cboDaiLy. They check the amounts in txtTienNT and txtTienVND and turn them into text with DocSo.
' Then they load the main and subreport data sets by that ID and push one set of named report
' parameters. The routines differ only in the heading texts, the nộp/nhận word and whether the
' report goes to the printer or to frmInvoicesViewer. Finally blocks release the report on every
' exit.
Imports obvezo.Utilities
Imports obvezo.ReportDataSource
Imports obvezo.Invoices.clsInvoicesBUS

Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

#Region " In Phieu thu truong hop Header "

	 ''' <summary>
	 ''' Prints nCopies of the payment voucher for the active header row, using the receiver
	 ''' wording. It returns without printing when nothing is selected or the foreign amount is
	 ''' negative. Any exception is shown through clsCommon.uError, including a non-numeric amount
	 ''' box or a parameter name the report lacks.
	 ''' </summary>
	 Private Sub subInPhieuChi_nCopies(ByVal nCopies As Integer)
		 Dim objMainReport As New rptInvoices   'Phieu hach toan cac con so
		 ' These heading strings are the only voucher-specific part; each one goes into the report
		 ' parameter of the matching name further down.
		 Dim strDaiLy, strDiaChi, strCongty, strTieuDe, strMau, _
		 strCanCu, strHoten_Tittle, strLydo_Tittle, _
		 strTienBangChu_NT As String
		 Dim dstMainReportas As New DataSet
		 Dim dstSubReport1 As New DataSet
		 Dim dstSubReport2 As New DataSet
		 Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
		 Dim paraValues As New CrystalDecisions.Shared.ParameterValues
		 Dim paraValue As New CrystalDecisions.Shared.ParameterDiscreteValue
		 Dim lngHeaderID As Long

		Try
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			' The guard only checks that something is selected. The ID is always read from column
			' 1 of the active row, and a blank or non-numeric cell makes CType throw into the
			' Catch.
			If fpsHeader_Sheet1.SelectionCount <= 0 Then
				Exit Sub
			Else
				lngHeaderID = CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1), Long)
			End If

			strDaiLy = cboDaiLy.Text
			' The address and company are looked up by the combo's SelectedValue, while the agent
			' name printed on the report is the combo's display text.
			strDiaChi = GetAgentAddress(CType(cboDaiLy.SelectedValue, String))
			strCongty = GetAgentCompany(CType(cboDaiLy.SelectedValue, String))

			'In Thong tin header
			strTieuDe = "PHIẾU CHI"
			strMau = "Mẫu số 02-TT"
			strCanCu = "(Ban hành theo QĐ số 15/2006/QĐ-BTC ngày 20/03/2006 của Bộ trưởng BTC)"
			strHoten_Tittle = "Họ tên người nhận tiền"
			strLydo_Tittle = "Lý do chi"
			' Value for the Nguoi_nop_nhan_tien parameter; both bank routines pass nộp there
			' instead.
			strTienBangChu_NT = "nhận"

			' CDec throws on empty or non-numeric text, which lands in the Catch. Only a negative
			' amount stops here, so a zero amount still prints, and only txtTienNT is tested.
			If CDec(txtTienNT.Text) < 0 Then
				clsCommon.uMsgboxInfo("Số tiền trên phiếu phải >0")
				Exit Sub
			End If

			'doc so ngoai te
			Dim strSoDocBangChuNgoaiTe As String = DocSo(CDec(txtTienNT.Text).ToString("###########0"), txtMaTT.Text)
			' The format rounds to a whole number with no digit grouping, so 1234.56 becomes
			' "1235" and 0 stays "0". DocSo gets that digit string plus the currency code from
			' txtMaTT, or đồng for the VND amount.
			Dim strSoDocBangChu As String = DocSo(CDec(txtTienVND.Text).ToString("###########0"), "đồng")

			' All three data sets are keyed by the same header ID. Both subreports are filled from
			' separate calls to GetDataSubReport, so rptHachToan and rptHachToan_Add receive the
			' same query result.
			dstMainReportas = GetDataMainReport(lngHeaderID)
			dstSubReport1 = GetDataSubReport(lngHeaderID)
			dstSubReport2 = GetDataSubReport(lngHeaderID)


			' Only the first table of each data set is bound, so a data set without tables throws
			' here. The subreport names must match subreports embedded in rptInvoices, or
			' OpenSubreport fails.
			objMainReport.SetDataSource(dstMainReportas.Tables(0))    'Datasource backhound
			objMainReport.OpenSubreport("rptHachToan.rpt").SetDataSource(dstSubReport1.Tables(0))
			objMainReport.OpenSubreport("rptHachToan_Add.rpt").SetDataSource(dstSubReport2.Tables(0))

			' Each name given to ParameterFields must exist in rptInvoices; an unknown name fails
			' the lookup and the Catch reports it.
			paraValue.Value = strCongty
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("TenCongty").ApplyCurrentValues(paraValues)

			paraValue.Value = strDaiLy
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(paraValues)

			paraValue.Value = strDiaChi
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("DiaChi").ApplyCurrentValues(paraValues)

			paraValue.Value = strTieuDe
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(paraValues)

			paraValue.Value = strMau
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("Mau").ApplyCurrentValues(paraValues)

			paraValue.Value = strCanCu
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("CanCu").ApplyCurrentValues(paraValues)

			paraValue.Value = strHoten_Tittle
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("Hoten_Tittle").ApplyCurrentValues(paraValues)

			paraValue.Value = strLydo_Tittle
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("Lydo_Tittle").ApplyCurrentValues(paraValues)

			paraValue.Value = strSoDocBangChuNgoaiTe
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("TienBangChu_NT").ApplyCurrentValues(paraValues)

			paraValue.Value = strSoDocBangChu
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("TienBangChu").ApplyCurrentValues(paraValues)

			paraValue.Value = strTienBangChu_NT
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("Nguoi_nop_nhan_tien").ApplyCurrentValues(paraValues)

			' The creator name comes from the business layer by header ID, with the current user
			' name also passed in, rather than from a form control.
			paraValue.Value = clsInvoicesBUS.GetCreatedName(lngHeaderID, Me.strUserName)
			paraValues.Add(paraValue)
			objMainReport.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(paraValues)

			objMainReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4

			' The arguments are copy count, collated, start page 1 and end page 1, so only the
			' first page of each copy is printed.
			objMainReport.PrintToPrinter(nCopies, True, 1, 1)

			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Catch ex As Exception
			clsCommon.uError(ex.Message)
		Finally
			' Finally runs on success, on failure and after either Exit Sub above, so the report
			' is closed and disposed even when nothing was printed.
			objMainReport.Close()
			objMainReport.Dispose()
			rptDocument.Dispose()
			objMainReport = Nothing
			dstMainReportas = Nothing
			dstSubReport1 = Nothing
		End Try
	End Sub

	''' <summary>
	''' Shows the report in a modal frmInvoicesViewer instead of printing it. It uses the bank-order
	''' heading, form number 01-TT and nộp as the payer/receiver word. Selection, the amount check,
	''' data loading and the parameter set are the same as in subInPhieuChi_nCopies apart from those
	''' texts.
	''' </summary>
	Private Sub subInBaoCoNganHang()
        ' Created before the Try so that Finally can dispose it on every path, including the early
        ' exits.
        Dim frmInvoicesViewer As New frmInvoicesViewer
		Dim objMainReport As New rptInvoices   'Phieu hach toan cac con so
        Dim strDaiLy, strDiaChi, strCongty, strTieuDe, strMau, _
        strCanCu, strHoten_Tittle, strLydo_Tittle As String
		Dim dstMainReportas As New DataSet
		Dim dstSubReport1 As New DataSet
		Dim dstSubReport2 As New DataSet
		Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
		Dim paraValues As New CrystalDecisions.Shared.ParameterValues
		Dim paraValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim lngHeaderID As Long

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If fpsHeader_Sheet1.SelectionCount <= 0 Then
                Exit Sub
            Else
                ' A blank or non-numeric ID cell throws here and the Catch reports it; no dialog
                ' is opened in that case.
                lngHeaderID = CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1), Long)
            End If

            strDaiLy = cboDaiLy.Text
            strDiaChi = GetAgentAddress(CType(cboDaiLy.SelectedValue, String))
            strCongty = GetAgentCompany(CType(cboDaiLy.SelectedValue, String))

            'In Thong tin header
            strTieuDe = "ỦY NHIỆM CHI"
            strMau = "Mẫu số 01-TT"
            strCanCu = "(Ban hành theo QĐ số 15/2006/QĐ-BTC ngày 20/03/2006 của Bộ trưởng BTC)"
            strHoten_Tittle = "Họ tên"
            strLydo_Tittle = "Lý do"

            ' The same rule as for the payment voucher applies: a negative foreign amount returns,
            ' and non-numeric text throws into the Catch.
            If CDec(txtTienNT.Text) < 0 Then
                clsCommon.uMsgboxInfo("Số tiền trên phiếu phải >0")
                Exit Sub
            End If

            'doc so ngoai te
            Dim strSoDocBangChuNgoaiTe As String = DocSo(CDec(txtTienNT.Text).ToString("###########0"), txtMaTT.Text)
            Dim strSoDocBangChu As String = DocSo(CDec(txtTienVND.Text).ToString("###########0"), "đồng")

            ' The header ID read above keys all three loads; both subreport data sets come from
            ' the same query.
            dstMainReportas = GetDataMainReport(lngHeaderID)
            dstSubReport1 = GetDataSubReport(lngHeaderID)
            dstSubReport2 = GetDataSubReport(lngHeaderID)

            objMainReport.SetDataSource(dstMainReportas.Tables(0))    'Datasource backhound
            objMainReport.OpenSubreport("rptHachToan.rpt").SetDataSource(dstSubReport1.Tables(0))
            objMainReport.OpenSubreport("rptHachToan_Add.rpt").SetDataSource(dstSubReport2.Tables(0))

            paraValue.Value = strCongty
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TenCongty").ApplyCurrentValues(paraValues)

            paraValue.Value = strDaiLy
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(paraValues)

            paraValue.Value = strDiaChi
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("DiaChi").ApplyCurrentValues(paraValues)

            paraValue.Value = strTieuDe
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(paraValues)

            paraValue.Value = strMau
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Mau").ApplyCurrentValues(paraValues)

            paraValue.Value = strCanCu
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("CanCu").ApplyCurrentValues(paraValues)

            paraValue.Value = strHoten_Tittle
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Hoten_Tittle").ApplyCurrentValues(paraValues)

            paraValue.Value = strLydo_Tittle
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Lydo_Tittle").ApplyCurrentValues(paraValues)

            ' The bank routines pass nộp directly for Nguoi_nop_nhan_tien, where the payment
            ' voucher passes nhận.
            paraValue.Value = "nộp"
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Nguoi_nop_nhan_tien").ApplyCurrentValues(paraValues)

            paraValue.Value = strSoDocBangChuNgoaiTe
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TienBangChu_NT").ApplyCurrentValues(paraValues)

            paraValue.Value = strSoDocBangChu
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TienBangChu").ApplyCurrentValues(paraValues)


            paraValue.Value = clsInvoicesBUS.GetCreatedName(lngHeaderID, Me.strUserName)
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(paraValues)

            ' Paper size is set, but nothing is sent to the printer here; the report only goes to
            ' the viewer.
            objMainReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4

            ' The viewer renders from objMainReport, so the report has to stay open until
            ' ShowDialog returns; Finally closes it only afterwards.
            frmInvoicesViewer.CrystalReportViewer1.ReportSource = objMainReport
            'In bao co NH
            frmInvoicesViewer.Text = "In Báo có ngân hàng"
            ' The cursor is reset before ShowDialog, because the modal dialog blocks this call
            ' until the user closes it.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            frmInvoicesViewer.ShowDialog()
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        Finally
            ' The viewer is disposed before the report it displays, so it is gone by the time
            ' objMainReport is closed.
            frmInvoicesViewer.Dispose()
            frmInvoicesViewer = Nothing
            objMainReport.Close()
            objMainReport.Dispose()
            rptDocument.Dispose()
            objMainReport = Nothing
            dstMainReportas = Nothing
            dstSubReport1 = Nothing
            dstSubReport2 = Nothing
        End Try
	End Sub

	''' <summary>
	''' Printing counterpart of subInBaoCoNganHang, with the same headings, nộp wording, data and
	''' parameters. It sends nCopies to the printer instead of opening the viewer.
	''' </summary>
	Private Sub subInBaoCoNganHang_nCopies(ByVal nCopies As Integer)
		Dim objMainReport As New rptInvoices   'Phieu hach toan cac con so
        Dim strDaiLy, strDiaChi, strCongty, strTieuDe, strMau, _
        strCanCu, strHoten_Tittle, strLydo_Tittle As String
		Dim dstMainReportas As New DataSet
		Dim dstSubReport1 As New DataSet
		Dim dstSubReport2 As New DataSet
		Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
		Dim paraValues As New CrystalDecisions.Shared.ParameterValues
		Dim paraValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim lngHeaderID As Long

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If fpsHeader_Sheet1.SelectionCount <= 0 Then
                Exit Sub
            Else
                ' The ID comes from column 1 of the active row, as in the other two routines; a
                ' bad cell value ends in the Catch.
                lngHeaderID = CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1), Long)
            End If

            strDaiLy = cboDaiLy.Text
            strDiaChi = GetAgentAddress(CType(cboDaiLy.SelectedValue, String))
            strCongty = GetAgentCompany(CType(cboDaiLy.SelectedValue, String))

            'In Thong tin header
            strTieuDe = "ỦY NHIỆM CHI"
            strMau = "Mẫu số 01-TT"
            strCanCu = "(Ban hành theo QĐ số 15/2006/QĐ-BTC ngày 20/03/2006 của Bộ trưởng BTC)"
            strHoten_Tittle = "Họ tên"
            strLydo_Tittle = "Lý do"

            ' A zero amount passes and prints; a negative amount returns here with the message,
            ' and Finally still releases the report.
            If CDec(txtTienNT.Text) < 0 Then
                clsCommon.uMsgboxInfo("Số tiền trên phiếu phải >0")
                Exit Sub
            End If

            'doc so ngoai te
            Dim strSoDocBangChuNgoaiTe As String = DocSo(CDec(txtTienNT.Text).ToString("###########0"), txtMaTT.Text)
            Dim strSoDocBangChu As String = DocSo(CDec(txtTienVND.Text).ToString("###########0"), "đồng")

            ' All three data sets use the same header ID, and both subreports receive the
            ' GetDataSubReport result.
            dstMainReportas = GetDataMainReport(lngHeaderID)
            dstSubReport1 = GetDataSubReport(lngHeaderID)
            dstSubReport2 = GetDataSubReport(lngHeaderID)

            objMainReport.SetDataSource(dstMainReportas.Tables(0))    'Datasource backhound
            objMainReport.OpenSubreport("rptHachToan.rpt").SetDataSource(dstSubReport1.Tables(0))
            objMainReport.OpenSubreport("rptHachToan_Add.rpt").SetDataSource(dstSubReport2.Tables(0))

            paraValue.Value = strCongty
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TenCongty").ApplyCurrentValues(paraValues)

            paraValue.Value = strDaiLy
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(paraValues)

            paraValue.Value = strDiaChi
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("DiaChi").ApplyCurrentValues(paraValues)

            paraValue.Value = strTieuDe
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(paraValues)

            paraValue.Value = strMau
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Mau").ApplyCurrentValues(paraValues)

            paraValue.Value = strCanCu
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("CanCu").ApplyCurrentValues(paraValues)

            paraValue.Value = strHoten_Tittle
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Hoten_Tittle").ApplyCurrentValues(paraValues)

            paraValue.Value = strLydo_Tittle
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Lydo_Tittle").ApplyCurrentValues(paraValues)

            paraValue.Value = "nộp"
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Nguoi_nop_nhan_tien").ApplyCurrentValues(paraValues)

            paraValue.Value = strSoDocBangChuNgoaiTe
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TienBangChu_NT").ApplyCurrentValues(paraValues)

            paraValue.Value = strSoDocBangChu
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("TienBangChu").ApplyCurrentValues(paraValues)

            paraValue.Value = clsInvoicesBUS.GetCreatedName(lngHeaderID, Me.strUserName)
            paraValues.Add(paraValue)
            objMainReport.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(paraValues)

            objMainReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4

            ' This uses the same page range as the payment voucher: copies are collated and only
            ' page 1 is printed.
            objMainReport.PrintToPrinter(nCopies, True, 1, 1)
            'In bao co NH
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        Finally
            ' Finally also runs after the Exit Sub for no selection or a negative amount,
            ' releasing a report that was never printed.
            objMainReport.Close()
            objMainReport.Dispose()
            rptDocument.Dispose()
            objMainReport = Nothing
            dstMainReportas = Nothing
            dstSubReport1 = Nothing
            dstSubReport2 = Nothing
        End Try
	End Sub
#End Region

End Class
