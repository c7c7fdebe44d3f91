' Maintains per-agent voucher-type rows of tblKT_LoaiCT: a grid lists them joined to their agent
' name, and four text boxes edit the dtno, dtco, tkno and tkco fields of the selected row. Picking
' an agent, searching and saving all end in LoadData, which receives a WHERE fragment built from
' the agent combo and the filter boxes. When an agent has no rows at all, the distinct codes and
' names stored for other agents are copied to it with empty fields before display. The blnLoad
' flag keeps the combo handler idle until Load has filled the combo and shown the first agent.
Imports obvezo.DAL
Public Class frmKT_ChungTu
    ''' <summary>
    ''' Stays False until Load finishes, so filling cboDaily during Load does not run the seeding
    ''' and search in cboDaily_SelectedIndexChanged.
    ''' </summary>
    Dim blnLoad As Boolean = False
    Dim strUser, strFunctionCode, strAgentCode As String

    ''' <summary>
    ''' AgentCode must be a parenthesised list of quoted codes, because Load appends it directly
    ''' after "CODE IN" in the combo filter.
    ''' </summary>
    Sub New(Optional ByVal User As String = "user01", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCode As String = "('HYV','ALS')")
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        strUser = User
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    Private Function fcnSQLText(ByVal value As Object) As String
        ' Convert.ToString turns Nothing into an empty string, and each single quote is doubled so
        ' the value can sit inside a quoted SQL literal, e.g. O'Hara becomes O''Hara.
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Function fcnAgentRowCount(ByVal ObjData As clsDAL) As Integer
        ' Counts every row of the current agent and ignores the search filters, so callers can
        ' tell an agent with no rows from a filter that matched nothing.
        Dim dsAgent As DataSet = ObjData.fcnExecQuery("SELECT MaLoaiCT FROM tblKT_LoaiCT WHERE AgentCode =N'" & fcnSQLText(cboDaily.SelectedValue) & "'", "tbl")
        Return dsAgent.Tables(0).Rows.Count
    End Function

    Private Sub LoadData(ByVal strDK As String)
        Try
            Dim dsL As New DataSet
            Dim ObjData As New clsDAL("SQLSERVER")
            ' "WHERE 1 = 1" lets every condition in strDK begin with " AND ".
            Dim strSQL As String = "SELECT tblRC_Agents.NAME,tblKT_LoaiCT.MaLoaiCT,tblKT_LoaiCT.TenLoaiCT,tblKT_LoaiCT.dtno,tblKT_LoaiCT.dtco,tblKT_LoaiCT.tkno,tblKT_LoaiCT.tkco  FROM tblKT_LoaiCT INNER JOIN tblRC_Agents ON tblKT_LoaiCT.AgentCode = tblRC_Agents.CODE WHERE 1 = 1 "
            strSQL = strSQL & strDK & " Order by TenLoaiCT"

            dsL = ObjData.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = dsL

            ' Seeds only when the filtered result is empty and the agent owns no rows at all, so
            ' an empty search result alone never triggers the insert.
            If dsL.Tables(0).Rows.Count = 0 AndAlso fcnAgentRowCount(ObjData) = 0 Then
                strSQL = " insert into tblKT_LoaiCT " & _
                    "Select distinct '" & fcnSQLText(cboDaily.SelectedValue) & "' as AgentCode, MaLoaiCT, TenLoaiCT, null as dtno, null as dtco, null as tkno, null as tkco from tblKT_LoaiCT"
                ObjData.fcnExecNonQuery(strSQL)
                ' The second call finds the agent's rows and stops without another insert; if the
                ' insert added nothing, no reload happens.
                If fcnAgentRowCount(ObjData) > 0 Then
                    LoadData(strDK)
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainDMKT_ChungTu.LoadData : " & ex.Message)
        End Try
    End Sub

    Private Sub ColWidth()
        Try
            Dim i As Integer
            ' The 20-pixel margin leaves room beside the row header. Example: width 800 and header
            ' 40 give i = 740.
            i = CInt(fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20.0F)
            ' The weights 5, 2, 4, 2, 2, 2, 2 add up to 19, so the seven columns share i; with i =
            ' 740, column 0 gets about 194.7 and each weight-2 column about 77.9.
            fps_Sheet1.Columns(0).Width = CSng(i / 19 * 5)
            fps_Sheet1.Columns(1).Width = CSng(i / 19 * 2)
            fps_Sheet1.Columns(2).Width = CSng(i / 19 * 4)
            fps_Sheet1.Columns(3).Width = CSng(i / 19 * 2)
            fps_Sheet1.Columns(4).Width = CSng(i / 19 * 2)
            fps_Sheet1.Columns(5).Width = CSng(i / 19 * 2)
            fps_Sheet1.Columns(6).Width = CSng(i / 19 * 2)

            ' 344 pixels are reserved for the rest of the group box; a width of 744 leaves 400, so
            ' each text box gets 100.
            i = GroupBox1.Width - 344
            txtDoiTuongCo.Width = CInt(i / 4)
            txtDoiTuongNo.Width = CInt(i / 4)
            txtTaiKhoanCo.Width = CInt(i / 4)
            txtTaiKhoanNo.Width = CInt(i / 4)

        Catch ex As Exception
            clsCommon.uError("MainDMKT_ChungTu.ColWidth : " & ex.Message)
        End Try
    End Sub

    Private Sub LoadDataToBottom()
        Try
            ' Columns 3 to 6 follow the SELECT order (dtno, dtco, tkno, tkco). A Nothing value
            ' becomes an empty string.
            txtDoiTuongNo.Text = CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
            txtDoiTuongCo.Text = CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 4))
            txtTaiKhoanNo.Text = CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 5))
            txtTaiKhoanCo.Text = CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 6))
        Catch ex As Exception
            clsCommon.uError("MainKT_LoaiCT.LoadDataToBottom : " & ex.Message)
        End Try
    End Sub

    Private Sub frmKT_ChungTu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN " & strAgentCode)
            LoadData(" AND AgentCode =N'" & fcnSQLText(cboDaily.SelectedValue) & "'")
            ' "And" evaluates all three parts, so the rights check runs even when the grid is
            ' empty.
            btnGhi.Enabled = clsRight.fcnQuyenSua(strUser, strFunctionCode) And fps_Sheet1.RowCount > 0 And fps_Sheet1.SelectionCount > 0
            ColWidth()
            blnLoad = True
        Catch ex As Exception
            clsCommon.uError(" MainDMKT_ChungTu_Load :: " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmKT_ChungTu_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ColWidth()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        LoadDataToBottom()
        btnGhi.Enabled = clsRight.fcnQuyenSua(strUser, strFunctionCode) And fps_Sheet1.RowCount > 0 And fps_Sheet1.SelectionCount > 0
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            Dim strSQL As String
            Dim ObjData As New clsDAL("SQLSERVER")
            Dim dtbTemp As New DataSet
            ' Rows are matched by the MaLoaiCT in column 1 of the active grid row plus the
            ' selected agent, so only that agent's copy of the code changes.
            strSQL = " UPDATE tblKT_LoaiCT  SET dtno = '" & fcnSQLText(txtDoiTuongNo.Text.Trim) & "', dtco = '" & fcnSQLText(txtDoiTuongCo.Text.Trim) & _
                    "', tkno ='" & fcnSQLText(txtTaiKhoanNo.Text.Trim) & "', tkco = '" & fcnSQLText(txtTaiKhoanCo.Text.Trim) & _
                    "' WHERE MaLoaiCT ='" & fcnSQLText(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)) & "' AND AgentCode =N'" & fcnSQLText(cboDaily.SelectedValue) & "'"
            If ObjData.fcnExecNonQuery(strSQL) = True Then
                clsCommon.uMsgboxInfo(" Sửa thành công ! ")
            End If
            ' The search is rerun even when the update reports failure, which reloads the grid and
            ' recomputes btnGhi.Enabled.
            btnTimKiem.PerformClick()
        Catch ex As Exception
            clsCommon.uError("MainDMKT_LoaiCT.btnGhi_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub cboDaily_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDaily.SelectedIndexChanged
        If blnLoad = True Then
            Dim strSQL As String
            Dim dtbChungTu As New DataSet
            Dim clsCT As New clsDAL("SQLSERVER")
            strSQL = "SELECT * FROM tblKT_LoaiCT WHERE AgentCode =N'" & fcnSQLText(cboDaily.SelectedValue) & "'"
            dtbChungTu = clsCT.fcnExecQuery(strSQL, "tbl")
            ' This seeding copies every distinct code from all agents, as LoadData does. It runs
            ' without the filter check, because here the agent has just changed.
            If dtbChungTu.Tables(0).Rows.Count > 0 Then
                btnTimKiem.PerformClick()
            Else
                strSQL = " insert into tblKT_LoaiCT " & _
                    "Select distinct '" & fcnSQLText(cboDaily.SelectedValue) & "' as AgentCode, MaLoaiCT, TenLoaiCT, null as dtno, null as dtco, null as tkno, null as tkco from tblKT_LoaiCT"
                clsCT.fcnExecNonQuery(strSQL)
                btnTimKiem.PerformClick()
            End If
        End If
    End Sub

    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Dim strDK As String
            ' The agent condition is always present; the code and name filters are added as
            ' substring matches only when their boxes are not blank.
            strDK = " AND AgentCode =N'" & fcnSQLText(cboDaily.SelectedValue) & "'"
            If txtMaCT.Text.Trim <> "" Then
                strDK &= " AND MaLoaiCT LIKE N'%" & fcnSQLText(txtMaCT.Text.Trim) & "%'"
            End If
            If txtTenCT.Text.Trim <> "" Then
                strDK &= " AND TenLoaiCT LIKE N'%" & fcnSQLText(txtTenCT.Text.Trim) & "%'"
            End If
            LoadData(strDK)
            ColWidth()
            btnGhi.Enabled = clsRight.fcnQuyenSua(strUser, strFunctionCode) And fps_Sheet1.RowCount > 0 And fps_Sheet1.SelectionCount > 0
        Catch ex As Exception
            clsCommon.uError("MainDMKT_LoaiCT.btnTimKiem_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in either filter box runs the same search as the button.
    ''' </summary>
    Private Sub txtMaCT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaCT.KeyDown, txtTenCT.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnTimKiem.PerformClick()
        End If
    End Sub

End Class
