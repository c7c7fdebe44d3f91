' Manages a grid of TrinhDo records from the TABLE_NAME table, loaded through clsTrinhDo_BUS and
' shown in the FarPoint sheet fps_Sheet1. On load, the add, edit and delete rights come from
' clsRight, and the combo box cboTTSuDung sets the TTSuDung filter for each reload. Add and edit
' open frmThemSua as a dialog, and its Save event calls LoadTrinhDo to refresh the grid. Delete
' and find reload through LoadTrinhDoDK, and each reload ends in prcSetting, which enables the
' edit and delete buttons from the current selection and the stored rights.
Imports FarPoint.Win.Spread
Imports obvezo.DAL
Public Class frmMainTrinhDo
    Public Sub New(Optional ByVal UserName As String = "USER01", Optional ByVal FunctionCode As String = "08.08")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub

    ''' <summary>
    ''' The user and function code are passed to clsRight to decide which actions this form allows.
    ''' </summary>
    Private strUserName As String
    Private strFunctionCode As String
    ''' <summary>
    ''' These flags are cached at load so that prcSetting can combine them with the selection state
    ''' without calling clsRight again.
    ''' </summary>
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean

    Private Const TABLE_NAME As String = "tblDM_TrinhDo"

    ''' <summary>
    ''' LoadTrinhDo runs while the combo box still has no selection, so no branch matches and only
    ''' prcSetting runs. Setting SelectedIndex to 0 then raises SelectedIndexChanged, which does the
    ''' first actual load with no filter.
    ''' </summary>
    Private Sub frmTrinhDo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        LoadTrinhDo()
        cboTTSuDung.SelectedIndex = 0
    End Sub

    Private Sub frmMainTrinhDo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ColWidth()
    End Sub

    Private Sub frmMainTrinhDo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' This is Ctrl+F, which opens the same search dialog as the Find button.
        If e.Control And e.KeyCode = Keys.F Then
            btnFind.PerformClick()
        End If
    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
        Exit Sub
    End Sub
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        ' Passes 0 as the ID where btnSua_Click passes the selected row's ID.
        Dim frmThem As New frmThemSua(0, strUserName)
        frmThem.Text = "Thêm mới trình độ"
        AddHandler frmThem.Save, AddressOf LoadTrinhDo
        frmThem.ShowDialog()
        frmThem.Dispose()
    End Sub
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 6 holds the record ID, and ColWidth hides it by setting its width to 0.
            Dim strTrinhDoID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 6)
            Dim strTenTrinhDo As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            ' If fcnCheckXoa returns True, the delete is refused before the user is asked to
            ' confirm.
            If clsTrinhDo_BUS.fcnCheckXoa(strTrinhDoID) Then
                clsCommon.uMsgboxInfo("Tên trình độ [" & strTenTrinhDo & "] có dữ liệu liên quan không thể xoá đựơc!")
                Exit Sub
            End If
            Dim intRes As DialogResult = clsCommon.uQuestionYesNo("Bạn có muốn xoá trình độ [" & strTenTrinhDo & "] không?")
            If intRes = DialogResult.Yes Then
                Dim objTrinhDo As New clsDM_TrinhDo(strTrinhDoID, TABLE_NAME)
                If objTrinhDo.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    ' Reloads with the same filter that cboTTSuDung currently selects, so the grid
                    ' view stays as it was after the deletion.
                    If cboTTSuDung.SelectedIndex = 0 Then
                        LoadTrinhDoDK("")
                    ElseIf cboTTSuDung.SelectedIndex = 1 Then
                        LoadTrinhDoDK("TTSuDung=1")
                    ElseIf cboTTSuDung.SelectedIndex = 2 Then
                        LoadTrinhDoDK("TTSuDung=0")
                    End If
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                ' Runs whether or not the delete succeeded, so the buttons match the new active
                ' row.
                prcSetting()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The Delete key goes through btnXoa.PerformClick, which does nothing while the button is
    ''' disabled.
    ''' </summary>
    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        If e.KeyCode = Keys.Delete Then
            btnXoa.PerformClick()
        End If
    End Sub
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim strTrinhDoID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 6)
            Dim frmThem As New frmThemSua(strTrinhDoID, strUserName)
            AddHandler frmThem.Save, AddressOf LoadTrinhDo
            frmThem.Text = "Sửa thông tin trình độ"
            frmThem.ShowDialog()
            frmThem.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try

    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim frm As New frmFind
        frm.ShowDialog()
        ' Single quotes in the typed text are doubled before the text goes into the LIKE clause;
        ' for example, O'Ha becomes O''Ha. The N prefix makes the pattern a Unicode literal, so it
        ' can match accented names.
        If frm.DialogResult = DialogResult.OK Then LoadTrinhDoDK("TenTrinhDo LIKE N'%" & Replace(frm.txtTenTrinhDo.Text, "'", "''") & "%'")
        frm.Dispose()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
    End Sub

    Private Sub ColWidth()
        Try
            With fps_Sheet1
                ' Takes the grid width minus the row header and 20 pixels, then splits it across
                ' columns 0 to 5 in the ratio 8:5:4:5:4:4, which sums to 30. For example, a width
                ' of 940 gives column 0 about 250.7 and column 1 about 156.7.
                Dim intWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
                .Columns(0).Width = intWidth / 30 * 8
                .Columns(1).Width = intWidth / 30 * 5
                .Columns(2).Width = intWidth / 30 * 4
                .Columns(3).Width = intWidth / 30 * 5
                .Columns(4).Width = intWidth / 30 * 4
                .Columns(5).Width = intWidth / 30 * 4
                .Columns(6).Width = 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainTrinhDo.ColWidth:: " & ex.Message)
        End Try
    End Sub

    Private Sub LoadTrinhDo()
        Try
            ' Index 0 means no filter, index 1 means TTSuDung=1 and index 2 means TTSuDung=0. Any
            ' other index, such as -1, loads nothing.
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadTrinhDoDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadTrinhDoDK("TTSuDung=1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadTrinhDoDK("TTSuDung=0")
            End If

            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor

            ' An empty first cell in the active row, for example after the grid has been emptied,
            ' disables both buttons whatever rights the user has.
            Dim sTrinhDo As String = Me.fps_Sheet1.GetText(Me.fps_Sheet1.ActiveRowIndex, 0).Trim()
            If sTrinhDo <> "" Then
                ' Each button needs at least one row, an active selection and the matching right
                ' from load.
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
    ''' <summary>
    ''' strDieuKien is passed to clsTrinhDo_BUS.LoadData as the filter text, and an empty string is
    ''' used when no filter is wanted.
    ''' </summary>
    Private Sub LoadTrinhDoDK(ByVal strDieuKien As String)
        Try
            fps.DataSource = clsTrinhDo_BUS.LoadData(strDieuKien)
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click uses the edit path, so it respects the edit right and the selected row's ID.
    ''' </summary>
    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        btnSua.PerformClick()
    End Sub

    Private Sub cboTTSuDung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTTSuDung.SelectedIndexChanged
        Try
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadTrinhDoDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadTrinhDoDK("TTSuDung=1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadTrinhDoDK("TTSuDung=0")
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("cboTTSuDung_SelectedIndexChanged:: " & ex.Message)
        End Try
    End Sub
End Class
