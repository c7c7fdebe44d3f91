' Lets a user apply a voucher header from TBLKT_HEADERS (agent-scoped, type PTU, PCI, UNT or UNC)
' to ticket records in TBLRC_AUDITORS, writing the split into TBLRC_PAYMENTS. Three FarPoint grids
' share the state: fpsHeader lists vouchers, fpsTicketSale lists tickets with an open amount, and
' fpsTicketPay lists tickets allocated to the active voucher. Selecting a header loads its pay
' rows and then matching sale tickets; Add and Remove move rows between the two ticket grids;
' TinhTienTra recomputes the allocated total into lblTienTT; prcSetting sets button states. Pay
' rewrites all payment rows for the header, and blnREF_PTU, read once at load, changes ticket
' filtering and refund sign handling.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class frmThanhToanVe
    ''' <summary>
    ''' Spliced directly after "CODE IN " in the agent combo query and passed to the customer
    ''' viewer, so it must hold a parenthesised list of quoted codes like the constructor default;
    ''' the constructor always overwrites this initial value.
    ''' </summary>
    Private strAgentCode As String = "HYV"
    ''' <summary>
    ''' When not empty, LoadHeader's default query keeps only the header whose SOCT equals it
    ''' exactly; an empty value applies no filter.
    ''' </summary>
    Private strSoCT As String
    ''' <summary>
    ''' Written as CREATED_USER on every payment row that btnPay_Click stores.
    ''' </summary>
    Private strUserName As String = "USR1"
    ''' <summary>
    ''' When not empty, LoadHeader's default query keeps only headers with this MADT.
    ''' </summary>
    Private strMaDT As String
    ''' <summary>
    ''' Set True after tickets move into the pay grid and False after they move back to the sale
    ''' grid.
    ''' </summary>
    Private blnLeftToRight As Boolean = True
    ''' <summary>
    ''' Read from the agent's parameters in Load; when True, PTU/UNT vouchers are offered tickets of
    ''' all types S, R and V, and TinhTienTra subtracts R rows instead of adding them.
    ''' </summary>
    Private blnREF_PTU As Boolean ' TRUE: Thanh toán theo PTU, FALSE: chưa thanh toán theo PTU

    ''' <summary>
    ''' Every argument is optional; the stored values are only read from Load onward, so they take
    ''' effect as long as the form is constructed with them before it is shown.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('STA','ALS')", Optional ByVal SoCT As String = "", Optional ByVal UserName As String = "USR2", Optional ByVal MaDT As String = "")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strAgentCode = AgentCode
        strSoCT = SoCT
        strUserName = UserName
        strMaDT = MaDT

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Hara
    ''' becomes O''Hara; Nothing becomes an empty string.
    ''' </summary>
    Private Function fcnSqlText(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("'", "''")
    End Function

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

#Region "Form and Controls Appearance Functions"
    '
    'Form and Controls Appearance Functions
    '

    Private Sub frmThanhToanVe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load Combo Đại lý theo code truyền vào
        subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
        ' btnLoc_Click treats a SelectedValue of "0" in this combo as no single type and filters
        ' on all four voucher types instead.
        subLoadComboData_IncludeAll_String(cboLoaiCT, "MaLoaiCT", "TenLoaiCT", "tblKT_LoaiCT", "MaLoaiCT IN ('PTU','PCI','UNT','UNC')")
        lblTienTT.Text = "0"
        lblTienPhieu.Text = "0"
        ' Subtracting DayOfYear minus one days gives January 1 of the current year; for example on
        ' day 45 (February 14) it goes back 44 days.
        dtTuNgay.Value = DateAdd(DateInterval.Day, -(Now.DayOfYear - 1), Today)
        dtDenNgay.Value = Today
        dtTungay_tkt.Value = DateAdd(DateInterval.Day, -(Now.DayOfYear - 1), Today)
        dtDenngay_tkt.Value = Today

        ' Kiểm tra thanh toán cho phiếu thu dựa trên số vé đã có trên Phiếu thu hay là vé trên Đại lý
        ' (Chưa có số vé trên Phiếu thu) - REF_PTU = False
        ' (Đã có số vé trên Phiếu thu) - REF_PTU = True
        blnREF_PTU = Check_Parameter_Value(cboDaiLy.SelectedValue, "REF_PTU")

        ' With no argument LoadHeader uses the agent combo and the constructor's SoCT and MaDT
        ' filters, activates the first header and fills both ticket grids for it.
        LoadHeader()
        TicketSale_Colwidth()
        TicketPay_Colwidth()
        ' Runs after the grids are filled so the Add, Remove and Pay buttons reflect the rows just
        ' loaded.
        prcSetting()
        cboTinhTrangTT.SelectedIndex = 0
        ' Cancel stays off until a header selection event decides whether the voucher has anything
        ' to cancel.
        btnHuy.Enabled = False
        fpsTicketSale.Sheets(0).Columns(-1).AllowAutoSort = True
        fpsTicketPay.Sheets(0).Columns(-1).AllowAutoSort = True
        fpsHeader.Sheets(0).Columns(-1).AllowAutoSort = True
    End Sub
#End Region
#Region "Print Function"
#End Region
#Region "Load data Functions"
    '
    'Load data Functions
    '
    Private Sub LoadHeader(Optional ByVal DieuKien As String = "")
        ' A new data access object is made per call and released in Finally.
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQLCom As String
            Cursor.Current = Cursors.WaitCursor
            ' An empty DieuKien builds the default filter; a non-empty one replaces the whole
            ' WHERE clause after (1=1), so the caller must supply the agent and voucher type
            ' conditions itself, as btnLoc_Click does.
            If DieuKien = "" Then
                ' Other code reads this result by column index: 0 SOCT, 1 NGAYCT, 2 MADT, 7
                ' SOTIEN_VND, 8 SOTIENCON, 9 STA_POST as a bit, 10 ID, 11 LOAICT, so reordering
                ' the select list breaks those reads. SOTIENCON is the voucher amount minus the
                ' summed PAY_VND of its payments; ISNULL covers headers with no payment. Example:
                ' 10,000,000 with payments of 4,000,000 gives 6,000,000.
                strSQLCom = "SELECT A.SOCT, A.NGAYCT, A.MADT, A.DIENGIAI, A.LOAITIEN, A.TYGIA, A.SOTIEN_NT, " & vbTab & "A.SOTIEN_VND,  " & vbTab & "(A.SOTIEN_VND-ISNULL(B.TIENTRA,0)) SOTIENCON,  " & vbTab & "CONVERT(BIT,A.STA_POST) AS STA_POST,A.ID, A.LOAICT  " & _
                                "FROM TBLKT_HEADERS A LEFT JOIN  (SELECT GLHEADER_ID, SUM(PAY_VND) AS TIENTRA FROM TBLRC_PAYMENTS GROUP BY GLHEADER_ID) B ON A.ID=B.GLHEADER_ID" & _
                                " WHERE AGT_CODE = N'" & fcnSqlText(cboDaiLy.SelectedValue.ToString) & "' AND LoaiCT IN ('PTU','PCI','UNT','UNC') "
                If strSoCT <> "" Then
                    strSQLCom = strSQLCom & " AND SOCT='" & fcnSqlText(strSoCT) & "'"
                End If
                If strMaDT <> "" Then
                    strSQLCom = strSQLCom & " AND MADT='" & fcnSqlText(strMaDT) & "'"
                End If
                strSQLCom = strSQLCom & " order by SoCT"
            Else
                strSQLCom = "SELECT A.SOCT, A.NGAYCT, A.MADT, A.DIENGIAI, A.LOAITIEN, A.TYGIA, A.SOTIEN_NT, " & vbTab & "A.SOTIEN_VND,  " & vbTab & "(A.SOTIEN_VND-ISNULL(B.TIENTRA,0)) SOTIENCON,  " & vbTab & "CONVERT(BIT,A.STA_POST) AS STA_POST,A.ID, A.LOAICT  " & _
                                "FROM TBLKT_HEADERS A LEFT JOIN  (SELECT GLHEADER_ID, SUM(PAY_VND) AS TIENTRA FROM TBLRC_PAYMENTS GROUP BY GLHEADER_ID) B ON A.ID=B.GLHEADER_ID" & _
                                " WHERE (1=1)  " & DieuKien
                strSQLCom = strSQLCom & " order by SoCT"
            End If
            fpsHeader.DataSource = objDAL.fcnExecQuery(strSQLCom, "tbl")
            ' After binding, the first header is made active and selected so later code that reads
            ' ActiveRowIndex and SelectionCount sees a valid header.
            If fpsHeader_Sheet1.RowCount > 0 Then
                fpsHeader_Sheet1.SetActiveCell(0, 0)
                fpsHeader_Sheet1.AddSelection(0, 0, 1, 2)
                fpsHeader.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
                ' The voucher amount is shown with thousand separators; TinhTienTra, prcSetting
                ' and btnPay_Click parse this label back with CDec.
                lblTienPhieu.Text = CDec(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 7)).ToString("###,###,###,##0.00")
                ' The pay grid is loaded before the sale grid because LoadTicketPay calls
                ' TinhTienTra, which needs the voucher amount set just above.
                LoadTicketPay(CInt(fpsHeader_Sheet1.GetValue(0, 10)))
                ' Sale tickets are loaded only when the first header is not yet posted (column 9
                ' False).
                If Not fpsHeader_Sheet1.GetValue(0, 9) = True Then
                    ' For PTU or UNT, blnREF_PTU decides the filter: True applies no ticket type
                    ' filter, False limits types through GetTicketType; PCI and UNC always go
                    ' through GetTicketType.
                    If fpsHeader_Sheet1.GetValue(0, 11) = "PTU" Or fpsHeader_Sheet1.GetValue(0, 11) = "UNT" Then
                        If blnREF_PTU Then
                            LoadSaleTicket(" AND A.AGENT_CODE='" & fcnSqlText(Convert.ToString(cboDaiLy.SelectedValue)) & "'" _
                                & " AND A.CUST_CODE='" & fcnSqlText(Convert.ToString(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 2))) & "'")
                        Else
                            LoadSaleTicket(" AND A.AGENT_CODE='" & fcnSqlText(Convert.ToString(cboDaiLy.SelectedValue)) & "'" _
                                & " AND TKT_TYPE IN " & GetTicketType(fpsHeader_Sheet1.GetValue(0, 11)) _
                                & " AND A.CUST_CODE='" & fcnSqlText(Convert.ToString(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 2))) & "'")
                        End If
                    Else
                        LoadSaleTicket(" AND A.AGENT_CODE='" & fcnSqlText(Convert.ToString(cboDaiLy.SelectedValue)) & "'" _
                            & " AND TKT_TYPE IN " & GetTicketType(fpsHeader_Sheet1.GetValue(0, 11)) _
                            & " AND A.CUST_CODE='" & fcnSqlText(Convert.ToString(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 2))) & "'")

                    End If
                End If
                ' A posted header cannot take more tickets or be paid again from here.
                If fpsHeader_Sheet1.GetValue(0, 9) = True Then
                    btnAdd.Enabled = False
                    btnPay.Enabled = False
                End If
                fpsHeader.Focus()
            Else
                ' With no headers both ticket grids are emptied so no rows from an earlier header
                ' remain.
                fpsTicketPay_Sheet1.RowCount = 0
                fpsTicketSale_Sheet1.RowCount = 0
            End If
            ' Widths are applied after binding so they cover the columns the query just produced.
            Header_Colwidth()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("LoadHeader: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub
    Private Sub LoadSaleTicket(Optional ByVal strDieuKien As String = "")
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strSQL As String
            If strDieuKien = "" Then
                strSQL = "SELECT DISTINCT A.* " & _
                        "FROM " & _
                            "(SELECT B.TICKET_NO AS TKT_NO, A.TKT_TYPE, A.PAX_NAME, " & _
                            "(A.NET_VND - (SELECT SUM(PAY_VND) FROM TBLRC_PAYMENTS WHERE ADT_ID=A.ID)) AS NET_VND, A.ISS_DATE, A.RECEIPT_NBR, A.ID " & _
                            "FROM TBLRC_AUDITORS A, TBLRC_PAYMENTS B WHERE A.ID = B.ADT_ID AND A.STA_POST<>'00' ) A " & _
                        "WHERE A.NET_VND<>0 " & _
                        "UNION " & _
                        "SELECT C.TKT_NO, C.TKT_TYPE, C.PAX_NAME, C.NET_VND, C.ISS_DATE, C.RECEIPT_NBR, C.ID " & _
                        "FROM TBLRC_AUDITORS C WHERE A.STA_POST<>'00' AND NOT EXISTS(SELECT * FROM TBLRC_PAYMENTS WHERE ADT_ID=C.ID) "
            Else
                ' Open tickets come from a union of two parts. Tickets with payments show NET_VND
                ' minus their summed PAY_VND and are kept only when that remainder is not zero;
                ' tickets with no payment appear at full NET_VND. Example: NET 3,000,000 paid
                ' 1,000,000 gives a row of 2,000,000, and a fully paid ticket drops out.
                ' strDieuKien is appended to both parts, which alias the auditors table as A, so
                ' filters must use that alias. The join to TBLRC_PAYMENTS yields one row per
                ' payment and DISTINCT collapses them.
                strSQL = "SELECT DISTINCT A.* " & _
                        "FROM " & _
                        "(SELECT B.TICKET_NO AS TKT_NO, A.TKT_TYPE, A.PAX_NAME, " & _
                        "(A.NET_VND - (SELECT SUM(PAY_VND) FROM TBLRC_PAYMENTS WHERE ADT_ID=A.ID)) AS NET_VND, A.ISS_DATE, A.RECEIPT_NBR, A.ID " & _
                        "FROM TBLRC_AUDITORS A, TBLRC_PAYMENTS B WHERE A.ID = B.ADT_ID AND A.STA_POST<>'00' " & strDieuKien & " ) A " & _
                        "WHERE A.NET_VND<>0 " & _
                        "UNION " & _
                        "SELECT A.TKT_NO, A.TKT_TYPE, A.PAX_NAME, A.NET_VND, A.ISS_DATE, A.RECEIPT_NBR, A.ID " & _
                        "FROM TBLRC_AUDITORS A WHERE A.STA_POST<>'00' AND NOT EXISTS(SELECT * FROM TBLRC_PAYMENTS WHERE ADT_ID=A.ID) " & strDieuKien
            End If
            strSQL = strSQL & " ORDER BY ISS_DATE, RECEIPT_NBR, TKT_NO "
            ' Result columns 0 TKT_NO, 1 TKT_TYPE, 2 PAX_NAME, 3 open NET_VND, 4 ISS_DATE, 5
            ' RECEIPT_NBR, 6 ID are read by position in btnAdd_Click and written back in that
            ' layout by btnRemove_Click.
            fpsTicketSale.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
            ' Re-evaluated here so Add turns on or off depending on whether the new sale list has
            ' rows.
            prcSetting()
            TicketSale_Colwidth()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("LoadSaleTicket: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Pay rows for one header are joined to their auditor record. Columns: 0 TICKET_NO, 1 NET_VND,
    ''' 2 PAY_VND, 3 STA_PAY as a bit, 4 ADT_ID, 5 TKT_TYPE, 6 PAX_NAME, 7 ISS_DATE, 8 RECEIPT_NBR,
    ''' 9 REMARK. btnAdd_Click writes new rows in the same positions and btnPay_Click reads them
    ''' back.
    ''' </summary>
    Private Sub LoadTicketPay(ByVal HeaderID As Integer)
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Cursor.Current = Cursors.WaitCursor
            ' HeaderID is an Integer, so it is written into the query as a bare number.
            Dim strSQL As String = "SELECT A.TICKET_NO, A.NET_VND, A.PAY_VND," _
                        & "CONVERT(BIT,A.STA_PAY) AS OK, A.ADT_ID,B.TKT_TYPE, B.PAX_NAME, B.ISS_DATE, B.RECEIPT_NBR, A.REMARK " _
                        & "FROM TBLRC_PAYMENTS A, TBLRC_AUDITORS B " _
                        & "WHERE A.ADT_ID = B.ID And GLHEADER_ID =" & CStr(HeaderID)
            strSQL = strSQL & "ORDER BY TICKET_NO "
            fpsTicketPay.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
            prcSetting()
            TicketPay_Colwidth()
            ' Recomputes lblTienTT and the header's remaining column from the stored rows, and
            ' trims the last row if the stored payments exceed the voucher amount.
            TinhTienTra()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("LoadTicketPay: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub
#End Region
#Region "Form's Controls events"
    '
    'Header's Control events
    '
    Private Sub Header_Colwidth()
        Try
            With fpsHeader_Sheet1
                Dim intGridWidth As Integer
                intGridWidth = fpsHeader.Width - .RowHeader.Columns(0).Width - 20
                .Columns(0).Width = intGridWidth / 32 * 3       'Số CT
                .Columns(1).Width = intGridWidth / 32 * 3       'Ngày CT
                .Columns(2).Width = intGridWidth / 32 * 2       'Mã ĐT
                .Columns(3).Width = intGridWidth / 32 * 10      'Diễn giải
                .Columns(4).Width = intGridWidth / 32 * 2       'Loại tiền
                .Columns(5).Width = intGridWidth / 32 * 2       'Tỷ giá
                .Columns(6).Width = intGridWidth / 32 * 3       'Số tiền NT
                .Columns(7).Width = intGridWidth / 32 * 3       'Số tiền VND
                .Columns(8).Width = intGridWidth / 32 * 3       'Số tiền còn phải trả
                .Columns(9).Width = intGridWidth / 32           'STA_POST
                .Columns(10).Width = 0         'ID
                .Columns(11).Width = 0         'LoaiCT
            End With
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    '
    'TicketSale's Control events
    '
    Private Sub TicketSale_Colwidth()
        Try
            With fpsTicketSale_Sheet1
                Dim intGridWidth As Integer
                intGridWidth = fpsTicketSale.Width - .RowHeader.Columns(0).Width - 20
                .Columns(0).Width = intGridWidth / 25 * 5      'TicketNo 
                .Columns(1).Width = intGridWidth / 25 * 2      'LoaiTKT 
                .Columns(2).Width = intGridWidth / 25 * 6      'Name 
                .Columns(3).Width = intGridWidth / 25 * 5      'Số tiền VND
                .Columns(4).Width = intGridWidth / 25 * 4      'ISS_DATE
                .Columns(5).Width = intGridWidth / 25 * 3      'Receipt_Nbr
                .Columns(6).Width = 0   'ID
            End With
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    '
    'TicketPay's Control events
    '
    Private Sub TicketPay_Colwidth()
        Try
            With fpsTicketPay_Sheet1
                Dim intGridWidth As Integer
                .RowHeader.Columns(0).Width = 20
                intGridWidth = fpsTicketPay.Width - .RowHeader.Columns(0).Width - 20
                .Columns(0).Width = intGridWidth / 13 * 5 / 2        'TicketNo
                .Columns(1).Width = intGridWidth / 13 * 5 / 2        'Số tiền VND
                .Columns(2).Width = intGridWidth / 13 * 5 / 2        'Số tiền trả
                .Columns(3).Width = intGridWidth / 13        'Đánh dấu trả
                .Columns(4).Width = 0                        'ID Chi tiết 
                .Columns(5).Width = intGridWidth / 13        'LoaiTicket
                .Columns(6).Width = 0             'Passenger Name
                .Columns(7).Width = 0             'E-ISSUE DATE
                .Columns(8).Width = 0             'Receipt Number
                .Columns(9).Width = intGridWidth / 13 * 5    'Ghi chú
            End With
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub
#End Region
#Region "Button's events"
    ''' <summary>
    ''' All three grids size their columns from the control widths, so they are recomputed whenever
    ''' the form changes size.
    ''' </summary>
    Private Sub frmThanhToanVe_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Header_Colwidth()
        TicketSale_Colwidth()
        TicketPay_Colwidth()
    End Sub
    ''' <summary>
    ''' Builds a complete WHERE fragment for LoadHeader, which then drops its default filter; that
    ''' is why the agent and voucher type conditions are repeated here.
    ''' </summary>
    Private Sub btnLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoc.Click
        Dim dk As String = ""
        Try
            dk = dk & " AND A.AGT_CODE='" & fcnSqlText(Convert.ToString(cboDaiLy.SelectedValue)) & "'"
            ' The date range spans this line and the next: both ends are formatted as dd/MM/yyyy
            ' and converted with SQL style 103, which reads day/month/year, and BETWEEN includes
            ' both end dates.
            dk = dk & " AND convert(datetime,A.NgayCT,103) between convert(datetime,'" & dtTuNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) "
            dk = dk & " AND convert(datetime, '" & dtDenNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) "
            If Not txtMaDT.Text = "" Then
                dk = dk & " AND A.MaDT='" & fcnSqlText(txtMaDT.Text) & "' "
            End If
            ' "0" stands for all types, which is turned into the four-type IN list instead of an
            ' exact match.
            If Not cboLoaiCT.SelectedValue = "0" Then
                dk = dk & " AND A.LoaiCT='" & fcnSqlText(Convert.ToString(cboLoaiCT.SelectedValue)) & "' "
            Else
                dk = dk & " AND A.LoaiCT IN ('PTU','UNT','PCI','UNC') "
            End If
            ' Index 1 keeps unposted headers, counting a NULL STA_POST as '0'; index 2 keeps
            ' posted ones; index 0 applies no status filter.
            If cboTinhTrangTT.SelectedIndex = 1 Then
                dk = dk & " AND ISNULL(A.STA_POST,'0')='0' "
            ElseIf cboTinhTrangTT.SelectedIndex = 2 Then
                dk = dk & " AND A.STA_POST='1' "
            End If
            If Not txtLoaiTien.Text.Trim = "" Then
                dk = dk & " AND A.LOAITIEN='" & fcnSqlText(CStr(txtLoaiTien.Text)) & "' "
            End If
            If Not txtSoCT.Text.Trim = "" Then
                ' The voucher number is matched anywhere inside SOCT.
                dk = dk & " AND A.SOCT LIKE '%" & fcnSqlText(CStr(txtSoCT.Text)) & "%' "
            End If

            LoadHeader(dk)

        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

#End Region
#Region "Pay buttons events"
    ''' <summary>
    ''' Copies the selected sale tickets into the pay grid for the active header. This runs only
    ''' when a header row exists, is active and selected, and is not posted (column 9 False);
    ''' otherwise the click does nothing.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim i, ii, j As Integer
        Dim blnTonTai As Boolean = False
        Dim blnThemVeXong As Boolean = False
        Try
            If blnREF_PTU = False Then
                If fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.ActiveRowIndex >= 0 And fpsHeader_Sheet1.SelectionCount > 0 And fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = False Then
                    Cursor.Current = Cursors.WaitCursor
                    With fpsTicketSale_Sheet1
                        ' Selection ranges and the rows inside each are walked from last to first;
                        ' each range is removed from the sale grid only after all its rows are
                        ' handled.
                        For i = .SelectionCount - 1 To 0 Step -1
                            For ii = .GetSelections(i).RowCount - 1 To 0 Step -1
                                blnTonTai = False
                                ' A ticket counts as already allocated when some pay row matches
                                ' both its number (sale column 0 with pay column 0) and its type
                                ' (sale column 1 with pay column 5); the same number with another
                                ' type is still added.
                                For j = 0 To fpsTicketPay_Sheet1.RowCount - 1
                                    If .GetValue(.GetSelections()(i).Row + ii, 0) = fpsTicketPay_Sheet1.GetValue(j, 0) And .GetValue(.GetSelections()(i).Row + ii, 1) = fpsTicketPay_Sheet1.GetValue(j, 5) Then
                                        blnTonTai = True
                                    End If
                                Next
                                If blnTonTai = False Then
                                    ' A new pay row starts with both NET (column 1) and PAY
                                    ' (column 2) equal to the ticket's open amount, flagged as
                                    ' fully paid, with the auditor ID in column 4 for btnPay_Click
                                    ' to use as ADT_ID.
                                    fpsTicketPay_Sheet1.AddRows(fpsTicketPay_Sheet1.Rows.Count, 1)
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 0, .GetValue(.GetSelections()(i).Row + ii, 0))  'TicketNo
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 1, .GetValue(.GetSelections()(i).Row + ii, 3))  'Số tiền VND còn lại
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 2, .GetValue(.GetSelections()(i).Row + ii, 3))  'Số tiền VND
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 3, True)                                       'Đánh dấu trả đủ
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 4, .GetValue(.GetSelections()(i).Row + ii, 6))         'ID
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 5, .GetValue(.GetSelections()(i).Row + ii, 1))  'LoaiTKT
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 6, .GetValue(.GetSelections()(i).Row + ii, 2))  'Pax_Name
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 7, .GetValue(.GetSelections()(i).Row + ii, 4))  'E-ISSUE DATE
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 8, .GetValue(.GetSelections()(i).Row + ii, 5))  'Receipt Number
                                End If

                                ' TinhTienTra runs after every single added ticket. Its cap trims
                                ' only the last row, so adding several rows before one call could
                                ' leave the rows before it above the voucher amount.
                                TinhTienTra()
                                ' Once the voucher amount is reached, no more tickets are copied.
                                If CDec(lblTienTT.Text) >= CDec(lblTienPhieu.Text) Then
                                    blnThemVeXong = True
                                    ' Exit For leaves only the row loop; the flag stops the range
                                    ' loop at the next check before Remove, so the range holding
                                    ' the ticket that reached the amount stays in the sale grid.
                                    Exit For
                                End If
                            Next
                            If blnThemVeXong Then Exit For
                            ' Removes the whole range, including rows skipped as duplicates.
                            .Rows.Remove(.GetSelections()(i).Row, .GetSelections()(i).RowCount)
                        Next
                        blnLeftToRight = True
                        TicketPay_Colwidth()
                    End With
                    ' prcSetting turns Add off once lblTienTT has reached lblTienPhieu.
                    prcSetting()
                    Cursor.Current = Cursors.Default
                End If
            Else
                ' Same copy steps as the branch above; blnREF_PTU only changes how TinhTienTra
                ' totals the rows it calls for.
                If fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.ActiveRowIndex >= 0 And fpsHeader_Sheet1.SelectionCount > 0 And fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = False Then
                    Cursor.Current = Cursors.WaitCursor
                    With fpsTicketSale_Sheet1
                        For i = .SelectionCount - 1 To 0 Step -1
                            For ii = .GetSelections(i).RowCount - 1 To 0 Step -1
                                blnTonTai = False
                                For j = 0 To fpsTicketPay_Sheet1.RowCount - 1
                                    If .GetValue(.GetSelections()(i).Row + ii, 0) = fpsTicketPay_Sheet1.GetValue(j, 0) And .GetValue(.GetSelections()(i).Row + ii, 1) = fpsTicketPay_Sheet1.GetValue(j, 5) Then
                                        blnTonTai = True
                                    End If
                                Next
                                If blnTonTai = False Then
                                    fpsTicketPay_Sheet1.AddRows(fpsTicketPay_Sheet1.Rows.Count, 1)
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 0, .GetValue(.GetSelections()(i).Row + ii, 0))  'TicketNo
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 1, .GetValue(.GetSelections()(i).Row + ii, 3))  'Số tiền VND còn lại
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 2, .GetValue(.GetSelections()(i).Row + ii, 3))  'Số tiền VND
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 3, True)                                       'Đánh dấu trả đủ
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 4, .GetValue(.GetSelections()(i).Row + ii, 6))         'ID
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 5, .GetValue(.GetSelections()(i).Row + ii, 1))  'LoaiTKT
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 6, .GetValue(.GetSelections()(i).Row + ii, 2))  'Pax_Name
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 7, .GetValue(.GetSelections()(i).Row + ii, 4))  'E-ISSUE DATE
                                    fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.Rows.Count - 1, 8, .GetValue(.GetSelections()(i).Row + ii, 5))  'Receipt Number
                                End If

                                TinhTienTra()
                                If CDec(lblTienTT.Text) >= CDec(lblTienPhieu.Text) Then
                                    blnThemVeXong = True
                                    Exit For
                                End If
                            Next
                            If blnThemVeXong Then Exit For
                            .Rows.Remove(.GetSelections()(i).Row, .GetSelections()(i).RowCount)
                        Next
                        blnLeftToRight = True
                        TicketPay_Colwidth()
                    End With
                    prcSetting()
                    Cursor.Current = Cursors.Default
                End If
            End If

        Catch ex As Exception
            ' Any error during the copy ends the loop and is shown in a critical message box; rows
            ' already copied stay in the pay grid.
            MsgBox("frmGroupDetail.AddUser_Click:: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Sums PAY_VND (column 2) of the pay rows into tmpTong, writes it to lblTienTT and the
    ''' remaining amount to the active header's column 8. tmpTruoc holds the sum of all rows but the
    ''' last, so the last row can be cut back to fit. Only the grids and labels change here; the
    ''' database is written in btnPay_Click.
    ''' </summary>
    Private Sub TinhTienTra()
        Dim i As Integer
        Dim tmpTong As Decimal = 0
        Dim tmpTruoc As Decimal = 0
        Try
            If Not blnREF_PTU Then
                If fpsTicketPay_Sheet1.Rows.Count > 0 Then

                    For i = 0 To fpsTicketPay_Sheet1.Rows.Count - 1
                        ' tmpTruoc is captured before the last row's amount is added.
                        If i = fpsTicketPay_Sheet1.Rows.Count - 1 Then tmpTruoc = tmpTong
                        tmpTong = tmpTong + CDec(fpsTicketPay_Sheet1.GetValue(i, 2))
                    Next

                    ' A positive product means the total and the voucher amount are both non-zero
                    ' with the same sign; otherwise this branch leaves lblTienTT and column 8
                    ' unchanged.
                    If tmpTong * CDec(lblTienPhieu.Text) > 0 Then
                        If Math.Abs(tmpTong) > Math.Abs(CDec(lblTienPhieu.Text)) Then
                            ' When the running total passes the voucher amount, only the last pay
                            ' row is cut back. It gets the voucher amount minus the total of the
                            ' rows before it. Example: voucher 5,000,000, rows before 3,000,000,
                            ' last row 2,500,000 gives 5,500,000. The row is set to 2,000,000 and
                            ' flagged as a part payment, and the header's remaining column becomes
                            ' 0.
                            fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.RowCount - 1, 2, CDec(lblTienPhieu.Text) - tmpTruoc)
                            fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.RowCount - 1, 3, False)
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, 0)
                            lblTienTT.Text = lblTienPhieu.Text
                        Else
                            ' Example: voucher 5,000,000 with rows totalling 3,000,000 sets the
                            ' remaining column to 2,000,000 and the label to 3,000,000.00.
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, CDec(lblTienPhieu.Text) - tmpTong)
                            lblTienTT.Text = tmpTong.ToString("###,###,###,##0.00")
                        End If
                    End If
                Else
                    ' With no pay rows nothing is allocated, so the whole voucher amount is shown
                    ' as remaining.
                    lblTienTT.Text = "0.00"
                    fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, CDec(lblTienPhieu.Text))
                End If
                Exit Sub
            Else
                If fpsTicketPay_Sheet1.Rows.Count > 0 Then

                    For i = 0 To fpsTicketPay_Sheet1.Rows.Count - 1
                        If i = fpsTicketPay_Sheet1.Rows.Count - 1 Then tmpTruoc = tmpTong
                        ' For PCI and UNC vouchers, read from the active header's column 11 on
                        ' each pass, every row is added whatever its type.
                        If fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 11) = "PCI" Or fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 11) = "UNC" Then
                            tmpTong = tmpTong + CDec(fpsTicketPay_Sheet1.GetValue(i, 2))
                            Continue For
                        End If
                        ' For other vouchers, R tickets reduce the total. Example: PTU voucher
                        ' 10,000,000 with an S row of 8,000,000 and an R row of 1,500,000 gives
                        ' 6,500,000, leaving 3,500,000.
                        If fpsTicketPay_Sheet1.GetValue(i, 5) = "R" Then
                            tmpTong = tmpTong - CDec(fpsTicketPay_Sheet1.GetValue(i, 2))
                        Else
                            tmpTong = tmpTong + CDec(fpsTicketPay_Sheet1.GetValue(i, 2))
                        End If
                    Next

                    If tmpTong * CDec(lblTienPhieu.Text) > 0 Then
                        If Math.Abs(tmpTong) > Math.Abs(CDec(lblTienPhieu.Text)) Then
                            fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.RowCount - 1, 2, CDec(lblTienPhieu.Text) - tmpTruoc)
                            fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.RowCount - 1, 3, False)
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, 0)
                            lblTienTT.Text = lblTienPhieu.Text
                        Else
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, CDec(lblTienPhieu.Text) - tmpTong)
                            lblTienTT.Text = tmpTong.ToString("###,###,###,##0.00")
                        End If
                    Else
                        ' Reached when the total and voucher are zero or of opposite sign, and
                        ' compares them signed. Example: voucher 5,000,000 with refunds giving
                        ' -500,000 fails the test, so remaining becomes 5,500,000 and the label
                        ' -500,000.00.
                        If tmpTong > CDec(lblTienPhieu.Text) Then
                            fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.RowCount - 1, 2, CDec(lblTienPhieu.Text) - tmpTruoc)
                            fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.RowCount - 1, 3, False)
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, 0)
                            lblTienTT.Text = lblTienPhieu.Text
                        Else
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, CDec(lblTienPhieu.Text) - tmpTong)
                            lblTienTT.Text = tmpTong.ToString("###,###,###,##0.00")
                        End If
                    End If
                Else
                    lblTienTT.Text = "0.00"
                    fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, CDec(lblTienPhieu.Text))
                End If
                Exit Sub
            End If
        Catch ex As Exception
            uError("TinhTienTra: " & ex.Message)
        End Try
    End Sub

#End Region
#Region "Control Setting Functions"
    '
    'Control Setting Functions
    '
    Private Sub prcSetting()
        Try
            If fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.SelectionCount > 0 Then
                If fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = True Then
                    LockPay()
                    Exit Sub
                End If
                btnAdd.Enabled = fpsTicketSale_Sheet1.RowCount > 0 And fpsTicketSale_Sheet1.SelectionCount > 0
                btnRemove.Enabled = fpsTicketPay_Sheet1.RowCount > 0 And fpsTicketPay_Sheet1.ActiveRowIndex >= 0
                btnPay.Enabled = True
                If IsNumeric(lblTienPhieu.Text) And IsNumeric(lblTienTT.Text) Then
                    '------------------------------------------------------------
                    '-Nếu số tiền trên Phiếu < = TienTT thì không cho thêm
                    If CType(lblTienPhieu.Text, Decimal) * CType(lblTienTT.Text, Decimal) <> 0 Then
                        If CType(lblTienPhieu.Text, Decimal) <= CType(lblTienTT.Text, Decimal) Then
                            btnAdd.Enabled = False
                        End If
                    End If
                    '------------------------------------------------------------
                End If
            End If
        Catch ex As Exception
            uError("frmGroupDetail.prcSetting:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Re-evaluates buttons on every sale grid selection change; without a usable header row all
    ''' pay actions are locked.
    ''' </summary>
    Private Sub fpsTicketSale_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsTicketSale.SelectionChanged
        If fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.ActiveRowIndex >= 0 And fpsHeader_Sheet1.SelectionCount > 0 Then
            prcSetting()
        Else
            LockPay()
        End If
    End Sub
    ''' <summary>
    ''' Disables Add, Remove and Pay but leaves Cancel (btnHuy) as it was.
    ''' </summary>
    Private Sub LockPay()
        btnAdd.Enabled = False
        btnRemove.Enabled = False
        btnPay.Enabled = False
    End Sub
    Private Sub fpsTicketPay_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsTicketPay.SelectionChanged
        If fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.ActiveRowIndex >= 0 And fpsHeader_Sheet1.SelectionCount > 0 Then prcSetting() Else LockPay()
    End Sub

#End Region

#Region "Control's Control Events"
    ''' <summary>
    ''' Saves the pay grid for the active header. The amount check depends on sign: when paid and
    ''' voucher have the same sign the absolute values are compared, otherwise the signed values.
    ''' When there are pay rows and Deletepayment returns True for the header ID, each pay row is
    ''' written as a new TBLRC_PAYMENTS record. The header is marked posted only when the allocated
    ''' total exactly equals the voucher amount.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        Dim i As Integer
        Dim a_PaymentHeader As clsRC_Payments
        Dim a_PaymentHeader1 As clsRC_Payments
        Try

            If CType(lblTienTT.Text, Decimal) * CType(lblTienPhieu.Text, Decimal) > 0 Then
                If Math.Abs(CType(lblTienTT.Text, Decimal)) > Math.Abs(CType(lblTienPhieu.Text, Decimal)) Then
                    uMsgboxInfo("Tổng tiền trả phải nhỏ hơn Tổng tiền trên phiếu!")
                    Exit Sub
                End If
                If fpsTicketPay_Sheet1.Rows.Count > 0 Then
                    Cursor.Current = Cursors.WaitCursor
                    ' All payment rows of the header go through Deletepayment first, and nothing
                    ' is written unless it returns True; the loop then stores every row currently
                    ' in the grid.
                    If Deletepayment(CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 10))) Then

                        For i = 0 To fpsTicketPay_Sheet1.Rows.Count - 1
                            a_PaymentHeader1 = New clsRC_Payments

                            a_PaymentHeader1.sTenBang = "tblRC_Payments"

                            a_PaymentHeader1.ADT_ID = CType(fpsTicketPay_Sheet1.GetValue(i, 4), Integer)

                            a_PaymentHeader1.GLHEADER_ID = CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 10), Integer)
                            a_PaymentHeader1.NET_VND = CType(fpsTicketPay_Sheet1.GetValue(i, 1), Decimal)
                            ' Each payment takes the voucher's date (header column 1) as PAY_DATE,
                            ' not today's date.
                            a_PaymentHeader1.PAY_DATE = CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1), Date)
                            a_PaymentHeader1.PAY_VND = CType(fpsTicketPay_Sheet1.GetValue(i, 2), Decimal)
                            ' A row flagged as fully paid stores STA_PAY "1" and has
                            ' UpdateSTA_PAYPaymentTo1 called with its auditor ID before the row
                            ' itself is written.
                            If fpsTicketPay_Sheet1.GetValue(i, 3) = True Then
                                a_PaymentHeader1.STA_PAY = "1"
                                UpdateSTA_PAYPaymentTo1(CType(fpsTicketPay_Sheet1.GetValue(i, 4), Integer))
                            Else
                                a_PaymentHeader1.STA_PAY = "0"
                            End If

                            a_PaymentHeader1.TICKET_NO = CType(fpsTicketPay_Sheet1.GetValue(i, 0), String)
                            ' Reads the remark as text from column 9, with a DBNull check falling
                            ' back to an empty string.
                            a_PaymentHeader1.REMARK = CType(IIf(IsDBNull(fpsTicketPay_Sheet1.GetText(i, 9)), "", fpsTicketPay_Sheet1.GetText(i, 9)), String)

                            a_PaymentHeader1.CREATED_USER = strUserName
                            a_PaymentHeader1.CREATED_DATE = Today.Date
                            If a_PaymentHeader1.Update(Nothing, "") Then
                                ' The auditor record is updated only when the payment row's Update
                                ' returns True.
                                UpdateAuditorTo1(CType(fpsTicketPay_Sheet1.GetValue(i, 4), Integer))
                            End If

                            a_PaymentHeader1 = Nothing

                        Next
                        ' Compares the two label values exactly. Example: voucher 5,000,000.00
                        ' with 4,999,999.00 allocated is not posted, and the remaining column
                        ' shows 1.00.
                        If CDec(lblTienTT.Text) = CDec(lblTienPhieu.Text) Then
                            UpdateHeaderTo01(CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 10), Integer))
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 9, True)
                        Else
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 9, False)
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, CDec(lblTienPhieu.Text) - CDec(lblTienTT.Text))
                        End If
                        uMsgboxInfo("Chứng từ đã được thanh toán vào các vé")
                        ' Reruns the ticket search so tickets whose open amount has just reached
                        ' zero drop out of the sale grid.
                        btnFindTktSale.PerformClick()
                        Cursor.Current = Cursors.WaitCursor
                    End If
                Else
                    uMsgboxInfo("Không có vé trả!")
                End If
            Else
                ' Same save steps as the branch above, reached when either amount is zero or their
                ' signs differ.
                If CType(lblTienTT.Text, Decimal) > CType(lblTienPhieu.Text, Decimal) Then
                    uMsgboxInfo("Tổng tiền trả phải nhỏ hơn Tổng tiền trên phiếu!")
                    Exit Sub
                End If
                If fpsTicketPay_Sheet1.Rows.Count > 0 Then
                    Cursor.Current = Cursors.WaitCursor
                    If Deletepayment(CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 10))) Then

                        For i = 0 To fpsTicketPay_Sheet1.Rows.Count - 1
                            a_PaymentHeader = New clsRC_Payments

                            a_PaymentHeader.sTenBang = "tblRC_Payments"

                            a_PaymentHeader.ADT_ID = CType(fpsTicketPay_Sheet1.GetValue(i, 4), Integer)

                            a_PaymentHeader.GLHEADER_ID = CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 10), Integer)
                            a_PaymentHeader.NET_VND = CType(fpsTicketPay_Sheet1.GetValue(i, 1), Decimal)
                            a_PaymentHeader.PAY_DATE = CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1), Date)
                            a_PaymentHeader.PAY_VND = CType(fpsTicketPay_Sheet1.GetValue(i, 2), Decimal)
                            If fpsTicketPay_Sheet1.GetValue(i, 3) = True Then
                                a_PaymentHeader.STA_PAY = "1"
                                UpdateSTA_PAYPaymentTo1(CType(fpsTicketPay_Sheet1.GetValue(i, 4), Integer))
                            Else
                                a_PaymentHeader.STA_PAY = "0"
                            End If

                            a_PaymentHeader.TICKET_NO = CType(fpsTicketPay_Sheet1.GetValue(i, 0), String)
                            a_PaymentHeader.REMARK = CType(IIf(IsDBNull(fpsTicketPay_Sheet1.GetText(i, 9)), "", fpsTicketPay_Sheet1.GetText(i, 9)), String)

                            a_PaymentHeader.CREATED_USER = strUserName
                            a_PaymentHeader.CREATED_DATE = Today.Date
                            If a_PaymentHeader.Update(Nothing, "") Then
                                UpdateAuditorTo1(CType(fpsTicketPay_Sheet1.GetValue(i, 4), Integer))
                            End If

                            a_PaymentHeader = Nothing
                        Next
                        If CDec(lblTienTT.Text) = CDec(lblTienPhieu.Text) Then
                            UpdateHeaderTo01(CType(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 10), Integer))
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 9, True)
                        Else
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 9, False)
                            fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, CDec(lblTienPhieu.Text) - CDec(lblTienTT.Text))
                        End If
                        uMsgboxInfo("Chứng từ đã được thanh toán vào các vé")
                        btnFindTktSale.PerformClick()
                        Cursor.Current = Cursors.WaitCursor
                    End If
                Else
                    uMsgboxInfo("Không có vé trả!")
                End If
            End If

        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the user leaves a PAY cell (column 2). An amount above NET is reset to NET and
    ''' flagged full, a smaller one is flagged partial, an equal one full; then the total is
    ''' recomputed. Example: NET 2,000,000 typed as 2,500,000 becomes 2,000,000 after the message.
    ''' </summary>
    Private Sub fpsTicketPay_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fpsTicketPay.LeaveCell
        If fpsTicketPay_Sheet1.ActiveColumnIndex = 2 Then
            If CDec(fpsTicketPay_Sheet1.GetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 2)) > CDec(fpsTicketPay_Sheet1.GetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 1)) Then
                uMsgboxInfo("Số tiền trả phải nhỏ hơn số tiền phải trả")
                fpsTicketPay_Sheet1.SetText(fpsTicketPay_Sheet1.ActiveRowIndex, 2, CStr(fpsTicketPay_Sheet1.GetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 1)))
                fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 3, True)
            ElseIf CDec(fpsTicketPay_Sheet1.GetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 2)) < CDec(fpsTicketPay_Sheet1.GetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 1)) Then
                fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 3, False)
            ElseIf CDec(fpsTicketPay_Sheet1.GetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 2)) = CDec(fpsTicketPay_Sheet1.GetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 1)) Then
                fpsTicketPay_Sheet1.SetValue(fpsTicketPay_Sheet1.ActiveRowIndex, 3, True)
            End If
            TinhTienTra()
        End If
    End Sub


    ''' <summary>
    ''' Reloads everything for the newly active header: voucher amount, its stored pay rows, then
    ''' sale tickets for the same agent and customer (column 2) with a type filter. Unlike
    ''' LoadHeader, sale tickets are loaded even for posted headers. Posted headers leave only
    ''' Cancel on; unposted ones get prcSetting, with Cancel on only when pay rows exist.
    ''' </summary>
    Private Sub fpsHeader_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsHeader.SelectionChanged
        Dim strCT As String = "('S','R','V')"
        Try
            lblTienPhieu.Text = CDec(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 7)).ToString("###,###,###,##0.00")
            LoadTicketPay(CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 10)))
            If fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 11) = "PTU" Or fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 11) = "UNT" Then
                If blnREF_PTU Then
                    ' With blnREF_PTU, PTU and UNT vouchers are offered all of S, R and V.
                    strCT = "('S','R','V')"
                Else
                    strCT = GetTicketType(CStr(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 11)))
                End If
            Else
                strCT = GetTicketType(CStr(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 11)))
            End If
            LoadSaleTicket(" AND A.AGENT_CODE='" & fcnSqlText(Convert.ToString(cboDaiLy.SelectedValue)) & "'" _
                            & " AND A.TKT_TYPE IN " & strCT _
                            & " AND A.CUST_CODE='" & fcnSqlText(Convert.ToString(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 2))) & "'")
            If fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = True Then
                btnPay.Enabled = False
                btnAdd.Enabled = False
                btnRemove.Enabled = False
                btnHuy.Enabled = True
            Else
                prcSetting()
                If fpsTicketPay_Sheet1.RowCount > 0 Then
                    btnHuy.Enabled = True
                Else
                    btnHuy.Enabled = False
                End If
            End If

        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns a parenthesised, quoted list ready for an SQL IN clause: PTU or UNT give S and V,
    ''' PCI or UNC give R; UCase makes the match case-insensitive. For any other type no list is
    ''' assigned, so the function returns Nothing.
    ''' </summary>
    Private Function GetTicketType(ByVal InvoiceType As String) As String
        Select Case UCase(InvoiceType)
            Case "PTU", "UNT"
                GetTicketType = "('S','V')"
            Case "PCI", "UNC"
                GetTicketType = "('R')"
            Case Else
        End Select
    End Function
#Region "Remove buttons events"
    ''' <summary>
    ''' Moves the selected pay rows back to the end of the sale grid under the same conditions as
    ''' Add. Pay columns 0, 1, 4, 5, 6, 7 and 8 map to sale columns 0, 3, 6, 1, 2, 4 and 5, so the
    ''' restored amount is the row's NET rather than what was paid.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim i, ii As Integer
        Try
            If Not blnREF_PTU Then
                If fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.ActiveRowIndex >= 0 And fpsHeader_Sheet1.SelectionCount > 0 And fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = False Then
                    Cursor.Current = Cursors.WaitCursor
                    With fpsTicketPay_Sheet1
                        For i = .SelectionCount - 1 To 0 Step -1
                            For ii = .GetSelections(i).RowCount - 1 To 0 Step -1
                                fpsTicketSale_Sheet1.AddRows(fpsTicketSale_Sheet1.Rows.Count, 1)
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 0, .GetValue(.GetSelections()(i).Row + ii, 0))  'TicketNo
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 3, .GetValue(.GetSelections()(i).Row + ii, 1))  'Số tiền VND
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 6, .GetValue(.GetSelections()(i).Row + ii, 4))         'ID
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 1, .GetValue(.GetSelections()(i).Row + ii, 5))  'LoaiTKT
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 2, .GetValue(.GetSelections()(i).Row + ii, 6))  'Pax_Name
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 4, .GetValue(.GetSelections()(i).Row + ii, 7))  'E-ISSUE DATE
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 5, .GetValue(.GetSelections()(i).Row + ii, 8))  'Receipt Number

                                ' Rows flagged as fully paid call UpdateSTA_PAYinAUDITORS_TO_0
                                ' with their auditor ID at once, before Pay is pressed.
                                If CBool(.GetValue(.GetSelections()(i).Row + ii, 3)) Then
                                    UpdateSTA_PAYinAUDITORS_TO_0(CInt(.GetValue(.GetSelections()(i).Row + ii, 4)))
                                End If
                            Next
                            .Rows.Remove(.GetSelections()(i).Row, .GetSelections()(i).RowCount)
                        Next
                        ' After all ranges are removed, the total and the header's remaining
                        ' column are recomputed, and Remove stays off until the next selection.
                        blnLeftToRight = False
                        TinhTienTra()
                        TicketSale_Colwidth()
                    End With
                    prcSetting()
                    btnRemove.Enabled = False
                    Cursor.Current = Cursors.Default
                End If
            Else
                ' Same move-back steps as the branch above.
                If fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.ActiveRowIndex >= 0 And fpsHeader_Sheet1.SelectionCount > 0 And fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = False Then
                    Cursor.Current = Cursors.WaitCursor
                    With fpsTicketPay_Sheet1
                        For i = .SelectionCount - 1 To 0 Step -1
                            For ii = .GetSelections(i).RowCount - 1 To 0 Step -1
                                fpsTicketSale_Sheet1.AddRows(fpsTicketSale_Sheet1.Rows.Count, 1)
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 0, .GetValue(.GetSelections()(i).Row + ii, 0))  'TicketNo
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 3, .GetValue(.GetSelections()(i).Row + ii, 1))  'Số tiền VND
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 6, .GetValue(.GetSelections()(i).Row + ii, 4))         'ID
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 1, .GetValue(.GetSelections()(i).Row + ii, 5))  'LoaiTKT
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 2, .GetValue(.GetSelections()(i).Row + ii, 6))  'Pax_Name
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 4, .GetValue(.GetSelections()(i).Row + ii, 7))  'E-ISSUE DATE
                                fpsTicketSale_Sheet1.SetValue(fpsTicketSale_Sheet1.Rows.Count - 1, 5, .GetValue(.GetSelections()(i).Row + ii, 8))  'Receipt Number

                                If CBool(.GetValue(.GetSelections()(i).Row + ii, 3)) Then
                                    UpdateSTA_PAYinAUDITORS_TO_0(CInt(.GetValue(.GetSelections()(i).Row + ii, 4)))
                                End If
                            Next
                            .Rows.Remove(.GetSelections()(i).Row, .GetSelections()(i).RowCount)
                        Next
                        blnLeftToRight = False
                        TinhTienTra()
                        TicketSale_Colwidth()
                    End With
                    prcSetting()
                    btnRemove.Enabled = False
                    Cursor.Current = Cursors.Default
                End If
            End If
        Catch ex As Exception
            MsgBox("frmGroupDetail.AddUser_Click:: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Any cell change in the pay grid re-evaluates buttons; the total itself is recomputed in
    ''' LeaveCell.
    ''' </summary>
    Private Sub fpsTicketPay_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles fpsTicketPay_Sheet1.CellChanged
        prcSetting()
    End Sub

    Private Sub btnCustomerFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerFind.Click
        subFindCustomer()
    End Sub
    ''' <summary>
    ''' Looks up the code typed in txtMaDT for the agent list directly; a result of 0 opens the
    ''' customer viewer prefiltered by a partial code match and takes the ID chosen there. A
    ''' positive ID fills the code and name boxes; otherwise focus returns to the code box. The
    ''' viewer is disposed in Finally on every path.
    ''' </summary>
    Private Sub subFindCustomer()
        Dim a_Customers As obvezo.CustomerViewer.frmCustomerViewer = _
            New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & fcnSqlText(txtMaDT.Text) & "%'", strAgentCode)

        Try
            Cursor.Current = Cursors.WaitCursor

            Dim intDoiTuong As Integer
            intDoiTuong = a_Customers.fcnGetKhachHangID(txtMaDT.Text, strAgentCode)
            If intDoiTuong = 0 Then
                a_Customers.ShowDialog()
                intDoiTuong = a_Customers.KhachHangID
            End If
            If intDoiTuong > 0 Then
                Dim a_Customer As New clsKH_KhachHang(intDoiTuong, "tblKH_KhachHang")

                txtMaDT.Text = a_Customer.MaKhachHang
                txtHoTen.Text = a_Customer.TenKhachHang
                txtHoTen.Focus()
            Else
                txtMaDT.Focus()
            End If

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("subFindCustomer: " & ex.Message)
        Finally
            a_Customers.Dispose()
            a_Customers = Nothing
        End Try
    End Sub

    Private Sub txtMaDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaDT.KeyDown
        ' Key code 13 is Enter.
        If e.KeyCode = 13 Then
            subFindCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Builds the filter for LoadSaleTicket from the search boxes: partial ticket and receipt
    ''' numbers, exact fare currency, the agent, the issue date range read as dd/mm/yyyy with style
    ''' 103, and the active header's customer code when a header is selected. No ticket type filter
    ''' is added here, unlike header selection.
    ''' </summary>
    Private Sub btnFindTktSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindTktSale.Click
        Dim dk As String = ""
        Try

            If Not txtTktNo.Text.Trim = "" Then
                dk = dk & " AND A.tkt_no like '%" & fcnSqlText(CStr(txtTktNo.Text)) & "%'"
            End If
            If Not txtReceiptNbr.Text.Trim = "" Then
                dk = dk & " AND A.Receipt_Nbr like '%" & fcnSqlText(CStr(txtReceiptNbr.Text)) & "%'"
            End If
            If Not txtFareCurr.Text.Trim = "" Then
                dk = dk & " AND A.Fare_Curr = '" & fcnSqlText(CStr(txtFareCurr.Text)) & "'"
            End If
            dk = dk & " AND A.AGENT_CODE='" & fcnSqlText(Convert.ToString(cboDaiLy.SelectedValue)) & "'"
            dk = dk & " AND convert(datetime,A.ISS_DATE,103) between convert(datetime,'" & dtTungay_tkt.Value.Date.ToString("dd/MM/yyyy") & "',103) "
            dk = dk & " AND convert(datetime, '" & dtDenngay_tkt.Value.Date.ToString("dd/MM/yyyy") & "',103) "
            If fpsHeader_Sheet1.RowCount > 0 And fpsHeader_Sheet1.SelectionCount > 0 And fpsHeader_Sheet1.ActiveRowIndex >= 0 Then
                dk = dk & " AND  A.Cust_Code = '" & fcnSqlText(fpsHeader_Sheet1.GetText(fpsHeader_Sheet1.ActiveRowIndex, 2)) & "' "
            End If

            LoadSaleTicket(dk)

        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the allocation of the active header. It stops if CheckKhoaSo reports the voucher's
    ''' month closed, and acts only when the header is posted or has pay rows and the user confirms.
    ''' ThanhToanLai must return True before the header is unposted and the STA_PAY flags are reset.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Dim dteNgayKS As Date = Today
        Dim lngHeadID As Long
        Dim strDanhSo As String = ""
        Dim i As Integer
        Try
            If fpsHeader_Sheet1.RowCount > 0 And fpsHeader_Sheet1.SelectionCount > 0 And fpsHeader_Sheet1.ActiveRowIndex >= 0 Then
                dteNgayKS = CDate(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 1))
                If CheckKhoaSo(dteNgayKS.Year, dteNgayKS.Month, cboDaiLy.SelectedValue) Then
                    uMsgboxInfo("Tháng chứng từ này đã được khóa sổ!")
                    Exit Sub
                End If
                lngHeadID = CInt(fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 10))
                If fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = True Or fpsTicketPay_Sheet1.RowCount > 0 Then
                    If uQuestionYesNo("Chứng từ này đã được thanh toán cho các vé." & vbCrLf & "Bạn có muốn thanh toán lại không?") = DialogResult.No Then Exit Sub
                    If ThanhToanLai(CInt(lngHeadID)) Then
                        UpdateHeaderTo00(lngHeadID)
                        fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 9, False)

                        ' Builds a comma list of auditor IDs from pay column 4, e.g. IDs 12 and 15
                        ' give "(12,15)". It must run before the pay grid is cleared just below,
                        ' or the list would be empty.
                        For i = 0 To fpsTicketPay_Sheet1.RowCount - 1
                            If i = 0 Then
                                strDanhSo = fpsTicketPay_Sheet1.GetText(i, 4)
                            Else
                                strDanhSo = strDanhSo & "," & fpsTicketPay_Sheet1.GetText(i, 4)
                            End If
                        Next
                        strDanhSo = "(" & strDanhSo & ")"
                        UpdateSTA_PAYinPAYMENTS(strDanhSo)
                        UpdateSTA_PAYinAUDITORS(strDanhSo)
                        fpsTicketPay_Sheet1.RowCount = 0

                        btnFindTktSale.PerformClick()
                        btnHuy.Enabled = False
                        ' The remaining column is reset to the full voucher amount from column 7,
                        ' since nothing is allocated any more.
                        fpsHeader_Sheet1.SetValue(fpsHeader_Sheet1.ActiveRowIndex, 8, fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 7))
                    End If
                End If
            End If
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in any ticket search box or date picker runs the ticket search.
    ''' </summary>
    Private Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFareCurr.KeyDown, txtReceiptNbr.KeyDown, txtTktNo.KeyDown, dtDenngay_tkt.KeyDown, dtTungay_tkt.KeyDown
        If e.KeyCode = 13 Then
            btnFindTktSale.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Double-click is a shortcut for Add, only for an unposted header and only while prcSetting
    ''' has left Add enabled.
    ''' </summary>
    Private Sub fpsTicketSale_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsTicketSale.CellDoubleClick
        If fpsHeader_Sheet1.RowCount > 0 Then
            If fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = False And btnAdd.Enabled Then
                btnAdd.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-click is a shortcut for Remove under the same conditions, using Remove's enabled
    ''' state.
    ''' </summary>
    Private Sub fpsTicketPay_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsTicketPay.CellDoubleClick
        If fpsHeader_Sheet1.RowCount > 0 Then
            If fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 9) = False And btnRemove.Enabled Then
                btnRemove.PerformClick()
            End If
        End If
    End Sub


End Class
