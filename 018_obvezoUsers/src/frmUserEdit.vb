' A form edits one existing user's details and that user's group memberships. The caller assigns
' the user through the User property before the form loads. Loading fills the text boxes and check
' boxes from that user and fills two spreads from clsUserBUS: fpsIN with the user's groups and
' fpsOUT with the remaining ones. The buttons or a double-click move the selected rows between the
' two sheets, and prcSetting keeps the buttons enabled only when there is something to move.
' Saving writes the user fields, then rebuilds the user's rows in tblHT_ND_Quyen from fpsIN, then
' closes the form.
Imports obvezo.DAL
Imports obvezo.Common
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo
Partial Public Class frmUserEdit

    ''' <summary>
    ''' AgentCode is stored unchanged and used only as the second argument of the two group loaders
    ''' in subLoadData; "('STA')" applies when the caller passes nothing.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('STA')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strAgentCode = AgentCode
        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Khai bao bien"
    ''' <summary>
    ''' Must be set through User before Load, because subLoadData and btnSave_Click both read its
    ''' fields and its ID.
    ''' </summary>
    Private objU As clsUser
    ''' <summary>
    ''' Created fresh on every subLoadData call and used only there to fetch the two group lists.
    ''' </summary>
    Private objBUS As clsUserBUS

#End Region

#Region "Khai bao thuoc tinh"
    ''' <summary>
    ''' Keeps the reference it is given; the form edits copies of its values in the controls, not
    ''' the object itself.
    ''' </summary>
    Public WriteOnly Property User() As clsUser
        Set(ByVal Value As clsUser)
            objU = Value
        End Set
    End Property


#End Region

#Region "Xu ly tren form"

    Private strAgentCode As String

    Private Sub subLoadData()
        Try
            objBUS = New clsUserBUS

            txtHoTen.Text = objU.HoTen
            txtMoTa.Text = objU.MoTa
            lblTen.Text = objU.Ten
            ' Only a value of exactly 1 checks the box, so 0, 2 or any other value leaves it
            ' unchecked; IsSupervisor below follows the same rule.
            If objU.TrangThai = 1 Then
                chkTrangThai.CheckState = CheckState.Checked
            Else
                chkTrangThai.CheckState = CheckState.Unchecked
            End If
            If objU.IsSupervisor = 1 Then
                chkIsSupervisor.CheckState = CheckState.Checked
            Else
                chkIsSupervisor.CheckState = CheckState.Unchecked
            End If
            ' Both sheets show text in columns 0 and 1, and the move handlers copy just those two
            ' columns; column 1 is later read as the group ID when saving.
            fpsIN.DataSource = objBUS.fcnLoadGroupIN(objU.ID, strAgentCode)
            fpsOUT.DataSource = objBUS.fcnLoadGroupOUT(objU.ID, strAgentCode)
        Catch ex As Exception
            uError(ex.Message)
        End Try


    End Sub

    Private Sub frmUserEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data must be loaded before prcSetting runs, or the button states would be computed
        ' against empty sheets.
        subLoadData()
        prcSetting()
    End Sub
    Private Sub btnRemoveUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveUser.Click
        Dim intI As Integer, intJ As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            With fpsIN_Sheet1
                ' Selections are taken from the lowest block up so that removing a block does not
                ' shift the rows of selections still waiting to be moved.
                Dim arrSel(.SelectionCount - 1) As FarPoint.Win.Spread.Model.CellRange
                For intI = 0 To .SelectionCount - 1
                    arrSel(intI) = .GetSelections(intI)
                Next intI
                ' Sorting by start row lets the backward loop handle, say, blocks starting at rows
                ' 7 and 2 in the order 7 then 2, so row 2 is still where it was when its turn
                ' comes.
                Array.Sort(arrSel, Function(a As FarPoint.Win.Spread.Model.CellRange, b As FarPoint.Win.Spread.Model.CellRange) a.Row.CompareTo(b.Row))
                For intI = arrSel.Length - 1 To 0 Step -1
                    ' Each block is copied from its last row upward, so rows 3 to 5 of fpsIN
                    ' arrive at the end of fpsOUT as 5, 4, 3.
                    intJ = arrSel(intI).RowCount - 1
                    Do Until intJ < 0
                        fpsOUT_Sheet1.AddRows(fpsOUT_Sheet1.Rows.Count, 1)
                        fpsOUT_Sheet1.SetValue(fpsOUT_Sheet1.Rows.Count - 1, 0, .GetText(arrSel(intI).Row + intJ, 0))
                        fpsOUT_Sheet1.SetValue(fpsOUT_Sheet1.Rows.Count - 1, 1, .GetText(arrSel(intI).Row + intJ, 1))
                        intJ = intJ - 1
                    Loop
                    ' Removal happens only after every row in the block has been copied, because
                    ' the copy reads rows by their current index.
                    .Rows.Remove(arrSel(intI).Row, arrSel(intI).RowCount)
                Next intI
            End With
            prcSetting()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnRemoveUser_Click with the sheets swapped: selected rows move from fpsOUT into
    ''' fpsIN.
    ''' </summary>
    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        Dim intI As Integer, intJ As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            With fpsOUT_Sheet1
                Dim arrSel(.SelectionCount - 1) As FarPoint.Win.Spread.Model.CellRange
                For intI = 0 To .SelectionCount - 1
                    arrSel(intI) = .GetSelections(intI)
                Next intI
                Array.Sort(arrSel, Function(a As FarPoint.Win.Spread.Model.CellRange, b As FarPoint.Win.Spread.Model.CellRange) a.Row.CompareTo(b.Row))
                For intI = arrSel.Length - 1 To 0 Step -1
                    intJ = arrSel(intI).RowCount - 1
                    Do Until intJ < 0
                        fpsIN_Sheet1.AddRows(fpsIN_Sheet1.Rows.Count, 1)
                        fpsIN_Sheet1.SetValue(fpsIN_Sheet1.Rows.Count - 1, 0, .GetText(arrSel(intI).Row + intJ, 0))
                        fpsIN_Sheet1.SetValue(fpsIN_Sheet1.Rows.Count - 1, 1, .GetText(arrSel(intI).Row + intJ, 1))
                        intJ = intJ - 1
                    Loop
                    .Rows.Remove(arrSel(intI).Row, arrSel(intI).RowCount)
                Next intI
            End With
            prcSetting()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Try
            ' Each button is enabled only when its source sheet has at least one row and at least
            ' one selection.
            btnAddUser.Enabled = fpsOUT_Sheet1.RowCount > 0 And fpsOUT_Sheet1.SelectionCount > 0
            btnRemoveUser.Enabled = fpsIN_Sheet1.RowCount > 0 And fpsIN_Sheet1.SelectionCount > 0
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    Private Sub fpsIN_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsIN.SelectionChanged
        prcSetting()
    End Sub
    Private Sub fpsOUT_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsOUT.SelectionChanged
        prcSetting()
    End Sub

    ''' <summary>
    ''' A double-click moves whatever is currently selected in the sheet, by running the same code
    ''' as the button.
    ''' </summary>
    Private Sub fpsIN_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsIN.CellDoubleClick
        btnRemoveUser_Click(sender, e)
    End Sub

    Private Sub fpsOUT_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsOUT.CellDoubleClick
        btnAddUser_Click(sender, e)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim objU_Edit As clsUser

        objU_Edit = New clsUser
        Try
            ' The checks run in order, and the first empty field stops the save and takes the
            ' focus.
            If txtHoTen.Text.ToString.Trim = "" Then
                uMsgboxInfo("Họ tên không được trống!")
                txtHoTen.Focus()
                Exit Sub
            End If
            If txtMoTa.Text.ToString.Trim = "" Then
                uError("Mô tả người dùng không được trống!")
                txtMoTa.Focus()
                Exit Sub
            End If

            ' Only the ID comes from the original object; every other value is read back from the
            ' controls.
            objU_Edit.ID = objU.ID
                objU_Edit.sTenBang = "tblHT_NguoiDung"
                objU_Edit.HoTen = txtHoTen.Text
                objU_Edit.MoTa = txtMoTa.Text
                If chkTrangThai.CheckState = CheckState.Checked Then
                    objU_Edit.TrangThai = 1
                Else
                    objU_Edit.TrangThai = 0
                End If
                If chkIsSupervisor.CheckState = CheckState.Checked Then
                    objU_Edit.IsSupervisor = 1
                Else
                    objU_Edit.IsSupervisor = 0
                End If

                ' The user row is updated first; if it throws, the catch reports the error, the
                ' group links are not touched and the form stays open.
                objU_Edit.Update(Nothing, "")
                subMemberUpdate(objU.ID)
                Me.Close()

        Catch ex As Exception
            uError(ex.Message)
        Finally
            objU_Edit = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites all links for the user by deleting them and inserting one row per fpsIN row, taking
    ''' NhomQuyenID from column 1 through CInt, so the text "12" becomes 12.
    ''' </summary>
    Private Sub subMemberUpdate(ByVal NguoiDungID As Integer)
        Dim objDAL As clsDAL
        Dim sSQL As String
        Dim intI, intJ As Integer

        objDAL = New clsDAL("SQLSERVER")
        Try
            sSQL = "DELETE FROM tblHT_ND_Quyen WHERE NguoiDungID=" & NguoiDungID
            objDAL.fcnExecNonQuery(sSQL)
            For intI = 0 To fpsIN_Sheet1.Rows.Count - 1
                sSQL = "INSERT INTO tblHT_ND_Quyen(NguoiDungID,NhomQuyenID) VALUES("
                sSQL &= NguoiDungID & ","
                sSQL &= CInt(fpsIN_Sheet1.GetText(intI, 1).ToString) & ")"
                objDAL.fcnExecNonQuery(sSQL)
            Next intI
        Catch ex As Exception
            ' Rethrowing sends any failure, such as non-numeric text in column 1, back to
            ' btnSave_Click, which reports it and leaves the form open after the DELETE has
            ' already run.
            Throw
        End Try
    End Sub

    Private Sub frmUserEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
         MyBase.KeyDown
        ' Escape closes the form without saving, and F4 saves through the Save button's own
        ' handler, including its validation.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F4 Then
            btnSave.PerformClick()
        End If
    End Sub

#End Region

End Class
