Imports FarPoint.Win.Spread
Public Class frmMainBangCap
    ''' <summary>
    ''' The user name and function code are used only for the rights checks at load time.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USER01", Optional ByVal FunctionCode As String = "04.01")
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub

    Private strUserName As String
    Private strFunctionCode As String
    ''' <summary>
    ''' The three rights flags are read once on load; prcSetting combines them with the grid state.
    ''' </summary>
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean

    Private Const TABLE_NAME As String = "tblDM_BangCap"

    Private Sub frmBangCap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        ' While SelectedIndex is -1, LoadBangCap matches none of its branches. Setting index 0
        ' afterwards raises SelectedIndexChanged if the index changes, and that loads the full
        ' list.
        LoadBangCap()
        cboTTSuDung.SelectedIndex = 0
    End Sub

    Private Sub frmMainBangCap_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Column widths follow the form's size.
        ColWidth()
    End Sub

    Private Sub frmMainBangCap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control And e.KeyCode = Keys.F Then
            btnFind.PerformClick()
        End If
    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
        Exit Sub
    End Sub
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Dim frmThem As New frmThemSua(0, strUserName)
        frmThem.Text = "Thêm mới bằng cấp"
        ' The Save event reloads the list using the current usage filter.
        AddHandler frmThem.Save, AddressOf LoadBangCap
        frmThem.ShowDialog()
        frmThem.Dispose()
    End Sub
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 6 holds the ID and is hidden by ColWidth.
            Dim strBangCapID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 6)
            Dim strTenBangCap As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            ' Deletion is refused when fcnCheckXoa reports related data.
            If clsBangCap_BUS.fcnCheckXoa(strBangCapID) Then
                clsCommon.uMsgboxInfo("Tên bằng cấp [" & strTenBangCap & "] có dữ liệu liên quan không thể xoá đựơc!")
                Exit Sub
            End If
            Dim intRes As DialogResult = clsCommon.uQuestionYesNo("Bạn có muốn xoá bằng cấp [" & strTenBangCap & "] không?")
            If intRes = DialogResult.Yes Then
                Dim objBangCap As New clsDM_BangCap(strBangCapID, TABLE_NAME)
                If objBangCap.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    ' The list is reloaded with the usage filter: index 0 shows all, 1 TTSuDung=1,
                    ' 2 TTSuDung=0.
                    If cboTTSuDung.SelectedIndex = 0 Then
                        LoadBangCapDK("")
                    ElseIf cboTTSuDung.SelectedIndex = 1 Then
                        LoadBangCapDK("TTSuDung=1")
                    ElseIf cboTTSuDung.SelectedIndex = 2 Then
                        LoadBangCapDK("TTSuDung=0")
                    End If
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                prcSetting()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        ' The Delete key goes through the button, so the rights and selection checks in prcSetting
        ' still apply.
        If e.KeyCode = Keys.Delete Then
            btnXoa.PerformClick()
        End If
    End Sub
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim strBangCapID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 6)
            Dim frmThem As New frmThemSua(strBangCapID, strUserName)
            AddHandler frmThem.Save, AddressOf LoadBangCap
            frmThem.Text = "Sửa thông tin bằng cấp"
            frmThem.ShowDialog()
            frmThem.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try

    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim frm As New frmFind
        frm.ShowDialog()
        ' Quotes are doubled and the name matches anywhere in the text. This search replaces the
        ' usage filter rather than adding to it.
        If frm.DialogResult = DialogResult.OK Then LoadBangCapDK("TenBangCap LIKE N'%" & Replace(frm.txtTenBangCap.Text, "'", "''") & "%'")
        frm.Dispose()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
    End Sub

    Private Sub ColWidth()
        Try
            With fps_Sheet1
                ' The width left after the row header and a 20-pixel margin is split into 30 parts
                ' (8+5+4+5+4+4). Example: 600 gives 160, 100, 80, 100, 80 and 80.
                Dim intWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
                .Columns(0).Width = intWidth / 30 * 8
                .Columns(1).Width = intWidth / 30 * 5
                .Columns(2).Width = intWidth / 30 * 4
                .Columns(3).Width = intWidth / 30 * 5
                .Columns(4).Width = intWidth / 30 * 4
                .Columns(5).Width = intWidth / 30 * 4
                ' Zero width hides the ID column.
                .Columns(6).Width = 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainBangCap.ColWidth:: " & ex.Message)
        End Try
    End Sub

    Private Sub LoadBangCap()
        Try
            ' With no item selected, no branch runs and the grid keeps its data.
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadBangCapDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadBangCapDK("TTSuDung=1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadBangCapDK("TTSuDung=0")
            End If

            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor

            ' An empty name in the active row, as with an empty grid, disables Edit and Delete
            ' whatever the rights.
            Dim sBangCap As String = Me.fps_Sheet1.GetText(Me.fps_Sheet1.ActiveRowIndex, 0).Trim()
            If sBangCap <> "" Then
                ' A button is enabled only when the grid has rows, a row is selected and the user
                ' holds that right.
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    Private Sub LoadBangCapDK(ByVal strDieuKien As String)
        Try
            ' strDieuKien is passed on as the filter condition; empty means no filter.
            fps.DataSource = clsBangCap_BUS.LoadData(strDieuKien)
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' A double-click acts like Edit and does nothing when Edit is disabled.
        btnSua.PerformClick()
    End Sub

    Private Sub cboTTSuDung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTTSuDung.SelectedIndexChanged
        Try
            ' These three branches match the ones in LoadBangCap and btnXoa_Click, so change them
            ' together.
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadBangCapDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadBangCapDK("TTSuDung=1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadBangCapDK("TTSuDung=0")
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("cboTTSuDung_SelectedIndexChanged:: " & ex.Message)
        End Try
    End Sub
End Class
