' Shows account balance rows from tblKT_BALANCES, joined to customer names, in the fps grid, and
' lets the user narrow them by agent, date range, account, currency and customer code. The agent
' code list given to the constructor limits the agent combo and the customer search. btnLoc_Click
' builds a string of AND conditions that LoadData appends after its fixed WHERE (1=1). The
' customer box is filled either by a direct code lookup or by picking from a viewer dialog.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

Public Class frmViewBalances

    Public Sub New(ByVal AgentCode As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strAgentCode = AgentCode
        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the constructor's AgentCode text and is reused as a raw SQL fragment, so it must stay
    ''' set before Load runs.
    ''' </summary>
    Dim strAgentCode As String = ""
    Private Sub frmViewBalances_Load(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles MyBase.Load

        fps.Sheets(0).Columns(-1).AllowAutoSort = True
        ' The agent text follows "CODE IN" directly, so the caller must pass a parenthesized list
        ' that SQL Server can read.
        clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)


        dtNgayCTTo.Value = Today
        ' Gives the first day of the current month: on the 17th, 16 days are subtracted.
        dtNgayCTFrom.Value = DateAdd(DateInterval.Day, -(Now.Day - 1), Today)
        ' The first load passes no conditions, so no agent or date filter applies until the filter
        ' button is used.
        LoadData("")

    End Sub

    Private Sub btnCustomerFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerFind.Click
        subFindCustomer()

    End Sub
    Private Sub subFindCustomer()
        Dim frm As New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & txtMaDT.Text.Replace("'", "''") & "%'", strAgentCode)
        Try
            Dim id As Integer
            Cursor.Current = Cursors.WaitCursor
            ' A result of 0 means the typed code found no customer, so the dialog opened with a
            ' LIKE filter on that text lets the user pick one.
            id = frm.fcnGetKhachHangID(txtMaDT.Text, strAgentCode)
            If id = 0 Then
                frm.ShowDialog()
                id = frm.KhachHangID
            End If
            ' Only a positive id fills the code and name fields; otherwise focus returns to the
            ' code box for a new entry.
            If id > 0 Then
                Dim objK As New clsKH_KhachHang(id, "tblKH_KhachHang")

                txtMaDT.Text = objK.MaKhachHang
                txtCustomerName.Text = objK.TenKhachHang

            Else
                txtMaDT.Focus()
            End If
            Cursor.Current = Cursors.Default


        Catch ex As Exception
            clsCommon.uError("subFindCustomer: " & ex.Message)
        Finally
            ' The viewer form is created before the Try, so it is disposed on every path,
            ' including errors.
            frm.Dispose()
            frm = Nothing
        End Try
    End Sub

    Private Sub txtMaDT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaDT.KeyDown

        Try
            If e.KeyCode = Keys.Enter Then
                subFindCustomer()
            End If
        Catch ex As Exception
            clsCommon.uError("txtCustomerCode_KeyDown: " & ex.Message)
        End Try
    End Sub

    Private Sub LoadData(Optional ByVal DieuKien As String = "")
        Dim dal As New clsDAL("SQLSERVER")
        Dim connectionId As Integer = 0
        Try
            Cursor.Current = Cursors.WaitCursor
            ' WHERE (1=1) lets each appended condition start with AND, whether or not others come
            ' before it.
            Dim sql As String = "SELECT [TO_DATE], [MA_TK]," & _
            " TenKhachHang, [CURR], [DU_DK], [DUNT_DK], [PSNO], [PSNONT], [PSCO], [PSCONT], [LKPSNO], " & _
            "[LKPSNONT], [LKPSCO], [LKPSCONT], [DU_CK], [DUNT_CK] " & _
            "FROM tblKT_BALANCES A LEFT JOIN tblKH_KhachHang B ON A.MA_DT=B.MaKhachHang" & _
            " WHERE (1=1) "

            If DieuKien <> "" Then
                sql = sql & DieuKien
            End If
            sql = sql + " order by to_date, ma_tk, curr"
            fps.DataSource = dal.fcnExecQuery(sql, "tbl")
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadData: " & ex.Message)
        Finally
            dal = Nothing
        End Try
    End Sub

    Private Sub btnLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoc.Click
        Dim DieuKien As String = ""
        Try
            ' The agent condition is always added; with no selection it compares against an empty
            ' string.
            DieuKien = DieuKien & " AND A.AGENT_CODE=N'" & Convert.ToString(cboDaiLy.SelectedValue).Replace("'", "''") & "'"

            If dtNgayCTFrom.Checked And dtNgayCTTo.Checked Then
                ' Both the stored TO_DATE and the picker dates go through style 103 (dd/mm/yyyy),
                ' so the day-month order matches on both sides.
                DieuKien = DieuKien & " AND Convert(datetime,TO_DATE,103) BETWEEN convert(datetime,'" & _
                                dtNgayCTFrom.Value.Date.ToString("dd/MM/yyyy") & _
                                "',103) AND convert(datetime,'" & _
                                dtNgayCTTo.Value.Date.ToString("dd/MM/yyyy") & _
                                 "',103)"
            End If
            ' Blank or whitespace-only boxes add no condition, and single quotes are doubled
            ' before the text goes inside N'...'.
            If txtTaikhoan.Text.Trim <> "" Then
                DieuKien = DieuKien & " AND MA_TK=N'" & txtTaikhoan.Text.Replace("'", "''") & "'"
            End If
            If txtLoaiTien.Text.Trim <> "" Then
                DieuKien = DieuKien & " AND CURR=N'" & txtLoaiTien.Text.Replace("'", "''") & "'"
            End If
            If txtMaDT.Text.Trim <> "" Then
                DieuKien = DieuKien & " AND MA_DT=N'" & txtMaDT.Text.Replace("'", "''") & "'"
            End If

            LoadData(DieuKien)
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub
End Class
