''' <summary>
''' Lists commission records in a spread grid and lets the user add, edit or delete them. Records
''' are filtered either by the commission type picked in a combo box ('P' or 'C') or by origin and
''' destination text, and the filter is passed to clsRCNetComm_BUS.LoadData as an SQL fragment. At
''' load, the results of the clsRight permission calls decide which buttons are enabled. prcSetting
''' then re-checks edit and delete whenever the data or the selection changes. Add and edit open
''' frmThemSua as a modal dialog and subscribe LoadNC to its Save event, so the grid reloads after a
''' save.
''' </summary>
Public Class frmMainNetComm
    Inherits System.Windows.Forms.Form
    Dim strUserName, strFunctionCode As String
    Private Const TABLE_NAME As String = "tblRC_NetComm"
    ''' <summary>
    ''' These hold the permission results taken at load. prcSetting ANDs blnSua and blnXoa into
    ''' button enablement, so a button stays off without the right even when a row is selected.
    ''' </summary>
    Dim blnThem, blnSua, blnXoa As Boolean

    ''' <summary>
    ''' The defaults apply when the form is created without arguments. Both values feed the rights
    ''' checks in Load, and the user name is also passed on to frmThemSua.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USER01", Optional ByVal FunctionCode As String = "08.04")
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub

    ''' <summary>
    ''' Reloads the grid with the type filter for combo index 0 ('P') or 1 ('C'). Any other index,
    ''' such as -1, loads nothing and leaves the current data in place. This is also the handler
    ''' wired to the dialog's Save event.
    ''' </summary>
    Private Sub LoadNC()
        Try
            If cboTKLoaihh.SelectedIndex = 0 Then
                Call LoadNCDK("and COMM_TYPE='P'")
            ElseIf cboTKLoaihh.SelectedIndex = 1 Then
                Call LoadNCDK("and COMM_TYPE='C'")
            End If
            Call prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadNC:: " & ex.Message)
        End Try
    End Sub

    Private Sub cboTKLoaihh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTKLoaihh.SelectedIndexChanged
        Try
            If cboTKLoaihh.SelectedIndex = 0 Then
                ' Each fragment starts with "and", so it is written to extend a condition that
                ' LoadData already builds.
                Call LoadNCDK(" and COMM_TYPE=N'P'")
            ElseIf cboTKLoaihh.SelectedIndex = 1 Then
                Call LoadNCDK(" and COMM_TYPE=N'C'")
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("cboTKLoaihh_SelectedIndexChanged:: " & ex.Message)
        End Try
    End Sub

    Private Sub LoadNCDK(ByVal strDieuKien As String)
        Try
            ' Binding replaces the whole grid, and the active row can change, so button state is
            ' recomputed right after.
            fps.DataSource = clsRCNetComm_BUS.LoadData(strDieuKien)
            Call prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadNCDK:: " & ex.Message)
        End Try
    End Sub

    Private Sub ColWidth()
        Try

            With fps_Sheet1
                ' n is the grid width minus the row header and a 20-pixel margin. Columns 0 to 3
                ' get 30, 20, 10 and 40 percent of n; for example, n = 500 gives 150, 100, 50 and
                ' 200. Column 4 is hidden with width 0.
                Dim n As Int32 = fps.Width - .RowHeader.Columns(0).Width - 20

                ' "/" is floating-point division and the result is rounded on assignment, so n =
                ' 333 gives 99.9, stored as 100.
                .Columns(0).Width = n / 100 * 30
                .Columns(1).Width = n / 100 * 20
                .Columns(2).Width = n / 100 * 10
                .Columns(3).Width = n / 100 * 40
                .Columns(4).Width = 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainTrinhDo.ColWidth:: " & ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The key is the column 0 text of the active row. A blank key disables edit and delete
            ' whatever the rights are.
            Dim strkey As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            If strkey <> "" Then
                ' Edit needs at least one row, a selection and the edit right together.
                btnSua.Enabled = (fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0) And blnSua
                btnXoa.Enabled = (fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0) And blnXoa
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub frmMainNetComm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fps.Sheets(0).Columns(-1).AllowAutoSort = True
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        Call LoadNC()
        ' Setting index 0 raises SelectedIndexChanged only if the index actually changes, and that
        ' event loads the 'P' records.
        cboTKLoaihh.SelectedIndex = 0
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' An id of 0 opens the dialog for a new record. Its type combo is preset to the
            ' current filter.
            Dim frm As New frmThemSua(0, strUserName)
            frm.Text = "Thêm mới hoa hồng"
            frm.cboLoaihh.SelectedIndex = cboTKLoaihh.SelectedIndex
            ' After ShowDialog returns, the dialog is disposed. Any Save it raised before closing
            ' has already reloaded the grid through LoadNC.
            AddHandler frm.Save, AddressOf Me.LoadNC
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click:: " & ex.Message)
        End Try
    End Sub

    'Sua loai hoa hong
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' The record id comes from column 16. Column 11 holds the type code, and any value
            ' other than "P" maps to combo index 1.
            Dim intsource_id As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 16)
            Dim frm As New frmThemSua(intsource_id, strUserName)
            frm.Text = "Sửa thông tin hoa hồng"
            If fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 11) = "P" Then
                frm.cboLoaihh.SelectedIndex = 0
            Else
                frm.cboLoaihh.SelectedIndex = 1
            End If
            AddHandler frm.Save, AddressOf Me.LoadNC
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uError("btnSua_Click:: " & ex.Message)
        End Try
    End Sub

    'Xoa loai hoa hong
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim intSource_id As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 16)
            Dim strDiemDi As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            Dim strDiemDen As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            ' 6 is the standard Yes result of a message-box question.
            If clsCommon.uQuestionYesNo("Bạn có muốn xoá hoa hồng của [" & strDiemDi & "] đến [" & strDiemDen & "] không?") = 6 Then
                Dim objNC As New clsRC_NetComm(intSource_id, TABLE_NAME)
                If objNC.Delete(Nothing, "") Then
                    Call prcSetting()
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                ' The grid reloads whether or not the delete succeeded.
                Call LoadNC()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim strDieuKien As String = ""
            If txtTKDiemDi.Text.Trim <> "" Then
                ' Single quotes are doubled so the text stays inside the N'...' literal; for
                ' example, O'Hare becomes N'%O''Hare%'. The % wildcards on both sides make this a
                ' contains match. When both boxes are blank, the condition is empty and no type
                ' filter is applied.
                strDieuKien = strDieuKien + " AND ORI_POINT LIKE N'%" + Replace(txtTKDiemDi.Text, "'", "''") + "%' "
            End If
            If txtTKDiemDen.Text.Trim <> "" Then
                strDieuKien = strDieuKien + " AND DES_POINT LIKE N'%" + Replace(txtTKDiemDen.Text, "'", "''") + "%' "
            End If
            Call LoadNCDK(strDieuKien)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        ' PerformClick does nothing on a disabled button, so the Delete key obeys the same rights
        ' and selection rules as the button. Double-click works the same way for edit.
        If e.KeyCode = Keys.Delete Then
            btnXoa.PerformClick()
        End If
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        btnSua.PerformClick()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            ' The column 16 text is converted to Int32. A blank or non-numeric value throws, which
            ' shows a message and skips prcSetting.
            Dim strKey As Int32 = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 16)
            Call prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A parameterless event that other code can subscribe to, the same way this form subscribes to
    ''' frmThemSua's Save.
    ''' </summary>
    Public Event Save()
End Class
