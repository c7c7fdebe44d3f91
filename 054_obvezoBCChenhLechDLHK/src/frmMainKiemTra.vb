' Compares two sets of ticket figures for one agent over a date range, taken from a difference
' view that holds an A_ and a B_ copy of each amount. Load fills the agent list and builds three
' SELECT templates against a view chosen by an agent parameter. Before every search or print,
' subRefreshView swaps the view name inside those templates. The search wraps the union of the
' three in an outer filter and formats the grid, and printing feeds the same union to a report
' with header parameters. A customer lookup fills the customer-code filter, and double-clicking a
' ticket opens an editor for it.
Imports obvezo
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class frmMainKiemTra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strAgentCode is a ready-made parenthesised SQL list. Load appends it directly after "CODE
    ''' IN" to limit the agent combo, and it is also passed on to the customer picker and the ticket
    ''' editor.
    ''' </summary>
    Dim strUserName, strFunctionCode, strAgentCode As String
    Dim blnUnpost As Boolean = False
    ''' <summary>
    ''' The three templates are built once on Load and each ends with the view name, so a WHERE
    ''' clause can be appended directly. A rows show the A_ columns and B rows the B_ columns. The C
    ''' row shows A minus B per amount, with PAX_NAME set to 'Chênh lệch'.
    ''' </summary>
    Dim strSQL_A As String = ""
    Dim strSQL_B As String = ""
    ''' <summary>
    ''' All three templates carry the same CHENHLECH: the sum of absolute A−B differences over seven
    ''' amounts, excluding ROE. For example, fare 100 vs 90 with everything else equal gives 10; it
    ''' is 0 only when all seven match.
    ''' </summary>
    Dim strSQL_C As String = ""
    ''' <summary>
    ''' Holds the view name with its surrounding spaces, exactly as embedded in the templates, so
    ''' subRefreshView can find and replace it as a substring.
    ''' </summary>
    Dim strSelectView As String = ""
    Dim blnCheckView As Boolean

    ''' <summary>
    ''' Stores the caller's user name, function code and agent list; the defaults apply when the
    ''' form is opened without arguments.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USER01", _
                            Optional ByVal FunctionCode As String = "04.02", _
                            Optional ByVal AgentCode As String = "('PELRAFEN')", _
                             Optional ByVal Unpost As Boolean = True)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
        blnUnpost = Unpost
    End Sub

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Fills the agent combo, sets the default date range and filter choices, then builds the SQL
    ''' templates for the view matching the first selected agent.
    ''' </summary>
    Private Sub frmMain_BCCL_DLHK(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        ' Steps back DayOfYear−1 days from today to reach 1 January of the current year. For
        ' example, on day 45 it subtracts 44 days.
        dtTuNgay.Value = DateAdd(DateInterval.DayOfYear, (-Now.DayOfYear + 1), Now.Date)
        dtDenNgay.Value = Today
        cboType.SelectedIndex = 0
        ' Index 0 means the search applies no filter on CHENHLECH; see btnFind.
        cboChenhLech.SelectedIndex = 0
        '---------------------------------------------
        blnCheckView = Check_Parameter_Value(cboDaily.SelectedValue, "HK_SB")
        If blnCheckView = True Then

            strSelectView = " VW_CHENHLECH_DLHANGKHONG_SALE "

        Else

            strSelectView = " VW_CHENHLECH_DLHANGKHONG "

        End If
        '--------------------------------------
        ' Dữ liệu của đại lý HK
        strSQL_A = "SELECT '0' AS STT, [TKT_NO], [TKT_TYPE], CONVERT(NVARCHAR,A_ISS_DATE,103) AS  [ISS_DATE], " & vbTab & _
            "A_ROUTE AS [ROUTE], A_PAX_NAME  AS [PAX_NAME],  " & vbTab & _
            "A_CURR AS [CURR], A_ROE AS ROE, " & vbTab & _
            "A_FARE AS FARE,  " & vbTab & _
            "A_TAX AS TAX, " & vbTab & _
            "A_CHARGE AS CHARGE, " & vbTab & _
            "A_VAT AS VAT,  " & vbTab & _
            "A_COMM_AMT AS COMM,  " & vbTab & _
            "A_PENALTY AS PENALTY,  " & vbTab & _
            "A_NET_VND AS NET_VND, " & vbTab & _
            "'A' AS TAG, " & vbTab & _
            "CUST_CODE,    (ABS(A_FARE-B_FARE)+ABS(A_TAX-B_TAX)+ABS(A_CHARGE-B_CHARGE)+ABS(A_VAT-B_VAT)+ABS(A_COMM_AMT-B_COMM_AMT)+ABS(A_PENALTY-B_PENALTY)+ABS(A_NET_VND-B_NET_VND)) AS CHENHLECH FROM " & strSelectView

        ' Dữ liệu đối chiếu của đại lý
        strSQL_B = "SELECT '0' AS STT, [TKT_NO], [TKT_TYPE], CONVERT(NVARCHAR,B_ISS_DATE,103) AS  [ISS_DATE],  " & vbTab & _
            "B_ROUTE AS [ROUTE], B_PAX_NAME  AS [PAX_NAME],  " & vbTab & _
            "B_CURR AS [CURR], B_ROE AS ROE, " & vbTab & _
            "B_FARE AS FARE,  " & vbTab & _
            "B_TAX AS TAX, " & vbTab & _
            "B_CHARGE AS CHARGE, " & vbTab & _
            "B_VAT AS VAT,  " & vbTab & _
            "B_COMM_AMT AS COMM,  " & vbTab & _
            "B_PENALTY AS PENALTY,  " & vbTab & _
            "B_NET_VND AS NET_VND, " & vbTab & _
            "'B' AS TAG, " & vbTab & _
            "CUST_CODE,    (ABS(A_FARE-B_FARE)+ABS(A_TAX-B_TAX)+ABS(A_CHARGE-B_CHARGE)+ABS(A_VAT-B_VAT)+ABS(A_COMM_AMT-B_COMM_AMT)+ABS(A_PENALTY-B_PENALTY)+ABS(A_NET_VND-B_NET_VND)) AS CHENHLECH FROM  " & strSelectView

        ' Dòng dùng tính chênh lệch của đại lý
        strSQL_C = "SELECT '0' AS STT, [TKT_NO], [TKT_TYPE], NULL AS  [ISS_DATE],  " & vbTab & _
            "NULL AS [ROUTE], N'Chênh lệch'  AS [PAX_NAME],  " & vbTab & _
            "NULL AS [CURR], (A_ROE-B_ROE) AS ROE, " & vbTab & _
            "(A_FARE-B_FARE) AS FARE,  " & vbTab & _
            "(A_TAX-B_TAX) AS TAX, " & vbTab & _
            "(A_CHARGE-B_CHARGE) AS CHARGE,  " & vbTab & _
            "(A_VAT-B_VAT) AS VAT,  " & vbTab & _
            "(A_COMM_AMT-B_COMM_AMT) AS COMM,  " & vbTab & _
            "(A_PENALTY-B_PENALTY) AS PENALTY,  " & vbTab & _
            "(A_NET_VND-B_NET_VND) AS NET_VND, " & vbTab & _
            "'C' AS TAG, " & vbTab & _
            "CUST_CODE,    (ABS(A_FARE-B_FARE)+ABS(A_TAX-B_TAX)+ABS(A_CHARGE-B_CHARGE)+ABS(A_VAT-B_VAT)+ABS(A_COMM_AMT-B_COMM_AMT)+ABS(A_PENALTY-B_PENALTY)+ABS(A_NET_VND-B_NET_VND)) AS CHENHLECH FROM  " & strSelectView
    End Sub

    ''' <summary>
    ''' Re-reads the parameter for the currently selected agent and rewrites the templates only if
    ''' the view changes. Both names keep their padding spaces. Because the padded short name is not
    ''' a substring of the padded _SALE name, Replace cannot match one inside the other.
    ''' </summary>
    Private Sub subRefreshView()
        Dim strView As String
        If Check_Parameter_Value(cboDaily.SelectedValue, "HK_SB") = True Then
            strView = " VW_CHENHLECH_DLHANGKHONG_SALE "
        Else
            strView = " VW_CHENHLECH_DLHANGKHONG "
        End If
        If strView <> strSelectView Then
            strSQL_A = strSQL_A.Replace(strSelectView, strView)
            strSQL_B = strSQL_B.Replace(strSelectView, strView)
            strSQL_C = strSQL_C.Replace(strSelectView, strView)
            strSelectView = strView
        End If
    End Sub

    ''' <summary>
    ''' Builds the union of A, B and C rows for the filters on screen, applies the difference and
    ''' customer filters, binds the result to the grid, then hides repeated ticket data and numbers
    ''' each ticket.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim ds As DataSet
        Dim oDAL As New clsDAL()
        Dim strSQL As String = ""
        Dim strWhere As String = ""
        Dim strGroupBs As String = ""
        Dim i, j, STT As Integer


        Try
            Cursor.Current = Cursors.WaitCursor
            subRefreshView()
            ' The agent code and both dates go in as literals with single quotes doubled. Dates
            ' are written dd/MM/yyyy and parsed back with style 103, which reads that same
            ' day-month-year order.
            strWhere = "WHERE AGENT_CODE='" & Convert.ToString(cboDaily.SelectedValue).Replace("'", "''") & "' AND A_ISS_DATE BETWEEN CONVERT(DATETIME,'" & dtTuNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & dtDenNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) "

            ' An empty ticket number adds no condition; otherwise the text is matched as a prefix.
            If txtTKT_NO.Text.Trim <> "" Then
                strWhere = strWhere & " AND TKT_NO LIKE '" & txtTKT_NO.Text.Replace("'", "''") & "%' "
            End If
            ' An empty type combo adds no condition. Otherwise the combo's text, not its index, is
            ' matched exactly.
            If cboType.Text.Trim <> "" Then
                strWhere = strWhere & " AND TKT_TYPE = '" & cboType.Text.Replace("'", "''") & "' "

            End If

            ' The same WHERE is appended to each of the three selects. The constant TAG column
            ' keeps A, B and C rows distinct, so UNION does not merge them.
            strSQL = strSQL & strSQL_A & strWhere
            strSQL = strSQL & " UNION "
            strSQL = strSQL & strSQL_B & strWhere
            strSQL = strSQL & " UNION "
            strSQL = strSQL & strSQL_C & strWhere

            ' Wrapping the union as derived table A lets the computed CHENHLECH and CUST_CODE be
            ' filtered. The outer list drops both, leaving 16 columns with TAG at index 15; the
            ' grid loop and ColWidth depend on these positions.
            strSQL = "SELECT A.STT, A.[TKT_NO], A.[TKT_TYPE], A.[ISS_DATE], " & _
                    " A.[ROUTE], A.[PAX_NAME], " & _
                    " A.[CURR], A.ROE, " & _
                    " A.FARE, " & _
                    " A.TAX, " & _
                    " A.CHARGE, " & _
                    " A.VAT, " & _
                    " A.COMM, " & _
                    " A.PENALTY, " & _
                    " A.NET_VND, " & _
                    " A.TAG" & _
                    " FROM (" & strSQL & ") A " & _
                    " WHERE (1=1) "
            ' Index 1 keeps only matching tickets and index 2 only differing ones. Every row of a
            ' ticket carries the same CHENHLECH, so its A, B and C rows are kept or dropped
            ' together.
            If cboChenhLech.SelectedIndex = 1 Then
                strSQL = strSQL & " AND A.CHENHLECH=0 "
            ElseIf cboChenhLech.SelectedIndex = 2 Then
                strSQL = strSQL & " AND A.CHENHLECH<>0 "
            End If

            If txtCustomerCode.Text <> "" Then
                strSQL = strSQL & " AND A.CUST_CODE='" & txtCustomerCode.Text.Replace("'", "''") & "' "
            End If

            ' Sorting by TAG within each ticket puts its rows in the order A, B, C, which the
            ' numbering loop below expects.
            strSQL = strSQL & " ORDER BY TKT_NO, TKT_TYPE, TAG"

            fps.DataSource = oDAL.fcnExecQuery(strSQL)


            If fps_Sheet1.Rows.Count > 0 Then
                For i = 0 To fps_Sheet1.RowCount - 1 Step 1
                    fps_Sheet1.Rows(i).BackColor = Color.Snow
                    ' B and C rows have their ticket number and type blanked, so each ticket shows
                    ' them once. C rows are also relabelled and highlighted in bold across columns
                    ' 5 to 15.
                    If fps_Sheet1.GetText(i, 15) <> "A" Then
                        fps_Sheet1.SetText(i, 1, "")
                        fps_Sheet1.SetText(i, 2, "")
                        If fps_Sheet1.GetText(i, 15) = "C" Then
                            fps_Sheet1.SetText(i, 5, "Chênh lệch")
                            For j = 5 To 15
                                fps_Sheet1.Cells(i, j).BackColor = Color.LightSteelBlue
                                fps_Sheet1.Cells(i, j).Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
                            Next
                        End If
                    End If

                    ' Only A rows advance the counter, so numbering is per ticket. Rows
                    ' A,B,C,A,B,C become 1, blank, blank, 2, blank, blank.
                    If fps_Sheet1.GetText(i, 15) = "A" Then
                        STT = STT + 1
                        fps_Sheet1.SetText(i, 0, STT.ToString)
                    Else
                        fps_Sheet1.SetText(i, 0, "")
                    End If
                    fps_Sheet1.Cells(i, 0).BackColor = Color.Silver

                Next
                ' Selects the first ticket-number cell and scrolls it into view.
                fps_Sheet1.SetActiveCell(0, 1)
                fps_Sheet1.AddSelection(0, 1, 1, 1)
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)

            End If

            ' Widths are applied again after each bind, so the layout and the zero-width TAG
            ' column are set for the new data.
            ColWidth()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try

    End Sub

    Private Sub cboDaily_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDaily.KeyPress
        If e.KeyChar = ChrW(13) Then
            btnFind.Focus()
        End If
    End Sub

    Private Sub dtTuNgay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtTuNgay.KeyPress
        If e.KeyChar = ChrW(13) Then
            btnFind.Focus()
        End If
    End Sub

    Private Sub dtDenNgay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDenNgay.KeyPress
        If e.KeyChar = ChrW(13) Then
            btnFind.Focus()
        End If
    End Sub

    Private Sub txtTKT_NO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKT_NO.KeyPress
        If e.KeyChar = ChrW(13) Then
            btnFind.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Gives fixed widths to every column except 4 and 5, which split what remains. The fixed
    ''' widths total 790, so a grid 1013 wide gives fpWidth 990 and 100 each to columns 4 and 5.
    ''' Column 15 (TAG) gets width 0. Any exception here is reported in a message box.
    ''' </summary>
    Private Sub ColWidth()
        Dim fpWidth As Integer
        Try
            With fps_Sheet1
                fpWidth = fps.Width - 23

                .Columns(0).Width = 30
                .Columns(1).Width = 90
                .Columns(2).Width = 20
                .Columns(3).Width = 70
                .Columns(4).Width = (fpWidth - 790) / 2
                .Columns(5).Width = (fpWidth - 790) / 2
                .Columns(6).Width = 30
                .Columns(7).Width = 65
                .Columns(8).Width = 80
                .Columns(9).Width = 65
                .Columns(10).Width = 65
                .Columns(11).Width = 65
                .Columns(12).Width = 65
                .Columns(13).Width = 65
                .Columns(14).Width = 80
                .Columns(15).Width = 0


            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMain_BCCL_DLHK.ColWidth:: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the column widths on every resize, so the two flexible columns track the grid
    ''' width.
    ''' </summary>
    Private Sub frmMainKiemTra_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ColWidth()
    End Sub

    ''' <summary>
    ''' Opens the ticket editor for the ticket number in column 1 of the active row. B and C rows
    ''' had that cell blanked, so double-clicking them opens nothing. The editor is disposed in
    ''' Finally whether or not it was shown.
    ''' </summary>
    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick

        Dim frm As New Update_TicketInfo_Provider.frmMain(strUserName, strFunctionCode, strAgentCode)
        Try
            If fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1) <> "" Then
                frm.TKT_NO = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
                frm.ShowDialog()

            End If


        Catch ex As Exception
            clsCommon.uError(ex.Message)
        Finally
            frm.Dispose()
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints the comparison using the same union and inner filters as btnFind, but without the
    ''' outer wrapper. The difference-state and customer filters therefore do not apply, and
    ''' CUST_CODE and CHENHLECH stay in the report data.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click

        Dim ds, dsLogo, dsAgency, dsNguoiDung As New DataSet
        Dim oDAL As New clsDAL("SQLSERVER")
        Dim oParams As New ParameterValues
        Dim oPara As New ParameterDiscreteValue
        Dim strSQL As String = ""
        Dim strWhere As String = ""
        Dim frmInReport As New frmReport
        Dim rptReport As New rptDoiSoat
        Dim strCodition As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            subRefreshView()
            strWhere = "WHERE AGENT_CODE='" & Convert.ToString(cboDaily.SelectedValue).Replace("'", "''") & "' AND A_ISS_DATE BETWEEN CONVERT(DATETIME,'" & dtTuNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & dtDenNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) "
            If txtTKT_NO.Text.Trim <> "" Then
                strWhere = strWhere & " AND TKT_NO LIKE '" & txtTKT_NO.Text.Replace("'", "''") & "%' "
            End If
            If cboType.Text.Trim <> "" Then
                strWhere = strWhere & " AND TKT_TYPE = '" & cboType.Text.Replace("'", "''") & "' "

            End If
            strSQL = strSQL & strSQL_A & strWhere
            strSQL = strSQL & " UNION "
            strSQL = strSQL & strSQL_B & strWhere
            strSQL = strSQL & " UNION "
            strSQL = strSQL & strSQL_C & strWhere
            ' Gives the same A, B, C ordering within each ticket as the on-screen search.
            strSQL = strSQL & " ORDER BY TKT_NO, TKT_TYPE, TAG"

            ds = oDAL.fcnExecQuery(strSQL)

            ' Loads the agent's logo for the logo.rpt subreport bound further down.
            dsLogo = oDAL.fcnExecQuery("Select logo From tblRC_Agents Where CODE='" & Convert.ToString(cboDaily.SelectedValue).Replace("'", "''") & "'", "tbl")

            ' The header steps read row 0 of this result. An agent code with no row in
            ' tblRC_Agents therefore ends in the exception handler, and no report is shown.
            dsAgency = oDAL.fcnExecQuery("Select * from tblRC_Agents Where Code='" & Convert.ToString(cboDaily.SelectedValue).Replace("'", "''") & "'", "tbl")
            rptReport.SetDataSource(ds.Tables(0))

            ' Describes the active filters in readable form for the report's DieuKien parameter.
            ' The ticket number and type are added only when they are non-empty.
            strCodition = "Từ ngày " & dtTuNgay.Value.Date.ToString("dd/MM/yyyy") & " đến ngày " & dtDenNgay.Value.Date.ToString("dd/MM/yyyy")

            If txtTKT_NO.Text.Trim <> "" Then
                strCodition = strCodition & ", Đầu vé: " & txtTKT_NO.Text
            End If
            If cboType.Text.Trim <> "" Then
                strCodition = strCodition & ", Kiểu vé: " & cboType.Text

            End If

            ' Resolves the logged-in user name to an employee name for the NguoiLap parameter. If
            ' no user matches, an empty string is used instead.
            dsNguoiDung = oDAL.fcnExecQuery("Select tblNS_Nhanvien.MaNhanVien, TenNhanVien " & _
                        "from tblHT_NguoiDung, tblNS_NhanVien " & _
                            "Where tblHT_NguoiDung.Ten='" & Replace(strUserName, "'", "''") & "' and " & _
                                "tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien ", "tbl")

            If dsNguoiDung.Tables(0).Rows.Count > 0 Then
                oPara.Value = dsNguoiDung.Tables(0).Rows(0).Item("TenNhanVien")
            Else
                oPara.Value = ""
            End If
            ' Each report parameter is filled by setting oPara.Value, adding it to oParams, then
            ' calling ApplyCurrentValues. The parameter names used must exist in the rptDoiSoat
            ' report.
            oParams.Add(oPara)
            rptReport.DataDefinition.ParameterFields("NguoiLap").ApplyCurrentValues(oParams)

            oPara.Value = strCodition
            oParams.Add(oPara)
            rptReport.DataDefinition.ParameterFields("DieuKien").ApplyCurrentValues(oParams)

            oPara.Value = dsAgency.Tables(0).Rows.Item(0).Item("NAME").ToString
            oParams.Add(oPara)
            rptReport.DataDefinition.ParameterFields("TEN_DL").ApplyCurrentValues(oParams)

            oPara.Value = dsAgency.Tables(0).Rows.Item(0).Item("ADDRESS").ToString
            oParams.Add(oPara)
            rptReport.DataDefinition.ParameterFields("DIACHI_DL").ApplyCurrentValues(oParams)

            ' Phone and fax are combined into one SODT value, and website and email likewise into
            ' EMAIL.
            oPara.Value = "Tel: " & dsAgency.Tables(0).Rows.Item(0).Item("TEL").ToString & "   Fax: " & dsAgency.Tables(0).Rows.Item(0).Item("FAX").ToString
            oParams.Add(oPara)
            rptReport.DataDefinition.ParameterFields("SODT").ApplyCurrentValues(oParams)

            oPara.Value = dsAgency.Tables(0).Rows.Item(0).Item("WEBSITE").ToString & "      Email: " & dsAgency.Tables(0).Rows.Item(0).Item("EMAIL").ToString
            oParams.Add(oPara)
            rptReport.DataDefinition.ParameterFields("EMAIL").ApplyCurrentValues(oParams)

            rptReport.OpenSubreport("logo.rpt").SetDataSource(dsLogo.Tables(0))

            rptReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4

            frmInReport.CrystalReportViewer1.ReportSource = rptReport
            frmInReport.CrystalReportViewer1.Zoom(1)
            frmInReport.Text = "Báo cáo Đối soát Dữ liệu Hàng không"
            Cursor.Current = Cursors.Default
            ' ShowDialog blocks until the viewer closes. Only after that does Finally dispose the
            ' viewer form and close and dispose the report.
            frmInReport.ShowDialog()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnHienThi_Click Error: " & ex.Message)
        Finally
            oDAL = Nothing
            frmInReport.Dispose()
            rptReport.Close()
            rptReport.Dispose()
        End Try
    End Sub

    Private Sub btnCustomerFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerFind.Click
        subFindCustomer()
    End Sub

#Region "  CUSTOMER CODE "
    ''' <summary>
    ''' First tries to resolve the typed code directly. If that yields 0, it shows the picker,
    ''' filtered by a partial code match and TTSuDung=1. A positive ID loads the customer and fills
    ''' both code and name; otherwise focus returns to the code box.
    ''' </summary>
    Private Sub subFindCustomer()
        Dim frmCustomer As New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & txtCustomerCode.Text.Replace("'", "''") & "%' AND TTSuDung=1", strAgentCode)
        Dim oKhachHang As clsKH_KhachHang

        Dim nKhachHangID As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            nKhachHangID = frmCustomer.fcnGetKhachHangID(txtCustomerCode.Text, strAgentCode)
            If nKhachHangID = 0 Then
                frmCustomer.ShowDialog()
                nKhachHangID = frmCustomer.KhachHangID
            End If

            If nKhachHangID > 0 Then
                oKhachHang = New clsKH_KhachHang(nKhachHangID, "tblKH_KhachHang")
                txtCustomerCode.Text = oKhachHang.MaKhachHang
                txtCustomerName.Text = oKhachHang.TenKhachHang
            Else
                txtCustomerCode.Focus()
            End If
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            clsCommon.uError("subFindCustomer: " & ex.Message)
        Finally
            frmCustomer.Dispose()
            frmCustomer = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the same lookup as the button, so typing a code and pressing Enter fills in the
    ''' customer name.
    ''' </summary>
    Private Sub txtCustomerCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomerCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            subFindCustomer()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns True only when tblHT_Parameter has a row for this agent and parameter code whose
    ''' value converts to the integer 1. No row, any other value, or any error gives False. Errors
    ''' are also reported through uError.
    ''' </summary>
    Public Function Check_Parameter_Value(ByVal AgentCode As String, ByVal ParaCode As String) As Boolean
        Dim oDAL As New clsDAL("SQLSERVER")
        Dim ds As DataSet = New DataSet()
        Try
            Dim strSQL As String
            strSQL = "SELECT convert(int,PARA_VALUE) FROM tblHT_Parameter " & _
                        "WHERE AGENT_CODE='" & Replace(AgentCode, "'", "''") & "' AND PARA_CODE='" & Replace(ParaCode, "'", "''") & "'"
            ds = oDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                If CInt(ds.Tables(0).Rows(0).Item(0)) = 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch e As Exception
            clsCommon.uError("CheckThanhToanNgay: " & e.Message)
            Return False
        Finally
            oDAL = Nothing
            ds = Nothing
        End Try

    End Function

End Class
