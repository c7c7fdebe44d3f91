' Shows user accounts in a grid, filtered by user groups listed in a tree, and offers adding,
' editing, deleting, password changes and incremental search. LoadData fills the tree and grid,
' ColWidth sizes the columns and the filter boxes above them, and prcSetting enables the
' row-dependent buttons; grid reloads and selection changes route through prcSetting afterwards.
' The grid's columns are used positionally: 0 user name, 1 full name, 2 description, 3 hidden ID,
' 4 status flag, 5 supervisor flag. The agent code given to the constructor is passed to every
' group and user query.
Imports obvezo.DAL
Imports System.Data.SqlClient
Imports obvezo.Common
Partial Public Class frmUsers

#Region " VBData Generated Code "

    ''' <summary>
    ''' Declared here but not used by this form; DeleteIcons creates its own local clsDAL instead.
    ''' </summary>
    Private objDAL As clsDAL
    ''' <summary>
    ''' Shared business object, created on demand and reset to Nothing in Finally blocks, so it
    ''' holds nothing between calls.
    ''' </summary>
    Private objBUS As clsUserBUS
    Private ds As DataSet
    Private Enum NavigateType
        mFirst
        mPrevious
        mNext
        mLast
    End Enum
    Private strAgentCode As String
    Private strUserName As String
    ''' <summary>
    ''' AgentCode is forwarded unchanged to the group, user and new/edit form calls; UserName is
    ''' used only by subXoa to protect that account from deletion.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('STA')", Optional ByVal UserName As String = "")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strAgentCode = AgentCode
        strUserName = UserName
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub frmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        ColWidth()
        prcSetting()
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch and reloads the grid for all groups, so it is called after
    ''' every add, edit and delete to show current data.
    ''' </summary>
    Private Sub LoadData()
        Try
            With Me.tvwUserGroup
                'clear node
                .Nodes.Clear()
                ds = New DataSet
                objBUS = New clsUserBUS
                'add the all category
                .Nodes.Add("Tất cả các nhóm")
                ' Tag "0" marks the all-groups node; tvwUserGroup_AfterSelect converts the tag
                ' with CInt and passes it to fcnLoadUser, matching the 0 used for the initial load
                ' below.
                .Nodes(0).Tag = "0"
                ds = objBUS.fcnLoadUserGroup(strAgentCode)
                If ds.Tables(0).Rows.Count > 0 Then
                    Dim intLoop As Integer
                    For intLoop = 0 To ds.Tables(0).Rows.Count - 1
                        .Nodes.Add(ds.Tables(0).Rows(intLoop).Item("Ten").ToString)
                        ' Group nodes start at index 1 because index 0 is the all-groups node, so
                        ' row intLoop maps to node intLoop + 1.
                        .Nodes(intLoop + 1).Tag = ds.Tables(0).Rows(intLoop).Item("ID").ToString
                    Next
                End If
            End With
            Me.fps.DataSource = objBUS.fcnLoadUser(0, strAgentCode)
            If Me.fps_Sheet1.RowCount > 0 Then
                ' Selects the first cell so the edit, delete and password buttons become enabled
                ' when prcSetting runs.
                Me.fps_Sheet1.SetActiveCell(0, 0)
                Me.fps_Sheet1.AddSelection(0, 0, 1, 1)
                Me.fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
            End If
            prcSetting()
        Catch ex As Exception
            uError("LoadData: " & ex.Message)
        Finally
            objBUS = Nothing
            ds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Splits the width left after the row header and a 20-pixel margin in the ratio 1:2:3:0:1:1,
    ''' totalling eight parts; e.g. grid width 500 and header 40 give 440, so columns get 55, 110,
    ''' 165, 0, 55 and 55.
    ''' </summary>
    Private Sub ColWidth()
        With Me.fps_Sheet1
            Dim intWidth As Integer = CType((Me.fps.Width - .RowHeader.Columns(0).Width - 20), Integer)
            .Columns(0).Width = intWidth / 8
            .Columns(1).Width = intWidth / 8 * 2
            .Columns(2).Width = intWidth / 8 * 3
            ' Width 0 hides the ID column while its values are still read by GetText in edit,
            ' delete and password change.
            .Columns(3).Width = 0
            .Columns(4).Width = intWidth / 8
            .Columns(5).Width = intWidth / 8

            ' The label matches the row header width so the three filter text boxes line up above
            ' grid columns 0 to 2.
            Me.lblFree.Width = CType(.RowHeader.Columns(0).Width, Integer)
            Me.txtTen.Width = CType(.Columns(0).Width, Integer)
            Me.txtHoTen.Width = CType(.Columns(1).Width, Integer)
            Me.txtMoTa.Width = CType(.Columns(2).Width, Integer)
        End With
    End Sub

    ''' <summary>
    ''' Edit, delete and password buttons need both at least one row and a selection, since all
    ''' three act on the active row.
    ''' </summary>
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            With Me.fps_Sheet1
                Me.btnSua.Enabled = .Rows.Count > 0 And .SelectionCount > 0
                Me.btnXoa.Enabled = .Rows.Count > 0 And .SelectionCount > 0
                Me.btnChangePass.Enabled = .Rows.Count > 0 And .SelectionCount > 0
            End With
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    Private Sub frmUsers_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ColWidth()
    End Sub

    ''' <summary>
    ''' After the add dialog closes, the tree and grid reload whether or not a user was added, and
    ''' then CheckADMIN is called on a fresh business object.
    ''' </summary>
    Private Sub subMoi()
        Try
            Dim frm As frmUserNew
            frm = New frmUserNew(strAgentCode)
            frm.ShowDialog()
            frm.Dispose()
            LoadData()
            Dim objUserBUS As New clsUserBUS
            objUserBUS.CheckADMIN()
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the active row into a clsUser for the edit form; checkbox values equal to False
    ''' become 0, anything else 1.
    ''' </summary>
    Private Sub subSua()
        Try
            With Me.fps_Sheet1
                If .ActiveRowIndex >= 0 And .SelectionCount > 0 Then
                    Dim frmEdit As New frmUserEdit(strAgentCode)
                    Cursor.Current = Cursors.WaitCursor
                    Dim objUser As New clsUser
                    objUser.Ten = Me.fps_Sheet1.GetText(.ActiveRowIndex(), 0)
                    objUser.HoTen = Me.fps_Sheet1.GetText(.ActiveRowIndex(), 1)
                    objUser.MoTa = Me.fps_Sheet1.GetText(.ActiveRowIndex(), 2)
                    ' The ID comes from hidden column 3; CInt throws on non-numeric text and the
                    ' error goes to uError.
                    objUser.ID = CInt(Me.fps_Sheet1.GetText(.ActiveRowIndex(), 3).ToString)
                    If Me.fps_Sheet1.GetValue(.ActiveRowIndex(), 5) = False Then
                        objUser.IsSupervisor = 0
                    Else
                        objUser.IsSupervisor = 1
                    End If
                    If Me.fps_Sheet1.GetValue(.ActiveRowIndex(), 4) = False Then
                        objUser.TrangThai = 0
                    Else
                        objUser.TrangThai = 1
                    End If
                    frmEdit.User = objUser
                    Cursor.Current = Cursors.Default
                    frmEdit.ShowDialog()
                    frmEdit.Dispose()
                    LoadData()
                End If
            End With

        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The account whose name equals the constructor's UserName cannot be deleted; other users are
    ''' deleted only after confirmation.
    ''' </summary>
    Private Sub subXoa()
        Dim objUser As New clsUser
        Try
            With Me.fps_Sheet1
                If .ActiveRowIndex >= 0 And .SelectionCount > 0 Then
                    If strUserName = Me.fps_Sheet1.GetText(.ActiveRowIndex(), 0) Then
                        uMsgboxInfo("Người dùng " & Me.fps_Sheet1.GetText(.ActiveRowIndex(), 1) & " đang sử dụng. Không thể xóa được!")
                    Else
                        If uQuestionYesNo("Bạn có chắc chắn xóa người dùng " & Me.fps_Sheet1.GetText(.ActiveRowIndex(), 1) & " không ?") = DialogResult.Yes Then
                            ' Icon rows are removed first, and the user record is deleted only if
                            ' that returns True, so a failed icon delete leaves the user in place.
                            If DeleteIcons(Me.fps_Sheet1.GetText(.ActiveRowIndex(), 0)) Then
                                objUser.ID = CInt(Me.fps_Sheet1.GetText(.ActiveRowIndex(), 3))
                                ' The table name is set on the object before Delete, so the delete
                                ' targets the user table by the ID from column 3.
                                objUser.sTenBang = "tblHT_NguoiDung"
                                objUser.Delete(Nothing, "")
                                LoadData()
                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            uError(ex.Message)
        Finally
            objUser = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Removes all icon rows stored for the given user name; any exception is reported and turned
    ''' into False so subXoa skips the user delete.
    ''' </summary>
    Private Function DeleteIcons(ByVal UserName As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            ' Single quotes in the name are doubled so a name such as O'Hara stays inside the
            ' N'...' literal.
            Dim StrSQL As String = "DELETE FROM tblHT_Icon WHERE user_name=N'" & Replace(UserName, "'", "''") & "'"
            Return objDAL.fcnExecNonQuery(StrSQL)
        Catch ex As Exception
            uError("DeleteIcons: " & ex.Message)
            Return False
        End Try
    End Function

    Private Sub tvwUserGroup_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwUserGroup.AfterSelect
        Try
            objBUS = New clsUserBUS
            ' The node tag is the group ID, or "0" for the all-groups node; a tag that is not
            ' numeric raises an error in CInt that is caught below.
            Me.fps.DataSource = objBUS.fcnLoadUser(CInt(Me.tvwUserGroup.SelectedNode.Tag), strAgentCode)
            prcSetting()
        Catch ex As Exception
            uError(ex.Message)
        Finally
            objBUS = Nothing
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            prcSetting()
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    Private Sub Ctl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTen.KeyPress, txtHoTen.KeyPress, txtMoTa.KeyPress
        Try
            ' Enter (character 13) moves focus to the next control in tab order, wrapping at the
            ' end.
            If e.KeyChar = Chr(13) Then Me.SelectNextControl(sender, True, True, True, True)
        Catch ex As Exception
            uError("User Keypress: " & ex.Message)
        End Try
    End Sub

    Private Sub Ctl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTen.TextChanged, txtHoTen.TextChanged, txtMoTa.TextChanged
        subFind()
    End Sub

    'find
    Private Sub subFind()
        Try
            Dim col As Integer = -1
            Dim row As Integer = -1
            ' The focused control's name selects the column, so a TextChanged raised while another
            ' control has focus matches no case and searches nothing.
            Dim ctrSender As String = Me.ActiveControl.Name
            Select Case ctrSender
                Case "txtTen"
                    Me.fps.Search(0, txtTen.Text, False, False, True, False, 0, 0, Me.fps_Sheet1.RowCount - 1, 0, row, col)
                Case "txtHoTen"
                    Me.fps.Search(0, txtHoTen.Text, False, False, True, False, 0, 1, Me.fps_Sheet1.RowCount - 1, 1, row, col)
                Case "txtMoTa"
                    Me.fps.Search(0, txtMoTa.Text, False, False, True, False, 0, 2, Me.fps_Sheet1.RowCount - 1, 2, row, col)
            End Select
            If row >= 0 Then
                With Me.fps_Sheet1
                    .SetActiveCell(row, .ColumnCount - 1)
                    ' Selects the matched row from column 0 across ColumnCount - 1 columns and
                    ' scrolls it into view at the bottom.
                    .AddSelection(row, 0, 1, .ColumnCount - 1)
                    Me.fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Bottom, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                End With
            End If
            prcSetting()
        Catch ex As Exception
            uError("Find User: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        subSua()
    End Sub

    Private Sub frmUsers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then : Me.Close() : End If
        If e.KeyCode = 115 Then
            subMoi() 'F4
        End If
        If e.KeyCode = 114 Then
            subSua() 'F3
        End If
        If e.KeyCode = 119 Then
            subXoa() 'F8
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        subSua()
        prcSetting()
    End Sub

    Private Sub btnMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoi.Click
        subMoi()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        subXoa()
        prcSetting()
    End Sub

    ''' <summary>
    ''' Asks twice for the new password; an empty entry, which InputBox also returns on Cancel, or a
    ''' mismatch stops the change before anything is written.
    ''' </summary>
    Private Sub btnChangePass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePass.Click
        Try
            With Me.fps_Sheet1
                If .ActiveRowIndex >= 0 And .SelectionCount > 0 Then
                    If uQuestionYesNo("Bạn có muốn đổi mật khẩu của người dùng " & Me.fps_Sheet1.GetText(.ActiveRowIndex(), 1) & " không ?") = DialogResult.Yes Then
                        Dim strPass As String = InputBox("Nhập mật khẩu mới", "Đổi mật khẩu người dùng")
                        Dim strRePass As String = InputBox("Khẳng định lại mật khẩu mới", "Đổi mật khẩu người dùng")
                        If strPass = "" Or strRePass = "" Then
                            uMsgboxInfo("Mật khẩu nhập vào không thể trống")
                        Else
                            If strPass <> strRePass Then
                                uMsgboxInfo("Mật khẩu nhập lại không khớp với mật khẩu ban đầu!")
                            Else
                                Dim objUser As New clsUser(CInt(Me.fps_Sheet1.GetText(.ActiveRowIndex(), 3)))
                                Dim objAlgorithm As New clsAlgorithm
                                objUser.ID = CInt(Me.fps_Sheet1.GetText(.ActiveRowIndex(), 3))
                                objUser.sTenBang = "tblHT_NguoiDung"
                                ' Only the encrypted form of the password is assigned before
                                ' Update on the user table, keyed by the ID from column 3.
                                objUser.MatKhau = objAlgorithm.EncryptString(strPass)
                                If objUser.Update(Nothing, "") Then
                                    uMsgboxInfo("Thay đổi mật khẩu thành công!")
                                Else
                                    uMsgboxInfo("Thay đổi mật khẩu thất bại!")
                                End If
                                objUser = Nothing
                                objAlgorithm = Nothing
                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub
End Class
