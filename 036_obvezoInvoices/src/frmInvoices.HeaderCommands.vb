' Handles the voucher screen's header commands: line-grid cell checks, currency and amount boxes,
' the header list, and the edit, cancel, delete, search and print buttons. Choosing a header row
' calls LoadHeaderData, and the button rules then read cboLoaiCT. btnSua_Click turns btnGhi on,
' and the line-grid checks in fpsLine_LeaveCell run only while it is on. btnHuy_Click and a new
' header selection turn btnGhi off again. btnTimKiem_Click builds the shared filter strDieuKien,
' which btnXoa_Click reuses to reload the list, and btnPrint_Click's batch mode prints the rows
' whose column 3 flag is ticked in fpsHeader_SelectionChanged.
Imports obvezo.Invoices.clsInvoicesBUS
Imports obvezo.Invoices.clsCommon
Imports obvezo.Invoices.AccountEntry_HachToanKeToan
Imports FarPoint.Win.Spread
Imports obvezo.DAL
Imports System.Data.SqlClient

Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form


#Region "Header Command"

    ''' <summary>
    ''' Validates or fills a line cell when the user leaves it. Columns 2 and 3 are account codes,
    ''' column 4 is an amount that drives column 5, and columns 6 and 8 are customer codes with
    ''' names in 7 and 9. Nothing runs on the grid's last row or while btnGhi is disabled. Any
    ''' exception, including a non-numeric rate in column 4's branch, reaches the outer Catch and is
    ''' reported through uError.
    ''' </summary>
    Private Sub fpsLine_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fpsLine.LeaveCell
        Try
            If (fpsLine_Sheet1.ActiveColumnIndex = 2 Or fpsLine_Sheet1.ActiveColumnIndex = 3) And _
                Not (fpsLine_Sheet1.ActiveRowIndex = fpsLine_Sheet1.RowCount - 1) And _
                btnGhi.Enabled Then
                ' An empty account cell is left alone. Only a non-empty code that CheckTaiKhoan
                ' rejects opens the account picker.
                If fpsLine_Sheet1.GetText(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex) <> "" Then
                    If Not CheckTaiKhoan(fpsLine_Sheet1.GetText(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex)) Then
                        uMsgboxInfo("Không có tài khoản [" & fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex) & "]!")
                        ' Records the failed account check in bCheckTK. The picker's MATK then
                        ' overwrites the cell, whatever the user picks or leaves in the dialog.
                        bCheckTK = False
                        Dim frmTaiKhoan As New obvezo.AccountViewer.frmAccountView("")
                        frmTaiKhoan.ShowDialog()
                        fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex, frmTaiKhoan.MATK)
                        frmTaiKhoan.Dispose()
                        frmTaiKhoan = Nothing
                    End If
                End If
            ElseIf fpsLine_Sheet1.ActiveColumnIndex = 4 And _
                Not (fpsLine_Sheet1.ActiveRowIndex = fpsLine_Sheet1.RowCount - 1) And _
                btnGhi.Enabled Then
                ' Column 5 is the column 4 amount times the header rate, for example 100 × 23,000
                ' = 2,300,000. PayMentFormula runs afterwards so it works from the new column 5
                ' value.
                fpsLine_Sheet1.SetValue(fpsLine_Sheet1.ActiveRowIndex, 5, fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, 4) * CDec(txtTyGia.Text))
                PayMentFormula()
            ElseIf fpsLine_Sheet1.ActiveColumnIndex = 6 And _
                Not (fpsLine_Sheet1.ActiveRowIndex = fpsLine_Sheet1.RowCount - 1) And _
                btnGhi.Enabled Then
                If fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex) <> "" Then
                    ' The typed code becomes a LIKE filter for the picker, with single quotes
                    ' doubled so the text stays inside the SQL literal.
                    Dim frmKhachHang As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & CStr(fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex)).Replace("'", "''") & "%'", strAgentCode)
                    Try
                        Cursor.Current = Cursors.WaitCursor
                        ' A direct lookup of the exact code comes first. Only when it returns 0
                        ' does the picker open. A result that is still not positive leaves the
                        ' cells as typed.
                        Dim intKhachHangID As Integer = frmKhachHang.fcnGetKhachHangID(fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex), strAgentCode)
                        If intKhachHangID = 0 Then
                            frmKhachHang.ShowDialog()
                            intKhachHangID = frmKhachHang.KhachHangID
                        End If
                        If intKhachHangID > 0 Then
                            ' Reloads the customer by ID so the code column gets the stored code,
                            ' which replaces partial input, and the name column gets the stored
                            ' name.
                            Dim objKhachHang As New clsKH_KhachHang(intKhachHangID, "tblKH_KhachHang")
                            fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, 6, objKhachHang.MaKhachHang)
                            fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, 7, objKhachHang.TenKhachHang)
                        End If
                        Cursor.Current = Cursors.Default
                    Catch exKH As Exception
                        uError("subFindCustomer: " & exKH.Message)
                    Finally
                        frmKhachHang.Dispose()
                        frmKhachHang = Nothing
                    End Try
                Else
                    ' Clearing the code also clears the name in the next column, so the two never
                    ' disagree.
                    fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, 6, "")
                    fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, 7, "")
                End If
            ElseIf fpsLine_Sheet1.ActiveColumnIndex = 8 And _
                Not (fpsLine_Sheet1.ActiveRowIndex = fpsLine_Sheet1.RowCount - 1) And _
                btnGhi.Enabled Then
                If fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex) <> "" Then
                    ' Same lookup as the column 6 branch, but it writes to columns 8 and 9.
                    Dim frmKhachHang As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & CStr(fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex)).Replace("'", "''") & "%'", strAgentCode)
                    Try
                        Cursor.Current = Cursors.WaitCursor
                        Dim intKhachHangID As Integer = frmKhachHang.fcnGetKhachHangID(fpsLine_Sheet1.GetValue(fpsLine_Sheet1.ActiveRowIndex, fpsLine_Sheet1.ActiveColumnIndex), strAgentCode)
                        If intKhachHangID = 0 Then
                            frmKhachHang.ShowDialog()
                            intKhachHangID = frmKhachHang.KhachHangID
                        End If
                        If intKhachHangID > 0 Then
                            Dim objKhachHang As New clsKH_KhachHang(intKhachHangID, "tblKH_KhachHang")
                            fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, 8, objKhachHang.MaKhachHang)
                            fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, 9, objKhachHang.TenKhachHang)
                        End If
                        Cursor.Current = Cursors.Default
                    Catch exKH As Exception
                        uError("subFindCustomer: " & exKH.Message)
                    Finally
                        frmKhachHang.Dispose()
                        frmKhachHang = Nothing
                    End Try
                Else
                    fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, 8, "")
                    fpsLine_Sheet1.SetText(fpsLine_Sheet1.ActiveRowIndex, 9, "")
                End If
            End If
        Catch ex As Exception
            uError("fpsLine_LeaveCell: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On Enter, looks up the rate for the currency at the document date.
    ''' </summary>
    Private Sub txtMaTT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTT.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim dblTyGia As Double = 0
            dblTyGia = GetRateOfExchange(txtMaTT.Text, dtNgayCT.Value)
            ' A non-positive rate means no rate was found. The currency picker then opens, its
            ' MATIEN replaces the code, and the rate is looked up again and written even if that
            ' second lookup also gives 0.
            If dblTyGia > 0 Then
                txtTyGia.Text = dblTyGia.ToString(NUMBER_FORMAT_STRING)
            Else
                Dim frmTien As New obvezo.CurrenciesView.frmCurrenciesView("")
                frmTien.ShowDialog()
                txtMaTT.Text = frmTien.MATIEN
                frmTien.Dispose()
                frmTien = Nothing
                dblTyGia = GetRateOfExchange(txtMaTT.Text, dtNgayCT.Value)
                txtTyGia.Text = dblTyGia.ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every focus loss from the currency box, so it overwrites any rate typed by hand in
    ''' txtTyGia. It writes CStr of the rate, not the NUMBER_FORMAT_STRING form that the Enter path
    ''' uses.
    ''' </summary>
    Private Sub txtMaTT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaTT.LostFocus
        If txtMaTT.Text.Trim() <> "" Then
            txtTyGia.Text = CStr(GetRateOfExchange(txtMaTT.Text, dtNgayCT.Value))
        End If
    End Sub

    ''' <summary>
    ''' Reformats a numeric entry. Non-numeric text is left as typed.
    ''' </summary>
    Private Sub txtTienVND_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTienVND.LostFocus
        If IsNumeric(txtTienVND.Text) Then
            txtTienVND.Text = CDec(txtTienVND.Text).ToString(NUMBER_FORMAT_STRING)
        End If
    End Sub

    ''' <summary>
    ''' Reformats the foreign amount and, when the rate is numeric, derives the local amount, for
    ''' example 1,500 × 23,000 = 34,500,000.
    ''' </summary>
    Private Sub txtTienNT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTienNT.LostFocus
        If IsNumeric(txtTienNT.Text) Then
            txtTienNT.Text = CDec(txtTienNT.Text).ToString(NUMBER_FORMAT_STRING)
            If IsNumeric(txtTyGia.Text) Then
                ' CDec re-reads the text that was just formatted, so NUMBER_FORMAT_STRING must
                ' produce text CDec can parse back under the current culture.
                txtTienVND.Text = (CDec(txtTienNT.Text) * CDec(txtTyGia.Text)).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaves edit or add mode without saving. It disables save and cancel, lets the user create a
    ''' new voucher again if allowed, makes the voucher number editable, and clears the new-voucher
    ''' and from-receipt flags.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        ' A local that is always True, so the blnQuyen permission flags alone decide the button
        ' states.
        Dim bReadWrite As Boolean = True

        btnGhi.Enabled = False
        btnHuy.Enabled = False
        btnMoi.Enabled = bReadWrite And blnQuyenThemMoi

        blnThemMoiChungTu = False
        txtSoCT.ReadOnly = False

        FromReceipt = False

    End Sub


    ''' <summary>
    ''' Loads the clicked header row, taking its ID from column 1. It then resets the buttons to
    ''' view mode according to permissions and the voucher type. The type checks read cboLoaiCT
    ''' after LoadHeaderData has run.
    ''' </summary>
    Private Sub fpsHeader_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsHeader.SelectionChanged
        Dim bReadWrite As Boolean = True

        Try
            Dim ID As Integer

            ID = CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1).ToString())
            LoadHeaderData(ID)

            btnSua.Enabled = bReadWrite And blnQuyenSua
            btnXoa.Enabled = bReadWrite And blnQuyenXoa
            btnMoi.Enabled = bReadWrite And blnQuyenThemMoi

            btnGhi.Enabled = False
            btnHuy.Enabled = False
            btnPrint.Enabled = blnQuyenPrint
            btnHachToan.Enabled = False

            ' Vouchers of these four types can be viewed but never edited from this screen.
            If cboLoaiCT.SelectedValue = "TPU" Or _
                cboLoaiCT.SelectedValue = "TPT" Or _
                cboLoaiCT.SelectedValue = "TPC" Or _
                cboLoaiCT.SelectedValue = "TCC" Then
                btnSua.Enabled = False
            End If

            ' Only these four types show the payment checkbox and enable the payment button. The
            ' edit and delete checks test that checkbox only when it is visible.
            If cboLoaiCT.SelectedValue = "PTU" Or _
                cboLoaiCT.SelectedValue = "PCI" Or _
                cboLoaiCT.SelectedValue = "UNT" Or _
                cboLoaiCT.SelectedValue = "UNC" Then

                btnThanhToan.Enabled = True
                chkThanhToan.Visible = True
            Else
                btnThanhToan.Enabled = False
                chkThanhToan.Visible = False
            End If

            ' Du lieu cho luoi
            InitGrid(cboLoaiCT.SelectedValue)
            ' A click in column 3 flips that row's boolean. btnPrint_Click's multi-print mode uses
            ' this flag to pick rows.
            If fpsHeader_Sheet1.ActiveColumnIndex = 3 Then
                fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 3, Not (fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 3)))
            End If
        Catch ex As Exception
            uError("LoadReceipt: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the selected voucher into edit mode after three guards. The month must not be closed
    ''' for the agent (CheckKhoaSo), the voucher ID must not have payments (CheckPayment), and a PTU
    ''' or UNT voucher must not have its visible payment box checked.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Kiem tra dieu kien ghi
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Neu thang can them da khoa so thi khong cho them moi nua
        If CheckKhoaSo(dtNgayCT.Value.Date.Year, dtNgayCT.Value.Date.Month, cboDaiLy.SelectedValue) Then
            uMsgboxInfo("Tháng chứng từ này đã được khóa sổ!")
            Exit Sub
        End If

        If CheckPayment(CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1).ToString())) Then
            uMsgboxInfo("Số chứng từ này đã được thanh toán cho các vé. Không được sửa!")
            Exit Sub
        End If

        If (cboLoaiCT.SelectedValue = "PTU" Or _
            cboLoaiCT.SelectedValue = "UNT") And _
            chkThanhToan.Visible = True And _
            chkThanhToan.CheckState = 1 Then
            uMsgboxInfo("Chứng từ này đã được thanh toán cho các vé. Không sửa được!")
            Exit Sub
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        blnThemMoiChungTu = False
        btnGhi.Enabled = True
        btnHuy.Enabled = True
        btnSua.Enabled = False
        btnXoa.Enabled = False
        btnHachToan.Enabled = True
        txtSoCT.ReadOnly = True
        cboDaiLy.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the active header row after the same closed-month and payment guards used by
    ''' btnSua_Click, then asks for confirmation.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            'Neu thang can them da khoa so thi khong cho them moi nua
            If CheckKhoaSo(dtNgayCT.Value.Date.Year, dtNgayCT.Value.Date.Month, cboDaiLy.SelectedValue) Then
                uMsgboxInfo("Tháng chứng từ này đã được khóa sổ!")
                Exit Sub
            End If

            If CheckPayment(CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1).ToString())) Then
                uMsgboxInfo("Số chứng từ này đã được thanh toán cho các vé. Không được xóa!")
                Exit Sub
            End If

            Dim strSoCT As String
            Dim ID As Integer
            ' Column 2 holds the voucher number shown in the messages, and column 1 holds the ID
            ' that is passed to DeleteHeadersData.
            If fpsHeader_Sheet1.SelectionCount > 0 Then
                strSoCT = CStr(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 2))
                ID = CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1))
                If uQuestionYesNo("Bạn có thực sự muốn xóa số chứng từ [" & strSoCT & "] không ?") = Windows.Forms.DialogResult.Yes Then
                    ' A paid PTU or UNT voucher needs a second Yes. Answering No stops the delete.
                    If (cboLoaiCT.SelectedValue = "PTU" Or _
                    cboLoaiCT.SelectedValue = "UNT") And _
                    chkThanhToan.Visible = True And _
                    chkThanhToan.CheckState = 1 Then
                        If uQuestionYesNo("Chứng từ này đã được thanh toán cho các vé." & vbCrLf & "Bạn có muốn tiếp tục xóa và thanh toán lại không?") = DialogResult.No Then
                            Exit Sub
                        End If
                    End If
                    If clsInvoicesBUS.DeleteHeadersData(ID) Then
                        uMsgboxInfo("Số chứng từ [" & strSoCT & "] đã được xóa!")
                        ' Reloads with the current filter, so the list keeps the search the user
                        ' last ran.
                        LoadHeader(strDieuKien)
                    End If
                End If
            End If

        Catch ex As Exception
            uError("Xoa: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the search dialog and, on OK, rebuilds strDieuKien from scratch as a chain of " AND
    ''' ..." conditions. On cancel the previous filter is kept and the list is not reloaded.
    ''' </summary>
    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Dim frmTK As New frmTimKiem(strAgentCode)
        Try
            strSoCTGhi = ""
            ' strAgentCode is inserted right after IN, so it must already be SQL list text.
            subLoadComboData(frmTK.cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
            subLoadComboData_IncludeAll_String(frmTK.cboLoaiCT, "MaLoaiCT", "TenLoaiCT", "tblKT_LoaiCT", "")
            frmTK.dtNgayCTFrom.Value = Today
            frmTK.dtNgayCTTo.Value = Today
            frmTK.cboDaiLy.Focus()
            frmTK.ShowDialog()
            If frmTK.DialogResult = Windows.Forms.DialogResult.OK Then

                strDieuKien = " AND AGT_CODE = N'" & frmTK.cboDaiLy.SelectedValue.ToString & "'"
                ' "0" is the value the include-all loader gives for every voucher type, so no type
                ' condition is added.
                If frmTK.cboLoaiCT.SelectedValue <> "0" Then
                    strDieuKien = strDieuKien & " AND LoaiCT =N'" & frmTK.cboLoaiCT.SelectedValue & "'"
                End If
                If frmTK.txtSoCT.Text.Trim() <> "" Then
                    strDieuKien = strDieuKien & " AND SoCT LIKE '%" & frmTK.txtSoCT.Text.Replace("'", "''") & "%'"
                End If
                If frmTK.txtLoaiTien.Text.Trim <> "" Then
                    strDieuKien = strDieuKien & " AND LoaiTien = '" & frmTK.txtLoaiTien.Text.Replace("'", "''") & "'"
                End If
                If frmTK.txtMaDT.Text <> "" Then
                    ' The account and counterpart filters match any line of the voucher through
                    ' subqueries on tblKT_LINES by glheader_id. Each typed value is a substring
                    ' match, with quotes doubled.
                    strDieuKien = strDieuKien & " AND ID IN (select glheader_id from tblKT_LINES where (madt_no like '%" & frmTK.txtMaDT.Text.Replace("'", "''") & "%') or (madt_co like '%" & frmTK.txtMaDT.Text.Replace("'", "''") & "%')) "
                End If
                If frmTK.txtTKNo.Text <> "" Then
                    strDieuKien = strDieuKien & " AND ID IN (select glheader_id from tblKT_LINES where tk_no like '%" & frmTK.txtTKNo.Text.Replace("'", "''") & "%') "
                End If
                If frmTK.txtTKCo.Text <> "" Then
                    strDieuKien = strDieuKien & " AND ID IN (select glheader_id from tblKT_LINES where tk_co like '%" & frmTK.txtTKCo.Text.Replace("'", "''") & "%') "
                End If
                ' Both dates are sent as dd/MM/yyyy text and parsed with SQL Server style 103, so
                ' the day/month order does not depend on the server's language. Both bounds are
                ' midnight of the chosen days.
                strDieuKien = strDieuKien & " AND NgayCT BETWEEN  convert(datetime,'" & frmTK.dtNgayCTFrom.Value.Date.ToString("dd/MM/yyyy") & "',103) AND  convert(datetime,'" & frmTK.dtNgayCTTo.Value.Date.ToString("dd/MM/yyyy") & "',103)"

                LoadHeader(strDieuKien)
            End If
        Catch exTK As Exception
            MsgBox("Timkiem: " & exTK.Message)
        Finally
            frmTK.Dispose()
            frmTK = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Without the multi-print box, prints the current voucher once with the layout for its type.
    ''' Types not listed use the general voucher layout.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not chkInNhieuPhieu.Checked Then
            Select Case cboLoaiCT.SelectedValue.ToString.ToUpper
                Case "PTU" 'phieu thu (tien mat)
                    subInPhieuThu()
                Case "PCI" 'Phiếu Chi
                    subInPhieuChi()
                Case "UNT" 'ung truoc tien mat (Bao co ngan hang)
                    subInBaoCoNganHang()
                Case "UNC" 'PHIEU UY NHIEM CHI
                    subInBaoNoNganHang()
                Case Else
                    subInPhieuKeToan()
            End Select
        Else
            Dim rowInvoiceID As Integer = 0
            Dim rowIdx As Integer = 0
            ' The copy count must be numeric and greater than 0 before anything is printed.
            ' Cancelling the InputBox returns an empty string, which fails IsNumeric and exits.
            Dim strCopies As String = InputBox("Nhập số lượng bản cần in", "Số lượng bản in", "1")

            If Not IsNumeric(strCopies) Then
                uMsgboxInfo("Số lượng bản in phải là số nguyên")
                Exit Sub
            ElseIf CInt(strCopies) <= 0 Then
                uMsgboxInfo("Số lượng bản in phải lớn hơn 0")
                Exit Sub
            End If

            For rowIdx = 0 To fpsHeader_Sheet1.RowCount - 1
                ' Only rows whose column 3 flag is true are printed.
                If fpsHeader_Sheet1.GetValue(rowIdx, 3) Then
                    ' Select checked invoice
                    fpsHeader_Sheet1.SetActiveCell(rowIdx, 0)
                    fpsHeader_Sheet1.AddSelection(rowIdx, 0, 1, 2)
                    fpsHeader.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
                    ' Loads the row before the type switch. The layout is then chosen from that
                    ' row's own type, so a batch can mix voucher types.
                    LoadHeaderData(CInt(fpsHeader_Sheet1.GetValue(rowIdx, 1)))
                    Select Case cboLoaiCT.SelectedValue.ToString.ToUpper
                        Case "PTU" 'phieu thu (tien mat)
                            subInPhieuThu_nCopies(CInt(strCopies))
                        Case "PCI" 'Phiếu Chi
                            subInPhieuChi_nCopies(CInt(strCopies))
                        Case "UNT" 'ung truoc tien mat (Bao co ngan hang)
                            subInBaoCoNganHang_nCopies(CInt(strCopies))
                        Case "UNC" 'PHIEU UY NHIEM CHI
                            subInBaoNoNganHang_nCopies(CInt(strCopies))
                        Case Else
                            subInPhieuKeToan_nCopies(CInt(strCopies))
                    End Select
                End If
            Next rowIdx
        End If
    End Sub
#End Region

End Class
