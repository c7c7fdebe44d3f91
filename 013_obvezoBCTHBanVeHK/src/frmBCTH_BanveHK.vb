' Builds a summary of sold, refunded and voided tickets for one agency and date range, grouped by
' customer and currency, shows it in a spread grid and prints it as a report. LoadData builds two
' SQL strings from the filter controls through fcnGetstrTimKiem and runs the per-customer one into
' the grid. ColWidth then sizes the columns, and VNDCalculator numbers the customers and inserts
' VND subtotal rows. The per-currency totals text is kept in strSQLTong and run only by
' btnHien_Click, which reloads first so both strings match the current filters.
Imports obvezo.CurrenciesController
Imports obvezo.BusinessLogicLayer
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports obvezo.DataAccessLayer
Imports System.Data.SqlClient
Imports obvezo.BCTH_BanVeHK.clsCommon
Public Class frmBCTH_BanveHK

    ''' <summary>
    ''' AgentCode is a parenthesised SQL list, such as the default "('STA')", that the Load handler
    ''' appends directly after "CODE IN" to limit the agency combo. StrUser_Name is the login name
    ''' used to look up the report's preparer.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('STA')", _
    Optional ByVal StrUser_Name As String = "NTV", _
    Optional ByVal FunctionCode As String = "08.04")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        strAgentCode = AgentCode
        StrUSER = StrUser_Name
        strFunctionCode = FunctionCode
    End Sub

    ''' <summary>
    ''' strSQL and strSQLTong are rebuilt on every LoadData call and read again by btnHien_Click, so
    ''' they hold the text of the latest load.
    ''' </summary>
    Private strAgentCode, strFunctionCode, StrUSER, strSQL, strSQLTong As String
    Dim ds As New DataSet
    Dim bload As Boolean = False

    Private Function fcnGetTenBaoCao() As String
        Try
            Dim strText As String
            ' The title names only the ticket types whose boxes are checked: S, R and V.
            If Me.chkS.Checked = True Then
                If Me.chkR.Checked = True Then
                    If Me.chkV.Checked = True Then
                        strText = "BẢNG KÊ TỔNG HỢP VÉ BÁN, HOÀN VÀ HỦY"
                    Else
                        strText = "BẢNG KÊ TỔNG HỢP VÉ BÁN VÀ HOÀN"
                    End If
                Else
                    If Me.chkV.Checked = True Then
                        strText = "BẢNG KÊ TỔNG HỢP VÉ BÁN VÀ HỦY"
                    Else
                        strText = "BẢNG KÊ TỔNG HỢP VÉ BÁN"
                    End If
                End If
            Else
                If Me.chkR.Checked = True Then
                    If Me.chkV.Checked = True Then
                        strText = "BẢNG KÊ TỔNG HỢP VÉ HOÀN VÀ HỦY"
                    Else
                        strText = "BẢNG KÊ TỔNG HỢP VÉ HOÀN"
                    End If
                Else
                    If Me.chkV.Checked = True Then
                        strText = "BẢNG KÊ TỔNG HỢP VÉ HỦY"
                    Else
                        ' With no box checked the title names all three types. This matches
                        ' fcnGetstrTimKiem, which adds no ticket type filter in that case.
                        strText = "BẢNG KÊ TỔNG HỢP VÉ BÁN, HOÀN VÀ HỦY"
                    End If
                End If
            End If
            Return strText
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub VNDCalculator()
        Try
            ' Relies on the query's ORDER BY customer code, so each customer's rows form one
            ' block. For rows A/USD, A/VND, B/USD: row 0 gets 1. At k=1 the codes match, so row 1
            ' is blanked. At k=2 B differs, so B's row gets 2 and a row inserted at 2 pushes B to
            ' row 3. Row 2 then sums rows 0 to 2, dem becomes 3 and k jumps to 4.
            If fps_Sheet1.RowCount = 0 Then
                Exit Sub
            End If
            Dim i, j, k, dem, d As Integer
            Dim str As String
            Dim TONGGIATRI As Decimal
            dem = 0
            k = 1
            d = 1
            fps_Sheet1.SetValue(0, 0, d)
            str = fps_Sheet1.GetValue(0, 1)
            ' RowCount is read again on every pass because AddRows grows it. k runs one past the
            ' last row so that the end of the last customer is also compared.
            While k < fps_Sheet1.RowCount + 1
                If str <> fps_Sheet1.GetValue(k, 1) Then
                    d += 1
                    ' The number is written before AddRows inserts the subtotal row at k, so it
                    ' moves down with the customer's first row.
                    fps_Sheet1.SetValue(k, 0, d)
                    str = fps_Sheet1.GetValue(k, 1)
                    fps_Sheet1.AddRows(k, 1)
                    fps_Sheet1.SetValue(k, 2, "Quy")
                    fps_Sheet1.SetValue(k, 3, "VND")
                    fps_Sheet1.Cells(k, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    fps_Sheet1.Cells(k, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    fps_Sheet1.Rows(k).BackColor = System.Drawing.Color.LightGray
                    i = 4
                    Do
                        TONGGIATRI = 0
                        ' Columns 4 to 10 (FARE to COMM) are summed through their hidden VND
                        ' columns 11 to 17, which apply each ticket's own BSR, so each subtotal
                        ' is in VND. For example, 100 USD at BSR 23000 plus 500000 VND at BSR 1
                        ' gives 2800000.
                        For j = dem To k
                            TONGGIATRI = TONGGIATRI + fps_Sheet1.GetValue(j, i + 7)
                        Next
                        fps_Sheet1.SetValue(k, i, TONGGIATRI)
                        i = i + 1
                    Loop While i <= 10
                    ' dem moves to the new customer's first row. k skips both the subtotal and
                    ' that row, whose number is already set.
                    dem = k + 1
                    k += 2
                Else
                    ' Later rows of the same customer keep their amounts but lose code and name,
                    ' so each customer is named once. str still holds the code for the next
                    ' comparison.
                    fps_Sheet1.SetValue(k, 1, "")
                    fps_Sheet1.SetValue(k, 2, "")
                    k += 1
                End If
            End While
        Catch ex As Exception
            obvezo.clsCommon.uError("VNDCalculator : " & ex.Message)
        End Try
    End Sub

    Private Sub ColWidth()
        Try
            Dim i As Integer
            ' Every column from 11 on (the VND sums and BSR) is hidden at width 0. The grid width
            ' less 16 pixels is split into 20 units, and the visible columns 0 to 10 take
            ' 1+1+3.3+0.7+7×2 = 20 units. For a grid 1016 wide a unit is 50, so column 2 gets 165
            ' and each amount column 100. Errors here are ignored.
            For i = 11 To fps_Sheet1.ColumnCount - 1
                fps_Sheet1.Columns(i).Width = 0
            Next
            Dim Size As Decimal
            Size = (fps.Width - 16) / 20
            fps_Sheet1.Columns(0).Width = Size * 1
            fps_Sheet1.Columns(1).Width = Size * 1
            fps_Sheet1.Columns(2).Width = Size * 3.3
            fps_Sheet1.Columns(3).Width = Size * 0.7
            fps_Sheet1.Columns(4).Width = Size * 2
            fps_Sheet1.Columns(5).Width = Size * 2
            fps_Sheet1.Columns(6).Width = Size * 2
            fps_Sheet1.Columns(7).Width = Size * 2
            fps_Sheet1.Columns(8).Width = Size * 2
            fps_Sheet1.Columns(9).Width = Size * 2
            fps_Sheet1.Columns(10).Width = Size * 2
        Catch ex As Exception
        End Try
    End Sub

    Private Function fcnGetstrTimKiem() As String
        ' Returns WHERE fragments, each starting with " And", to be appended after "(1=1)". The
        ' agency and issue date range are always added, while customer, ticket and type filters
        ' are added only when set. It reads the controls on each call, and LoadData calls it once
        ' per query so both queries filter alike.
        Try
            Dim strTK_Temp As String
            Dim strTemp As String
            strTK_Temp = ""
            strTK_Temp += " And C.ISS_AGENT3 =N'" & cboDaiLy.SelectedValue & "'"
            ' Both dates are written as dd/MM/yyyy and converted with SQL Server style 103, which
            ' reads day-month-year order, so the server's language date setting does not change
            ' the parse.
            strTK_Temp += " And C.ISS_DATE between convert(datetime,'" & dtTuNgay.Value.Date.ToString("dd/MM/yyyy") & "',103)  And convert(datetime,'" & dtDenNgay.Value.Date.ToString("dd/MM/yyyy") & "',103) "
            If txtMaKH.Text <> "" Then
                ' The customer code may match anywhere in the code, while the ticket number below
                ' matches only as a prefix. Single quotes are doubled so the text stays inside the
                ' N'' literal.
                strTK_Temp += " And C.CUST_CODE LIKE N'%" & Replace(txtMaKH.Text, "'", "''") & "%'"
            End If
            If txtTKT_NO.Text <> "" Then
                strTK_Temp += " And C.TKT_NO LIKE N'" & Replace(txtTKT_NO.Text, "'", "''") & "%'"
            End If
            If chkR.Checked = True Or chkS.Checked = True Or chkV.Checked = True Then
                ' The list opens and closes with an empty string so every type can be followed by
                ' a comma. With R and V checked it reads ('','R','V','').
                strTemp = "('',"
                If chkR.Checked = True Then strTemp &= "'R',"
                If chkS.Checked = True Then strTemp &= "'S',"
                If chkV.Checked = True Then strTemp &= "'V',"
                strTemp &= "'')"
                strTK_Temp &= " And C.TKT_TYPE IN " & strTemp
            End If
            Return strTK_Temp
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub LoadData()
        Dim cnn As New clsDAL("SQLSERVER")
        Try
            ' Clearing the data source and row count first removes the subtotal rows VNDCalculator
            ' inserted on the previous load.
            fps.DataSource = Nothing
            fps_Sheet1.RowCount = 0
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' The inner select negates fare, charge, tax, VAT, net and commissions for refund rows
            ' (type R) but leaves penalty positive. Net is fare+tax+charge+VAT−penalty, so a
            ' refund with fare 100, tax 20 and penalty 10 gives NET −110 and PENALTY 10. The VND
            ' sums multiply by each ticket's BSR before adding, while the BSR column shows only
            ' the group's largest rate.
            strSQL = "SELECT NULL AS STT,C.CUST_CODE,Max(C.CUST_NAME) as CUST_NAME,C.CURR as FARE_CURR, "
            strSQL += "SUM(C.FARE) AS FARE ,SUM(C.CHARGE) AS CHARGE,SUM(C.TAX) AS TAX,SUM(C.VAT) AS VAT, "
            strSQL += "SUM(C.PENALTY)AS PENALTY,SUM(C.NET) AS NET, SUM(C.COMM_CUST) AS COMM,"
            strSQL += "SUM(C.FARE * C.BSR) AS FAREVND ,SUM(C.CHARGE * C.BSR) AS CHARGEVND, "
            strSQL += "SUM(C.TAX*C.BSR) AS TAXVND,SUM(C.VAT*C.BSR) AS VATVND,SUM(C.PENALTY*C.BSR)AS PENALTYVND, SUM(C.NET_VND)as NETVND,"
            strSQL += "SUM(C.COMM_CUST*C.BSR) AS COMMVND,MAX(C.BSR) AS BSR "
            strSQL += "FROM (SELECT TKT_NO,CUST_CODE,CUST_NAME,CURR,BSR,ISS_AGENT3,ISS_DATE,TKT_TYPE,"
            strSQL += " case TKT_TYPE when 'R' then FARE*(-1) else FARE end as FARE,"
            strSQL += " case TKT_TYPE when 'R' then Charge*(-1) else Charge end as CHARGE ,"
            strSQL += " case TKT_TYPE when 'R' then Tax*(-1) else Tax end as TAX,"
            strSQL += " case TKT_TYPE when 'R' then Vat*(-1) else Vat end as VAT,"
            strSQL += " Penalty as PENALTY,"
            strSQL += " case TKT_TYPE when 'R' then (FARE+TAX+CHARGE+VAT-PENALTY)*(-1) else (FARE+TAX+CHARGE+VAT-PENALTY) end as NET,"
            strSQL += " case TKT_TYPE when 'R' then (FARE+TAX+CHARGE+VAT-PENALTY)*BSR*(-1) else (FARE+TAX+CHARGE+VAT-PENALTY)*BSR end as NET_VND,"
            strSQL += " case TKT_TYPE when 'R' then Comm_AMT*(-1) else Comm_AMT end as COMM_AMT,"
            strSQL += " case TKT_TYPE when 'R' then Comm_CUST*(-1) else Comm_CUST end as COMM_CUST"
            strSQL += " From  [dbo].[fcn_THBanVeHK]() ) C"
            strSQL += " WHERE (1=1) "
            strSQL += fcnGetstrTimKiem()
            ' Ordering by customer is what lets VNDCalculator treat each customer's rows as one
            ' contiguous block.
            strSQL += " GROUP BY C.CUST_CODE, C.CURR ORDER BY C.CUST_CODE, C.CURR "

            ' Uses the same inner select and filters but groups by currency only, for the totals
            ' subreport. It is built here but run only in btnHien_Click.
            strSQLTong = "SELECT C.CURR AS FARE_CURR,"
            strSQLTong += "SUM(C.FARE) AS FARE ,"
            strSQLTong += "SUM(C.CHARGE) AS CHARGE,"
            strSQLTong += "SUM(C.TAX) AS TAX,"
            strSQLTong += "SUM(C.VAT) AS VAT,"
            strSQLTong += "SUM(C.PENALTY)AS PENALTY,"
            strSQLTong += "SUM(C.NET) AS NET, "
            strSQLTong += "SUM(C.COMM_CUST) AS COMM,"
            strSQLTong += "SUM(C.FARE * C.BSR) AS FAREVND ,"
            strSQLTong += "SUM(C.CHARGE * C.BSR) AS CHARGEVND,"
            strSQLTong += "SUM(C.TAX*C.BSR) AS TAXVND,"
            strSQLTong += "SUM(C.VAT*C.BSR) AS VATVND,"
            strSQLTong += "SUM(C.PENALTY*C.BSR)AS PENALTYVND,"
            strSQLTong += "SUM(C.NET_VND)as NETVND,"
            strSQLTong += "SUM(C.COMM_CUST*C.BSR) AS COMMVND,"
            strSQLTong += "MAX(C.BSR) as BSR "
            strSQLTong += "FROM (SELECT TKT_NO,CUST_CODE,CUST_NAME,CURR,BSR,ISS_AGENT3,ISS_DATE,TKT_TYPE,"
            strSQLTong += " case TKT_TYPE when 'R' then FARE*(-1) else FARE end as FARE,"
            strSQLTong += " case TKT_TYPE when 'R' then Charge*(-1) else Charge end as CHARGE ,"
            strSQLTong += " case TKT_TYPE when 'R' then Tax*(-1) else Tax end as TAX,"
            strSQLTong += " case TKT_TYPE when 'R' then Vat*(-1) else Vat end as VAT,"
            strSQLTong += " Penalty as PENALTY,"
            strSQLTong += " case TKT_TYPE when 'R' then (FARE+TAX+CHARGE+VAT-PENALTY)*(-1) else (FARE+TAX+CHARGE+VAT-PENALTY) end as NET,"
            strSQLTong += " case TKT_TYPE when 'R' then (FARE+TAX+CHARGE+VAT-PENALTY)*BSR*(-1) else (FARE+TAX+CHARGE+VAT-PENALTY)*BSR end as NET_VND,"
            strSQLTong += " case TKT_TYPE when 'R' then Comm_AMT*(-1) else Comm_AMT end as COMM_AMT,"
            strSQLTong += " case TKT_TYPE when 'R' then Comm_CUST*(-1) else Comm_CUST end as COMM_CUST"
            strSQLTong += " From  [dbo].[fcn_THBanVeHK]() ) C"
            strSQLTong += " where 1 =1 "
            strSQLTong += fcnGetstrTimKiem()
            strSQLTong += " GROUP BY C.CURR ORDER BY C.CURR"
            ds = cnn.fcnExecQuery(strSQL, "tbl")

            fps.DataSource = ds
            ' Widths and subtotals are applied after binding, so they act on the rows and columns
            ' the new data produced.
            ColWidth()
            VNDCalculator()

            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            obvezo.clsCommon.uError("LoadData : " & ex.Message)
        Finally
            cnn = Nothing
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmSoTienGui_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The agency combo is filled from tblRC_Agents, limited to the codes in the list
            ' passed to the constructor.
            obvezo.clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
            ' Going back today's day number minus one sets the start date to the first of the
            ' month. For example, on the 17th it goes back 16 days.
            Me.dtTuNgay.Value = DateAdd(DateInterval.Day, 0 - Now.Date.Day + 1, Today)
            ' The grid is filled once on open with these default filters.
            LoadData()
            bload = True
        Catch ex As Exception
            obvezo.clsCommon.uError("frmSoTienGui_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            LoadData()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            obvezo.clsCommon.uError("btnTimKiem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnHien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHien.Click
        Dim frmView As New frmReportView
        Dim ds_logo As New DataSet
        Dim ds_dl As New DataSet
        Dim ds_comp As New DataSet
        Dim cnn As New clsDAL("SQLSERVER")
        Dim pPVal As New ParameterValues
        Dim paraDisVal As New ParameterDiscreteValue
        Dim objRpt As New rptBCTH_BanVeHK
        Try
            ' Reloading first refreshes strSQL, strSQLTong and the grid from the current filter
            ' controls. An empty result stops here with a message.
            LoadData()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If fps_Sheet1.RowCount = 0 Then
                obvezo.clsCommon.uMsgboxInfo("Không có dữ liệu! Hãy kiểm tra lại.")
                Exit Sub
            End If
            Dim strText As String
            strText = fcnGetTenBaoCao()
            ' Each report parameter is set the same way: the shared discrete value gets the new
            ' value, is added to pPVal, and pPVal is applied to the named field.
            paraDisVal.Value = strText
            pPVal.Add(paraDisVal)
            objRpt.DataDefinition.ParameterFields("tenbaocao").ApplyCurrentValues(pPVal)

            ds_logo = cnn.fcnExecQuery("Select logo from tblRC_Agents Where CODE='" & cboDaiLy.SelectedValue & "'", "tbl")
            ds_dl = cnn.fcnExecQuery("Select * from tblRC_Agents Where CODE='" & cboDaiLy.SelectedValue & "'", "tbl")
            ' The preparer's name comes from joining the user and staff tables on MaNhanVien for
            ' this login and agency. With no match, the parameter is set to an empty string.
            ds_comp = cnn.fcnExecQuery("Select TenNhanVien From tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(StrUSER, "'", "''") & "' and AgentCode='" & cboDaiLy.SelectedValue & "' and tblHT_NguoiDung.MaNhanVien=tblNS_Nhanvien.MaNhanVien", "tbl")
            If ds_comp.Tables(0).Rows.Count > 0 Then
                paraDisVal.Value = ds_comp.Tables(0).Rows(0)("TenNhanVien")
                pPVal.Add(paraDisVal)
                objRpt.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(pPVal)
            Else
                paraDisVal.Value = ""
                pPVal.Add(paraDisVal)
                objRpt.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(pPVal)
            End If

            paraDisVal.Value = ("© Copyright 2007-2008 ObveZo Software, All rights reserved. Tel +84 4 5550100").ToString()
            pPVal.Add(paraDisVal)
            objRpt.DataDefinition.ParameterFields("obvezo").ApplyCurrentValues(pPVal)

            paraDisVal.Value = dtTuNgay.Value.Date
            pPVal.Add(paraDisVal)
            objRpt.DataDefinition.ParameterFields("tungay").ApplyCurrentValues(pPVal)

            paraDisVal.Value = dtDenNgay.Value.Date
            pPVal.Add(paraDisVal)
            objRpt.DataDefinition.ParameterFields("denngay").ApplyCurrentValues(pPVal)

            ' These fields read the first agency row, so the selected agency code must exist in
            ' tblRC_Agents.
            paraDisVal.Value = ds_dl.Tables(0).Rows(0)("NAME")
            pPVal.Add(paraDisVal)
            objRpt.DataDefinition.ParameterFields("TEN_DL").ApplyCurrentValues(pPVal)

            paraDisVal.Value = ds_dl.Tables(0).Rows(0)("ADDRESS")
            pPVal.Add(paraDisVal)
            objRpt.DataDefinition.ParameterFields("DIACHI_DL").ApplyCurrentValues(pPVal)

            paraDisVal.Value = "Tel: " & ds_dl.Tables(0).Rows(0)("TEL") & "     Fax: " & ds_dl.Tables(0).Rows(0)("FAX")
            pPVal.Add(paraDisVal)
            objRpt.DataDefinition.ParameterFields("SODT_FAX").ApplyCurrentValues(pPVal)

            paraDisVal.Value = ds_dl.Tables(0).Rows(0)("WEBSITE") & "     Email: " & ds_dl.Tables(0).Rows(0)("EMAIL")
            pPVal.Add(paraDisVal)
            objRpt.DataDefinition.ParameterFields("EMAIL").ApplyCurrentValues(pPVal)


            '******************************************************************************************
            'Ghi Comm hay service fee
            If Me.txtTKT_NO.Text.Trim = "PAC" Then
                ' The commission column header becomes "Service Fee" only when the ticket filter
                ' is exactly PAC after trimming. Otherwise it is "Comm".
                paraDisVal.Value = "Service Fee"
                pPVal.Add(paraDisVal)
                objRpt.DataDefinition.ParameterFields("Comm").ApplyCurrentValues(pPVal)
            Else
                paraDisVal.Value = "Comm"
                pPVal.Add(paraDisVal)
                objRpt.DataDefinition.ParameterFields("Comm").ApplyCurrentValues(pPVal)

            End If
            '******************************************************************************************


            objRpt.OpenSubreport("rptlogo.rpt").SetDataSource(ds_logo.Tables(0))

            ' ds_dl is reused for the totals, so the agency fields above must be read before this
            ' line replaces it.
            ds_dl = cnn.fcnExecQuery(strSQLTong, "tbl")
            objRpt.OpenSubreport("rptTong.rpt").SetDataSource(ds_dl.Tables(0))

            ' The report re-runs the query text rebuilt from the controls at the start of this
            ' click, so the title, dates and agency parameters match the data.
            ds = cnn.fcnExecQuery(strSQL, "tbl")

            objRpt.SetDataSource(ds.Tables(0))
            frmView.CRVDSBanVe.ReportSource = objRpt
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' ShowDialog is modal, so the report and viewer are disposed in Finally only after the
            ' preview is closed. Finally also runs when the empty-data check exits early.
            frmView.ShowDialog()
        Catch ex As Exception
            obvezo.clsCommon.uError("btnHien_Click : " & ex.Message)
        Finally
            cnn = Nothing
            ds_dl = Nothing
            ds_comp = Nothing
            ds_logo = Nothing
            objRpt.Close()
            objRpt.Dispose()
            frmView.Dispose()
            frmView = Nothing
            pPVal = Nothing
            paraDisVal = Nothing
        End Try
    End Sub

    Private Sub frmSoTienGui_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Recomputing the widths keeps the column proportions when the form is resized.
        ColWidth()
    End Sub

    Private Sub frmSoTienGui_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ds = Nothing
    End Sub

End Class
