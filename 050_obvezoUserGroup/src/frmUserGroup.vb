Imports System.Data.SqlClient
Partial Public Class frmUserGroup

    ''' <summary>
    ''' Created anew in each method that needs it and released in that method's Finally block, so it
    ''' holds nothing between calls.
    ''' </summary>
    Private objBUS As clsUserGroupBUS
    ''' <summary>
    ''' A parenthesised SQL list such as ('STA'), because it is appended after "CODE IN " and is
    ''' also passed to the group and user queries.
    ''' </summary>
    Private strAgentCode As String
    ' ID and code of the group shown; 0 and "" while a new group is typed.
    Private intNhomID As Integer
    ''' <summary>
    ''' Holds the code as loaded from the grid, not as typed in txtMa, so the duplicate check on
    ''' save can compare the old code with the new one.
    ''' </summary>
    Private strMaCu As String

    ''' <summary>
    ''' The default ('STA') limits agents and users to one agent code.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('STA')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strAgentCode = AgentCode
    End Sub

    Private Sub frmUserGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The agent combo is filled before LoadData because subShow sets its SelectedValue.
        subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN " & strAgentCode)
        ' With 0 the first row is shown unless some row carries ID 0.
        LoadData(0)
    End Sub

    ' Lists the groups and shows the one with this ID, else the first.
    Private Sub LoadData(ByVal NhomID As Integer)
        Try
            objBUS = New clsUserGroupBUS
            Me.fps.DataSource = objBUS.fcnLoadUserGroup(strAgentCode)
            Dim intRow As Integer = 0, intI As Integer
            ' Column 4 holds the group ID, and the last matching row wins. Example: IDs 7, 3, 9
            ' with NhomID 3 give row 1; an ID that is not found leaves row 0.
            For intI = 0 To Me.fps_Sheet1.RowCount - 1
                If CInt(Me.fps_Sheet1.GetValue(intI, 4)) = NhomID Then intRow = intI
            Next
            If Me.fps_Sheet1.RowCount > 0 Then
                Me.fps_Sheet1.SetActiveCell(intRow, 0)
                ' subShow returns at once when nothing is selected, so a selection is added for
                ' the active row.
                Me.fps_Sheet1.AddSelection(intRow, 0, 1, 1)
                Me.fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                subShow()
            Else
                ' With no groups at all, the form switches to entering a new one.
                subMoi()
            End If
        Catch ex As Exception
            uError("LoadData: " & ex.Message)
        Finally
            objBUS = Nothing
        End Try
    End Sub

    Private Sub subShow()
        With Me.fps_Sheet1
            ' With an empty or unselected grid, the edit boxes keep the previous group.
            If .RowCount = 0 Or .SelectionCount = 0 Then Exit Sub
            ' Grid columns: 0 code, 1 name, 2 description, 3 agent code, 4 group ID.
            intNhomID = CInt(.GetValue(.ActiveRowIndex, 4))
            strMaCu = .GetText(.ActiveRowIndex, 0)
            txtMa.Text = strMaCu
            txtTen.Text = .GetText(.ActiveRowIndex, 1)
            txtMoTa.Text = .GetText(.ActiveRowIndex, 2)
            cboDaiLy.SelectedValue = .GetText(.ActiveRowIndex, 3)
        End With
        ' The lists depend on intNhomID, so they are loaded only after it is set.
        subLoadList()
    End Sub

    Private Sub subMoi()
        ' ID 0 makes subGhi insert, loads the lists for no group, and disables Delete through
        ' prcSetting. The agent combo keeps its current value.
        intNhomID = 0
        strMaCu = ""
        txtMa.Text = "" : txtTen.Text = "" : txtMoTa.Text = ""
        subLoadList()
        txtMa.Focus()
    End Sub

    ' Rights, users and reports out of (upper grid) and in (lower grid) the group.
    Private Sub subLoadList()
        Try
            objBUS = New clsUserGroupBUS
            fpsRightNo.DataSource = objBUS.fcnLoadRightNo(intNhomID)
            fpsRightYes.DataSource = objBUS.fcnLoadRightYes(intNhomID)
            ' The user lists are also limited to the agent codes in strAgentCode.
            fpsUserOut.DataSource = objBUS.fcnLoadUserOut(intNhomID, strAgentCode)
            fpsUserIn.DataSource = objBUS.fcnLoadUserIn(intNhomID, strAgentCode)
            fpsReportNo.DataSource = objBUS.fcnLoadReportNO(intNhomID)
            fpsReportYes.DataSource = objBUS.fcnLoadReportYES(intNhomID)
            ' Button states are refreshed because rebinding the grids changes their rows and
            ' selections.
            prcSetting()
        Catch ex As Exception
            uError("subLoadList: " & ex.Message)
        Finally
            objBUS = Nothing
        End Try
    End Sub

    Private Sub prcSetting()
        ' Delete needs a stored group; each move button needs rows in its source grid and a
        ' selection there.
        btnXoa.Enabled = intNhomID > 0
        btnAddRight.Enabled = fpsRightNo_Sheet1.RowCount > 0 And fpsRightNo_Sheet1.SelectionCount > 0
        btnRemoveRight.Enabled = fpsRightYes_Sheet1.RowCount > 0 And fpsRightYes_Sheet1.SelectionCount > 0
        btnAddUser.Enabled = fpsUserOut_Sheet1.RowCount > 0 And fpsUserOut_Sheet1.SelectionCount > 0
        btnRemoveUser.Enabled = fpsUserIn_Sheet1.RowCount > 0 And fpsUserIn_Sheet1.SelectionCount > 0
        btnAddReport.Enabled = fpsReportNo_Sheet1.RowCount > 0 And fpsReportNo_Sheet1.SelectionCount > 0
        btnRemoveReport.Enabled = fpsReportYes_Sheet1.RowCount > 0 And fpsReportYes_Sheet1.SelectionCount > 0
    End Sub

    ' Moves the selected rows from one grid to the other, as frmUserEdit does; Cols gives for each
    ' target column its source column, or -1 for a flag of a new right, which starts granted.
    Private Sub subMove(ByVal src As FarPoint.Win.Spread.SheetView, ByVal dst As FarPoint.Win.Spread.SheetView, ByVal ParamArray Cols() As Integer)
        Dim intI, intJ, intC As Integer
        Try
            With src
                For intI = .SelectionCount - 1 To 0 Step -1
                    intJ = .GetSelections(intI).RowCount - 1
                    Do Until intJ < 0
                        ' Rows within a range are copied bottom-up, so selecting rows 2 to 4
                        ' appends them to dst as 4, 3, 2.
                        dst.AddRows(dst.Rows.Count, 1)
                        For intC = 0 To Cols.Length - 1
                            ' IIf evaluates both branches, so Math.Max stops a -1 entry from
                            ' reading column -1. Example for btnAddRight: dst columns 0 and 1 get
                            ' source 0 and 1, columns 2 to 5 get True, and column 6 gets source
                            ' column 2.
                            dst.SetValue(dst.Rows.Count - 1, intC, IIf(Cols(intC) < 0, True, .GetValue(.GetSelections(intI).Row + intJ, Math.Max(Cols(intC), 0))))
                        Next
                        intJ = intJ - 1
                    Loop
                    ' A range is removed from the source only after all its rows are copied.
                    .Rows.Remove(.GetSelections(intI).Row, .GetSelections(intI).RowCount)
                Next intI
            End With
            prcSetting()
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    Private Sub btnAddRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddRight.Click, fpsRightNo.CellDoubleClick
        ' subMemberUpdate later reads fpsRightYes column 6 as the right's ID and columns 2 to 5 as
        ' its flags.
        subMove(fpsRightNo_Sheet1, fpsRightYes_Sheet1, 0, 1, -1, -1, -1, -1, 2)
    End Sub

    Private Sub btnRemoveRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveRight.Click
        ' Only the code, the name and the ID (column 6) go back, so the flags are dropped.
        subMove(fpsRightYes_Sheet1, fpsRightNo_Sheet1, 0, 1, 6)
    End Sub

    Private Sub btnAddUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddUser.Click, fpsUserOut.CellDoubleClick
        ' Column 3 carries the user ID that subMemberUpdate writes.
        subMove(fpsUserOut_Sheet1, fpsUserIn_Sheet1, 0, 1, 2, 3)
    End Sub

    Private Sub btnRemoveUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveUser.Click, fpsUserIn.CellDoubleClick
        subMove(fpsUserIn_Sheet1, fpsUserOut_Sheet1, 0, 1, 2, 3)
    End Sub

    Private Sub btnAddReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddReport.Click, fpsReportNo.CellDoubleClick
        ' Column 2 carries the report ID that subMemberUpdate writes.
        subMove(fpsReportNo_Sheet1, fpsReportYes_Sheet1, 0, 1, 2)
    End Sub

    Private Sub btnRemoveReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveReport.Click, fpsReportYes.CellDoubleClick
        subMove(fpsReportYes_Sheet1, fpsReportNo_Sheet1, 0, 1, 2)
    End Sub

    ''' <summary>
    ''' A single handler covers all six lists, since any selection change can enable or disable a
    ''' move button.
    ''' </summary>
    Private Sub Lists_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsRightNo.SelectionChanged, fpsRightYes.SelectionChanged, fpsUserOut.SelectionChanged, fpsUserIn.SelectionChanged, fpsReportNo.SelectionChanged, fpsReportYes.SelectionChanged
        prcSetting()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        ' Choosing another group overwrites the edit boxes and reloads the six lists, so moves
        ' that were not saved are lost.
        subShow()
    End Sub

    Private Sub subGhi()
        Dim objNhom As New clsUserGroup
        Try
            If txtMa.Text.Trim = "" Then
                uMsgboxInfo("Mã nhóm không được trống!")
                txtMa.Focus()
                Exit Sub
            End If
            If txtTen.Text.Trim = "" Then
                uMsgboxInfo("Tên nhóm không được trống!")
                txtTen.Focus()
                Exit Sub
            End If
            objBUS = New clsUserGroupBUS
            ' The If operator runs only one check: a new group needs an unused code, and an edited
            ' group is checked with both its old and its new code.
            If If(intNhomID = 0, objBUS.CheckUserGroup(txtMa.Text.Trim), objBUS.CheckUserGroupEdit(strMaCu, txtMa.Text.Trim)) Then
                uMsgboxInfo("Mã nhóm này đã có. Hãy nhập mã khác!")
                txtMa.Focus()
                Exit Sub
            End If
            ' Only an existing group gets its ID set on objNhom.
            If intNhomID > 0 Then objNhom.ID = intNhomID
            objNhom.sTenBang = "tblHT_NhomQuyen"
            objNhom.Ma = txtMa.Text.Trim
            objNhom.Ten = txtTen.Text.Trim
            objNhom.MoTa = txtMoTa.Text.Trim
            objNhom.AgentCode = cboDaiLy.SelectedValue
            If objNhom.Update(Nothing, "") Then
                ' A new group's ID is fetched after its row is saved, because the membership rows
                ' need it.
                If intNhomID = 0 Then intNhomID = objBUS.fcnGetNhomID()
                subMemberUpdate(intNhomID)
                ' Reloading with this ID shows the saved group again.
                LoadData(intNhomID)
            End If
        Catch ex As Exception
            uError("Save Group: " & ex.Message)
        Finally
            objNhom = Nothing
            objBUS = Nothing
        End Try
    End Sub

    ' The rights, members and reports on screen replace those stored for the group.
    Private Sub subMemberUpdate(ByVal NhomID As Integer)
        Dim intI As Integer
        ' Old link rows are deleted first, then the grids are written back in full.
        subDelete(NhomID)
        With fpsRightYes_Sheet1
            For intI = 0 To .RowCount - 1
                ' Xem is always 1, and columns 2 to 5 become Them, Sua, Xoa and InAn as 1 or 0.
                ' Example: only column 2 checked gives 1, 1, 0, 0, 0.
                Exec("INSERT INTO tblHT_Nhom_Quyen(NhomQuyenID,QuyenID,Xem,Them,Sua,Xoa,InAn) VALUES(@p0,@p1,1,@p2,@p3,@p4,@p5)", NhomID, .GetValue(intI, 6), _
                    IIf(CBool(.GetValue(intI, 2)), 1, 0), IIf(CBool(.GetValue(intI, 3)), 1, 0), IIf(CBool(.GetValue(intI, 4)), 1, 0), IIf(CBool(.GetValue(intI, 5)), 1, 0))
            Next
        End With
        For intI = 0 To fpsUserIn_Sheet1.RowCount - 1
            Exec("INSERT INTO tblHT_ND_Quyen(NguoiDungID,NhomQuyenID) VALUES(@p0,@p1)", fpsUserIn_Sheet1.GetValue(intI, 3), NhomID)
        Next
        For intI = 0 To fpsReportYes_Sheet1.RowCount - 1
            Exec("INSERT INTO tblHT_Nhom_BaoCao(NhomQuyenID,BaoCaoID) VALUES(@p0,@p1)", NhomID, fpsReportYes_Sheet1.GetValue(intI, 2))
        Next
    End Sub

    Private Sub subDelete(ByVal NhomID As Integer)
        ' Only the link rows are removed; the group row itself stays for subXoa to delete.
        Exec("DELETE FROM tblHT_Nhom_Quyen WHERE NhomQuyenID=@p0", NhomID)
        Exec("DELETE FROM tblHT_ND_Quyen WHERE NhomQuyenID=@p0", NhomID)
        Exec("DELETE FROM tblHT_Nhom_BaoCao WHERE NhomQuyenID=@p0", NhomID)
    End Sub

    Private Shared Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        ' Each call opens and closes its own connection.
        Using cn As New SqlConnection(New clsDAL("SQLSERVER").sConn), cmd As New SqlCommand(sql, cn)
            For intI As Integer = 0 To values.Length - 1
                ' Values bind by position: Exec(sql, 5, 12) sets @p0 = 5 and @p1 = 12, with the
                ' type inferred from each value.
                cmd.Parameters.AddWithValue("@p" & intI, values(intI))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub subXoa()
        Try
            ' AndAlso skips the question while the group is unsaved.
            If intNhomID > 0 AndAlso uQuestionYesNo("Bạn có chắc chắn xóa nhóm " & txtTen.Text & " không ?") = DialogResult.Yes Then
                ' The link rows go before the group row itself.
                subDelete(intNhomID)
                Exec("DELETE FROM tblHT_NhomQuyen WHERE ID=@p0", intNhomID)
                LoadData(0)
            End If
        Catch ex As Exception
            uError("Delete Group: " & ex.Message)
        End Try
    End Sub

    Private Sub frmUserGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' PerformClick does nothing while a button is disabled, so F8 cannot delete an unsaved
        ' group.
        If e.KeyCode = Keys.F4 Then btnMoi.PerformClick()
        If e.KeyCode = Keys.F10 Then btnGhi.PerformClick()
        If e.KeyCode = Keys.F8 Then btnXoa.PerformClick()
    End Sub

    Private Sub btnMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoi.Click
        subMoi()
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        subGhi()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        subXoa()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
