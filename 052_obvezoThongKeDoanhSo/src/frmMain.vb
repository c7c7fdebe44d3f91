' Lists an agent's frequent-flyer customers, then reports their ticket sales over a date range.
' Search filters become an SQL condition fragment (fcnGetStrSearch). LoadDS or LoadDSCard append
' it to a customer query and bind the result to grid fps, where column 3 is a check flag that
' starts at 1 for every row. The detail button runs LoadCT, which turns the checked codes into an
' in-list (GetStrMaKH), loads a per-customer summary and per-ticket rows into the shared dataset
' dsCT, and binds them as a parent/child view in fpsChiTiet. Printing reads table 0 of that same
' dataset, so a detail load must come first.
Imports obvezo.DAL
Imports System.Data.SqlClient
Imports System.Data
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmMain
    ''' <summary>
    ''' Passed with strUserName to clsRight.fcnQuyenInAn in frmMain_Load; the result alone decides
    ''' whether btnPrint is enabled.
    ''' </summary>
    Private strFunctionCode As String
    Private strUserName As String
    ''' <summary>
    ''' A ready-made SQL list in parentheses, such as the default "('HYV')", placed after "Code in "
    ''' to choose which agents fill cboDaili.
    ''' </summary>
    Private strAgentCode As String
    Private blnPrint As Boolean = True
    Private bLoad As Boolean = False
    ''' <summary>
    ''' Last filter fragment built by fcnGetStrSearch. That function declares a local of the same
    ''' name, so only its return value reaches this field.
    ''' </summary>
    Private strSearch As String
    ''' <summary>
    ''' Holds the two tables from LoadCT: table 0 is the customer summary and table 1 is the ticket
    ''' rows. btnPrint reads table 0 of whatever was loaded last.
    ''' </summary>
    Private dsCT As New DataSet

    ''' <summary>
    ''' All three arguments are optional, so the form can be created with no arguments.
    ''' AgentCodeQuerry must already be a parenthesized SQL list, because it is concatenated as is.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USR", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCodeQuerry As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCodeQuerry
    End Sub

    ''' <summary>
    ''' Styles the child sheet under each summary row. For relation "MaKhachHang", it sets headers
    ''' and fixed widths for the 14 columns, in the same order as the strSQL(1) SELECT list in
    ''' LoadCT, from FFPCode through NET_VND. Those widths do not change when the form is resized.
    ''' </summary>
    Private Sub colWidthChild()
        Dim index As Integer
        Dim aChildView As SheetView
        Try
            If fpsChiTiet_Sheet1.RowCount = 0 Then Exit Sub

            For index = 0 To fpsChiTiet_Sheet1.RowCount - 1
                ' Relation index 0 is the only relation LoadCT adds. Rows with no tickets return
                ' an empty view and are skipped.
                aChildView = fpsChiTiet_Sheet1.GetChildView(index, 0)
                If (aChildView.RowCount > 0) Then
                    With aChildView
                        If .ParentRelationName = "MaKhachHang" Then
                            .OperationMode = OperationMode.SingleSelect
                            .DataAutoSizeColumns = False
                            .DataAutoCellTypes = False

                            .ColumnHeader.Cells(0, 0).Text = ""
                            .ColumnHeader.Cells(0, 1).Text = "Số vé"
                            .ColumnHeader.Cells(0, 2).Text = "Kiểu"
                            .ColumnHeader.Cells(0, 3).Text = "Mã NV"
                            .ColumnHeader.Cells(0, 4).Text = "Hành trình"
                            .ColumnHeader.Cells(0, 5).Text = "FareCurr"
                            .ColumnHeader.Cells(0, 6).Text = "FareROE"
                            .ColumnHeader.Cells(0, 7).Text = "Fare"
                            .ColumnHeader.Cells(0, 8).Text = "Tax"
                            .ColumnHeader.Cells(0, 9).Text = "Charge"
                            .ColumnHeader.Cells(0, 10).Text = "Vat"
                            .ColumnHeader.Cells(0, 11).Text = "Penalty"
                            .ColumnHeader.Cells(0, 12).Text = "CommCust"
                            .ColumnHeader.Cells(0, 13).Text = "NetVND"

                            ' Column 0 is FFPCode, which repeats the parent row's key, so width 0
                            ' hides it.
                            .Columns(0).Width = 0
                            .Columns(1).Width = 100
                            .Columns(2).Width = 40
                            .Columns(3).Width = 60
                            .Columns(4).Width = 90
                            .Columns(5).Width = 60
                            .Columns(6).Width = 60
                            .Columns(7).Width = 110
                            .Columns(8).Width = 80
                            .Columns(9).Width = 80
                            .Columns(10).Width = 80
                            .Columns(11).Width = 80
                            .Columns(12).Width = 80
                            .Columns(13).Width = 110

                        End If
                    End With
                End If
            Next

        Catch ex As Exception
            clsCommon.uError("colWidthCT : " & ex.Message)
        Finally
            aChildView = Nothing
        End Try
    End Sub
    Private Sub colWidthCT()
        Try
            ' Splits the free width into 17 equal units. The seven multipliers below add up to
            ' exactly 17 (1.3+3.4+2+4+2+1.3+3). Example: grid width 1000 and row header 40 give
            ' (1000-40-20)/17 ≈ 55.3 per unit, so the address column gets about 221.
            Dim intCol As Decimal = Convert.ToDecimal((fpsChiTiet.Width - fpsChiTiet_Sheet1.RowHeader.Columns(0).Width - 20) / 17)
            ' The columns follow the summary query's order: code, name, birth date, address,
            ' phone, ticket count, sales. Each width is rounded when assigned.
            fpsChiTiet_Sheet1.Columns(0).Width = intCol * 1.3
            fpsChiTiet_Sheet1.Columns(1).Width = intCol * 3.4
            fpsChiTiet_Sheet1.Columns(2).Width = intCol * 2
            fpsChiTiet_Sheet1.Columns(3).Width = intCol * 4
            fpsChiTiet_Sheet1.Columns(4).Width = intCol * 2
            fpsChiTiet_Sheet1.Columns(5).Width = intCol * 1.3
            fpsChiTiet_Sheet1.Columns(6).Width = intCol * 3
        Catch ex As Exception
            clsCommon.uError("colWidthCT : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the SQL in-list of customer codes whose check column (3) holds 1, taking each code
    ''' from column 1. Example: codes A and B checked gives "('','A','B')". No checked rows gives
    ''' "('')", so the IN clause stays valid. Single quotes inside a code are doubled.
    ''' </summary>
    Private Function GetStrMaKH() As String
        Try
            Dim str As String
            Dim index As Integer
            str = "('" & "'"
            For index = 0 To fps_Sheet1.RowCount - 1
                If fps_Sheet1.GetValue(index, 3) = 1 Then
                    str = str & ",'" & Replace(fps_Sheet1.GetText(index, 1), "'", "''") & "'"
                End If
            Next
            str = str & ")"
            GetStrMaKH = str
        Catch ex As Exception
            ' If the grid cannot be read, the list falls back to the same form as when nothing is
            ' checked.
            GetStrMaKH = "('')"
        End Try

    End Function
    ''' <summary>
    ''' Runs two queries in one call and binds the result as a hierarchy. Both queries use the same
    ''' checked-code list and the same dtTu–dtDen range, so every ticket row belongs to one summary
    ''' row.
    ''' </summary>
    Private Sub LoadCT()
        Dim strSQL(1) As String
        Dim objData As clsDAL

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The inner query joins customer, link and ticket tables on ticket number plus type.
            ' The outer query groups per customer: Max picks the customer's descriptive fields,
            ' Count gives the ticket count, and Sum of Net_VND gives sales. The work phone is used
            ' unless it is NULL, in which case the home phone is used.
            strSQL(0) = "SELECT D.MaKhachHang,Max(D.TenKhachHang) as TenKhachHang,Max(D.NgaySinh) as NgaySinh,Max(D.DiaChi) as DiaChi,Max(D.DienThoai) as DienThoai,Count(D.TKT_NO) as SoVe,Sum(D.Net_VND) as DoanhSo" & _
                " From ( SELECT A.MaKhachHang,A.TenKhachHang,convert(datetime,A.NgaySinh,103) as NgaySinh,A.DiaChi," & _
                        "case isnull(A.DienThoaiCQ,'XXXXXX') when 'XXXXXX' then A.DienThoaiNR else A.DienThoaiCQ end as DienThoai,C.TKT_NO,C.TKT_TYPE,C.Net_VND" & _
                " From tblKH_FFPInfo A,tblKH_FFPInfo_Auditors B,tblRC_Auditors C where" & _
                                "  A.MaKhachHang = B.FFPCode" & _
                                " and B.TKT_NO = C.TKT_NO and B.TKT_TYPE = C.TKT_TYPE " & _
                                " And C.ISS_DATE between convert(datetime,'" & dtTu.Value.Date.ToString("dd/MM/yyyy") & "',103)  And convert(datetime,'" & dtDen.Value.Date.ToString("dd/MM/yyyy") & "',103) "

            strSQL(0) = strSQL(0) & " And B.FFPCode in " & GetStrMaKH()

            strSQL(0) = strSQL(0) & ") D Group by MaKhachHang"

            strSQL(1) = " SELECT FFPCode,tblRC_Auditors.TKT_NO,tblRC_Auditors.TKT_TYPE,STAFF_CODE,ROUTE,FARE_CURR,FARE_ROE,FARE,TAX,CHARGE,VAT,PENALTY,COMM_CUST,NET_VND" & _
            " From tblRC_Auditors,tblKH_FFPInfo_Auditors where 1 =1 " & _
                " And tblRC_Auditors.TKT_NO = tblKH_FFPInfo_Auditors.TKT_NO" & _
                "   And tblRC_Auditors.TKT_TYPE = tblKH_FFPInfo_Auditors.TKT_TYPE"

            strSQL(1) = strSQL(1) & " And FFPCode in " & GetStrMaKH()

            strSQL(1) = strSQL(1) & " And (convert(datetime,ISS_DATE,103) between convert(datetime,'" & Format(dtTu.Value, "dd/MM/yyyy") & "',103) and convert(datetime,'" & Format(dtDen.Value, "dd/MM/yyyy") & "',103))"


            ' Sorting by FFPCode keeps each customer's tickets together and in ticket order under
            ' their parent row.
            strSQL(1) = strSQL(1) & " Order by FFPCode,tblRC_Auditors.TKT_NO,tblRC_Auditors.TKT_TYPE "

            objData = New clsDAL("SQLSERVER")
            dsCT = objData.fcnExecQueries(strSQL, "tbl")

            ' Table 0 has one row per MaKhachHang and table 1 has one row per ticket. This
            ' relation drives the child rows that colWidthChild styles by the name "MaKhachHang".
            ' It is made without a foreign-key constraint, as a ticket's FFPCode (such as the
            ' empty one that GetStrMaKH always lists) may have no row in table 0.
            dsCT.Relations.Add("MaKhachHang", dsCT.Tables(0).Columns("MaKhachHang"), dsCT.Tables(1).Columns("FFPCode"), False)
            fpsChiTiet.DataSource = dsCT
            ' colWidthChild must run after binding, because child views exist only once the data
            ' source with its relation is set.
            colWidthCT()
            colWidthChild()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadCT : " & ex.Message)
        Finally
            objData = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns a condition that keeps only customers whose code appears as Cust_Code on a ticket
    ''' issued within dtTu–dtDen. It returns an empty string on error, which adds no filter.
    ''' </summary>
    Private Function GetStrLoc() As String
        Dim strResult As String = ""
        Try
            strResult = strResult & " And MaKhachHang in (SELECT Cust_Code from tblRC_Auditors where 1 =1 " & _
                                " And (convert(datetime,ISS_DATE,103) between convert(datetime,'" & Format(dtTu.Value, "dd/MM/yyyy") & "',103) and convert(datetime,'" & Format(dtDen.Value, "dd/MM/yyyy") & "',103)))"

            GetStrLoc = strResult
        Catch ex As Exception
            GetStrLoc = ""
        End Try
    End Function
    Private Sub colWidthDS()
        Try
            Dim intCol As Integer
            ' Row header and a 20-pixel margin are subtracted. The VB "/" operator divides as
            ' floating point, so no rounding happens before each width is assigned.
            intCol = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20

            ' The ID column is hidden. The rest is split 2:6:2 between code, name and check flag.
            ' Example: 540 free pixels gives 108, 324 and 108.
            fps_Sheet1.Columns(0).Width = 0
            fps_Sheet1.Columns(1).Width = intCol / 10 * 2
            fps_Sheet1.Columns(2).Width = intCol / 10 * 6
            fps_Sheet1.Columns(3).Width = intCol / 10 * 2

        Catch ex As Exception
            clsCommon.uError("colWidthDS : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same as LoadDS, except for an inner join to the card-detail table on FFBCODE. This lets the
    ''' AirlineCardNumber condition from fcnGetStrSearch resolve. A customer appears once for each
    ''' matching card row, and customers without card rows are left out.
    ''' </summary>
    Private Sub LoadDSCard(Optional ByVal strDK As String = "")
        Dim ds As DataSet
        Dim objData As clsDAL
        Dim strSQL As String
        Try
            Cursor.Current = Cursors.WaitCursor

            ' "1 as Xem" fills check column 3, so every listed customer starts as selected for
            ' GetStrMaKH.
            strSQL = "SELECT tblKH_FFPInfo.ID,MaKhachHang,TenKhachHang,1 as Xem from tblKH_FFPInfo,tblKH_FFP_CardDetail " _
                        & " where MaKhachHang = FFBCODE "
            strSQL = strSQL & strDK
            strSQL = strSQL & " order by MaKhachHang "

            ds = New DataSet
            objData = New clsDAL("SQLSERVER")
            ds = objData.fcnExecQuery(strSQL, "tbl")

            fps.DataSource = ds
            colWidthDS()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadDS : " & ex.Message)
        Finally
            ds = Nothing
            objData = Nothing
        End Try
    End Sub
    Private Sub LoadDS(Optional ByVal strDK As String = "")
        Dim ds As DataSet
        Dim objData As clsDAL
        Dim strSQL As String
        Try
            Cursor.Current = Cursors.WaitCursor

            ' "where 1 = 1" lets every fragment in strDK begin with "And".
            strSQL = "SELECT tblKH_FFPInfo.ID,MaKhachHang,TenKhachHang,1 as Xem from tblKH_FFPInfo " _
                        & " where 1 = 1 "
            strSQL = strSQL & strDK
            strSQL = strSQL & " order by MaKhachHang "

            ds = New DataSet
            objData = New clsDAL("SQLSERVER")
            ds = objData.fcnExecQuery(strSQL, "tbl")

            fps.DataSource = ds
            colWidthDS()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadDS : " & ex.Message)
        Finally
            ds = Nothing
            objData = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds the WHERE fragment from the search controls. The agent condition is always included,
    ''' and other conditions are added only when their control is filled. Quotes in the inputs are
    ''' doubled.
    ''' </summary>
    Private Function fcnGetStrSearch() As String
        Dim strSearch As String
        Dim strTo() As String
        Dim strFrom() As String
        Dim strTuNgay As String
        Dim strDenNgay As String
        Try
            strSearch = " And  tblKH_FFPInfo.Agent_Code =N'" & Replace(Convert.ToString(cboDaili.SelectedValue), "'", "''") & "'"

            ' Relies on the pickers' text being day first and slash-separated. Part 1 is the month
            ' and part 0 is the day.
            strFrom = Split(dtTuNgay.Text, "/")
            strTo = Split(dtDenNgay.Text, "/")

            ' Makes a "1MMDD" key so only month and day are compared. Example: text "5/3/2024"
            ' gives "10305". The right side uses style 112 (yyyymmdd) and keeps the last four
            ' digits, giving the same fixed-length form, so comparing the strings compares dates
            ' within the year. If the start key is after the end key, no row matches.
            strTuNgay = "1" & IIf(strFrom(1).Length < 2, "0" & strFrom(1), strFrom(1)) & IIf(strFrom(0).Length < 2, "0" & strFrom(0), strFrom(0))
            strDenNgay = "1" & IIf(strTo(1).Length < 2, "0" & strTo(1), strTo(1)) & IIf(strTo(0).Length < 2, "0" & strTo(0), strTo(0))
            strSearch = strSearch & " AND '1' + right(convert(nvarchar,NgaySinh,112),4) between N'" & strTuNgay & "' AND N'" & strDenNgay & "' "

            ' Index 0 adds no group filter. Any later choice restricts the results to that group.
            If cboNhomKH.SelectedIndex > 0 Then
                strSearch = strSearch & " And MaNhomKH =N'" & Replace(Convert.ToString(cboNhomKH.SelectedValue), "'", "''") & "'"
            End If
            If txtMaKH.Text <> "" Then
                strSearch = strSearch & " And MaKhachHang Like N'%" & Replace(txtMaKH.Text, "'", "''") & "%'"
            End If
            If txtMathe.Text <> "" Then
                strSearch = strSearch & " And AirlineCardNumber LIKE N'%" & Replace(txtMathe.Text, "'", "''") & "%'"
            End If
            If txtDiaChi.Text <> "" Then
                strSearch = strSearch & " And DiaChi Like N'%" & Replace(txtDiaChi.Text, "'", "''") & "%'"
            End If
            If txtNhanVien.Text <> "" Then
                strSearch = strSearch & " And MaNVPhuTrach Like N'%" & Replace(txtNhanVien.Text, "'", "''") & "%'"
            End If

            If txtDienThoai.Text.Trim <> "" Then
                strSearch = strSearch & "AND (DienThoaiCQ LIKE N'%" & Replace(txtDienThoai.Text.Trim, "'", "''") & "%' OR DienThoaiNR LIKE N'%" & Replace(txtDienThoai.Text.Trim, "'", "''") & "%')"
            End If
            fcnGetStrSearch = strSearch
        Catch ex As Exception
            ' Any failure, such as a date text that does not split into parts, returns an empty
            ' fragment. The search then runs with no filter, not even the agent filter.
            fcnGetStrSearch = ""
        End Try
    End Function
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The agent combo must be filled first, because the group combo query below is built
            ' from the agent selected in it.
            clsCommon.subLoadComboData(cboDaili, "CODE", "NAME", "tblRC_Agents", "Code in " & strAgentCode)
            clsCommon.subLoadComboData_IncludeAll_String(cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & Replace(Convert.ToString(cboDaili.SelectedValue), "'", "''") & "'")
            btnPrint.Enabled = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)

            ' Subtracting (day-of-year − 1) days from today gives 1 January of the current year.
            ' Example: on day 60, it goes back 59 days. With dtDenNgay set to 31 December, the
            ' default birthday range covers the whole year.
            dtTuNgay.Value = DateAdd(DateInterval.Day, -Now().DayOfYear + 1, Today)
            dtDenNgay.Value = New Date(Today.Year, 12, 31)

            ' Only the start of the sales range is set here. dtDen keeps the value it has when the
            ' form loads.
            dtTu.Value = DateAdd(DateInterval.Day, -Now().DayOfYear + 1, Today)

            ' Code and name are locked, so the check column is the only visible editable cell in
            ' the list.
            fps_Sheet1.Columns(1).Locked = True
            fps_Sheet1.Columns(2).Locked = True
            strSearch = fcnGetStrSearch()
            LoadDS(strSearch)
            bLoad = True
        Catch ex As Exception
            clsCommon.uError("frmMain_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            strSearch = fcnGetStrSearch()
            ' A card-number filter needs LoadDSCard, because AirlineCardNumber is only reachable
            ' through that method's join.
            If txtMathe.Text <> "" Then
                LoadDSCard(strSearch)
            Else
                LoadDS(strSearch)
            End If
        Catch ex As Exception
            clsCommon.uError("btnTimKiem_Click : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the check column of every listed customer to 1 or 0, which is what GetStrMaKH reads. An
    ''' empty list just clears the box again.
    ''' </summary>
    Private Sub chkCheckAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCheckAll.Click
        Dim row As Integer
        Try
            If fps_Sheet1.RowCount = 0 Then
                clsCommon.uMsgboxInfo("Không có khách hàng nào trong danh sách. Hãy kiểm tra lại!")
                chkCheckAll.Checked = False
                Exit Sub
            End If

            If chkCheckAll.Checked Then
                For row = 0 To fps_Sheet1.RowCount - 1
                    fps_Sheet1.SetValue(row, 3, 1)
                Next
            Else
                For row = 0 To fps_Sheet1.RowCount - 1
                    fps_Sheet1.SetValue(row, 3, 0)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiTiet.Click
        Try
            If fps_Sheet1.RowCount = 0 Then
                clsCommon.uMsgboxInfo("Không có khách hàng nào trong danh sách. Hãy kiểm tra lại! ")
                Exit Sub
            End If
            ' The previous detail dataset is dropped before LoadCT builds a new one.
            dsCT = Nothing

            LoadCT()
        Catch ex As Exception
            clsCommon.uError("btnChiTiet_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Only the summary columns are recomputed on resize. The child ticket columns keep their
        ' fixed widths.
        colWidthCT()
    End Sub

    ''' <summary>
    ''' Fills the report's header parameters from the selected agent, the logged-in user's staff
    ''' name and the sales date range. It binds the summary table from dsCT and shows the report in
    ''' a modal viewer.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frmCR As New frmIn
        Dim dtLogo, dtAgent, dtUser As New DataSet
        Dim obj As New clsDAL("SQLSERVER")
        Dim paramValues As New ParameterValues
        Dim discreteValue As New ParameterDiscreteValue
        Dim rptThongKeDoanhSo As New rptThongKeDoanhSo

        Try
            ' Checks the detail grid rather than dsCT, so printing requires a detail load that
            ' returned rows.
            If fpsChiTiet_Sheet1.RowCount = 0 Then
                clsCommon.uMsgboxInfo("Không có dữ liệu để in. Hãy kiểm tra lại! ")
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor

            dtLogo = obj.fcnExecQuery("Select logo from tblRC_Agents Where CODE='" & Replace(Convert.ToString(cboDaili.SelectedValue), "'", "''") & "'", "tbl")
            ' The logo subreport gets its own data source, separate from the main report's.
            rptThongKeDoanhSo.OpenSubreport("rptLogo.rpt").SetDataSource(dtLogo.Tables(0))

            dtAgent = obj.fcnExecQuery("Select * from tblRC_Agents Where CODE='" & Replace(Convert.ToString(cboDaili.SelectedValue), "'", "''") & "'", "tbl")
            dtUser = obj.fcnExecQuery("Select TenNhanVien From tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(strUserName, "'", "''") & "' and AgentCode='" & Replace(Convert.ToString(cboDaili.SelectedValue), "'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_Nhanvien.MaNhanVien", "tbl")

            ' Rows(0) requires exactly one matching user row and one agent row to exist. If either
            ' is missing, the exception goes to clsCommon.uError and nothing is shown.
            discreteValue.Value = dtUser.Tables(0).Rows(0).Item("TenNhanVien")
            ' One discrete value object is reassigned and added again before each named parameter
            ' is applied.
            paramValues.Add(discreteValue)
            rptThongKeDoanhSo.DataDefinition.ParameterFields.Item("nguoilap").ApplyCurrentValues(paramValues)

            discreteValue.Value = "© Copyright 2007-2008 Example Software Co., All rights reserved. Tel +84 4 5550100".ToString()
            paramValues.Add(discreteValue)
            rptThongKeDoanhSo.DataDefinition.ParameterFields.Item("obvezo").ApplyCurrentValues(paramValues)

            discreteValue.Value = dtTu.Value.Date
            paramValues.Add(discreteValue)
            rptThongKeDoanhSo.DataDefinition.ParameterFields.Item("tungay").ApplyCurrentValues(paramValues)

            discreteValue.Value = dtDen.Value.Date
            paramValues.Add(discreteValue)
            rptThongKeDoanhSo.DataDefinition.ParameterFields.Item("denngay").ApplyCurrentValues(paramValues)

            discreteValue.Value = dtAgent.Tables(0).Rows(0).Item("NAME")
            paramValues.Add(discreteValue)
            rptThongKeDoanhSo.DataDefinition.ParameterFields.Item("TenDaily").ApplyCurrentValues(paramValues)

            discreteValue.Value = dtAgent.Tables(0).Rows(0).Item("ADDRESS")
            paramValues.Add(discreteValue)
            rptThongKeDoanhSo.DataDefinition.ParameterFields.Item("diachi").ApplyCurrentValues(paramValues)

            discreteValue.Value = "Tel: " & dtAgent.Tables(0).Rows(0).Item("TEL") & "     Fax: " & dtAgent.Tables(0).Rows(0).Item("FAX")
            paramValues.Add(discreteValue)
            rptThongKeDoanhSo.DataDefinition.ParameterFields.Item("dienthoai").ApplyCurrentValues(paramValues)

            discreteValue.Value = dtAgent.Tables(0).Rows(0).Item("WEBSITE") & "     Email: " & dtAgent.Tables(0).Rows(0).Item("EMAIL")
            paramValues.Add(discreteValue)
            rptThongKeDoanhSo.DataDefinition.ParameterFields.Item("web").ApplyCurrentValues(paramValues)

            ' Only the per-customer summary (table 0) is printed. The ticket rows in table 1 are
            ' not passed to the report.
            rptThongKeDoanhSo.SetDataSource(dsCT.Tables(0))

            rptThongKeDoanhSo.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4

            frmCR.CrystalReportViewer1.ReportSource = rptThongKeDoanhSo
            frmCR.CrystalReportViewer1.Zoom(1)
            frmCR.ShowDialog()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("btnPrint_Click : " & ex.Message)
        Finally
            dtAgent = Nothing
            dtUser = Nothing
            obj = Nothing
            paramValues = Nothing
            discreteValue = Nothing
            frmCR = Nothing
            rptThongKeDoanhSo = Nothing
        End Try
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Releases the shared detail dataset when the form closes.
        dsCT = Nothing
    End Sub

End Class
