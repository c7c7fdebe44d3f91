' Lists city records in a spreadsheet grid and lets the user add, edit, delete and filter them. On
' load, the user name and function code passed to the constructor are used to look up three
' permission flags. These flags decide once whether the add button is enabled, and every call to
' prcSetting re-applies them to the edit and delete buttons. Adding, editing and filtering go
' through modal dialogs. After any change the grid is reloaded through clsCities_BUS.LoadData,
' using an empty condition for all rows or an " AND ..." clause from the find dialog.
Imports obvezo.DAL
Imports System.Windows.Forms
Public Class frmMainCities

#Region "Init Form"
    Private strUserName As String
    Private strFunctionCode As String
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean
    Private Const TABLE_NAME As String = "vwCities"
    ''' <summary>
    ''' The defaults are used only for the permission lookup in the Load handler. They never filter
    ''' which rows are shown.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USER01", Optional ByVal FunctionCode As String = "07.01")
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub
#End Region
#Region "Function"

#End Region
#Region "Event"
    Private Sub frmCountries_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The three flags are read once here. prcSetting later combines the edit and delete flags
        ' with the grid's selection state.
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        LoadCities()
    End Sub

    Private Sub frmMainCountries_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+F runs the search dialog through the find button's Click handler.
        If e.Control And e.KeyCode = Keys.F Then
            btnFind.PerformClick()
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try

            ' An ID of 0 opens the shared add/edit dialog with no existing record. Its Save event
            ' reloads the grid, and the Using block disposes the dialog after it closes.
            Using frm As New frmThemSua(0, strUserName)
            frm.Text = "Thêm mới tên thành phố"
            AddHandler frm.Save, AddressOf LoadCities
            frm.ShowDialog()
            End Using
        Catch ex As System.Exception
            clsCommon.uMsgboxInfo("btnThem_Click::" & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try

            ' Column 13 holds the record ID and is given zero width in ColWidth. Columns 1, 2 and
            ' 3 hold the country, code and city name of the active row.
            Dim intID As Integer = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 13))
            Dim strCitiesName As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3)
            Dim strCountries As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            Dim strCode As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 2)

            ' The check is made by code, not by ID. If it returns True, the user is told the row
            ' is in use and the delete stops before any confirmation is shown.
            If clsCities_BUS.fcnCheckXoa(strCode) = True Then
                clsCommon.uMsgboxInfo("Tên thành phố [" & strCitiesName & "] có dữ liệu liên quan không thể xoá được!")
                Exit Sub
            End If
            If clsCommon.uQuestionYesNo("Bạn có muốn xoá thành phố [" & strCitiesName & "] của quốc gia [" & strCountries & "]  không?") = DialogResult.Yes Then
                Dim objCities As New clsRC_Cities(intID, "tblRC_Cities")
                ' Delete returns a Boolean. The grid is reloaded only when it succeeds, but the
                ' buttons are re-evaluated in either case.
                If objCities.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    LoadCities()
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                prcSetting()
            End If
        Catch ex As System.Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        ' Because PerformClick raises Click only on an enabled button, the Delete key respects the
        ' same permission and selection state as the button.
        If e.KeyCode = Keys.Delete Then btnXoa.PerformClick()
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim intID As Integer = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 13))
            Using frm As New frmThemSua(intID, strUserName)
            AddHandler frm.Save, AddressOf LoadCities
            frm.Text = "Sửa thông tin thành phố"
            ' The code box is locked while editing, so an existing record keeps its code.
            frm.txtCode.Enabled = False
            frm.ShowDialog()
            End Using
        Catch ex As System.Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Using frm As New frmFind
            frm.ShowDialog()
            Dim strDK As String = ""
            ' Single quotes are doubled before the text is embedded. For example, typing O'Hare
            ' produces " AND CITY_NAME LIKE N'%O''Hare%' ".
            If frm.txtTenTP.Text.Trim <> "" Then strDK &= " AND CITY_NAME LIKE N'%" & Replace(frm.txtTenTP.Text, "'", "''") & "%' "
            ' A selected value of "0" adds no country condition. If both boxes are left empty,
            ' strDK stays "" and all rows are loaded.
            If frm.cboTenQuocGia.SelectedValue <> "0" Then strDK &= " AND COUNTRY_CODE =N'" & Replace(CStr(frm.cboTenQuocGia.SelectedValue), "'", "''") & "' "
            LoadCitiesDK(strDK)
            End Using
        Catch ex As System.Exception
            clsCommon.uMsgboxInfo("btnFind:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        btnSua.PerformClick()
    End Sub

    Private Sub frmMainCities_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColWidth()
    End Sub
#End Region

#Region "Procedure"
    Private Sub ColWidth()
        With fps_Sheet1
            ' The total width is the grid width minus the row header and a 20-pixel margin. It is
            ' shared out by fixed weights over 953. For example, a grid 1000 wide with a 40-wide
            ' header gives 940, so column 0 gets 940/953*50, about 49.
            Dim intTotalWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
            .Columns(0).Width = (intTotalWidth / 953) * 50
            .Columns(1).Width = (intTotalWidth / 953) * 120
            .Columns(2).Width = (intTotalWidth / 953) * 50
            .Columns(3).Width = (intTotalWidth / 953) * 120
            .Columns(4).Width = (intTotalWidth / 953) * 50
            .Columns(5).Width = (intTotalWidth / 953) * 70
            .Columns(6).Width = (intTotalWidth / 953) * 70
            .Columns(7).Width = (intTotalWidth / 953) * 70
            .Columns(8).Width = (intTotalWidth / 953) * 70
            .Columns(9).Width = (intTotalWidth / 953) * 70
            .Columns(10).Width = (intTotalWidth / 953) * 70
            .Columns(11).Width = (intTotalWidth / 953) * 70
            .Columns(12).Width = (intTotalWidth / 953) * 70
            ' The ID column is kept but hidden.
            .Columns(13).Width = 0
        End With
    End Sub
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' A blank first cell on the active row disables both edit and delete. Otherwise each
            ' button needs rows, a selection and its own permission flag.
            Dim strID As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            If strID <> "" Then
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
#End Region

#Region "Load Danh Dong"
    Private Sub LoadCities()
        Dim objCities As New clsCities_BUS
        Try
            ' The empty condition returns every row. After rebinding, prcSetting re-applies button
            ' state for whatever row is now active.
            fps.DataSource = clsCities_BUS.LoadData("")
            prcSetting()
        Catch ex As System.Exception
            clsCommon.uMsgboxInfo("LoadNSNhanVien:: " & ex.Message)
        Finally
            objCities = Nothing
        End Try
    End Sub
    Private Sub LoadCitiesDK(ByVal strDieuKien As String)
        Try
            ' strDieuKien must be empty or begin with " AND ", as built in btnFind_Click.
            fps.DataSource = clsCities_BUS.LoadData(strDieuKien)
            prcSetting()
        Catch ex As System.Exception
            clsCommon.uMsgboxInfo("LoadNSNhanVienDK:: " & ex.Message)
        End Try
    End Sub
#End Region
End Class
