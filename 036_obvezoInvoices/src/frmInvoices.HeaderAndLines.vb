Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports obvezo.CustomerViewer
Imports CrystalDecisions.CrystalReports.Engine
Imports obvezo.DAL

Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

    Private Sub LoadHeader(Optional ByVal DieuKien As String = "")
        Dim strQuery As String
        Dim dalHD As New clsDAL("SQLSERVER")
        Dim intCount As Integer = 0

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If DieuKien = "" Then
                ' With no condition, rows are matched by the selected agent and by NgayCT equal to
                ' the chosen day. The date literal carries no time part, so it stands for midnight
                ' of that day.
                strQuery = "SELECT NgayCT,ID,SoCT,Convert(bit,0) as Inan FROM tblKT_Headers WHERE AGT_CODE = N'" & cboDaiLy.SelectedValue.ToString.Replace("'", "''") & "' AND NgayCT = convert(datetime,'" & dtNgayCT.Value.Date.ToString("dd/MM/yyyy") & "',103) order by NgayCT, SoCT"
            Else
                ' A supplied condition is appended after WHERE (1=1), so it must start with AND,
                ' as the search builds it. Both branches return the same four columns in the same
                ' order.
                strQuery = "SELECT NgayCT,ID,SoCT, Convert(bit,0) as Inan FROM tblKT_Headers WHERE (1=1) " & DieuKien
                strQuery &= " order by NgayCT, SoCT"
            End If
            ' The header grid binds to the query's column order: 0 is NgayCT, 1 is ID, 2 is SoCT
            ' and 3 is the Inan bit. Inan starts false on every row and serves as the per-row
            ' print mark.
            fpsHeader.DataSource = dalHD.fcnExecQuery(strQuery, "tbl")
            If fpsHeader_Sheet1.RowCount > 0 Then
                ' Edit and delete are switched off after every non-empty reload. The header grid's
                ' selection handler is what turns them back on, according to the user's
                ' permissions.
                btnSua.Enabled = False
                btnXoa.Enabled = False
                ' The loop looks for the row whose voucher number equals strSoCTGhi. When nothing
                ' matches, the For loop ends with intCount equal to RowCount. With 5 rows and no
                ' match, intCount is 5, the test below fails, and row 4 (the last row) is chosen
                ' instead.
                For intCount = 0 To fpsHeader_Sheet1.RowCount - 1
                    If fpsHeader_Sheet1.GetText(intCount, 2).ToString = strSoCTGhi Then
                        Exit For
                    End If
                Next
                If intCount < fpsHeader_Sheet1.Rows.Count Then
                    fpsHeader_Sheet1.SetActiveCell(intCount, 0)
                    ' Selects one row across columns 0 and 1, so the highlighted row follows the
                    ' active cell.
                    fpsHeader_Sheet1.AddSelection(intCount, 0, 1, 2)
                    fpsHeader.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
                    ' Column 1 holds the header ID. Loading it fills the form fields and the line
                    ' grid for the row just selected.
                    LoadHeaderData(fpsHeader_Sheet1.GetValue(intCount, 1))
                    fpsHeader.Focus()
                Else
                    fpsHeader_Sheet1.SetActiveCell(fpsHeader_Sheet1.RowCount - 1, 0)
                    fpsHeader_Sheet1.AddSelection(fpsHeader_Sheet1.RowCount - 1, 0, 1, 2)
                    fpsHeader.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
                    LoadHeaderData(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.RowCount - 1, 1))
                    fpsHeader.Focus()
                End If
            Else
                ' An empty result clears the form text boxes and empties the line grid, so no
                ' earlier voucher is left on screen.
                ClearReceiptProperties()
                fpsLine_Sheet1.RowCount = 0
            End If
            ' Column widths are reapplied on both the empty and non-empty paths, because rebinding
            ' the DataSource resets the grid's columns.
            ColWidth_Header()
            Windows.Forms.Cursor.Current = Cursors.Default

        Catch ex As Exception
            clsCommon.uError("LoadHeader: " & ex.Message)
        Finally
            dalHD = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds the header object from its ID and table name. It pushes the header's fields into the
    ''' controls first, then refills the line grid for the same ID.
    ''' </summary>
    Private Sub LoadHeaderData(ByVal intID As Integer)
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim ReceiptHD As clsKT_HEADERS
            ReceiptHD = New clsKT_HEADERS(intID, "tblKT_Headers")
            OutputHeaderProperties(ReceiptHD)
            LoadLines(intID)
            ReceiptHD = Nothing
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadHeaderData: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the form into objHD. INVMONTH_ID is looked up from the voucher date's month and year
    ''' plus the agent. MATHANG is the date as MMyyyy, so a voucher dated in March gives "03"
    ''' followed by the four-digit year. CDec throws on an empty or non-numeric rate or amount. The
    ''' Catch then reports it, and objHD keeps only the fields set before that point.
    ''' </summary>
    Private Sub AssignHeaderProperties(ByRef objHD As clsKT_HEADERS, ByVal AddNew As Boolean)
        Try
            With objHD
                .AGT_CODE = cboDaiLy.SelectedValue
                .DIACHI = txtDiaChi.Text
                .DIENGIAI = txtDienGiai.Text
                .HOTEN = txtHoTen.Text
                .INVMONTH_ID = clsInvoicesBUS.GetInvMonthID(dtNgayCT.Value.Date.Month, cboDaiLy.SelectedValue, dtNgayCT.Value.Date.Year)
                .LOAICT = cboLoaiCT.SelectedValue
                .LOAITIEN = txtMaTT.Text
                .TYGIA = CDec(txtTyGia.Text)
                .MADT = txtMaDT.Text
                .MATHANG = dtNgayCT.Value.Date.ToString("MMyyyy")
                .NGAYCT = dtNgayCT.Value.Date
                .NGAYCTGS = dtNgayCTGS.Value.Date
                .SOCT = txtSoCT.Text
                .SOCTGS = txtSoCTGS.Text
                .HOPDONG = txtHopDong.Text
                .SOTIEN_NT = CDec(txtTienNT.Text)
                .SOTIEN_VND = CDec(txtTienVND.Text)
                .KEM_CTGOC = txtKemTheo.Text
                ' A new voucher gets the creator name and date, an edit gets the modifier name and
                ' date. The other pair keeps whatever the object already holds.
                If AddNew Then
                    .NGUOINHAP = strUserName
                    .NGAYNHAP = Today
                Else
                    .NGUOISUA = strUserName
                    .NGAYSUA = Today
                End If
            End With
        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
        End Try
    End Sub
    Private Sub OutputHeaderProperties(ByVal objHD As clsKT_HEADERS)
        Try

            ' The combos are positioned by code through fcnComboIndex rather than by setting
            ' SelectedValue directly.
            clsCommon.fcnComboIndex(cboDaiLy, objHD.AGT_CODE)
            txtDiaChi.Text = objHD.DIACHI
            txtDienGiai.Text = objHD.DIENGIAI
            txtHoTen.Text = objHD.HOTEN
            clsCommon.fcnComboIndex(cboLoaiCT, objHD.LOAICT)
            txtMaTT.Text = objHD.LOAITIEN
            txtTyGia.Text = objHD.TYGIA.ToString(NUMBER_FORMAT_STRING)
            txtMaDT.Text = objHD.MADT
            ' The customer name is looked up only when MADT is not DBNull. Otherwise
            ' txtCustomerName keeps its previous text.
            If Not IsDBNull(objHD.MADT) Then
                txtCustomerName.Text = clsInvoicesBUS.GetCustomerName(objHD.MADT)
            End If

            dtNgayCT.Value = objHD.NGAYCT
            dtNgayCTGS.Value = objHD.NGAYCTGS
            txtSoCT.Text = objHD.SOCT
            txtSoCTGS.Text = objHD.SOCTGS
            txtTienNT.Text = objHD.SOTIEN_NT.ToString(NUMBER_FORMAT_STRING)
            txtTienVND.Text = objHD.SOTIEN_VND.ToString(NUMBER_FORMAT_STRING)
            txtKemTheo.Text = objHD.KEM_CTGOC
            txtHopDong.Text = objHD.HOPDONG
            ' The paid checkbox appears only for these four voucher types. An STA_POST of "1"
            ' checks it, and any other value unchecks it.
            If objHD.LOAICT = "PTU" Or objHD.LOAICT = "PCI" _
                Or objHD.LOAICT = "UNT" Or objHD.LOAICT = "UNC" Then
                chkThanhToan.Visible = True
                If objHD.STA_POST = "1" Then
                    chkThanhToan.CheckState = CheckState.Checked
                Else
                    chkThanhToan.CheckState = CheckState.Unchecked
                End If
            Else
                chkThanhToan.Visible = False
            End If

        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the text boxes and the line grid. Combos, date pickers, txtCustomerName and
    ''' chkThanhToan keep their values, so btnMoi sets the currency, rate and checkbox itself
    ''' afterwards.
    ''' </summary>
    Private Sub ClearReceiptProperties()
        Try
            txtDiaChi.Text = ""
            txtDienGiai.Text = ""
            txtHoTen.Text = ""
            txtMaTT.Text = ""
            txtMaDT.Text = ""
            txtSoCT.Text = ""
            txtSoCTGS.Text = ""
            txtTienNT.Text = ""
            txtTienVND.Text = ""
            txtTyGia.Text = ""
            txtHopDong.Text = ""
            txtKemTheo.Text = ""
            fpsLine_Sheet1.RowCount = 0
        Catch ex As Exception
            clsCommon.uError("AssignReceiptProperties: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Validates only the two voucher numbers. Text that is all spaces counts as empty. Focus moves
    ''' to the first empty box, so the user lands on the field to fix.
    ''' </summary>
    Private Function fcnCheckHeaderInput() As Boolean
        Try
            If txtSoCT.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Số chứng từ không được trống!")
                txtSoCT.Focus()
                Return False
            End If
            If txtSoCTGS.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Số chứng từ ghi sổ không được trống!")
                txtSoCTGS.Focus()
                Return False
            End If


            Return True
        Catch ex As Exception
            clsCommon.uError("subMoi: " & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The line grid's last row is the totals row, which LoadLines and btnHachToan append before
    ''' calling PayMentFormula. For that reason, lines are checked only up to RowCount - 2, and the
    ''' totals are read from RowCount - 1.
    ''' </summary>
    Private Function fcnCheckPaymentValid() As Boolean
        Dim Row As Int32
        Try
            'Kiem tra tai khoan hach toan  
            'Kiem tra doi tuong thanh toan
            Dim fpsGrid As SheetView = fpsLine_Sheet1
            With fpsGrid
                ' With only the totals row present, RowCount - 2 is -1 and the loop body never
                ' runs, so only the totals are compared.
                For Row = 0 To .RowCount - 2
                    If .GetText(Row, 4) = "" Then
                        ' Blank amounts are written as 0 before the numeric test, so an empty
                        ' amount cell passes but a non-numeric one fails.
                        .SetValue(Row, 4, 0)
                    End If
                    If .GetText(Row, 5) = "" Then
                        .SetValue(Row, 5, 0)
                    End If
                    If .GetText(Row, 2).ToString = "" Or .GetText(Row, 3).ToString = "" _
                        Or Not IsNumeric(.GetText(Row, 4)) Or Not IsNumeric(.GetText(Row, 5)) Then
                        clsCommon.uMsgboxInfo("Dữ liệu hạch toán chi tiết chưa đầy đủ!")
                        Return False
                    End If

                    ' Mid with start 1 and length 3 takes the account's first three characters. A
                    ' debit account such as 1311 therefore counts as 131 and requires a debit
                    ' customer code in column 6.
                    If Mid(.GetText(Row, 2).ToString, 1, 3) = "131" Or Mid(.GetText(Row, 2).ToString, 1, 3) = "331" Then
                        If .GetText(Row, 6).ToString = "" Then
                            clsCommon.uMsgboxInfo("Thông tin đối tượng nợ không được trống!")
                            Return False
                        End If
                    End If

                    ' The same prefix rule applies to the credit account, with the credit customer
                    ' code in column 8.
                    If Mid(.GetText(Row, 3).ToString, 1, 3) = "131" Or Mid(.GetText(Row, 3).ToString, 1, 3) = "331" Then
                        If .GetText(Row, 8).ToString = "" Then
                            clsCommon.uMsgboxInfo("Thông tin đối tượng có không được trống!")
                            Return False
                        End If
                    End If
                Next
                ' Totals are compared as Decimal against the header amounts. Lines of 100 and 50
                ' give a totals row of 150, which must equal a header foreign amount of 150.00.
                If CDec(.Cells(.RowCount - 1, 4).Value) <> CDec(txtTienNT.Text) Then
                    clsCommon.uMsgboxInfo("Tổng tiền nguyên tệ hạch toán [" & _
                        CDbl(.Cells(.RowCount - 1, 4).Value).ToString("###,###,####,##0.00") & _
                        "] phải bằng tiền nguyên tệ trên chứng từ  [" & txtTienNT.Text & "]!")
                    Return False
                End If

                If CDec(.Cells(.RowCount - 1, 5).Value) <> CDec(txtTienVND.Text) Then
                    clsCommon.uMsgboxInfo("Tổng tiền VND hạch toán [" & _
                            CDbl(.Cells(.RowCount - 1, 5).Value).ToString("###,###,####,##0.00") & _
                            "] phải bằng tiền VND trên chứng từ [" & txtTienVND.Text & "]!")
                    Return False
                End If
            End With
            Return True
        Catch ex As Exception
            clsCommon.uError("fcnCheckPaymentValid: " & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads every line of the header into columns 2 to 10 of the line grid. Customer names are
    ''' resolved per code through GetCustomerName.
    ''' </summary>
    Private Sub LoadLines(ByVal intHeaderID As Integer)
        Dim intCount As Integer
        Dim dalRP_LN As New clsDAL("SQLSERVER")
        Dim dtsLines As New DataSet
        Dim strQuery As String
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The header ID is an Integer, so it is concatenated into the query without quoting.
            strQuery = "SELECT * FROM TBLKT_LINES WHERE GLHEADER_ID=" & intHeaderID
            dtsLines = dalRP_LN.fcnExecQuery(strQuery, "tbl")

            With fpsLine_Sheet1
                ' The grid is emptied first. When a header has no lines, it stays at zero rows and
                ' gets no totals row.
                .RowCount = 0
                If dtsLines.Tables(0).Rows.Count > 0 Then
                    .RowCount = dtsLines.Tables(0).Rows.Count
                    For intCount = 0 To dtsLines.Tables(0).Rows.Count - 1
                        .SetValue(intCount, 2, dtsLines.Tables(0).Rows(intCount)("TK_NO").ToString())
                        .SetValue(intCount, 3, dtsLines.Tables(0).Rows(intCount)("TK_CO").ToString())
                        .SetValue(intCount, 4, CDec(dtsLines.Tables(0).Rows(intCount)("SOTIEN_NT").ToString()))
                        .SetValue(intCount, 5, CDec(dtsLines.Tables(0).Rows(intCount)("SOTIEN_VND").ToString()))
                        .SetValue(intCount, 6, dtsLines.Tables(0).Rows(intCount)("MADT_NO").ToString())
                        .SetValue(intCount, 7, clsInvoicesBUS.GetCustomerName(dtsLines.Tables(0).Rows(intCount)("MADT_NO").ToString()))
                        .SetValue(intCount, 8, dtsLines.Tables(0).Rows(intCount)("MADT_CO").ToString())
                        .SetValue(intCount, 9, clsInvoicesBUS.GetCustomerName(dtsLines.Tables(0).Rows(intCount)("MADT_CO").ToString()))
                        .SetValue(intCount, 10, dtsLines.Tables(0).Rows(intCount)("DIENGIAI").ToString())
                    Next
                    ' One extra row is added after the data for PayMentFormula to use as the
                    ' totals row. The validation and save code depends on that row being last.
                    .RowCount = .RowCount + 1
                    PayMentFormula()
                End If
            End With
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadReceiptPayments: " & ex.Message)
        Finally
            dalRP_LN = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills one line object from one grid row. GLHEADER_ID comes from the voucher number, agent
    ''' and date on the form, not from the grid.
    ''' </summary>
    Private Sub AssignLinesProperties(ByRef objLN As clsKT_LINES, ByVal Row As Integer)
        Try
            With objLN
                .GLHEADER_ID = clsInvoicesBUS.GetInvoicesID(txtSoCT.Text, cboDaiLy.SelectedValue, dtNgayCT.Value.Date)
                ' Prefixing with an empty string turns Nothing into "", so empty cells store empty
                ' strings.
                .TK_NO = "" & fpsLine_Sheet1.GetText(Row, 2)
                .TK_CO = "" & fpsLine_Sheet1.GetText(Row, 3)
                ' CDec throws on a blank or non-numeric amount, and the Catch reports it.
                .SOTIEN_NT = CDec(fpsLine_Sheet1.GetText(Row, 4))
                .SOTIEN_VND = CDec(fpsLine_Sheet1.GetText(Row, 5))
                .MADT_NO = "" & fpsLine_Sheet1.GetText(Row, 6)
                .MADT_CO = "" & fpsLine_Sheet1.GetText(Row, 8)
                .DIENGIAI = "" & fpsLine_Sheet1.GetText(Row, 10)
            End With

        Catch ex As Exception
            clsCommon.uError("AssignLinesProperties: " & ex.Message)
        End Try
    End Sub
#Region "Control Events"
    ''' <summary>
    ''' A new voucher is refused when the month of the chosen date is locked for the agent.
    ''' Otherwise the form enters add mode with VND at rate 1.
    ''' </summary>
    Private Sub btnMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoi.Click
        If clsInvoicesBUS.CheckKhoaSo(dtNgayCT.Value.Date.Year, dtNgayCT.Value.Date.Month, cboDaiLy.SelectedValue) Then
            clsCommon.uMsgboxInfo("Tháng chứng từ này đã được khóa sổ!")
        Else
            blnThemMoiChungTu = True
            ClearReceiptProperties()
            btnMoi.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnXoa.Enabled = False
            btnSua.Enabled = False
            btnHachToan.Enabled = True
            chkThanhToan.Checked = False
            chkThanhToan.Visible = False
            txtMaTT.Text = "VND"
            txtTyGia.Text = "1"
            ' Unless the form was opened from a receipt, the next sequence number for agent, year
            ' and voucher type fills both numbers. An opened-from-receipt form keeps the numbers
            ' it was given.
            If FromReceipt = False Then
                txtSoCT.Text = clsCommon.Get_Sequence_Number(cboDaiLy.SelectedValue, dtNgayCT.Value.Year, cboLoaiCT.SelectedValue)
                txtSoCTGS.Text = txtSoCT.Text
            End If
            ' The line grid is rebuilt for the selected voucher type before entry starts.
            InitGrid(cboLoaiCT.SelectedValue)
            txtMaTT.Focus()
        End If
    End Sub
#End Region
#Region "Spreadsheets Events"
    ''' <summary>
    ''' Every button cell in the line grid goes to the same handler, whichever column was clicked.
    ''' </summary>
    Private Sub fpsLine_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fpsLine.ButtonClicked
        PaymentButton_Click()
    End Sub

    ''' <summary>
    ''' Proposes a single posting line from the header amounts. It exits silently when either amount
    ''' is empty and warns when either is not numeric.
    ''' </summary>
    Private Sub btnHachToan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHachToan.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If txtTienNT.Text <> "" And txtTienVND.Text <> "" Then
                If Not IsNumeric(txtTienNT.Text) Or Not IsNumeric(txtTienVND.Text) Then
                    clsCommon.uMsgboxInfo("Số tiền phải là số")
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            Dim arrTaiKhoan() As String
            ' The default accounts come back as debit/credit separated by "/". A value of
            ' "1111/131" puts 1111 in column 2 and 131 in column 3. A value without "/" makes
            ' arrTaiKhoan(1) throw, which the Catch reports.
            arrTaiKhoan = Split(clsInvoicesBUS.GetTKhachToanDefault(cboLoaiCT.SelectedValue, cboDaiLy.SelectedValue), "/")

            With fpsLine_Sheet1
                ' Setting RowCount to 0 and then 1 discards every earlier line before the proposed
                ' line is written.
                .RowCount = 0
                .RowCount = 1
                .SetText(0, 2, arrTaiKhoan(0))
                .SetText(0, 3, arrTaiKhoan(1))

                .SetText(0, 4, IIf(IsDBNull(txtTienNT.Text), "0", txtTienNT.Text))
                .SetText(0, 5, IIf(IsDBNull(txtTienVND.Text), "0", txtTienVND.Text))
                .SetText(0, 10, txtDienGiai.Text)
                ' PTU and UNT put the header customer on the credit side, and PCI and UNC on the
                ' debit side. Every other type puts it on both sides.
                If cboLoaiCT.SelectedValue = "PTU" Or cboLoaiCT.SelectedValue = "UNT" Then
                    .SetText(0, 8, txtMaDT.Text)
                    .SetText(0, 9, clsInvoicesBUS.GetCustomerName(txtMaDT.Text))
                ElseIf cboLoaiCT.SelectedValue = "PCI" Or cboLoaiCT.SelectedValue = "UNC" Then
                    .SetText(0, 6, txtMaDT.Text)
                    .SetText(0, 7, clsInvoicesBUS.GetCustomerName(txtMaDT.Text))
                Else
                    .SetText(0, 8, txtMaDT.Text)
                    .SetText(0, 9, clsInvoicesBUS.GetCustomerName(txtMaDT.Text))
                    .SetText(0, 6, txtMaDT.Text)
                    .SetText(0, 7, clsInvoicesBUS.GetCustomerName(txtMaDT.Text))
                End If
                ' A totals row is appended after the line and PayMentFormula is called, matching
                ' the layout that LoadLines produces.
                .RowCount = .RowCount + 1
                PayMentFormula()
            End With
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("btnCalculation_Click: " & ex.Message)
        End Try
    End Sub
#End Region
End Class
