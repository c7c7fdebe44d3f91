Imports obvezo.DAL
Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

#Region "Print"
    ''' <summary>
    ''' Previews a cash receipt for the row active in fpsHeader. Amounts and currency code come from
    ''' the text boxes, not from the database row.
    ''' </summary>
    Private Sub subInPhieuThu()
        Dim rpt As New frmInvoicesViewer
        Dim rptDocSource As New rptInvoices
        Dim dsMainReport As New DataSet
        Dim dsSubReport As New DataSet
        Dim dsSubReport_Add As New DataSet
        Dim rd As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim pvValues As New CrystalDecisions.Shared.ParameterValues
        Dim dpvValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim lngID As Long
        Dim strDiachi As String
        Dim strTenCongty As String
        Dim strTenDaiLy As String
        Dim strTitle As String
        Dim strMau As String
        Dim strMau_SoTien As String
        Dim strCanCu_Tittle As String
        Dim strHoTen_Tittle As String
        Dim strLyDo_Tittle As String
        Dim strNguoi_nop_nhan_tien As String
        Dim strTienBangChu As String
        Dim strTienBangChu_NT As String
        Try
            Cursor.Current = Cursors.WaitCursor
            If fpsHeader_Sheet1.SelectionCount > 0 Then
                ' Lay ID cua dong dang chon tren luoi
                lngID = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1)
            Else
                ' With no selection the method leaves silently. The Finally block still runs.
                Exit Sub
            End If
            ' Lay ten dai ly
            strTenDaiLy = cboDaiLy.Text
            ' Lay dia chi
            strDiachi = clsInvoicesBUS.GetAgentAddress(cboDaiLy.SelectedValue)
            ' Lay ten cong ty
            strTenCongty = clsInvoicesBUS.GetAgentCompany(cboDaiLy.SelectedValue)
            strTitle = "PHIẾU THU"
            strMau = "Mẫu số 01-TT"
            strMau_SoTien = "(Ban hành theo QĐ số 15/2006/QĐ-BTC ngày 20/03/2006 của Bộ trưởng BTC)"
            ' The variable names do not match the parameters they feed. strCanCu_Tittle goes to
            ' Hoten_Tittle, strHoTen_Tittle goes to Lydo_Tittle, and strLyDo_Tittle goes to
            ' Nguoi_nop_nhan_tien.
            strCanCu_Tittle = "Họ tên người nộp tiền: "
            strHoTen_Tittle = "Lý do nộp: "
            strLyDo_Tittle = "nộp"
            ' Lay tien bang chu
            If CType(txtTienNT.Text, Decimal) < 0 Then
                ' Substring(1) drops the first character, which must be the minus sign. For
                ' example, "-1500000" becomes 1500000, and the words get the "Âm " prefix. The VND
                ' box is cut the same way on the strength of the NT sign alone, so both boxes must
                ' start with "-" together.
                strTienBangChu_NT = "Âm " & clsInvoicesBUS.DocSo(CType(txtTienNT.Text.Substring(1, txtTienNT.Text.Length - 1), Decimal).ToString("###########0"), txtMaTT.Text)
                strTienBangChu = "Âm " & clsInvoicesBUS.DocSo(CType(txtTienVND.Text.Substring(1, txtTienVND.Text.Length - 1), Decimal).ToString("###########0"), "đồng")
            Else
                ' The "###########0" format gives digits only, with no group separators. The
                ' fraction is rounded away, so 1234567.6 gives "1234568" and 0 gives "0". Numbers
                ' longer than the twelve placeholders still print in full. Empty or non-numeric
                ' text makes CType throw, which ends in the Catch.
                strTienBangChu_NT = clsInvoicesBUS.DocSo(CType(txtTienNT.Text, Decimal).ToString("###########0"), txtMaTT.Text)
                strTienBangChu = clsInvoicesBUS.DocSo(CType(txtTienVND.Text, Decimal).ToString("###########0"), "đồng")
            End If
            dsMainReport = clsInvoicesBUS.GetDataMainReport(lngID)
            dsSubReport = clsInvoicesBUS.GetDataSubReport(lngID)
            ' The same query runs a second time, so rptHachToan_Add.rpt is bound to a DataSet from
            ' its own call rather than to the table already given to rptHachToan.rpt.
            dsSubReport_Add = clsInvoicesBUS.GetDataSubReport(lngID)
            rptDocSource.SetDataSource(dsMainReport.Tables(0))
            ' These names must match subreports embedded in rptInvoices. Otherwise OpenSubreport
            ' throws and nothing is shown.
            rptDocSource.OpenSubreport("rptHachToan.rpt").SetDataSource(dsSubReport.Tables(0))
            rptDocSource.OpenSubreport("rptHachToan_Add.rpt").SetDataSource(dsSubReport_Add.Tables(0))
            ' Pass Giá trị cho parameter ưhan Tên công ty
            dpvValue.Value = strTenCongty
            pvValues.Add(dpvValue)
            ' Each parameter name must exist in rptInvoices. An unknown name throws and aborts the
            ' whole preview.
            rptDocSource.DataDefinition.ParameterFields("TenCongty").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tên Đại lý
            dpvValue.Value = strTenDaiLy
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan địa chị
            dpvValue.Value = strDiachi
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("DiaChi").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tittle
            dpvValue.Value = strTitle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Mẫu
            dpvValue.Value = strMau
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Mau").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Căn cứ
            dpvValue.Value = strMau_SoTien
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("CanCu").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tittle của Họ Tên, người nộp tiền
            dpvValue.Value = strCanCu_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Hoten_Tittle").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter Tittle của Lý do nộp - phần nguyên nhân
            dpvValue.Value = strHoTen_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Lydo_Tittle").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Bằng chữ phần nguyên tệ
            dpvValue.Value = strTienBangChu_NT
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TienBangChu_NT").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Bằng chữ VN đồng
            dpvValue.Value = strTienBangChu
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TienBangChu").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Người nộp nhận tiền
            dpvValue.Value = strLyDo_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Nguoi_nop_nhan_tien").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Người lập
            dpvValue.Value = clsInvoicesBUS.GetCreatedName(lngID, strUserName)
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(pvValues)

            ' Gan kho giay la A4
            rptDocSource.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            ' Gan qua frmReportViewer
            rpt.CrystalReportViewer1.ReportSource = rptDocSource
            ' Gan title
            rpt.Text = "In Phiếu thu"
            ' The cursor is reset before ShowDialog, because the dialog blocks until the viewer is
            ' closed.
            Cursor.Current = Cursors.Default
            rpt.ShowDialog()
        Catch ex As Exception
            ' Every failure, including unparsable amount text and missing report parameters, is
            ' reported only through clsCommon.uError. No voucher is shown.
            clsCommon.uError(ex.Message)
        Finally
            rpt.Dispose()
            rpt = Nothing
            rptDocSource.Close()
            rptDocSource.Dispose()
            rptDocSource = Nothing
            dsMainReport = Nothing
            dsSubReport = Nothing
            dsSubReport_Add = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same content as subInPhieuThu, but sent straight to the printer without a preview. It prints
    ''' nCopies collated copies of page 1 only, so any later pages of the voucher are not printed.
    ''' </summary>
    Private Sub subInPhieuThu_nCopies(ByVal nCopies As Integer)
        Dim rptDocSource As New rptInvoices
        Dim dsMainReport As New DataSet
        Dim dsSubReport As New DataSet
        Dim dsSubReport_Add As New DataSet
        Dim rd As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim pvValues As New CrystalDecisions.Shared.ParameterValues
        Dim dpvValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim lngID As Long
        Dim strDiachi As String
        Dim strTenCongty As String
        Dim strTenDaiLy As String
        Dim strTitle As String
        Dim strMau As String
        Dim strMau_SoTien As String
        Dim strCanCu_Tittle As String
        Dim strHoTen_Tittle As String
        Dim strLyDo_Tittle As String
        Dim strNguoi_nop_nhan_tien As String
        Dim strTienBangChu As String
        Dim strTienBangChu_NT As String
        Try
            Cursor.Current = Cursors.WaitCursor
            If fpsHeader_Sheet1.SelectionCount > 0 Then
                ' Lay ID cua dong dang chon tren luoi
                lngID = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1)
            Else
                Exit Sub
            End If
            ' Lay ten dai ly
            strTenDaiLy = cboDaiLy.Text
            ' Lay dia chi
            strDiachi = clsInvoicesBUS.GetAgentAddress(cboDaiLy.SelectedValue)
            ' Lay ten cong ty
            strTenCongty = clsInvoicesBUS.GetAgentCompany(cboDaiLy.SelectedValue)
            strTitle = "PHIẾU THU"
            strMau = "Mẫu số 01-TT"
            strMau_SoTien = "(Ban hành theo QĐ số 15/2006/QĐ-BTC ngày 20/03/2006 của Bộ trưởng BTC)"
            strCanCu_Tittle = "Họ tên người nộp tiền: "
            strHoTen_Tittle = "Lý do nộp: "
            strLyDo_Tittle = "nộp"
            ' Lay tien bang chu
            If CType(txtTienNT.Text, Decimal) < 0 Then
                ' As in the preview, both amounts lose their first character when the NT amount is
                ' negative.
                strTienBangChu_NT = "Âm " & clsInvoicesBUS.DocSo(CType(txtTienNT.Text.Substring(1, txtTienNT.Text.Length - 1), Decimal).ToString("###########0"), txtMaTT.Text)
                strTienBangChu = "Âm " & clsInvoicesBUS.DocSo(CType(txtTienVND.Text.Substring(1, txtTienVND.Text.Length - 1), Decimal).ToString("###########0"), "đồng")
            Else
                strTienBangChu_NT = clsInvoicesBUS.DocSo(CType(txtTienNT.Text, Decimal).ToString("###########0"), txtMaTT.Text)
                strTienBangChu = clsInvoicesBUS.DocSo(CType(txtTienVND.Text, Decimal).ToString("###########0"), "đồng")
            End If
            dsMainReport = clsInvoicesBUS.GetDataMainReport(lngID)
            dsSubReport = clsInvoicesBUS.GetDataSubReport(lngID)
            dsSubReport_Add = clsInvoicesBUS.GetDataSubReport(lngID)
            rptDocSource.SetDataSource(dsMainReport.Tables(0))

            rptDocSource.OpenSubreport("rptHachToan.rpt").SetDataSource(dsSubReport.Tables(0))
            rptDocSource.OpenSubreport("rptHachToan_Add.rpt").SetDataSource(dsSubReport_Add.Tables(0))

            ' Pass Giá trị cho parameter ưhan Tên công ty
            dpvValue.Value = strTenCongty
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TenCongty").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tên Đại lý
            dpvValue.Value = strTenDaiLy
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan địa chị
            dpvValue.Value = strDiachi
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("DiaChi").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tittle
            dpvValue.Value = strTitle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Mẫu
            dpvValue.Value = strMau
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Mau").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Căn cứ
            dpvValue.Value = strMau_SoTien
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("CanCu").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tittle của Họ Tên, người nộp tiền
            dpvValue.Value = strCanCu_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Hoten_Tittle").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter Tittle của Lý do nộp - phần nguyên nhân
            dpvValue.Value = strHoTen_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Lydo_Tittle").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Bằng chữ phần nguyên tệ
            dpvValue.Value = strTienBangChu_NT
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TienBangChu_NT").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Bằng chữ VN đồng
            dpvValue.Value = strTienBangChu
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TienBangChu").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Người nộp nhận tiền
            dpvValue.Value = strLyDo_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Nguoi_nop_nhan_tien").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Người lập
            dpvValue.Value = clsInvoicesBUS.GetCreatedName(lngID, strUserName)
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(pvValues)

            ' Gan kho giay la A4
            rptDocSource.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            ' Printing report only that page
            rptDocSource.PrintToPrinter(nCopies, True, 1, 1)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Any failure stops all copies. Nothing is sent to the printer when the exception is
            ' raised before PrintToPrinter.
            clsCommon.uError(ex.Message)
        Finally
            rptDocSource.Close()
            rptDocSource.Dispose()
            rptDocSource = Nothing
            dsMainReport = Nothing
            dsSubReport = Nothing
            dsSubReport_Add = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds one receipt document per header ID. Amounts and currency are read from each ID's own
    ''' main report row instead of the text boxes. Agent name, company and address come from the
    ''' current combo selection and are the same for every ID.
    ''' </summary>
    Private Sub subInPhieuThu_ALL(ByVal arrHeaderID() As Long, ByVal nCopies As Integer)
        Dim rptDocSource As rptInvoices
        Dim dsMainReport As DataSet
        Dim dsSubReport As DataSet
        Dim dsSubReport_Add As DataSet
        Dim rd As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim pvValues As CrystalDecisions.Shared.ParameterValues
        Dim dpvValue As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim lngID As Long
        Dim strDiachi As String
        Dim strTenCongty As String
        Dim strTenDaiLy As String
        Dim strTitle As String
        Dim strMau As String
        Dim strMau_SoTien As String
        Dim strCanCu_Tittle As String
        Dim strHoTen_Tittle As String
        Dim strLyDo_Tittle As String
        Dim strNguoi_nop_nhan_tien As String
        Dim strTienBangChu As String
        Dim strTienBangChu_NT As String
        Dim strSoTienBangChu As String
        Dim strMaTT As String
        Dim i As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Lay ten dai ly
            strTenDaiLy = cboDaiLy.Text
            ' Lay dia chi
            strDiachi = clsInvoicesBUS.GetAgentAddress(cboDaiLy.SelectedValue)
            ' Lay ten cong ty
            strTenCongty = clsInvoicesBUS.GetAgentCompany(cboDaiLy.SelectedValue)
            ' The labels are identical for every voucher, so they are set once before the loop.
            strTitle = "PHIẾU THU"
            strMau = "Mẫu số 01-TT"
            strMau_SoTien = "(Ban hành theo QĐ số 15/2006/QĐ-BTC ngày 20/03/2006 của Bộ trưởng BTC)"
            strCanCu_Tittle = "Họ tên người nộp tiền: "
            strHoTen_Tittle = "Lý do nộp: "
            strLyDo_Tittle = "nộp"

            ' Indices run from 0 to UBound(arrHeaderID) - 1.
            For i = 0 To UBound(arrHeaderID) - 1
                ' Gan gia tri

                lngID = arrHeaderID(i)
                ' Create new object
                dsMainReport = New DataSet
                dsSubReport = New DataSet
                dsSubReport = New DataSet
                ' A fresh report, ParameterValues and discrete value are made for each ID, so
                ' parameter values from the previous voucher are not carried into the next one.
                If rptDocSource IsNot Nothing Then
                    rptDocSource.Close()
                    rptDocSource.Dispose()
                End If
                If rd IsNot Nothing Then
                    rd.Close()
                    rd.Dispose()
                End If
                rptDocSource = New rptInvoices
                rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                pvValues = New CrystalDecisions.Shared.ParameterValues
                dpvValue = New CrystalDecisions.Shared.ParameterDiscreteValue

                ' Lay du lieu
                dsMainReport = clsInvoicesBUS.GetDataMainReport(lngID)
                dsSubReport = clsInvoicesBUS.GetDataSubReport(lngID)
                dsSubReport_Add = clsInvoicesBUS.GetDataSubReport(lngID)
                ' Rows(0) requires at least one main report row. An empty table throws, and the
                ' Catch ends the whole batch at that ID. A null amount is treated as "0".
                Dim sotienNT As String = IIf(IsDBNull(dsMainReport.Tables(0).Rows(0)("SoTien_NT")), "0", dsMainReport.Tables(0).Rows(0)("SoTien_NT").ToString)
                Dim sotienVND As String = IIf(IsDBNull(dsMainReport.Tables(0).Rows(0)("SoTien_VND")), "0", dsMainReport.Tables(0).Rows(0)("SoTien_VND").ToString)
                ' A null currency code falls back to "VND" for the words of the foreign currency
                ' amount.
                strMaTT = IIf(IsDBNull(dsMainReport.Tables(0).Rows(0)("MaTT")), "VND", dsMainReport.Tables(0).Rows(0)("MaTT").ToString)
                ' Lay tien bang chu
                If CType(sotienNT, Decimal) < 0 Then
                    ' On this path the database strings are passed to DocSo with only the first
                    ' character removed. The integer formatting used on the positive path is not
                    ' applied.
                    strTienBangChu_NT = "Âm " & clsInvoicesBUS.DocSo(sotienNT.Substring(1, sotienNT.Length - 1), strMaTT)
                    strTienBangChu = "Âm " & clsInvoicesBUS.DocSo(sotienVND.Substring(1, sotienVND.Length - 1), "đồng")
                Else
                    ' The "#############0" format has two more placeholders than the
                    ' single-voucher methods, but the output is the same: 1234567.4 gives
                    ' "1234567".
                    strTienBangChu_NT = clsInvoicesBUS.DocSo(CType(sotienNT, Decimal).ToString("#############0"), strMaTT)
                    strTienBangChu = clsInvoicesBUS.DocSo(CType(sotienVND, Decimal).ToString("#############0"), "đồng")
                End If


                rptDocSource.SetDataSource(dsMainReport.Tables(0))
                rptDocSource.OpenSubreport("rptHachToan.rpt").SetDataSource(dsSubReport.Tables(0))
                rptDocSource.OpenSubreport("rptHachToan_Add.rpt").SetDataSource(dsSubReport_Add.Tables(0))
                ' Pass Giá trị cho parameter ưhan Tên công ty
                dpvValue.Value = strTenCongty
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("TenCongty").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Tên Đại lý
                dpvValue.Value = strTenDaiLy
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan địa chị
                dpvValue.Value = strDiachi
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("DiaChi").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Tittle
                dpvValue.Value = strTitle
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Mẫu
                dpvValue.Value = strMau
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("Mau").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Căn cứ
                dpvValue.Value = strMau_SoTien
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("CanCu").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Tittle của Họ Tên, người nộp tiền
                dpvValue.Value = strCanCu_Tittle
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("Hoten_Tittle").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter Tittle của Lý do nộp - phần nguyên nhân
                dpvValue.Value = strHoTen_Tittle
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("Lydo_Tittle").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Bằng chữ phần nguyên tệ
                dpvValue.Value = strTienBangChu_NT
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("TienBangChu_NT").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Bằng chữ VN đồng
                dpvValue.Value = strTienBangChu
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("TienBangChu").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Người nộp nhận tiền
                dpvValue.Value = strLyDo_Tittle
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("Nguoi_nop_nhan_tien").ApplyCurrentValues(pvValues)

                ' Pass Giá trị cho parameter ưhan Người lập
                dpvValue.Value = clsInvoicesBUS.GetCreatedName(lngID, strUserName)
                pvValues.Add(dpvValue)
                rptDocSource.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(pvValues)

                ' Gan kho giay la A4
                rptDocSource.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            Next
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' One failing ID ends the loop. The IDs after it are not processed.
            clsCommon.uError(ex.Message)
        Finally
            If rptDocSource IsNot Nothing Then
                rptDocSource.Close()
                rptDocSource.Dispose()
            End If
            If rd IsNot Nothing Then
                rd.Close()
                rd.Dispose()
            End If
            rptDocSource = Nothing
            dsMainReport = Nothing
            dsSubReport = Nothing
            dsSubReport_Add = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Previews a cash payment voucher for the active row. It uses the payee labels and the "nhận"
    ''' wording instead of the receipt ones.
    ''' </summary>
    Private Sub subInPhieuChi()
        Dim rpt As New frmInvoicesViewer
        Dim rptDocSource As New rptInvoices
        Dim dsMainReport As New DataSet
        Dim dsSubReport As New DataSet
        Dim dsSubReport_Add As New DataSet
        Dim rd As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim pvValues As New CrystalDecisions.Shared.ParameterValues
        Dim dpvValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim lngID As Long
        Dim strDiachi As String
        Dim strTenCongty As String
        Dim strTenDaiLy As String
        Dim strTitle As String
        Dim strMau As String
        Dim strMau_SoTien As String
        Dim strCanCu_Tittle As String
        Dim strHoTen_Tittle As String
        Dim strLyDo_Tittle As String
        Dim strNguoi_nop_nhan_tien As String
        Dim strTienBangChu As String
        Dim strTienBangChu_NT As String
        Try
            Cursor.Current = Cursors.WaitCursor
            If fpsHeader_Sheet1.SelectionCount > 0 Then
                ' Lay ID cua dong dang chon tren luoi
                lngID = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1)
            Else
                Exit Sub
            End If
            ' Lay ten dai ly
            strTenDaiLy = cboDaiLy.Text
            ' Lay dia chi
            strDiachi = clsInvoicesBUS.GetAgentAddress(cboDaiLy.SelectedValue)
            ' Lay ten cong ty
            strTenCongty = clsInvoicesBUS.GetAgentCompany(cboDaiLy.SelectedValue)
            strTitle = "PHIẾU CHI"
            strMau = "Mẫu số 02-TT"
            strMau_SoTien = "(Ban hành theo QĐ số 15/2006/QĐ-BTC ngày 20/03/2006 của Bộ trưởng BTC)"
            strCanCu_Tittle = "Họ tên người nhận tiền"
            strHoTen_Tittle = "Lý do chi"
            strLyDo_Tittle = "nhận"
            ' Negative NT amounts are refused with a message and no preview. Zero passes this
            ' check, and the VND box is not tested.
            If CType(txtTienNT.Text, Decimal) < 0 Then
                clsCommon.uMsgboxInfo("Số tiền trên phiếu phải >0")
                ' Leaving here still runs the Finally block.
                Exit Sub
            Else
                ' Lay tien bang chu
                strTienBangChu_NT = clsInvoicesBUS.DocSo(CType(txtTienNT.Text, Decimal).ToString("###########0"), txtMaTT.Text)
                strTienBangChu = clsInvoicesBUS.DocSo(CType(txtTienVND.Text, Decimal).ToString("###########0"), "đồng")
            End If
            ' Data is fetched only after the amount check, so a rejected voucher makes no database
            ' calls.
            dsMainReport = clsInvoicesBUS.GetDataMainReport(lngID)
            dsSubReport = clsInvoicesBUS.GetDataSubReport(lngID)
            dsSubReport_Add = clsInvoicesBUS.GetDataSubReport(lngID)
            rptDocSource.SetDataSource(dsMainReport.Tables(0))

            ' The subreport names must match those embedded in rptInvoices, the same as for the
            ' receipt.
            rptDocSource.OpenSubreport("rptHachToan.rpt").SetDataSource(dsSubReport.Tables(0))
            rptDocSource.OpenSubreport("rptHachToan_Add.rpt").SetDataSource(dsSubReport_Add.Tables(0))

            ' Pass Giá trị cho parameter ưhan Tên công ty
            dpvValue.Value = strTenCongty
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TenCongty").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tên Đại lý
            dpvValue.Value = strTenDaiLy
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan địa chị
            dpvValue.Value = strDiachi
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("DiaChi").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tittle
            dpvValue.Value = strTitle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Mẫu
            dpvValue.Value = strMau
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Mau").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Căn cứ
            dpvValue.Value = strMau_SoTien
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("CanCu").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Tittle của Họ Tên, người nộp tiền
            dpvValue.Value = strCanCu_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Hoten_Tittle").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter Tittle của Lý do nộp - phần nguyên nhân
            dpvValue.Value = strHoTen_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Lydo_Tittle").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Bằng chữ phần nguyên tệ
            dpvValue.Value = strTienBangChu_NT
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TienBangChu_NT").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Bằng chữ VN đồng
            dpvValue.Value = strTienBangChu
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("TienBangChu").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Người nộp nhận tiền
            dpvValue.Value = strLyDo_Tittle
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Nguoi_nop_nhan_tien").ApplyCurrentValues(pvValues)

            ' Pass Giá trị cho parameter ưhan Người lập
            dpvValue.Value = clsInvoicesBUS.GetCreatedName(lngID, strUserName)
            pvValues.Add(dpvValue)
            rptDocSource.DataDefinition.ParameterFields("Nguoilap").ApplyCurrentValues(pvValues)

            ' Gan kho giay la A4
            rptDocSource.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            ' Gan qua frmReportViewer
            rpt.CrystalReportViewer1.ReportSource = rptDocSource
            ' Gan title
            rpt.Text = "In Phiếu chi"
            ' The cursor is reset before the modal viewer blocks this method.
            Cursor.Current = Cursors.Default
            rpt.ShowDialog()
        Catch ex As Exception
            ' Unparsable amount text or any report error lands here, and no voucher is shown.
            clsCommon.uError(ex.Message)
        Finally
            rpt.Dispose()
            rpt = Nothing
            rptDocSource.Close()
            rptDocSource.Dispose()
            rptDocSource = Nothing
            dsMainReport = Nothing
            dsSubReport = Nothing
        End Try
    End Sub
#End Region

End Class
