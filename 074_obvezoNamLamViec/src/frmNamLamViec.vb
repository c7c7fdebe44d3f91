Imports System.Data.SqlClient

Public Class frmNamLamViec

    ''' <summary>
    ''' AgentCode is a bracketed, quoted SQL list such as "('HYV')", as DoProg passes it.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", Optional ByVal FunctionCode As String = "09.03", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    Private strUserName As String
    Private strFunctionCode As String
    Private strAgentCode As String

    Private Sub frmNamLamViec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only users with the add right for this function code get the create button.
            btnTao.Enabled = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
            txtNam.Text = Today.Year.ToString
        Catch ex As Exception
            uError("frmNamLamViec_Load: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the twelve months (tblKT_InvMonth, open), every day (tblKT_InvDay) and the
    ''' 7-day weeks from 1 January (tblKT_InvWeek, shared by all agents) of the year.
    ''' </summary>
    Private Sub btnTao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTao.Click
        Dim nam As Integer
        ' Only years 1900 to 9998 are accepted. The day loop steps one day past the year's last
        ' day, which would overflow Date in year 9999.
        If Not Integer.TryParse(txtNam.Text.Trim, nam) OrElse nam < 1900 OrElse nam > 9998 Then
            uMsgboxInfo("Năm làm việc không hợp lệ!")
            Exit Sub
        End If
        Dim agent As String = CStr(cboDaiLy.SelectedValue)
        Dim cn As New SqlConnection(New clsDAL("SQLSERVER").sConn)
        Dim tr As SqlTransaction = Nothing
        Try
            cn.Open()
            ' Runs on the open connection before any transaction: an agent and year that already
            ' has months is refused, so a second run adds nothing. Exit Sub still passes through
            ' Finally, which closes the connection.
            If CInt(Exec(cn, Nothing, "SELECT COUNT(*) FROM tblKT_InvMonth WHERE AgentCode=@p0 AND Nam=@p1", agent, nam)) > 0 Then
                uMsgboxInfo("Năm làm việc [" & nam & "] đã tồn tại!")
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            ' All inserts share one transaction, so a failure rolls back months, days and weeks
            ' together.
            tr = cn.BeginTransaction()
            For thang As Integer = 1 To 12
                Exec(cn, tr, "INSERT INTO tblKT_InvMonth (AgentCode, Nam, ThangCT, KhoaSo) VALUES (@p0, @p1, @p2, 0)", agent, nam, thang)
            Next
            ' Walks every day of the year, giving 365 or 366 day rows for this agent.
            Dim ngay As Date = New Date(nam, 1, 1)
            Do While ngay.Year = nam
                Exec(cn, tr, "INSERT INTO tblKT_InvDay (AGENT_CODE, INV_DATE) VALUES (@p0, @p1)", agent, ngay)
                ' A week starts on day-of-year 1, 8, 15 and so on, and ends six days later or on
                ' the year's last day. Example: in a 365-day year day 358 starts a week ending on
                ' day 364, and day 365 starts a one-day week.
                If (ngay.DayOfYear - 1) Mod 7 = 0 Then
                    ' Weeks carry no agent; IF NOT EXISTS skips a week whose start already lies in
                    ' a stored week, so a second agent creating the same year reuses the weeks
                    ' already made.
                    Exec(cn, tr, "IF NOT EXISTS (SELECT * FROM tblKT_InvWeek WHERE @p0 BETWEEN FROM_DATE AND TO_DATE) INSERT INTO tblKT_InvWeek (FROM_DATE, TO_DATE) VALUES (@p0, @p1)", ngay, If(ngay.AddDays(6).Year = nam, ngay.AddDays(6), New Date(nam, 12, 31)))
                End If
                ngay = ngay.AddDays(1)
            Loop
            tr.Commit()
            Cursor.Current = Cursors.Default
            uMsgboxInfo("Tạo năm làm việc [" & nam & "] thành công!")
        Catch ex As Exception
            ' Rolls back only if the transaction was begun; a failure in the COUNT check has
            ' nothing to undo.
            If tr IsNot Nothing Then tr.Rollback()
            Cursor.Current = Cursors.Default
            uError("btnTao_Click: " & ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Shared Function Exec(ByVal cn As SqlConnection, ByVal tr As SqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim cmd As New SqlCommand(sql, cn, tr)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd.ExecuteScalar()
    End Function

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
