' Lists the provider customers of the selected agent in a spread grid whose first column is a tick
' box, and copies the audit rows of the ticked providers for a date range into
' tblRC_Auditors_Provider. On load, the agent combo is filled from the agent-code list passed to
' the constructor, the btnload flag is set and the grid is filled. Search reloads the grid with an
' optional code filter. Import turns the ticked rows into an IN list, deletes the open
' (STA_CHECK='0') rows for that agent, list and range, and runs the insert only when the delete
' reports success.
Partial Public Class frmMain
    Dim strUserName As String
    Dim strAgentCode As String
    Dim strFunctionCode As String

    ''' <summary>
    ''' AgentCode is pasted directly after "CODE IN" when the agent combo is filled, so it must
    ''' already be a parenthesised, quoted list such as the default.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEV", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Splits the width left beside the row header in a 1:1:5 ratio and centres the check-all box
    ''' over column 0. For example, a grid width of 800 and a header width of 40 give 737, so
    ''' columns 0 and 1 get about 105.3 each, column 2 gets about 526.4, and the box Left becomes 23
    ''' + 52.64, which rounds to 76.
    ''' </summary>
    Sub colwith()
        'colwith trudi
        Dim ColWidth As Integer
        Try
            ' The same fixed 23 is added back when the check-all box is positioned, so both values
            ' move together.
            ColWidth = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 23
            fps_Sheet1.Columns(0).Width = ColWidth / 7
            fps_Sheet1.Columns(1).Width = ColWidth / 7
            fps_Sheet1.Columns(2).Width = ColWidth / 7 * 5
            chkCheckAll.Left = 23 + ColWidth / 7 / 2
        Catch ex As Exception
            clsCommon.uError("Colwith()::" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' LoadDanhSach queries nothing while this is False; frmMain_Load sets it to True just before
    ''' its first call.
    ''' </summary>
    Dim btnload As Boolean
    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal; a Nothing value
    ''' becomes an empty string through Convert.ToString.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Fills the combo before the grid, because both grid queries filter on
            ' cboAgents.SelectedValue.
            clsCommon.subLoadComboData(cboAgents, "CODE", "NAME", "tblRC_Agents", "CODE IN " & strAgentCode)
            btnload = True
            LoadDanhSach()
            ' Subtracting (day − 1) days from today gives the first of the month; on the 17th, 16
            ' days are subtracted.
            DTPKFirstDate.Value = DateAdd(DateInterval.Day, -(Now.Day - 1), Today)
            DTPKEndDate.Value = Today
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMain_Load Error: " & ex.Message)
        End Try
    End Sub
    Private Sub LoadDanhSach()
        Dim dtsData As New DataSet
        Dim myDAL As New clsDAL("SQLSERVER")
        Try
            If btnload = True Then
                Dim Sqlstr As String
                ' The bit 0 literal becomes the unticked checkbox column 0 that chkCheckAll and
                ' btnImport read. Column 1 holds the code that the import puts in its IN list.
                Sqlstr = "Select convert(bit,0), MaKhachHang, TenKhachHang as Chon FROM tblKH_KhachHang Where Agent_Code='" & SqlText(cboAgents.SelectedValue) & "' and NhaCC=1 and MaKhachHang <>'738'"
                dtsData = myDAL.fcnExecQuery(Sqlstr, "tbl")
                fps.DataSource = dtsData
                Call colwith()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Load data Error: " & ex.Message)
        Finally
            myDAL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Forces column 0 of every row to match the check-all box, so unticking it also clears rows
    ''' that were ticked one by one.
    ''' </summary>
    Private Sub chkCheckAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCheckAll.CheckedChanged
        Dim countCell As Integer
        If chkCheckAll.Checked = False Then
            For countCell = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(countCell, 0, False)
            Next
        Else
            For countCell = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(countCell, 0, True)
            Next
        End If
    End Sub
    Private Sub btnTimKiem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Call Loaddata()
    End Sub

    Private Sub Loaddata()
        Dim myDAL As New clsDAL("SQLSERVER")
        Dim Query As String = ""
        Try
            ' Same base query as LoadDanhSach, but it binds to fps_Sheet1 rather than to fps and
            ' has no btnload check.
            Query = "Select convert(bit,0), MaKhachHang, TenKhachHang From tblKH_KhachHang Where Agent_code='" & SqlText(cboAgents.SelectedValue) & "' and Nhacc=1 and MaKhachHang <> '738'"
            ' An empty box means no extra filter. Otherwise the text is matched as a substring of
            ' MaKhachHang.
            If txtNhaCC.Text <> "" Then
                Query = Query & " and MaKhachHang like '%" & txtNhaCC.Text.Replace("'", "''") & "%'"
            End If
            fps_Sheet1.DataSource = myDAL.fcnExecQuery(Query, "tbl")
            Call colwith()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Loc Error: " & ex.Message)
        Finally
            myDAL = Nothing
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim countCell As Integer
        Dim strSql As String = ""
        Dim strSql1 As String = ""
        Dim listProv As String = ""
        Dim myDAL As New clsDAL("SQLSERVER")
        Dim blnCheck As Boolean = False
        Try
            Cursor.Current = Cursors.WaitCursor
            For countCell = 0 To fps_Sheet1.RowCount - 1
                ' A blank cell converts to False, so only rows that are explicitly ticked count.
                If CType(fps_Sheet1.GetValue(countCell, 0), Boolean) = True Then
                    blnCheck = True
                    ' Builds a quoted list with a trailing comma; ticking A and B gives 'A','B',.
                    listProv = listProv & "'" & SqlText(fps_Sheet1.GetValue(countCell, 1)) & "',"
                End If
            Next
            ' Exit here skips the statements below, so no SQL runs when nothing is ticked.
            If blnCheck = False Then
                clsCommon.uMsgboxInfo("Hãy chọn nhà cung cấp cần import dữ liệu!")
                Exit Sub
            End If
            ' Drops the final comma and wraps the list, so 'A','B', becomes ('A','B'). This is
            ' reached only after at least one row was appended.
            listProv = "(" & Mid(listProv, 1, listProv.Length - 1) & ")"
            'Delete
            strSql = "DELETE FROM TBLRC_AUDITORS_PROVIDER WHERE " & _
                vbTab & "    ISS_AGENT3='" & SqlText(cboAgents.SelectedValue) & "' " & _
                vbTab & "AND PROV_CODE IN " & listProv & _
                vbTab & "AND ISS_DATE BETWEEN CONVERT(DATETIME,'" & Me.DTPKFirstDate.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & DTPKEndDate.Value.Date.ToString("dd/MM/yyyy") & "',103) " & _
                vbTab & "AND STA_CHECK='0' "
            'insert
            strSql1 = "INSERT INTO tblRC_Auditors_Provider([TKT_NO], [TKT_TYPE], [ISS_AGENT3], [ISS_DATE], [FLIGHT_DATE], " & _
                vbTab & vbTab & vbTab & vbTab & "[ROUTE], [PAX_NAME], [IN_CLASS], [PAX_TYPE], [COUPON], [TOUR_CODE],  " & _
                vbTab & vbTab & vbTab & vbTab & "[FAREBASIS], [FARE], [FARE_CURR], [FARE_BSR],  " & _
                vbTab & vbTab & vbTab & vbTab & "[COMM_AMT], [COMM_CUST],  " & _
                vbTab & vbTab & vbTab & vbTab & "[VAT], [VAT_CURR], [VAT_BSR],  " & _
                vbTab & vbTab & vbTab & vbTab & "[TAX], [TAX_CURR], [TAX_BSR],  " & _
                vbTab & vbTab & vbTab & vbTab & "[CHARGE], [CHA_CURR], [CHARGE_BSR],  " & _
                vbTab & vbTab & vbTab & vbTab & "[PENALTY], [PENALTY_CURR], [PENALTY_BSR],  " & _
                vbTab & vbTab & vbTab & vbTab & "[NET_VND], [ISS_AGENT8], [CUST_CODE], [CUST_NAME],  " & _
                vbTab & vbTab & vbTab & vbTab & "[PROV_CODE], [PROV_NAME], [SALER],  " & _
                vbTab & vbTab & vbTab & vbTab & "[REMARK], [STA_CHECK]) " & _
                "SELECT A.[TKT_NO], A.[TKT_TYPE], A.[AGENT_CODE] AS [ISS_AGENT3], A.[ISS_DATE], A.[ISS_DATE] AS [FLIGHT_DATE], " & _
                vbTab & "A.[ROUTE], A.[PAX_NAME], 'Y' AS [IN_CLASS], 'ADL' AS [PAX_TYPE], NULL AS [COUPON], NULL AS [TOUR_CODE], " & _
                vbTab & "A.[FARE_CAL] AS [FAREBASIS], A.[FARE_PROVIDER] AS [FARE], A.[FARE_CURR], A.[FARE_ROE_BUY] AS [FARE_BSR], " & _
                vbTab & "A.[COMM_PROVIDER] AS [COMM_AMT], CASE LEFT(A.TKT_NO,3) WHEN 'PAC' THEN A.CHARGE ELSE A.[COMM_CUST] END AS COMM_CUST, " & _
                vbTab & "A.[VAT_PROVIDER] AS [VAT], A.[VAT_CURR], A.[VAT_ROE_BUY] AS [VAT_BSR], " & _
                vbTab & "A.[TAX_PROVIDER] AS [TAX], A.[TAX_CURR], A.[TAX_ROE_BUY] AS [TAX_BSR],  " & _
                vbTab & "A.[CHARGE_PROVIDER] AS [CHARGE], A.[CHA_CURR], A.[CHA_ROE_BUY] AS [CHARGE_BSR],  " & _
                vbTab & "A.[PENALTY_PROVIDER] AS [PENALTY], A.[PENALTY_CURR], A.[PENALTY_ROE_BUY] AS [PENALTY_BSR],  " & _
                vbTab & "CASE LEFT(A.TKT_NO,3) WHEN 'PAC' THEN (A.[NET_PROVIDER_VND]+ A.CHARGE*A.[CHA_ROE_BUY]) ELSE A.[NET_PROVIDER_VND] END AS [NET_VND], '12345678' AS [ISS_AGENT8], A.[CUST_CODE],B.[CUSTOMNAME] AS [CUST_NAME], " & _
                vbTab & "A.[PROVIDER_CODE] AS [PROV_CODE], C.[Tenkhachhang] AS [PROV_NAME], A.[STAFF_CODE] AS [SALER], " & _
                vbTab & "A.[REMARK],'0' AS STA_CHECK " & _
                "FROM [tblRC_Auditors] A, tblRC_Receipts B, tblKH_KhachHang C " & _
                "WHERE A.RECEIPT_ID=B.ID and A.PROVIDER_CODE=C.MAKHACHHANG " & _
                vbTab & "AND A.AGENT_CODE='" & SqlText(cboAgents.SelectedValue) & "' " & _
                vbTab & "AND A.PROVIDER_CODE IN " & listProv & _
                vbTab & "AND A.ISS_DATE BETWEEN CONVERT(DATETIME,'" & Me.DTPKFirstDate.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & DTPKEndDate.Value.Date.ToString("dd/MM/yyyy") & "',103) " & _
                vbTab & "AND NOT EXISTS(SELECT *  " & _
                vbTab & vbTab & vbTab & "FROM tblRC_Auditors_Provider  " & _
                vbTab & vbTab & vbTab & "WHERE TKT_NO=A.TKT_NO AND  " & _
                vbTab & vbTab & vbTab & vbTab & "TKT_TYPE=A.TKT_TYPE AND " & _
                vbTab & vbTab & vbTab & vbTab & "STA_CHECK='1') "
            ' Both statements send dates as dd/MM/yyyy and convert them with SQL Server style 103,
            ' which reads that same day-first order. The delete removes only STA_CHECK='0' rows,
            ' and the insert skips tickets already held with STA_CHECK='1', so those rows are
            ' kept. Rows whose ticket number starts with 'PAC' take CHARGE as COMM_CUST and add
            ' CHARGE × CHA_ROE_BUY to the net; for example, 1,000,000 + 10 × 23,000 gives
            ' 1,230,000. The insert runs only after the delete returns True.
            If myDAL.fcnExecNonQuery(strSql) = True Then
                If myDAL.fcnExecNonQuery(strSql1) = True Then
                    clsCommon.uMsgboxInfo("Đã import xong dữ liệu!")
                Else
                    clsCommon.uMsgboxInfo("Không import được dữ liệu!")
                End If
            Else
                clsCommon.uMsgboxInfo("Không xóa được dữ liệu cũ!")
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Any exception thrown while building or running the statements is shown as a message,
            ' and the form stays open.
            clsCommon.uMsgboxInfo(ex.Message)
        Finally
            myDAL = Nothing
        End Try
    End Sub
End Class
