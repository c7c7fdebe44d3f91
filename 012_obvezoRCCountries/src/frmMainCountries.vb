' Shows the country list in the fps grid and lets the user add, edit, delete and search entries,
' with each button gated by the rights that clsRight returns for the user and function code. Rows
' come from clsCountries_BUS and are rebound by LoadCountries after loading, saving and deleting.
' Edit and delete read the selected row's code from column 0, its name from column 1 and its
' record ID from the hidden column 6. After every rebind or selection change, prcSetting
' recomputes whether Sua and Xoa can be used.
Imports System.Windows.Forms
Imports obvezo.DAL
Imports System.Data.OleDb
Public Class frmMainCountries

    ''' <summary>
    ''' Set once by the constructor and passed to every rights check and to the add/edit dialog.
    ''' </summary>
    Private strUserName As String
    Private strFunctionCode As String
    ''' <summary>
    ''' Permission flags filled at load; prcSetting combines them with the selection state, so a
    ''' button lacking the right stays disabled.
    ''' </summary>
    Private blnThem, blnSua, blnXoa As Boolean
    Private Const TABLE_NAME As String = "tblRC_Countries"

    ''' <summary>
    ''' The defaults apply when the form is created without arguments.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", _
                     Optional ByVal FunctionCode As String = "07.04")
        MyBase.New()

        '
        'This call is required by the Windows Form Designer.
        '
        InitializeComponent()

        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub

    Private Sub frmCountries_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The three rights are cached here so later selection changes need no repeat lookup.
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        Call LoadCountries()
    End Sub

    Private Sub frmMainCountries_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Call ColWidth()
    End Sub

    Private Sub frmMainCountries_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+F opens the search dialog through the Find button.
        If e.Control And e.KeyCode = Keys.F Then
            btnFind.PerformClick()
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    '-------------------------------------------------------------------------------------------
    ' DESC:Thêm tên quốc tịch
    '-------------------------------------------------------------------------------------------
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' Passing ID 0 opens the dialog for a new record.
            Dim dlg As New frmThemSua(0, strUserName)
            dlg.Text = "Thêm mới tên quốc gia"
            ' The handler is attached before the modal dialog opens, so each save inside it
            ' reloads the grid at once.
            AddHandler dlg.Save, AddressOf LoadCountries
            dlg.ShowDialog()
            dlg.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click::" & ex.Message)
        End Try
    End Sub 'btnThem_Click

    '-------------------------------------------------------------------------------------------
    ' DESC:Xoá tên quốc tịch
    '-------------------------------------------------------------------------------------------
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim strCode, strName As String
            Dim intID As Integer

            ' Column 0 holds the code used by the related-data check, and hidden column 6 holds
            ' the ID used for the delete.
            strCode = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            intID = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 6)
            strName = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            ' A True result means other data still uses this code, so the delete is refused before
            ' any prompt.
            If (clsCountries_BUS.fcnCheckXoa(strCode) = True) Then
                clsCommon.uMsgboxInfo("Tên quốc gia [" & strName & "] có dữ liệu liên quan không thể xoá đựơc!")
                Exit Sub
            End If
            If clsCommon.uQuestionYesNo("Bạn có muốn xoá quốc gia [" & strName & "] không?") = DialogResult.Yes Then
                Dim L As New clsRC_Countries(intID, TABLE_NAME)
                If L.Delete() = True Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    LoadCountries()
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                ' Runs on success and failure alike, so the buttons match whatever row is active
                ' afterward.
                Call prcSetting()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        ' The Delete key goes through the same checks and confirmation as the Xoa button.
        If e.KeyCode = Keys.Delete Then
            btnXoa.PerformClick()
        End If
    End Sub

    '-------------------------------------------------------------------------------------------
    ' DESC:Sửa tên quốc tịch
    '-------------------------------------------------------------------------------------------
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim intID As Integer
            intID = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 6)
            Dim dlg As New frmThemSua(intID, strUserName)
            AddHandler dlg.Save, AddressOf LoadCountries
            dlg.Text = "Sửa tên quốc gia"
            ' The code box is locked when editing, so only the other fields can be changed.
            dlg.txtCode.Enabled = False
            dlg.ShowDialog()
            dlg.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try
    End Sub

    '-------------------------------------------------------------------------------------------
    ' DESC:Tìm kiếm tên quốc tịch
    '-------------------------------------------------------------------------------------------
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim dlg As New frmFind
        Try
            dlg.ShowDialog()
            If dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Doubling single quotes keeps the filter literal intact, so "Cote d'Ivoire"
                ' becomes "Cote d''Ivoire", and the %…% pattern matches the text anywhere in the
                ' name.
                fps.DataSource = clsCountries_BUS.LoadDataTimKiem("COUNTRY_NAME LIKE N'%" & dlg.txtCountryName.Text.Replace("'", "''") & "%'")
                Call prcSetting()
            End If
            dlg.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Call prcSetting()
    End Sub

    Private Sub ColWidth()
        Dim intWidth As Integer
        With fps_Sheet1
            ' The row header width and a 20-pixel margin are taken off; the rest is split in
            ' thirtieths (4+8+4+5+4+5 = 30), so a usable width of 580 gives column 1 about 154.7.
            intWidth = (fps.Width - .RowHeader.Columns(0).Width - 20)

            .Columns(0).Width = (intWidth / 30 * 4)
            .Columns(1).Width = (intWidth / 30 * 8)
            .Columns(2).Width = (intWidth / 30 * 4)
            .Columns(3).Width = (intWidth / 30 * 5)
            .Columns(4).Width = (intWidth / 30 * 4)
            .Columns(5).Width = (intWidth / 30 * 5)
            ' Column 6 stays at zero width because it holds the ID that edit and delete read.
            .Columns(6).Width = 0
        End With
    End Sub

    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strID As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            ' A blank code in column 0 means no usable row is active, so both buttons are turned
            ' off.
            If strID <> "" Then
                ' Requires rows, a selection and the cached right; with an empty grid the button
                ' stays off.
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
        End Try
    End Sub

    Private Sub LoadCountries()
        Try
            ' Rebinding replaces the whole grid, including any search filter, with the full list.
            fps.DataSource = clsCountries_BUS.LoadData()
            Call prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' A double-click opens the edit dialog for the active row.
        btnSua.PerformClick()
    End Sub

End Class
