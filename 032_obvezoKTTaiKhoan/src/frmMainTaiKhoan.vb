' Shows account records in a FarPoint Spread grid and lets the user add, edit, delete and search
' them, with each action gated by permissions read once at load. The add and edit dialogs raise
' Save, which is wired to LoadTaiKhoan so the grid refreshes after a save. Column 13 holds the
' record ID used by edit and delete and is hidden by ColWidth. After every load, delete and
' selection change, prcSetting re-evaluates the edit and delete buttons from the active row and
' the cached rights.
Imports FarPoint.Win.Spread
Public Class frmMainTaiKhoan

    ''' <summary>
    ''' Both parameters default, so the form opens as ADMIN with function code 03.04 when called
    ''' without arguments; these two values drive the permission lookup in Load.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", Optional ByVal FunctionCode As String = "03.04")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Define Variables "

    Private strUserName As String
    Private strFunctionCode As String
    ''' <summary>
    ''' The three rights flags are cached at load and reused by prcSetting, so later refreshes never
    ''' enable a button the user lacks the right for.
    ''' </summary>
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean
    Private Const TABLE_NAME As String = "tblKT_TaiKhoan"
#End Region

#Region " Private methods "

    Private Sub frmDanToc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set right
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)

        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa

        Call LoadTaiKhoan()

    End Sub

    Private Sub frmMainDanToc_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        Call ColWidth()

    End Sub

    Private Sub frmMainDanToc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' The comparison binds before And, so this is a Boolean test for Ctrl+F, which routes to
        ' the same search path as the Find button.
        If e.Control And e.KeyCode = Keys.F Then
            btnFind.PerformClick()
        End If

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click

        Me.Close()

    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click

        Try
            ' ID 0 is passed for a new record, whereas edit passes the real ID from column 13.
            Dim frm As New frmThemSua(0, strUserName)
            frm.Text = "Thêm mới thông tin tài khoản"
            ' The grid reloads only if the dialog raises Save; closing it without saving leaves
            ' the grid unchanged.
            AddHandler frm.Save, AddressOf LoadTaiKhoan
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click:: " & ex.Message)
        End Try

    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click

        Try
            ' The ID comes from hidden column 13 and the code from column 1, and the code is only
            ' used in the confirmation text.
            Dim intID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 13)
            Dim strMa As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)

            If clsCommon.uQuestionYesNo("Bạn có muốn xoá tài khoản [" & strMa & "] không?") = DialogResult.Yes Then
                Dim cls As New clsKT_TaiKhoan(intID, TABLE_NAME)

                If cls.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    Call LoadTaiKhoan()
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                ' This runs whether or not the delete succeeded, so the buttons match whatever row
                ' is active afterwards.
                Call prcSetting()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try

    End Sub

    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown

        If e.KeyCode = Keys.Delete Then
            ' PerformClick raises Click only when the button is enabled, so the delete rights and
            ' the row checks in prcSetting still apply to the Delete key.
            btnXoa.PerformClick()
        End If

    End Sub


    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click

        Try
            Dim strMa As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 13)
            Dim frm As New frmThemSua(strMa, strUserName)

            AddHandler frm.Save, AddressOf LoadTaiKhoan
            frm.Text = "Sửa thông tin tài khoản"
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try

    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

        Try
            Dim frm As New frmFind
            frm.ShowDialog()

            Dim strDieuKien As String = ""
            ' Trim is used only for the emptiness test and the typed value goes in untrimmed. Each
            ' clause starts with AND, so no filled fields gives an empty filter. For example,
            ' account code 11 gives "AND MA_TK LIKE N'%11%' ", and doubling single quotes keeps
            ' the text inside the literal.
            If frm.txtMaTK.Text.Trim <> "" Then
                strDieuKien = strDieuKien & "AND MA_TK LIKE N'%" & frm.txtMaTK.Text.Replace("'", "''") & "%' "
            End If
            If frm.txtTenTK.Text.Trim <> "" Then
                strDieuKien = strDieuKien & "AND TEN_TK LIKE N'%" & frm.txtTenTK.Text.Replace("'", "''") & "%' "
            End If
            If frm.txtBacTK.Text.Trim <> "" Then
                strDieuKien = strDieuKien & "AND BAC_TK LIKE N'%" & frm.txtBacTK.Text.Replace("'", "''") & "%' "
            End If
            ' The text boxes are read before Dispose, and disposing first would lose their values.
            frm.Dispose()
            Call LoadTaiKhoanTKDK(strDieuKien)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click :: " & ex.Message)
        End Try

    End Sub


    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged

        Call prcSetting()

    End Sub


    Private Sub ColWidth()

        Try
            'bo column 13 khi show data

            With fps_Sheet1
                ' The weights 46, 202, 46, 46 and nine times 70 sum to 970, so the visible columns
                ' share the whole iWidth. If the grid is 1010 wide with a 20-wide row header,
                ' iWidth is 970, column 1 gets 202 and each 70 column gets 70.
                Dim iWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
                .Columns(0).Width = iWidth / 970 * 46  'stt
                .Columns(1).Width = iWidth / 970 * 202  'Ma tk
                .Columns(2).Width = iWidth / 970 * 46
                .Columns(3).Width = iWidth / 970 * 46
                .Columns(4).Width = iWidth / 970 * 70  'ts
                .Columns(5).Width = iWidth / 970 * 70  'sp
                .Columns(6).Width = iWidth / 970 * 70  'td
                .Columns(7).Width = iWidth / 970 * 70  'ch
                .Columns(8).Width = iWidth / 970 * 70  'ks
                .Columns(9).Width = iWidth / 970 * 70  'lh
                .Columns(10).Width = iWidth / 970 * 70  'bh
                .Columns(11).Width = iWidth / 970 * 70  'ta
                .Columns(12).Width = iWidth / 970 * 70  'taph
                ' Zero width hides the ID column while its value stays readable by edit and
                ' delete.
                .Columns(13).Width = 0
            End With

        Catch ex As Exception
            clsCommon.uMsgboxInfo("ColWidth:: " & ex.Message)
        End Try

    End Sub

    Private Sub LoadTaiKhoan()
        Dim cls As New clsTaiKhoan_BUS

        Try

            ' An empty string means no filter, which is the same value a search with all fields
            ' blank produces.
            fps.DataSource = clsTaiKhoan_BUS.LoadData("")
            Call prcSetting()

        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadTaiKhoan:: " & ex.Message)
        Finally
            cls = Nothing
        End Try

    End Sub
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' A blank first column on the active row disables edit and delete, whatever the
            ' selection or rights.
            Dim sTemp As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            If sTemp <> "" Then
                ' Otherwise, edit needs at least one row, a selection and the edit right, and
                ' delete uses the delete right in the same way.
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
    Private Sub LoadTaiKhoanTKDK(ByVal strDieuKien As String)

        Try

            fps.DataSource = clsTaiKhoan_BUS.LoadData(strDieuKien)
            Call prcSetting()

        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try

    End Sub

#End Region

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' A double-click goes through the edit button, so it is ignored when editing is disabled.
        btnSua.PerformClick()
    End Sub
End Class
