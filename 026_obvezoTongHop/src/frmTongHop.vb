' Runs the daily summary job for one agent over a date range and year chosen on this form. On
' load, the agent list is filtered by the IN-list passed to the constructor, the years come from
' the month table, and the range defaults to the first of the current month through today.
' Pressing the run button first checks every month in the range for a lock flag through
' CheckKhoaSo. Only if none is locked, and the user confirms, does it fetch the invoice days in
' the range and call PRC_TONGHOP_NGAY once per day, reporting progress in a frmStatus window.
Imports System.Data.SqlClient
Imports obvezo.DAL
Imports obvezo.DAL.clsDAL
Imports obvezo.CustomerViewer
Imports obvezo.CustomerViewer.clsCommon
Imports obvezo.TongHop.frmStatus

Public Class frmTongHop

    ''' <summary>
    ''' AgentCode must be a parenthesised, quoted SQL list, because it is pasted verbatim after
    ''' "CODE IN" when the agent combo is loaded.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strAgentCode = AgentCode
    End Sub

    ''' <summary>
    ''' Kept as raw SQL list text so it can be reused unchanged both by the load filter and by
    ''' frmViewBalances.
    ''' </summary>
    Dim strAgentCode As String 'Lưu mã đại lý có quyền tổng hợp 

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTongHop.Click
        Dim frmProcess As New frmStatus
        Dim myDs As DataSet
        Dim ngay As DateTime
        Dim ds As New DataSet
        Dim sSQL As String
        Dim i, n As Integer

        Dim IsKhoaSo As Boolean = False
        Dim myDal As New clsDAL("SQLSERVER")
        Try
            If dtTuNgay.Value > dtDenNgay.Value Then
                uMsgboxInfo("Từ ngày phải nhỏ hơn đến ngày!")
                Exit Sub
            End If

            'Check khoá sổ số lần tổng hợp
            For n = dtTuNgay.Value.Date.Month To dtDenNgay.Value.Date.Month
                ' The loop does not stop at the first locked month, so each month from the start
                ' month to the end month is queried; for months 3 to 5, that means three calls.
                ' cboNam.Text is converted implicitly to the Integer year.
                If CheckKhoaSo(cboNam.Text, n, CType(cboDaiLy.SelectedValue, String)) Then
                    IsKhoaSo = True
                End If
            Next
            'Nếu chưa tồn tại tháng đã khoá sổ thì thực hiện việc tổng hợp
            If Not IsKhoaSo Then
                If uQuestionYesNo("Bạn có thực sự muốn tổng hợp dữ liệu từ ngày " & dtTuNgay.Value.Date.ToString("dd/MM") & "/" & cboNam.Text & " đến ngày " & dtDenNgay.Value.Date.ToString("dd/MM") & "/" & cboNam.Text & " không?") = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' Each date literal takes its day and month from the pickers and its year from
                ' cboNam, in dd/MM/yyyy form, and is parsed back with style 103. ORDER BY makes
                ' the days run in date order.
                sSQL = "SELECT INV_DATE FROM TBLKT_INVDAY WHERE AGENT_CODE='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "' AND YEAR(INV_DATE)=" & cboNam.Text & " AND CONVERT(DATETIME,INV_DATE,103) BETWEEN CONVERT(DATETIME,'" & dtTuNgay.Value.Date.ToString("dd/MM") & "/" & cboNam.Text & "',103) AND CONVERT(DATETIME,'" & dtDenNgay.Value.Date.ToString("dd/MM") & "/" & cboNam.Text & "',103) ORDER BY INV_DATE "
                ds = myDal.fcnExecQuery(sSQL, "tbl")
                If ds.Tables(0).Rows.Count > 0 Then
                    ' The bar's maximum is the day count, and every outcome below sets its value
                    ' to i+1, so it reaches the maximum even when days fail.
                    frmProcess.pgbTongHop.Maximum = ds.Tables(0).Rows.Count
                    frmProcess.Text = "Đang tổng hợp dữ liệu từ ngày " & dtTuNgay.Value.Date.ToString("dd/MM") & "/" & cboNam.Text & " đến ngày " & dtDenNgay.Value.Date.ToString("dd/MM") & "/" & cboNam.Text & " ...."
                    frmProcess.Show()
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        myDs = New DataSet
                        ngay = CDate(ds.Tables(0).Rows(i)(0))
                        frmProcess.lblStatus.Text = "Đang tổng hợp dữ liệu ngày " & ngay.Date.ToString("dd/MM/yyyy") & " ..."
                        frmProcess.Refresh()
                        ' This inner Try means an exception on one day is reported and the loop
                        ' moves on to the next day instead of aborting the whole run.
                        Try
                            'Bỏ đoạn xóa doanh thu vì đã xóa trong Store Doanh số
                            sSQL = "DECLARE @NGAY DATETIME " & vbNewLine & _
                            "SET @NGAY=CONVERT(DATETIME,'" & ngay.Date.ToString("dd/MM/yyyy") & "',103) " & vbNewLine & _
                            "EXEC PRC_TONGHOP_NGAY '" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "',@NGAY "
                            myDs = myDal.fcnExecQuery(sSQL, "tbl")
                            ' The procedure reports its outcome as a STATUS column in its first
                            ' row; only "00" is shown as success, and any other value is shown as
                            ' failure.
                            If myDs.Tables(0).Rows(0).Item("STATUS").ToString = "00" Then
                                frmProcess.lblStatus.Text = "Tổng hợp dữ liệu ngày " & ngay.Date.ToString("dd/MM/yyyy") & " thành công"
                                frmProcess.pgbTongHop.Value = i + 1
                                frmProcess.Refresh()
                            Else
                                frmProcess.lblStatus.Text = "Tổng hợp dữ liệu ngày " & ngay.Date.ToString("dd/MM/yyyy") & " thất bại"
                                frmProcess.pgbTongHop.Value = i + 1
                                frmProcess.Refresh()
                            End If
                        Catch ex As Exception
                            uError("Lỗi tổng hợp ngày " & ngay.Date.ToString("dd/MM/yyyy") & " là: " & ex.Message)
                            frmProcess.lblStatus.Text = "Tổng hợp dữ liệu ngày " & ngay.Date.ToString("dd/MM/yyyy") & " thất bại"
                            frmProcess.pgbTongHop.Value = i + 1
                            frmProcess.Refresh()
                        End Try
                    Next
                End If
                System.Windows.Forms.Cursor.Current = Cursors.Default
                uMsgboxInfo("Tổng hợp dữ liệu thành công !")
                frmProcess.Close()
            Else
                uMsgboxInfo("Tồn tại tháng đã khóa sổ. Không tổng hợp được!")
            End If
        Catch ex As Exception
            ' Catches failures outside the per-day loop, such as the lock check or the day-list
            ' query; in that case no per-day work runs.
            uError("TongHop: " & ex.Message)
        Finally
            ' Runs on every exit path, including the early Exit Sub returns.
            frmProcess = Nothing
            myDs = Nothing
            ds = Nothing
            myDal = Nothing
        End Try
    End Sub

    Private Sub frmTongHop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
        ' Must run after the agent combo is filled, because LoadNam reads cboDaiLy.SelectedValue
        ' to pick the years.
        LoadNam()
        ' Subtracting (day − 1) days gives the first of the month; for example, on day 17 it
        ' subtracts 16 days to reach day 1.
        dtTuNgay.Value = DateAdd(DateInterval.Day, -Today.Day + 1, Today)
        dtDenNgay.Value = Today
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub LoadNam()
        Dim sSQL As String
        Dim ds As New DataSet
        Dim myDal As New clsDAL("SQLSERVER")
        Dim iCount As Int16
        Try
            ' Years are sorted descending, so selecting index 0 picks the most recent year on
            ' record for the agent.
            sSQL = "SELECT DISTINCT Nam FROM tblKT_InvMonth WHERE AgentCode='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "' ORDER BY Nam DESC"
            ds = myDal.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                For iCount = 0 To ds.Tables(0).Rows.Count - 1
                    cboNam.Items.Add(ds.Tables(0).Rows(iCount)(0))
                Next
                cboNam.SelectedIndex = 0
            Else
                ' With no year rows the form closes itself, since the run button needs a year in
                ' cboNam.
                uMsgboxInfo("Chưa tạo năm làm việc. Không thể tổng hợp!")
                Me.Close()
            End If
        Catch ex As Exception
            uError("LoadNam: " & ex.Message)
        Finally
            ds = Nothing
            myDal = Nothing
        End Try
    End Sub

    'Kiểm tra có tồn tại tháng đã khoá sổ hay chưa
    Public Shared Function CheckKhoaSo(ByVal Nam As Integer, ByVal Thang As Integer, ByVal AgentCode As String) As Boolean
        ' Shared, so the lock check can be called without a form instance; each call opens its own
        ' clsDAL.
        Dim obj As New clsDAL("SQLSERVER")
        Dim ds As DataSet
        Dim sSQL As String
        ds = New DataSet
        Try
            ' A month with no row falls through and returns False, so the month counts as open.
            ' A query error returns True, so the month counts as closed.
            sSQL = "SELECT KhoaSo FROM TBLKT_InvMonth WHERE AgentCode='" & Replace(AgentCode, "'", "''") & "' AND  Nam=" & Nam & " AND ThangCT=" & Thang
            ds = obj.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' Only a KhoaSo value equal to 1 counts as locked; the comparison is late-bound on
                ' the raw cell value.
                If ds.Tables(0).Rows(0).Item(0) = 1 Then
                    Return True
                Else
                    Return False
                End If

            End If
        Catch ex As Exception
            uError("CheckKhoaSo: " & ex.Message)
            Return True
        Finally
            obj = Nothing
            ds = Nothing
        End Try
    End Function

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' Hands the same agent IN-list to the balances form, which is shown modally and released
        ' afterwards.
        Dim oFrmView As New frmViewBalances(strAgentCode)
        Try
            oFrmView.ShowDialog()
        Catch ex As Exception
            uError(ex.Message)
        Finally
            oFrmView = Nothing
        End Try
    End Sub
End Class
