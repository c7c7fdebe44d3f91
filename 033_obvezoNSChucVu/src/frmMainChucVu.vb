''' <summary>
''' Shows the rows of the TABLE_NAME table in the fps grid and lets the user add, edit, delete and
''' search them. The rights read at load gate the add, edit and delete buttons, and prcSetting
''' narrows edit and delete further to an active row whose first column is not blank. The grid is
''' filled only by LoadChucVuDK with a filter condition, and the cboTTSuDung index picks that
''' filter. LoadChucVu reapplies the current filter after the add/edit dialog raises Save. Hidden
''' column 7 carries the record ID that edit and delete read from the active row.
''' </summary>
Public Class frmMainChucVu
    Public Sub New(Optional ByVal UserName As String = "USER01", Optional ByVal FunctionCode As String = "04.03")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Stored here because the Load handler reads both values for the rights lookup.
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub

    Private strUserName As String
    Private strFunctionCode As String
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean

    Private Const TABLE_NAME As String = "tblNS_ChucVu"

    Private Sub frmChucVu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        ' This loads rows only if the combo already holds index 0 to 2; setting index 0 afterwards
        ' raises SelectedIndexChanged when the index actually changes, which loads the unfiltered
        ' list.
        LoadChucVu()
        cboTTSuDung.SelectedIndex = 0
    End Sub

    Private Sub frmMainChucVu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ColWidth()
    End Sub

    Private Sub frmMainChucVu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control And e.KeyCode = Keys.F Then
            btnFind.PerformClick()
        End If
    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
        Exit Sub
    End Sub
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        ' ID 0 is passed for a new record, where btnSua_Click passes the ID from the active row.
        Dim frmThem As New frmThemSua(0, strUserName)
        frmThem.Text = "Thêm mới chức vụ"
        ' Save is wired to LoadChucVu, so the list refreshes with the filter the combo currently
        ' selects.
        AddHandler frmThem.Save, AddressOf LoadChucVu
        frmThem.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frmThem.Dispose()
    End Sub
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 7 is the zero-width column set in ColWidth; with no usable active row this
            ' throws and the Catch below reports it.
            Dim intChucVuID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7)
            Dim strTenChucVu As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            ' True means related data exists, so the delete is refused before the user is asked.
            If clsChucVu_BUS.fcnCheckXoa(intChucVuID) Then
                clsCommon.uMsgboxInfo("Tên chức vụ [" & strTenChucVu & "] có dữ liệu liên quan không thể xoá đựơc!")
                Exit Sub
            End If
            Dim intRes As DialogResult = clsCommon.uQuestionYesNo("Bạn có muốn xoá chức vụ [" & strTenChucVu & "] không?")
            If intRes = DialogResult.Yes Then
                Dim objChucVu As New clsNS_ChucVu(intChucVuID, TABLE_NAME)
                If objChucVu.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    ' Same index-to-filter mapping as LoadChucVu: 0 shows all rows, 1 uses
                    ' TTSuDung=1, 2 uses TTSuDung=0, and any other index reloads nothing.
                    If cboTTSuDung.SelectedIndex = 0 Then
                        LoadChucVuDK("")
                    ElseIf cboTTSuDung.SelectedIndex = 1 Then
                        LoadChucVuDK("TTSuDung=1")
                    ElseIf cboTTSuDung.SelectedIndex = 2 Then
                        LoadChucVuDK("TTSuDung=0")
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
        If e.KeyCode = Keys.Delete Then
            ' PerformClick raises Click only while the button can be selected, so a disabled
            ' delete button also blocks the Delete key.
            btnXoa.PerformClick()
        End If
    End Sub
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim intChucVuID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7)
            Dim frmThem As New frmThemSua(intChucVuID, strUserName)
            AddHandler frmThem.Save, AddressOf LoadChucVu
            frmThem.Text = "Sửa thông tin chức vụ"
            frmThem.ShowDialog()
            frmThem.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try

    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim frm As New frmFind
        frm.ShowDialog()
        ' Quotes are doubled and the N prefix keeps the literal Unicode; the search matches the
        ' typed text anywhere in TenChucVu, and runs only when the dialog returns OK.
        If frm.DialogResult = DialogResult.OK Then LoadChucVuDK("TenChucVu LIKE N'%" & Replace(frm.txtTenChucVu.Text, "'", "''") & "%'")
        frm.Dispose()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
    End Sub

    Private Sub ColWidth()
        Try
            With fps_Sheet1
                ' The 20 pixels are subtracted along with the row header width before the split.
                Dim intWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
                ' Widths are in 34ths: 8+4+5+4+5+4+4 = 34. For example, fps width 400 with a
                ' 40-pixel row header gives 340, so 8 parts is 80, 5 parts is 50 and 4 parts is
                ' 40.
                .Columns(0).Width = intWidth / 34 * 8
                .Columns(1).Width = intWidth / 34 * 4
                .Columns(2).Width = intWidth / 34 * 5
                .Columns(3).Width = intWidth / 34 * 4
                .Columns(4).Width = intWidth / 34 * 5
                .Columns(5).Width = intWidth / 34 * 4
                .Columns(6).Width = intWidth / 34 * 4
                ' Hidden but kept, because the edit and delete handlers read the record ID from
                ' this column.
                .Columns(7).Width = 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainChucVu.ColWidth:: " & ex.Message)
        End Try
    End Sub

    Private Sub LoadChucVu()
        Try
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadChucVuDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadChucVuDK("TTSuDung=1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadChucVuDK("TTSuDung=0")
            End If

            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The name in column 0 of the active row decides whether edit and delete can be
            ' offered.
            Dim sChucVu As String = Me.fps_Sheet1.GetText(Me.fps_Sheet1.ActiveRowIndex, 0).Trim()
            If sChucVu <> "" Then
                ' Each button needs rows, a selection and the right read at load; any one missing
                ' disables it.
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
                Cursor.Current = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    Private Sub LoadChucVuDK(ByVal strDieuKien As String)
        Try
            ' Every grid refresh passes through here, and the empty condition is used for the
            ' unfiltered choice; prcSetting then re-evaluates the buttons for the new rows.
            fps.DataSource = clsChucVu_BUS.LoadData(strDieuKien)
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' Reuses the edit path, so a double-click does nothing when the edit button is disabled.
        btnSua.PerformClick()
    End Sub

    Private Sub cboTTSuDung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTTSuDung.SelectedIndexChanged
        Try
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadChucVuDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadChucVuDK("TTSuDung=1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadChucVuDK("TTSuDung=0")
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("cboTTSuDung_SelectedIndexChanged:: " & ex.Message)
        End Try
    End Sub
End Class
