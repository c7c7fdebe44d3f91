' Shows the user activity log, built by joining tblHT_ND_QTSD with tblHT_NguoiDung, in the fps
' grid, and lets the user filter, search, delete and print it. Load fills the agent combo and
' binds the grid to the unfiltered query. btnFind rebuilds a filtered query through fcnNhatKy,
' while typing in the filter boxes only moves the selection to a matching grid row. Delete and
' print both work from what the grid currently holds: delete takes the ID from column 5 of the
' active row, and print sends the bound DataSet to the report. prcSetting keeps the Print and
' Delete buttons in step with the grid after load, search and selection changes.
Imports obvezo.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmNhatKy

    ''' <summary>
    ''' Placed straight after "CODE IN " when the agent combo is loaded, so it must be a complete
    ''' parenthesised list of quoted codes.
    ''' </summary>
    Private strAgentCode As String

    ''' <summary>
    ''' With the default value, the combo filter becomes CODE IN ('STA','ALS').
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        strAgentCode = AgentCode
    End Sub

    ''' <summary>
    ''' Sizes the grid columns and lines each filter box up under its column.
    ''' </summary>
    Private Sub ColWidth()
        With fps_Sheet1
            ' l is the usable width. For example, with fps 800 wide and a row header of 40, l =
            ' 800 - 40 - 30 = 730, so column 4 gets 730 - 80 - 120 - 120 - 120 = 290.
            Dim l As Integer = CType(fps.Width - .RowHeader.Columns(0).Width - 30.0F, Integer)
            .Columns(0).Width = 80
            .Columns(1).Width = 120
            .Columns(2).Width = 120
            .Columns(3).Width = 120
            .Columns(4).Width = l - .Columns(0).Width - .Columns(1).Width - .Columns(2).Width - .Columns(3).Width
            ' Each filter control takes the width of the column below it, so the boxes stay
            ' aligned after a resize.
            lblFree.Width = .RowHeader.Columns(0).Width
            txtUserName.Width = .Columns(0).Width
            txtFullName.Width = .Columns(1).Width
            dtBatDau.Width = .Columns(2).Width
            dtKetThuc.Width = .Columns(3).Width
        End With
    End Sub

    Private Sub frmNhatKy_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ColWidth()
    End Sub

#Region "Varible"
    Private Enum NavigateType As Integer
        mFirst = 0
        mPrevious = 1
        mNext = 2
        mLast = 3
    End Enum
#End Region

#Region "Form Load"
    Private Sub frmNhatKy_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN " + strAgentCode)
        ' An empty condition loads the whole log with no filter.
        fps.DataSource = fcnNhatKy("")
        dtBatDau.Value = Today()
        dtKetThuc.Value = Today()

        Call ColWidth()
        ' Runs after the grid is bound, so the button states match the rows that were just loaded.
        Call prcSetting()
    End Sub

#End Region

#Region "prcSetting"
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            With fps_Sheet1
                btnIn.Enabled = (.Rows.Count > 0)
                ' Delete works on the active row, so it needs both data and a selection.
                btnXoa.Enabled = (.Rows.Count > 0 And .SelectionCount > 0)
            End With
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
#End Region

#Region "fcnNhatKySD"
    Private Function fcnNhatKy(ByVal strWHERE As String) As DataSet
        Dim db As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            If strWHERE = "" Then 'TH la load lan dau tien
                strSQL = "SELECT b.Ten as Ten,b.HoTen as HoTen,a.Tu as BatDau,a.Den as KetThuc,a.NoiDung as ChucNang,a.ID FROM tblHT_ND_QTSD a INNER JOIN tblHT_NguoiDung b ON a.NguoiDungID=b.ID"
            Else
                ' The condition is appended to the ON clause with AND. Because this is an inner
                ' join, it filters rows the same way a WHERE clause would. The caller must write
                ' it with the a and b aliases.
                strSQL = "SELECT b.Ten as Ten,b.HoTen as HoTen,a.Tu as BatDau,a.Den as KetThuc,a.NoiDung as ChucNang,a.ID FROM tblHT_ND_QTSD a INNER JOIN tblHT_NguoiDung b ON a.NguoiDungID=b.ID AND " + strWHERE
            End If
            Return db.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On failure the user sees the message and callers bind Nothing to the grid.
            Return Nothing
        Finally
            db = Nothing
        End Try
    End Function
#End Region

#Region "Control Event"
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
        ' Column 4 holds ChucNang, so the full activity text of the active row is shown below the
        ' grid.
        txtDetail.Text = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 4)
    End Sub

    Private Sub subXoa()
        Dim db As New clsDAL("SQLSERVER")
        Try

            If MsgBox("Bạn có chắc chắn xóa dòng nhật ký này không?", MsgBoxStyle.OKCancel + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Ok Then
                ' The ID comes from column 5 of the active row. If that cell is not numeric, CInt
                ' throws and the Catch shows the message instead.
                db.fcnExecNonQuery("DELETE FROM tblHT_ND_QTSD WHERE ID=" & CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 5).ToString()))
                ' Reloads with no condition, so any filter applied through Find is dropped after a
                ' delete.
                fps.DataSource = fcnNhatKy("")
            Else : Exit Sub
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message)
        Finally
            db = Nothing
        End Try
    End Sub

    Private Sub subFind()
        Dim intFoundRow As Integer
        Dim intFoundColumn As Integer
        Try
            intFoundRow = -1
            intFoundColumn = -1

            ' Relies on the focused control being the box being typed in. Any other focused
            ' control leaves intFoundRow at -1, so nothing is selected.
            Select Case Me.ActiveControl.Name
                Case "txtUserName"
                    ' Each search covers rows 0 to RowCount-1 of a single column: 0 for user name,
                    ' 1 for full name and 4 for activity, matching the column under each box.
                    fps.Search(0, txtUserName.Text, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, intFoundRow, intFoundColumn)
                Case "txtFullName"
                    fps.Search(0, txtFullName.Text, False, False, True, False, 0, 1, fps_Sheet1.RowCount - 1, 1, intFoundRow, intFoundColumn)
                Case "txtChucNang"
                    fps.Search(0, txtChucNang.Text, False, False, True, False, 0, 4, fps_Sheet1.RowCount - 1, 4, intFoundRow, intFoundColumn)
            End Select
            If intFoundRow >= 0 Then
                With fps_Sheet1
                    ' Puts the active cell on the found row and selects that row from column 0,
                    ' then scrolls it into view.
                    .SetActiveCell(intFoundRow, .ColumnCount - 1)
                    .AddSelection(intFoundRow, 0, 1, .ColumnCount - 1)
                    fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
                End With
            End If
            Call prcSetting()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub Ctl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFullName.KeyPress, txtChucNang.KeyPress, txtFullName.KeyPress
        Try
            ' Enter moves focus to the next control in tab order, wrapping round at the end.
            If e.KeyChar = Chr(13) Then Me.SelectNextControl(sender, True, True, True, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub Ctl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged, txtFullName.TextChanged, txtChucNang.TextChanged
        subFind()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click 'hoan thanh
        Try
            Dim strWHERE As String
            ' Single quotes are doubled so the typed text stays inside the SQL literal; for
            ' example a'b becomes 'a''b'. An empty box gives LIKE '%%', which matches any value
            ' that is not NULL.
            strWHERE = " b.Ten LIKE '%" & Replace(txtUserName.Text, "'", "''") & "%' AND b.HoTen LIKE '%" & Replace(txtFullName.Text, "'", "''") & "%' AND a.NoiDung LIKE '%" & Replace(txtChucNang.Text, "'", "''") & "%' "
            ' Dates are written as dd/MM/yyyy and read back with style 103, so the server parses
            ' them the same way whatever its language setting. Only the date part is sent, so
            ' a.Den is compared with midnight at the start of the day after the end date.
            strWHERE = strWHERE & " AND a.Tu >=Convert(datetime,'" & dtBatDau.Value.Date.ToString("dd/MM/yyyy") & "',103)"
            strWHERE = strWHERE & " AND a.Den <Convert(datetime,'" & dtKetThuc.Value.AddDays(1).ToString("dd/MM/yyyy") & "',103)"
            fps.DataSource = fcnNhatKy(strWHERE)
            Call ColWidth()
        Catch ex As System.Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub subIn()
        Dim pvs As New ParameterValues
        Dim pdv As New ParameterDiscreteValue
        Dim frm As New frmReportViewer
        Dim rptName As New rptNhatKy
        Dim tbl As New DataSet
        Try
            Cursor.Current = Cursors.WaitCursor
            tbl = fps.DataSource
            ' Prints what the grid currently shows, filtered or not. Exit Sub still runs the
            ' Finally block.
            If tbl.Tables(0).Rows.Count = 0 Then
                clsCommon.uMsgboxInfo("Không có dữ liệu để in!")
                Exit Sub
            End If
            Dim ListTitle() As String
            ' Only elements 0 and 3 of the returned array are used, for the TenTruong and NamHoc
            ' report parameters.
            ListTitle = clsCommon.GetSuperiorAirlines(cboDaiLy.SelectedValue)
            rptName.SetDataSource(tbl.Tables(0))

            pdv.Value = ListTitle(0)
            pvs.Add(pdv)
            rptName.DataDefinition.ParameterFields("TenTruong").ApplyCurrentValues(pvs)

            pdv.Value = ListTitle(3)
            pvs.Add(pdv)
            rptName.DataDefinition.ParameterFields("NamHoc").ApplyCurrentValues(pvs)
            frm.CrystalReportViewer1.ReportSource = rptName
            frm.Text = "In nhật ký sử dụng"

            Cursor.Current = Cursors.Default
            frm.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            frm = Nothing
            rptName = Nothing
            tbl = Nothing
        End Try
    End Sub

    Private Sub frmNhatKy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F7 prints and Escape closes the form, mirroring the Print and Exit buttons.
        If e.KeyCode = Keys.F7 Then Call subIn()
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then Me.Close()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Call subXoa()
    End Sub

    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Call subIn()
    End Sub
#End Region

End Class
