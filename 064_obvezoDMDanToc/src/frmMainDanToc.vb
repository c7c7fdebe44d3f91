' A window that lists the rows of tblDM_DanToc in a spreadsheet grid, filtered by the status
' chosen in cboTTSuDung, and offers add, edit, delete and find actions. On load, the user's add,
' edit and delete rights are read once for strUserName and strFunctionCode. Every grid reload goes
' through LoadDanTocDK, which rebinds the grid and then calls prcSetting to set the edit and
' delete buttons from the current row and those rights. Add and edit open frmThemSua and listen to
' its Save event, so the grid refreshes with the current status filter.
Imports obvezo.DAL
Public Class frmMainDanToc
    Dim strUserName As String
    Dim strFunctionCode As String
    ''' <summary>
    ''' Set only in the Load handler; prcSetting ANDs them with the grid state, so a later reload
    ''' cannot enable a button the user has no right to.
    ''' </summary>
    Dim blnThem, blnSua, blnXoa As Boolean
    Const TABLE_NAME As String = "tblDM_DanToc"

    ''' <summary>
    ''' Both parameters are optional, so the form can also be built with no arguments and then uses
    ''' these default values.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "user01", Optional ByVal FunctionCode As String = "08.06")
        MyBase.New()

        'Ðoạn code này hỗ trợ cho Windows forms Designer.

        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub

    Private Sub frmDanToc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The rights are read before LoadDanToc, because LoadDanToc calls prcSetting and
        ' prcSetting uses these flags.
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        LoadDanToc()
        ' LoadDanToc has already run at this point; if the combo's index was -1, none of its
        ' branches matched, and the grid is filled only when this assignment raises
        ' SelectedIndexChanged.
        cboTTSuDung.SelectedIndex = 0
    End Sub

    Private Sub frmMainDanToc_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ColWidth()
    End Sub

    Private Sub frmMainDanToc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control = True And e.KeyCode = Keys.F Then
            btnFind.PerformClick()
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' An id of 0 opens frmThemSua for a new record; the Save handler reloads the grid
            ' through LoadDanToc, which keeps the current status filter.
            Dim ofrmNhaCungCap As New frmThemSua(0, strUserName)
            ofrmNhaCungCap.Text = "Thêm mới Dân tộc"
            AddHandler ofrmNhaCungCap.Save, AddressOf LoadDanToc
            ofrmNhaCungCap.ShowDialog()
            ' ShowDialog does not dispose the form when it closes, so it is disposed here.
            ofrmNhaCungCap.Dispose()
        Catch ex As Exception
            uMsgboxInfo("btnThem_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim iDantoc As Integer
            Dim sTenDanToc As String
            ' Column 6 holds the record id and is hidden by ColWidth. The active row is used, not
            ' every selected row.
            iDantoc = CInt(fpsDantoc_Sheet1.GetValue(fpsDantoc_Sheet1.ActiveRowIndex, 6))
            sTenDanToc = fpsDantoc_Sheet1.GetText(fpsDantoc_Sheet1.ActiveRowIndex, 0)
            ' True means related data exists; the user is told why and is never asked to confirm.
            If clsDanToc_BUS.fcnCheckXoa(iDantoc) Then
                uMsgboxInfo("Tên dân tộc [" & sTenDanToc & "] có dữ liệu liên quan không thể xoá được!")
                Exit Sub
            End If
            If uQuestionYesNo("Bạn có muốn xoá dân tộc [" & sTenDanToc & "] không?") = DialogResult.Yes Then
                Dim oDanToc As New clsDM_DanToc(iDantoc, TABLE_NAME)
                If oDanToc.Delete(Nothing, "") Then
                    uMsgboxInfo("Xoá dữ liệu thành công!")
                    ' Same index-to-condition mapping as LoadDanToc: 0 gives an empty condition, 1
                    ' gives TTSuDung=1, 2 gives TTSuDung=0.
                    If cboTTSuDung.SelectedIndex = 0 Then
                        LoadDanTocDK("")
                    ElseIf cboTTSuDung.SelectedIndex = 1 Then
                        LoadDanTocDK("TTSuDung=1")
                    ElseIf cboTTSuDung.SelectedIndex = 2 Then
                        LoadDanTocDK("TTSuDung=0")
                    End If
                Else
                    uError("Không xoá được dữ liệu!")
                End If
                prcSetting()
            End If
        Catch ex As Exception
            uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try

    End Sub

    Private Sub fpsDantoc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpsDantoc.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' PerformClick raises Click only when the button can be selected, so a disabled btnXoa
            ' keeps the Delete key from deleting.
            btnXoa.PerformClick()
        End If
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim iDanToc As Integer
            ' Uses the same hidden id column as delete, so the dialog opens on the active row's
            ' record.
            iDanToc = CInt(fpsDantoc_Sheet1.GetValue(fpsDantoc_Sheet1.ActiveRowIndex, 6))
            Dim ofrmNhaCungCap As New frmThemSua(iDanToc, strUserName)
            AddHandler ofrmNhaCungCap.Save, AddressOf LoadDanToc
            ofrmNhaCungCap.Text = "Sửa thông tin Dân tộc"
            ofrmNhaCungCap.ShowDialog()
            ofrmNhaCungCap.Dispose()
        Catch ex As Exception
            uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim ofrmFind As New frmFind
            ofrmFind.ShowDialog()
            If ofrmFind.DialogResult = DialogResult.OK Then
                ' Single quotes are doubled so the text stays inside the N'...' literal; for
                ' example, O'Du gives TenDanToc LIKE N'%O''Du%'. This condition replaces the
                ' status filter, not adds to it.
                LoadDanTocDK("TenDanToc LIKE N'%" & ofrmFind.txtTenDanToc.Text.Replace("'", "''") & "%'")
            End If
            ofrmFind.Dispose()
        Catch ex As Exception
            uMsgboxInfo("btnFind_Click :: " & ex.Message)
        End Try
    End Sub

    Private Sub fpsDantoc_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsDantoc.SelectionChanged
        prcSetting()
    End Sub

    Private Sub ColWidth()
        Try
            With fpsDantoc_Sheet1

                Dim frWidth As Integer
                ' 20 is subtracted along with the row header width. The six visible columns share
                ' what is left in parts 8+5+4+5+4+4 = 30; for example, with frWidth 600 each part
                ' is 20, so column 0 gets 160 and column 1 gets 100.
                frWidth = CInt(fpsDantoc.Width - .RowHeader.Columns(0).Width - 20)

                .Columns(0).Width = (frWidth / 30) * 8
                .Columns(1).Width = (frWidth / 30) * 5
                .Columns(2).Width = (frWidth / 30) * 4
                .Columns(3).Width = (frWidth / 30) * 5
                .Columns(4).Width = (frWidth / 30) * 4
                .Columns(5).Width = (frWidth / 30) * 4
                ' Width 0 hides the id column while keeping it readable through GetValue.
                .Columns(6).Width = 0
            End With
        Catch ex As Exception
            uMsgboxInfo("ColWidth:: " & ex.Message)
        End Try

    End Sub

    Private Sub LoadDanToc()
        Try
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadDanTocDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadDanTocDK("TTSuDung=1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadDanTocDK("TTSuDung=0")
            End If
            prcSetting()
        Catch ex As Exception
            uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strDanToc As String
            ' An empty name in column 0 of the active row is treated as having no usable row, and
            ' both buttons are disabled.
            strDanToc = fpsDantoc_Sheet1.GetText(fpsDantoc_Sheet1.ActiveRowIndex, 0).Trim
            If strDanToc <> "" Then
                ' Each button needs rows, a selection and the user's right; And evaluates every
                ' operand, not short-circuiting.
                btnSua.Enabled = fpsDantoc_Sheet1.Rows.Count > 0 And fpsDantoc_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fpsDantoc_Sheet1.Rows.Count > 0 And fpsDantoc_Sheet1.SelectionCount > 0 And blnXoa
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub LoadDanTocDK(ByVal strDieuKien As String)
        Try
            ' The grid is rebound to whatever LoadData returns for the condition, and prcSetting
            ' then recomputes the buttons for the new active row.
            Me.fpsDantoc.DataSource = clsDanToc_BUS.LoadData(strDieuKien)
            prcSetting()
        Catch ex As Exception
            uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub fpsDantoc_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsDantoc.CellDoubleClick
        ' Goes through btnSua so a double-click respects the same enabled state as the button.
        btnSua.PerformClick()
    End Sub

    Private Sub cboTTSuDung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTTSuDung.SelectedIndexChanged
        Try
            ' The index decides the condition passed to LoadDanTocDK: 0 gives an empty condition,
            ' 1 selects TTSuDung=1 and 2 selects TTSuDung=0.
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadDanTocDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadDanTocDK("TTSuDung=1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadDanTocDK("TTSuDung=0")
            End If
        Catch ex As Exception
            uMsgboxInfo("cboTTSuDung_SelectedIndexChanged:: " & ex.Message)
        End Try
    End Sub

End Class
