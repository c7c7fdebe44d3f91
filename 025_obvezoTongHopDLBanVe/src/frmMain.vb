' Lists accounting interface records for one agent over a date range, filters them by document
' type, posting status and customer-code prefix, and posts the rows the user ticks. Filter changes
' reach the database through loadData or TextBox1_TextChanged, and each rebinds the grid to a
' fresh DataSet. Posting calls a stored procedure for each ticked row and then re-runs the search.
' Frm_TongHop is opened as a dialog and can ask this form to reload through LoadForm. The three
' strings set in the constructor are shared by the agent lookup, the posting call and that dialog.
Imports obvezo.DAL.clsDAL
Public Class frmMain

    Private intID As Integer 'Id cua ma loai chung tu
    ''' <summary>
    ''' Holds a parenthesised list that is appended straight after "CODE IN" when the agent combo is
    ''' filled, so the default "('STA')" becomes "CODE IN('STA')".
    ''' </summary>
    Dim strAgentCode As String
    Dim strUserName As String
    Dim strFunctionCode As String
    Sub New(Optional ByVal UserName As String = "DEV", Optional ByVal FunctionCode As String = "03.05", Optional ByVal AgentCode As String = "('STA')")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub
    ''' <summary>
    ''' Divides the usable width into 45 equal units, and the ten column shares
    ''' (2+3+9+3+9+5+2+3+7+2) add up to exactly 45. For example, a grid 950 wide with a 30-wide row
    ''' header gives Wd = 900 and a unit of 20, so column 2 gets 180. The Double results are rounded
    ''' when they are assigned to the Integer widths.
    ''' </summary>
    Private Sub colwidth()
        Try
            Dim Wd As Integer
            Wd = ((fps.Width) - (fps_Sheet1.RowHeader.Columns(0).Width) - 20)
            fps_Sheet1.Columns(0).Width = (Wd / 45) * 2
            fps_Sheet1.Columns(1).Width = (Wd / 45) * 3
            fps_Sheet1.Columns(2).Width = (Wd / 45) * 9
            fps_Sheet1.Columns(3).Width = (Wd / 45) * 3
            fps_Sheet1.Columns(4).Width = (Wd / 45) * 9
            fps_Sheet1.Columns(5).Width = (Wd / 45) * 5
            fps_Sheet1.Columns(6).Width = (Wd / 45) * 2
            fps_Sheet1.Columns(7).Width = (Wd / 45) * 3
            fps_Sheet1.Columns(8).Width = (Wd / 45) * 7
            fps_Sheet1.Columns(9).Width = (Wd / 45) * 2
            ' Places the select-all box, the customer-code filter box and its label from the same
            ' units, so they move with the columns on every resize.
            CheckBox1.Left = Wd / 45 + 25
            TextBox1.Left = (Wd / 45) * 2 + (Wd / 45) * 3 + (Wd / 45) * 9 + Wd / 45 + 10
            Label6.Left = (Wd / 45) * 2 + (Wd / 45) * 3 + (Wd / 45) * 9 + (Wd / 45) - Label6.Width
            TextBox1.Width = (Wd / 45) * 3 + (Wd / 45) * 9

        Catch ex As Exception
            uError("Colwith error::" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Exposed so the summary dialog can refresh this grid. It repeats the search logic but skips
    ''' the date-order check.
    ''' </summary>
    Public Sub LoadForm()
        Try
            ' The first receipt entry is sent as "0", which loadData reads as no document-type
            ' filter.
            If cboReceipt.SelectedIndex = 0 Then
                loadData(cboAgent.SelectedValue, txtFirstDate.Value.Date.ToString("dd/MM/yyyy"), txtEndDate.Value.Date.ToString("dd/MM/yyyy"), "0", Me.cmbKetchuyen.Text)
            Else
                loadData(cboAgent.SelectedValue, txtFirstDate.Value.Date.ToString("dd/MM/yyyy"), txtEndDate.Value.Date.ToString("dd/MM/yyyy"), cboReceipt.SelectedValue, Me.cmbKetchuyen.Text)
            End If
        Catch ex As Exception
            uMsgboxInfo(ex.Message)

        End Try

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.cmbKetchuyen.SelectedIndex = 0
            ' Only agents whose CODE is in the constructor's list are offered.
            subLoadComboData(cboAgent, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
            subLoadComboData_IncludeAll_String(cboReceipt, "MaLoaiCT", "TenLoaiCT", "tblKT_LoaiCT", " MaLoaiCT LIKE 'T%' AND tkno IS NOT NULL AND tkco IS NOT NULL")
            ' Moves back to day 1 of the current month: if today is the 17th, AddDays(-16) lands
            ' on the 1st. Callers use .Date, so the time part does not matter.
            txtFirstDate.Value = Now.AddDays(-1 * Now.Day + 1)
            colwidth()
        Catch ex As Exception
            uError("FrmMainTongHopDuLieuKeToan.Load Error: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The status argument is always replaced by a clause chosen from the combo's current text. Any
    ''' text other than the two labels, including the first entry, matches both posted and unposted
    ''' rows.
    ''' </summary>
    Private Sub loadData(ByVal madl As String, ByVal fistdate As String, ByVal enddate As String, ByVal loaict As String, ByVal status As String)
        Dim ds As New DataSet
        Dim db As New clsDAL("SQLSERVER")
        Dim strSqlKetchuyen As String
        Try
            If cmbKetchuyen.Text = "1. Đã kết chuyển" Then
                status = " and STA_POST='1'"
            ElseIf cmbKetchuyen.Text = "2. Chưa kết chuyển" Then
                status = " and STA_POST='0'"
            Else
                status = " and STA_POST IN ('0','1')"
            End If
            ' The bit 0 column fills grid column 0 with unticked boxes, and the posted flag lands
            ' in column 9. The posting loop and the select-all box rely on this order. Dates are
            ' passed as dd/MM/yyyy and read with style 103 (day first), and NGAYCT is converted
            ' with the same style. BETWEEN includes both end dates.
            strSqlKetchuyen = "Select convert(bit,0), tblKT_InterFaces.AGENT_CODE, tblRC_Agents.NAME, MADT, tblKH_KhachHang.TenKhachHang, NGAYCT, tblKT_InterFaces.NHACC,LOAICT, SOTIEN, convert(int ,STA_POST) as post From tblKT_InterFaces, tblRC_Agents, tblKH_KhachHang  Where tblKT_InterFaces.AGENT_CODE = tblRC_Agents.CODE and tblKT_InterFaces.MADT=tblKH_KhachHang.MaKhachHang and tblKT_InterFaces.AGENT_CODE='" & Replace(madl, "'", "''") & "' and convert(datetime,NGAYCT,103) BETWEEN convert(datetime,'" & fistdate & "',103) and convert(datetime,'" & enddate & "',103)"
            ' The status clause is appended in both branches, so it is always the last condition.
            If loaict <> "0" Then
                strSqlKetchuyen = strSqlKetchuyen & " and LOAICT='" & Replace(loaict, "'", "''") & "'" & status
            Else
                strSqlKetchuyen = strSqlKetchuyen & status
            End If

            ds = db.fcnExecQuery(strSqlKetchuyen, "tbl")
            fps.DataSource = ds
        Catch ex As Exception
            uError("Lỗi quá trình hiện dữ liệu: " & ex.Message)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Stops before any query is run when the start date is after the end date.
            If txtFirstDate.Value.Date > txtEndDate.Value.Date Then
                uMsgboxInfo(" Ngày lọc dữ liệu không hợp lệ!" & vbCr & " Ngày bắt đầu phải nhỏ hơn hoặc bằng ngày kết thúc")
                Exit Sub
            End If
            If cboReceipt.SelectedIndex = 0 Then
                loadData(cboAgent.SelectedValue, txtFirstDate.Value.Date.ToString("dd/MM/yyyy"), txtEndDate.Value.Date.ToString("dd/MM/yyyy"), "0", Me.cmbKetchuyen.Text)
            Else
                loadData(cboAgent.SelectedValue, txtFirstDate.Value.Date.ToString("dd/MM/yyyy"), txtEndDate.Value.Date.ToString("dd/MM/yyyy"), cboReceipt.SelectedValue, Me.cmbKetchuyen.Text)
            End If
        Catch ex As Exception
            uMsgboxInfo(ex.Message)

        End Try


    End Sub


    Private Sub btnTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTongHop.Click
        Try
            ' Subscribes LoadForm so the dialog can refresh this grid while it is open. The
            ' handler is removed before Using disposes the dialog.
            Using frm As Frm_TongHop = New Frm_TongHop(strUserName, strFunctionCode, strAgentCode)
                AddHandler frm.LoadDL, AddressOf LoadForm
                frm.ShowDialog()
                RemoveHandler frm.LoadDL, AddressOf LoadForm
            End Using
        Catch ex As Exception
            uError("btnTongHop_Click Error: " & ex.Message)
        End Try
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        colwidth()
    End Sub

    Private Sub btnTaoketchuyen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaoketchuyen.Click
        Dim ds As DataSet
        Dim i As Integer
        Dim db As New clsDAL("SQLSERVER")
        Dim strSQL As String

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Each row is made active and selected so the grid scrolls through the rows as they
            ' are processed. Only rows whose column 0 box is ticked are posted.
            For i = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetActiveCell(i, 0)
                fps_Sheet1.AddSelection(i, 0, 1, 10)
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Bottom, FarPoint.Win.Spread.HorizontalPosition.Left)
                If CBool(fps_Sheet1.GetText(i, 0)) = True Then
                    ' The procedure receives the agent code (column 1), MADT (column 3), the date
                    ' text from column 5 parsed day-first, LOAICT (column 7) and the current user.
                    ' Single quotes are doubled so each value stays inside its literal.
                    strSQL = " DECLARE @NGAYINPUT datetime " & _
                            " SET @NGAYINPUT=CONVERT(DATETIME,'" & Replace(fps_Sheet1.GetText(i, 5), "'", "''") & "',103)" & _
                            " EXECUTE PRC_KETCHUYEN_DULIEU_NGAY '" & Replace(fps_Sheet1.GetText(i, 1), "'", "''") & "','" & Replace(fps_Sheet1.GetText(i, 3), "'", "''") & "',@NGAYINPUT,'" & Replace(fps_Sheet1.GetText(i, 7), "'", "''") & "','" & Replace(strUserName, "'", "''") & "'"
                    ds = db.fcnExecQuery(strSQL, "tbl")
                    ' Any first value other than "00" counts as a failure. The loop then moves on
                    ' to the next row and leaves that row ticked.
                    If ds.Tables(0).Rows(0).Item(0) <> "00" Then
                        uMsgboxInfo("Taoketchuyen_Click Error: Kết chuyển dữ liệu có lỗi!")
                    Else
                        ' Marks the row as posted and unticks it, so the grid shows progress
                        ' before the search re-runs.
                        fps_Sheet1.SetValue(i, 9, True)
                        fps_Sheet1.SetValue(i, 0, False)
                        fps.Refresh()
                    End If
                End If
            Next
            Cursor.Current = Cursors.WaitCursor
            ' Re-queries the database whether or not some rows failed, which replaces the grid
            ' with the stored posting state. An exception skips this step and leaves the remaining
            ' rows unposted.
            btnSearch.PerformClick()
        Catch ex As Exception
            uError("Lỗi quá trình kết chuyển dữ liệu: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks or unticks column 0 in every current row. The rows are those the grid holds at that
    ''' moment, so a later search discards these ticks.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim i As Integer
        If CheckBox1.Checked = False Then
            Dim j As Integer = 0
            While j <= fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(j, 0, False)
                j += 1
            End While
        Else
            For i = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(i, 0, True)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs a query on every keystroke, using the same conditions as loadData plus a MADT prefix
    ''' match. It reads the controls directly and does not check the date order.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim ds As DataSet
        Dim strsql1, strsql As String
        Dim db As New clsDAL("SQLSERVER")
        strsql1 = ""
        Try

            If cmbKetchuyen.Text = "1. Đã kết chuyển" Then
                strsql1 = " and STA_POST='1'"
            ElseIf cmbKetchuyen.Text = "2. Chưa kết chuyển" Then
                strsql1 = " and STA_POST='0'"
            Else
                strsql1 = " and STA_POST IN ('0','1')"
            End If
            ' Concatenating with "" turns a missing combo value into an empty string before quotes
            ' are doubled.
            strsql = "Select convert(bit,0), tblKT_InterFaces.AGENT_CODE, tblRC_Agents.NAME, MADT, tblKH_KhachHang.TenKhachHang, NGAYCT, tblKT_InterFaces.NHACC,LOAICT, SOTIEN, convert(int ,STA_POST) as post From tblKT_InterFaces, tblRC_Agents, tblKH_KhachHang  Where tblKT_InterFaces.AGENT_CODE = tblRC_Agents.CODE and tblKT_InterFaces.MADT=tblKH_KhachHang.MaKhachHang and tblKT_InterFaces.AGENT_CODE='" & Replace(cboAgent.SelectedValue & "", "'", "''") & "' and convert(datetime,NGAYCT,103) BETWEEN convert(datetime,'" & txtFirstDate.Value.ToString("dd/MM/yyyy") & "',103) and convert(datetime,'" & txtEndDate.Value.ToString("dd/MM/yyyy") & "',103)"
            If cboReceipt.SelectedIndex <> CDbl("0") Then
                strsql = strsql & " and LOAICT='" & Replace(cboReceipt.SelectedValue & "", "'", "''") & "'" & strsql1
            Else
                strsql = strsql & strsql1
            End If
            ' Trimmed text is used as a prefix. Empty text gives LIKE '%', which leaves the other
            ' filters unchanged for non-null MADT values.
            strsql = strsql & " AND tblKT_Interfaces.MADT LIKE '" & Replace(Me.TextBox1.Text.Trim, "'", "''") & "%'"
            ds = db.fcnExecQuery(strsql, "tbl")
            fps.DataSource = ds
        Catch ex As Exception
            uError("Lỗi quá trình hiện dữ liệu: " & ex.Message)
        End Try
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub
End Class
