' Runs a form for entering, editing and saving a header record with its line rows: on load it sets
' button availability from the user's rights, fills the agent and voucher-type combos, sizes the
' header and line grids, and, when FromReceipt was set beforehand, copies the property values into
' the header fields and clicks the new and post buttons itself. Callers must set the properties
' before the form loads, because Load reads them only once. The line grid's column layout depends
' on an agent parameter and the selected type, and is rebuilt on resize. btnGhi_Click validates
' period, type, header and lines, then inserts a new header with its lines or rewrites an existing
' one, and for receipt-based entries may record payments against auditor rows. Whether btnGhi is
' enabled decides if customer lookup, row editing and grid re-layout act at all.
Option Strict Off
Option Explicit On
Imports obvezo.DAL
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

#Region " Global Vars "
    'If invoice is created from Revenue

#End Region

#Region " Controls "
#End Region

#Region " Properties Procedure "
    ''' <summary>
    ''' Read by frmInvoices_Load to switch to prefilled mode and by btnGhi_Click to decide on
    ''' payment creation; btnGhi_Click resets it to False once a save runs to its end.
    ''' </summary>
    Public Property FromReceipt() As Boolean
        Get
            Return blnFromReceipt
        End Get
        Set(ByVal Value As Boolean)
            blnFromReceipt = Value
        End Set
    End Property
    ''' <summary>
    ''' Used only in btnGhi_Click, where it selects the tblRC_Auditors rows whose Receipt_ID matches
    ''' when payments are recorded.
    ''' </summary>
    Public Property ReceiptID() As Long
        Get
            Return m_ReceiptID
        End Get
        Set(ByVal Value As Long)
            m_ReceiptID = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed to fcnComboIndex in Load to pick the entry in cboLoaiCT before btnMoi is clicked.
    ''' </summary>
    Public Property LoaiCT() As String
        Get
            Return m_LoaiCT
        End Get
        Set(ByVal Value As String)
            m_LoaiCT = Value
        End Set
    End Property
    Public Property NgayCT() As Date
        Get
            Return m_NgayCT
        End Get
        Set(ByVal Value As Date)
            m_NgayCT = Value
        End Set
    End Property
    Public Property SoCT() As String
        Get
            Return m_SoCT
        End Get
        Set(ByVal Value As String)
            m_SoCT = Value
        End Set
    End Property
    Public Property MaDT() As String
        Get
            Return m_MaDT
        End Get
        Set(ByVal Value As String)
            m_MaDT = Value
        End Set
    End Property
    Public Property TenDT() As String
        Get
            Return m_TenDT
        End Get
        Set(ByVal Value As String)
            m_TenDT = Value
        End Set
    End Property
    Public Property DiaChi() As String
        Get
            Return m_DiaChi
        End Get
        Set(ByVal Value As String)
            m_DiaChi = Value
        End Set
    End Property
    Public Property MaTT() As String
        Get
            Return m_MaTT
        End Get
        Set(ByVal Value As String)
            m_MaTT = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as a string and converted with CDec in Load, so it must parse as a decimal in the
    ''' current culture; otherwise Load's catch shows the error and the fields after that point stay
    ''' unfilled.
    ''' </summary>
    Public Property TyGia() As String
        Get
            Return m_TyGia
        End Get
        Set(ByVal Value As String)
            m_TyGia = Value
        End Set
    End Property
    ''' <summary>
    ''' Also compared in btnGhi_Click with txtTienNT to decide whether payments are written.
    ''' </summary>
    Public Property NguyenTe() As String
        Get
            Return m_NguyenTe
        End Get
        Set(ByVal Value As String)
            m_NguyenTe = Value
        End Set
    End Property
    Public Property DaiDien() As String
        Get
            Return m_DaiDien
        End Get
        Set(ByVal Value As String)
            m_DaiDien = Value
        End Set
    End Property
    Public Property DienGiai() As String
        Get
            Return m_DienGiai
        End Get
        Set(ByVal Value As String)
            m_DienGiai = Value
        End Set
    End Property
#End Region

#Region " Form events "
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub frmInvoices_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        ' Lock button action
        blnQuyenThemMoi = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnQuyenSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnQuyenXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        blnQuyenPrint = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
        btnMoi.Enabled = blnQuyenThemMoi
        btnSua.Enabled = blnQuyenSua
        btnXoa.Enabled = blnQuyenXoa
        btnPrint.Enabled = blnQuyenPrint
        ' LockHeader runs after the rights are applied, so btnSua and btnXoa end up disabled
        ' whatever the user's rights are.
        LockHeader()

        'Init Spread headers
        fpsHeader.Sheets(0).Columns(-1).AllowAutoSort = True

        ' strAgentCode is appended directly after IN, so it must already hold a complete
        ' parenthesized list.
        Call clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
        ' The type combo is filtered by the agent chosen by the previous call, so the agent combo
        ' must be filled first; quotes are doubled so the value stays inside the SQL literal.
        Call clsCommon.subLoadComboData(cboLoaiCT, "MaLoaiCT", "TenLoaiCT", "tblKT_LoaiCT", " AgentCode='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'")

        dtNgayCT.Value = Today()
        dtNgayCTGS.Value = Today()
        ' bLoad is set only after the combos are filled, so SelectedIndexChanged and Resize events
        ' raised during setup do not call InitGrid early.
        bLoad = True

        Call InitGrid(cboLoaiCT.SelectedValue)
        LoadHeader("")
        ColWidth_Header()
        Cursor.Current = Cursors.Default
        ' The type is selected first, then btnMoi is clicked, the header fields are filled and
        ' btnHachToan is clicked; blnThemMoiChungTu is set last so the next btnGhi click takes the
        ' insert branch.
        If FromReceipt Then  'If create invoice from Revenue
            Try
                Call clsCommon.fcnComboIndex(cboLoaiCT, LoaiCT)
                btnMoi.PerformClick()
                txtSoCT.Text = SoCT
                txtSoCTGS.Text = SoCT
                dtNgayCT.Value = NgayCT
                dtNgayCTGS.Value = NgayCT
                txtMaTT.Text = MaTT
                txtTyGia.Text = CDec(TyGia).ToString(NUMBER_FORMAT_STRING)
                txtTienNT.Text = CDec(NguyenTe).ToString(NUMBER_FORMAT_STRING)
                ' Example: TyGia "23000" and NguyenTe "10" give 230000 in txtTienVND, formatted
                ' with NUMBER_FORMAT_STRING.
                txtTienVND.Text = (CDec(NguyenTe) * CDec(TyGia)).ToString(NUMBER_FORMAT_STRING)
                txtMaDT.Text = MaDT
                txtCustomerName.Text = TenDT
                txtHoTen.Text = DaiDien
                txtDiaChi.Text = DiaChi
                txtDienGiai.Text = DienGiai
                btnHachToan.PerformClick()
                blnThemMoiChungTu = True
            Catch ex As Exception
                ' A failure stops the prefill at that field; fields already set stay set and the
                ' key mapping below still runs.
                clsCommon.uMsgboxInfo(ex.Message)
            End Try
        End If
        ' Enter is remapped in both focus modes so it advances to the next column, wrapping to the
        ' next row, whether the sheet itself or an editor inside it has focus.
        With fpsLine.GetInputMap(InputMapMode.WhenFocused)
            .Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        End With
        With fpsLine.GetInputMap(InputMapMode.WhenAncestorOfFocused)
            .Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        End With
    End Sub
    ''' <summary>
    ''' bLock is always True, so the print button depends only on the print right while the edit and
    ''' post buttons are all disabled.
    ''' </summary>
    Private Sub LockHeader()
        Dim bLock As Boolean = True

        btnHachToan.Enabled = False
        btnGhi.Enabled = False
        btnHuy.Enabled = False
        btnSua.Enabled = False
        btnXoa.Enabled = False
        btnPrint.Enabled = bLock And blnQuyenPrint
    End Sub
    ''' <summary>
    ''' Splits the header grid width minus 22 into 18 parts as 7, 0, 9 and 2; e.g. Width 382 gives
    ''' wd 360 and widths 140, 0, 180, 40. Column 1 is hidden but holds the ID that btnGhi_Click
    ''' reads in update mode.
    ''' </summary>
    Private Sub ColWidth_Header()
        With fpsHeader_Sheet1
            Dim wd As Integer = fpsHeader.Width - 22
            .Columns(0).Width = wd / 18 * 7
            .Columns(1).Width = 0
            .Columns(2).Width = wd / 18 * 9
            .Columns(3).Width = wd / 18 * 2
        End With
    End Sub

    Private Sub frmInvoices_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Only the line grid is re-laid out here; the header grid widths keep the values set at
        ' load.
        If bLoad Then
            Call InitGrid(cboLoaiCT.SelectedValue)
        End If
    End Sub
#End Region

#Region " Spread events"

    ''' <summary>
    ''' Acts only while btnGhi is enabled. A direct lookup on the typed code comes first; a zero ID
    ''' opens the viewer dialog, built with a LIKE filter on that code, and takes the ID chosen
    ''' there. A positive ID fills code, name and address (DBNull becomes empty) and copies the name
    ''' into txtHoTen; otherwise focus returns to the code box. The viewer is disposed in Finally on
    ''' every path.
    ''' </summary>
    Private Sub subFindCustomer()
        If btnGhi.Enabled = False Then
            Return
        End If
        Dim frmCustomerViewer As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(txtMaDT.Text, "'", "''") & "%'", strAgentCode)
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim iCustID As Integer
            Dim clsCustomer As clsKH_KhachHang

            iCustID = frmCustomerViewer.fcnGetKhachHangID(txtMaDT.Text, strAgentCode)
            If iCustID = 0 Then
                frmCustomerViewer.ShowDialog()
                iCustID = frmCustomerViewer.KhachHangID
            End If
            If iCustID > 0 Then
                clsCustomer = New clsKH_KhachHang(iCustID, "tblKH_KhachHang")
                txtMaDT.Text = clsCustomer.MaKhachHang
                txtCustomerName.Text = clsCustomer.TenKhachHang
                txtDiaChi.Text = IIf(IsDBNull(clsCustomer.DiaChi), "", clsCustomer.DiaChi)
                txtHoTen.Text = txtCustomerName.Text
                txtHoTen.Focus()
            Else
                txtMaDT.Focus()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("subFindCustomer: " & ex.Message)
        Finally
            frmCustomerViewer.Dispose()
            frmCustomerViewer = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the customer code box runs the same lookup as btnCustomerFind.
    ''' </summary>
    Private Sub txtMaDT_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtMaDT.KeyDown
        Try
            If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
                subFindCustomer()
            End If
        Catch ex As Exception
            clsCommon.uError("txtCustomerCode_KeyDown: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Widths are parts of the grid width minus 20, split into 16. When the agent's HIEN_DT
    ''' parameter is true all 11 columns show and InvoiceType is ignored. Example: wd 800 gives one
    ''' part 50, so columns 0 to 10 get 25, 25, 50, 50, 100, 100, 50, 125, 50, 125, 100, summing to
    ''' 800.
    ''' </summary>
    Private Sub InitGrid(ByVal InvoiceType As String)
        Try
            Dim wd As Integer = fpsLine.Width - 20
            With fpsLine_Sheet1
                If clsInvoicesBUS.Check_Parameter_Value(cboDaiLy.SelectedValue, "HIEN_DT") Then
                    .Columns(0).Width = wd / 16 * 0.5
                    .Columns(1).Width = wd / 16 * 0.5
                    .Columns(2).Width = wd / 16
                    .Columns(3).Width = wd / 16
                    .Columns(4).Width = wd / 16 * 2
                    .Columns(5).Width = wd / 16 * 2
                    .Columns(6).Width = wd / 16
                    .Columns(7).Width = wd / 16 * 2.5
                    .Columns(8).Width = wd / 16
                    .Columns(9).Width = wd / 16 * 2.5
                    .Columns(10).Width = wd / 16 * 2
                Else
                    Select Case InvoiceType
                        ' For these types columns 6 and 7 are hidden and their share moves to
                        ' columns 9 and 10, 4 parts each; the parts still add up to 16.
                        Case "PTU", "UNT"
                            .Columns(0).Width = wd / 16 * 0.5
                            .Columns(1).Width = wd / 16 * 0.5
                            .Columns(2).Width = wd / 16
                            .Columns(3).Width = wd / 16
                            .Columns(4).Width = wd / 16 * 2
                            .Columns(5).Width = wd / 16 * 2
                            .Columns(6).Width = 0
                            .Columns(7).Width = 0
                            .Columns(8).Width = wd / 16
                            .Columns(9).Width = wd / 16 * 4
                            .Columns(10).Width = wd / 16 * 4
                        ' For these types columns 8 and 9 are hidden and columns 7 and 10 take 4
                        ' parts each.
                        Case "PCI", "UNC"
                            .Columns(0).Width = wd / 16 * 0.5
                            .Columns(1).Width = wd / 16 * 0.5
                            .Columns(2).Width = wd / 16
                            .Columns(3).Width = wd / 16
                            .Columns(4).Width = wd / 16 * 2
                            .Columns(5).Width = wd / 16 * 2
                            .Columns(6).Width = wd / 16
                            .Columns(7).Width = wd / 16 * 4
                            .Columns(8).Width = 0
                            .Columns(9).Width = 0
                            .Columns(10).Width = wd / 16 * 4
                        Case Else
                            .Columns(0).Width = wd / 16 * 0.5
                            .Columns(1).Width = wd / 16 * 0.5
                            .Columns(2).Width = wd / 16
                            .Columns(3).Width = wd / 16
                            .Columns(4).Width = wd / 16 * 2
                            .Columns(5).Width = wd / 16 * 2
                            .Columns(6).Width = wd / 16
                            .Columns(7).Width = wd / 16 * 2.5
                            .Columns(8).Width = wd / 16
                            .Columns(9).Width = wd / 16 * 2.5
                            .Columns(10).Width = wd / 16 * 2
                    End Select
                End If
            End With
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while btnGhi is enabled and never on the last row, which PayMentFormula makes the
    ''' totals row. Column 1 inserts an empty row below the active one and keeps that row active,
    ''' moving to column 0; column 0 asks for confirmation, deletes the row, moves to column 2 of
    ''' the totals row and rebuilds the totals.
    ''' </summary>
    Private Sub PaymentButton_Click()
        Try
            If btnGhi.Enabled = True Then
                With fpsLine_Sheet1
                    If .ActiveColumnIndex = 1 And .ActiveRowIndex <> .RowCount - 1 Then
                        .AddRows(.ActiveRowIndex + 1, 1)
                        .SetActiveCell(.ActiveRowIndex, 0)
                    ElseIf .ActiveColumnIndex = 0 And .ActiveRowIndex <> .RowCount - 1 Then
                        If clsCommon.uQuestionYesNo("Do you really want to delete this row ?") = DialogResult.Yes Then
                            .RemoveRows(.ActiveRowIndex, 1)
                            .SetActiveCell(.RowCount - 1, 2)
                            Call PayMentFormula()
                        End If
                    End If
                End With
            End If
        Catch ex As Exception
            clsCommon.uError("PaymentButton_Click: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the last row into a locked totals row. The formulas use 1-based A1 notation, so with
    ''' RowCount 4 the totals row is index 3 and SUM(E1:E3) covers rows 0 to 2 of column 4, and
    ''' likewise F for column 5.
    ''' </summary>
    Private Sub PayMentFormula()
        Try
            With fpsLine_Sheet1
                .Cells(.RowCount - 1, 3).Text = "Tổng"

                .Cells(.RowCount - 1, 4).Formula = "SUM(E1:E" & CStr(.RowCount - 1) & ")"
                .Cells(.RowCount - 1, 5).Formula = "SUM(F1:F" & CStr(.RowCount - 1) & ")"

                'set Text cell type
                .Cells(.RowCount - 1, 0).CellType = New TextCellType
                .Cells(.RowCount - 1, 1).CellType = New TextCellType

                'set style for formula total column
                .Cells(.RowCount - 1, 4).Border = New LineBorder(System.Drawing.Color.Red, 1, False, True, False, False)
                .Cells(.RowCount - 1, 4).BackColor = System.Drawing.Color.LightSteelBlue

                .Cells(.RowCount - 1, 5).Border = New LineBorder(System.Drawing.Color.Red, 1, False, True, False, False)
                .Cells(.RowCount - 1, 5).BackColor = System.Drawing.Color.LightSteelBlue

                .Cells(.RowCount - 1, 3).Font = New System.Drawing.Font("Tahoma", 10, FontStyle.Bold Or FontStyle.Italic)
                .Cells(.RowCount - 1, 3).BackColor = System.Drawing.Color.LightSteelBlue
                .Cells(.RowCount - 1, 3).ForeColor = System.Drawing.Color.Red
                .Rows(.RowCount - 1).Locked = True
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("PayMentFormula: " & ex.Message)
        End Try
    End Sub

    Private Sub cboLoaiCT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLoaiCT.SelectedIndexChanged

        ' The layout follows the type only while an entry is being edited; at other times a type
        ' change leaves the widths alone.
        If bLoad And btnGhi.Enabled = True Then
            Call InitGrid(cboLoaiCT.SelectedValue)
        End If
    End Sub

    Private Sub btnCustomerFind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCustomerFind.Click
        Call subFindCustomer()
    End Sub
#End Region

    ''' <summary>
    ''' Checks run in a fixed order and each failure shows a message and exits before anything is
    ''' written: working month, closed period, summary type, header fields, presence of detail rows,
    ''' payment validity. Only then does the insert or update branch run.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnGhi.Click
        Dim bLock As Boolean = True
        Dim db As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim i As Integer, iHeaderID As Integer, iInvoiceMonthID As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------------------------------
            iInvoiceMonthID = clsInvoicesBUS.GetInvMonthID(dtNgayCT.Value.Date.Month, cboDaiLy.SelectedValue, dtNgayCT.Value.Date.Year)
            ' A zero month ID means no month record exists for the agent and the voucher date's
            ' year and month; the message names the year.
            If iInvoiceMonthID = 0 Then
                clsCommon.uMsgboxInfo("Bạn chưa tạo năm làm việc [" & dtNgayCT.Value.Date.Year & "] !")
                Exit Sub
            End If

            If clsInvoicesBUS.CheckKhoaSo(dtNgayCT.Value.Date.Year, dtNgayCT.Value.Date.Month, cboDaiLy.SelectedValue) Then
                clsCommon.uMsgboxInfo("Tháng chứng từ này đã được khóa sổ!")
                Exit Sub
            End If

            ' These four types are refused in both insert and update mode, because the check comes
            ' before the branch.
            If cboLoaiCT.SelectedValue = "TPU" Or cboLoaiCT.SelectedValue = "TPT" Or cboLoaiCT.SelectedValue = "TPC" Or cboLoaiCT.SelectedValue = "TCC" Then
                clsCommon.uMsgboxInfo("Loại chứng từ tổng hợp, không được thêm mới!")
                Exit Sub
            End If
            '-------------------------------------------------------
            If Not fcnCheckHeaderInput() Then
                Exit Sub
            End If
            '-------------------------------------------------------
            If fpsLine_Sheet1.RowCount < 2 Then
                clsCommon.uMsgboxInfo("Chứng từ chưa được hạch toán chi tiết!")
                Exit Sub
            End If
            If Not fcnCheckPaymentValid() Then
                Exit Sub
            End If
            If blnThemMoiChungTu Then
                ' The duplicate number check, per agent and year, is done only when inserting.
                If clsInvoicesBUS.KiemtraSOCT(txtSoCT.Text, cboDaiLy.SelectedValue, dtNgayCT.Value.Date.Year) Then
                    clsCommon.uMsgboxInfo("Số chứng từ này đã có!")
                    Exit Sub
                End If
                Dim objHeaders As New clsKT_HEADERS
                objHeaders.sTenBang = HEADERS_TABLE_NAME
                AssignHeaderProperties(objHeaders, True)

                If objHeaders.Update Then
                    ' The loop stops at RowCount - 2 so the totals row is never saved as a line.
                    For i = 0 To fpsLine_Sheet1.RowCount - 2
                        Dim objLines As New clsKT_LINES
                        objLines.sTenBang = LINES_TABLE_NAME
                        AssignLinesProperties(objLines, i)
                        objLines.Update()
                        objLines = Nothing
                    Next i
                    ' Payments are written only for a receipt-based entry whose agent has TTN_PTU
                    ' set and when NguyenTe is at most txtTienNT; e.g. NguyenTe 100 with txtTienNT
                    ' 100 qualifies, with 90 it does not.
                    If FromReceipt And clsInvoicesBUS.Check_Parameter_Value(cboDaiLy.SelectedValue, "TTN_PTU") Then
                        If CDec(NguyenTe) <= CDec(txtTienNT.Text) Then 'Tat toan
                            iHeaderID = clsInvoicesBUS.GetInvoicesID(txtSoCT.Text, cboDaiLy.SelectedValue, dtNgayCT.Value.Date)
                            ' The new header's ID is looked up by number, agent and date; one
                            ' payment per auditor row is written only if Deletepayment succeeds,
                            ' with NET_VND used as both net and paid amount.
                            If clsInvoicesBUS.Deletepayment(iHeaderID) Then
                                ds = db.fcnExecQuery("SELECT * FROM tblRC_Auditors WHERE Receipt_ID=" & ReceiptID, "tbl")
                                If ds.Tables(0).Rows.Count > 0 Then
                                    For i = 0 To ds.Tables(0).Rows.Count - 1
                                        Dim objPayment As New clsRC_Payments()
                                        objPayment.sTenBang = "tblRC_Payments"
                                        objPayment.ADT_ID = CLng(ds.Tables(0).Rows(i)("ID"))
                                        objPayment.GLHEADER_ID = CLng(iHeaderID)
                                        objPayment.NET_VND = CDec(ds.Tables(0).Rows(i)("NET_VND"))
                                        objPayment.PAY_DATE = dtNgayCT.Value.Date
                                        objPayment.PAY_VND = CDec(ds.Tables(0).Rows(i)("NET_VND"))
                                        objPayment.STA_PAY = "1"
                                        objPayment.TICKET_NO = CStr(ds.Tables(0).Rows(i)("TKT_NO"))
                                        objPayment.CREATED_USER = strUserName
                                        objPayment.CREATED_DATE = Today.Date
                                        ' The auditor row is updated only when its payment was
                                        ' saved.
                                        If objPayment.Update Then 'cap nhat thanh toan
                                            clsInvoicesBUS.UpdateAuditor_TTN(CLng(ds.Tables(0).Rows(i)("ID")))
                                        End If
                                        objPayment = Nothing
                                    Next
                                End If
                                'cap nhat lai tinh trang thanh toan cho hoa don goc
                                clsInvoicesBUS.UpdateHeaderTo01(iHeaderID)
                            End If
                        End If
                    End If
                Else
                    clsCommon.uMsgboxInfo("Thêm mới chứng từ thất bại!")
                End If
                objHeaders = Nothing
                ' The saved number and date are recorded before the header list is reloaded.
                strSoCTGhi = txtSoCT.Text
                DateAddNew = dtNgayCT.Value.Date
                Call LoadHeader("")
                Cursor.Current = Cursors.Default
            Else
                '************Update Data**********************
                Cursor.Current = Cursors.WaitCursor
                ' Update mode takes the header ID from hidden column 1 of the active header row;
                ' with no selection nothing is saved but the buttons are still reset below.
                If fpsHeader_Sheet1.SelectionCount > 0 Then
                    iHeaderID = CType(CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1), Object).ToString(), Integer)
                    Dim objHeaders As New clsKT_HEADERS(iHeaderID, HEADERS_TABLE_NAME)
                    AssignHeaderProperties(objHeaders, False)

                    If objHeaders.Update() Then
                        ' Lines are replaced as a whole: all old lines are deleted, then every
                        ' current row except the totals row is inserted again.
                        If clsInvoicesBUS.DeleteLinesData(iHeaderID) Then ' Delete Old lines
                            For i = 0 To fpsLine_Sheet1.RowCount - 2
                                ' Add new lines
                                Dim objLines As New clsKT_LINES
                                objLines.sTenBang = LINES_TABLE_NAME
                                AssignLinesProperties(objLines, i)
                                objLines.Update()
                                objLines = Nothing
                            Next i
                            clsCommon.uMsgboxInfo("Cập nhật dữ liệu thành công!")
                        Else
                            clsCommon.uMsgboxInfo("Không cập nhật được dữ liệu!")
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Không cập nhật được dữ liệu!")
                    End If
                    objHeaders = Nothing
                    DateAddNew = dtNgayCT.Value.Date
                End If
            End If
            ' Reached only when validation passed and no exception occurred; early exits and the
            ' catch leave the edit buttons as they were. FromReceipt is cleared so a later save
            ' does not write payments again.
            blnThemMoiChungTu = False
            btnMoi.Enabled = bLock And blnQuyenThemMoi
            btnHachToan.Enabled = False
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            txtSoCT.ReadOnly = False
            FromReceipt = False
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Ghi: " & ex.Message)
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
