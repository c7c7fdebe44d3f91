Imports VCRM.BusLog
Public Class Frm_TongHop
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds a ready-made SQL list literal such as "('ALS')", appended straight after "CODE IN" in
    ''' the load filter, so callers must pass the parentheses and quotes themselves.
    ''' </summary>
    Private strAgentCode As String
    Private strUserName As String
    Private strFunctionCode As String

#Region " Windows Form Designer generated code "

    Public Sub New(Optional ByVal UserName As String = "USER01", _
    Optional ByVal FunctionCode As String = "03.05", _
    Optional ByVal AgentCode As String = "('ALS')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub Frm_TongHop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Fills the agent combo only with agents whose CODE is in strAgentCode; the filter
            ' text is "CODE IN" joined directly to that list.
            Call subLoadComboData(cboAgent_Code, "CODE", "NAME", "tblRC_Agents", _
                  "CODE IN" & strAgentCode)
            proSBar.Minimum = 0
            proSBar.Visible = False
            ' Moves the start date back to the first of the current month, e.g. on the 17th it
            ' subtracts 16 days; the time of day is kept.
            txtFirstDate.Value = Now.AddDays(-1 * Now.Day + 1)
        Catch ex As Exception
            Call uMsgboxInfo("Load form error: " & ex.Message)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Raised only after a run reports success, just before the form closes, so a listener can
    ''' reload its data.
    ''' </summary>
    Public Event LoadDL()
    Private Sub btnTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTongHop.Click
        Dim intdate As Long
        Dim dtm As Date
        Dim tmpResult As DataSet = New DataSet
        Dim i As Integer
        Dim obj As clsDAL = New clsDAL("SQLSERVER")
        Dim sql, khoaso As String
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Only calendar dates are compared here, so a later time on the same day is not
            ' rejected.
            If txtFirstDate.Value.Date > txtEndDate.Value.Date Then
                Call uMsgboxInfo("Hãy chọn ngày bắt đầu nhỏ hơn đến ngày!")
                Exit Sub
            End If
            ' When both dates fall in one month, a single closing-flag lookup decides whether to
            ' refuse the whole run.
            If (txtFirstDate.Value.Month = txtEndDate.Value.Month) And (txtFirstDate.Value.Year = txtEndDate.Value.Year) Then
                khoaso = "Select KhoaSo from tblKT_InvMonth Where AgentCode='" & Replace(CStr(cboAgent_Code.SelectedValue), "'", "''") _
                    & "' and ThangCT='" & txtFirstDate.Value.Month & "' and Nam='" & txtFirstDate.Value.Year & "'"
                tmpResult = obj.fcnExecQuery(khoaso, "tbl")
                ' A KhoaSo value of "1" marks the month as already summarised; no row counts as
                ' not closed.
                If ((tmpResult.Tables(0).Rows.Count > 0) AndAlso (tmpResult.Tables(0).Rows(0)(0) = "1")) Then
                    Call uMsgboxInfo("Tháng " + txtFirstDate.Value.Month.ToString + " đã tổng hợp dữ liệu!")
                    Exit Sub
                End If
            Else
                ' Months are compared as Year*12+Month so a range crossing a year works, e.g. Nov
                ' 2023 gives 24287 and Jan 2024 gives 24289.
                Do While txtFirstDate.Value.Year * 12 + txtFirstDate.Value.Month <= txtEndDate.Value.Year * 12 + txtEndDate.Value.Month
                    tmpResult = New DataSet
                    khoaso = "Select KhoaSo from tblKT_InvMonth Where AgentCode='" & Replace(CStr(cboAgent_Code.SelectedValue), "'", "''") _
                        & "' and ThangCT='" & txtFirstDate.Value.Month & "' and Nam='" & txtFirstDate.Value.Year & "'"
                    tmpResult = obj.fcnExecQuery(khoaso, "tbl")
                    If ((tmpResult.Tables(0).Rows.Count > 0) AndAlso (tmpResult.Tables(0).Rows(0)(0) = "1")) Then
                        Call uMsgboxInfo("Tháng " + txtFirstDate.Value.Month.ToString + " đã tổng hợp dữ liệu!")
                    Else
                        Exit Do
                    End If
                    ' Each closed month pushes the start date forward one month, keeping its day,
                    ' and the loop stops at the first month not closed.
                    txtFirstDate.Value = txtFirstDate.Value.AddMonths(1)
                Loop

            End If

            dtm = txtFirstDate.Value
            ' Every month up to the end date was closed, so there is nothing left to summarise.
            If dtm > txtEndDate.Value Then
                intdate = DateDiff(DateInterval.Day, txtEndDate.Value, dtm)
                dtm = txtEndDate.Value
                Exit Sub
            ElseIf dtm.Date = txtEndDate.Value.Date Then
                sql = "DECLARE  @NGAYCT DATETIME " & vbCrLf
                ' The date is sent as dd/MM/yyyy and parsed with style 103, which reads that same
                ' day-first layout.
                sql = sql & "SET @NGAYCT= convert(datetime,'" & dtm.ToString("dd/MM/yyyy") & "',103) " & vbCrLf
                sql = sql & "EXEC PRC_TONGHOP_BANVE_NGAY '" & Replace(CStr(cboAgent_Code.SelectedValue), "'", "''") & "',@NGAYCT "
                tmpResult = obj.fcnExecQuery(sql, "tbl")
                If tmpResult.Tables(0).Rows.Count > 0 Then
                    ' The procedure signals success with "00" in the first column; any other code
                    ' aborts the run.
                    If tmpResult.Tables(0).Rows(0)(0) <> "00" Then
                        Call uMsgboxInfo("btnTongHop_Click Error: Có lỗi trong quá trình tổng hợp dữ liệu!")
                        Exit Sub
                    Else
                        RaiseEvent LoadDL()
                        Call uMsgboxInfo("Tổng hợp dữ liệu xong")
                        Me.Close()
                        Exit Sub
                    End If
                End If

            Else
                ' Counts days inclusively, e.g. start on the 1st and end on the 3rd gives 2 + 1 =
                ' 3 days.
                intdate = DateDiff(DateInterval.Day, dtm, txtEndDate.Value) + 1
            End If
            proSBar.Visible = True
            ' One step above the day count, so the value set inside the loop stays within range.
            proSBar.Maximum = intdate + 1
            tmpResult = New DataSet
            ' Runs the daily summary procedure once per day, starting at dtm and moving forward
            ' one day each pass.
            For i = 1 To intdate
                proSBar.Value = i
                sql = "DECLARE  @NGAYCT DATETIME " & vbCrLf
                sql = sql & "SET @NGAYCT= convert(datetime,'" & dtm.ToString("dd/MM/yyyy") & "',103) " & vbCrLf
                sql = sql & "EXEC PRC_TONGHOP_BANVE_NGAY '" & Replace(CStr(cboAgent_Code.SelectedValue), "'", "''") & "',@NGAYCT "
                tmpResult = obj.fcnExecQuery(sql, "tbl")
                If tmpResult.Tables(0).Rows.Count > 0 Then
                    If tmpResult.Tables(0).Rows(0)(0) <> "00" Then
                        Call uMsgboxInfo("btnTongHop_Click Error: Có lỗi trong quá trình tổng hợp dữ liệu!")
                        Exit Sub
                    End If
                End If
                ' Any of these conditions marks the last day; the run then reports success once
                ' and closes the form instead of finishing the loop.
                If proSBar.Value = intdate Or i = intdate Or dtm.Date = txtEndDate.Value.Date Then
                    proSBar.Visible = False
                    RaiseEvent LoadDL()
                    Call uMsgboxInfo("Tổng hợp dữ liệu xong")
                    Me.Close()
                    Exit Sub
                End If
                dtm = dtm.AddDays(1)
            Next
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Call uMsgboxInfo("btnTongHop_Click Error:" & ex.ToString)
        Finally
            ' Releasing the references here covers every exit path, including the early Exit Sub
            ' returns.
            tmpResult = Nothing
            obj = Nothing
        End Try
    End Sub

    Private Sub Frm_TongHop_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub
End Class
