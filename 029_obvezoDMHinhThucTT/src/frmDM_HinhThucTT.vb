' Maintains the list of payment-form categories stored in tblDM_LoaiHinhTT and shows it in a
' Spread grid. On load it reads the user's add, edit and delete rights for the function code,
' enables the buttons to match, loads every row and sizes the columns. Filtering, searching,
' adding, editing and deleting all end by reloading the grid through loadData, either directly or
' through loc, which re-applies the combo filter. prcSetting keeps the edit and delete buttons in
' step with the active row and the rights flags.
Imports obvezo.DAL

Public Class frmDM_HinhThucTT

    ''' <summary>
    ''' With no arguments the defaults are used; both values are kept for the rights checks in Load,
    ''' and the user name is also passed to the edit dialog.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USERDEMO", Optional ByVal FunctionCode As String = "08.04")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub

    Dim strUserName As String
    Dim strFunctionCode As String
    ''' <summary>
    ''' These flags are set once in Load; prcSetting reads blnSua and blnXoa again, so a selection
    ''' change can never enable a button the user has no right to.
    ''' </summary>
    Dim blnThem As Boolean
    Dim blnSua As Boolean
    Dim blnXoa As Boolean

    Private Sub colwidth()
        Try
            Dim Size As Integer
            ' The usable width is split into 15 shares (3+3+2+3+2+2). For example, a grid 820 wide
            ' with a 40 wide row header gives 760, so a 3-share column gets 152 and a 2-share
            ' column about 101.
            Size = fpsDMTinh.Width - fpsDMTinh_Sheet1.RowHeader.Columns(0).Width - 20
            ' Column 0 holds the ID. It is hidden but still read by the edit and delete handlers.
            fpsDMTinh_Sheet1.Columns(0).Width = 0
            fpsDMTinh_Sheet1.Columns(1).Width = Size / 15 * 3
            fpsDMTinh_Sheet1.Columns(2).Width = Size / 15 * 3
            fpsDMTinh_Sheet1.Columns(3).Width = Size / 15 * 2
            fpsDMTinh_Sheet1.Columns(4).Width = Size / 15 * 3
            fpsDMTinh_Sheet1.Columns(5).Width = Size / 15 * 2
            fpsDMTinh_Sheet1.Columns(6).Width = Size / 15 * 2
        Catch ex As Exception
            clsCommon.uError("MainDMTinh.colwidth " & ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Dim strItemCode As String
        Try
            Cursor.Current = Cursors.WaitCursor
            strItemCode = fpsDMTinh_Sheet1.GetText(fpsDMTinh_Sheet1.ActiveRowIndex, 1).Trim
            ' An empty name in the active row means no real row is selected, for example when the
            ' grid is empty, so both buttons are turned off.
            If strItemCode <> "" Then
                btnSua.Enabled = fpsDMTinh_Sheet1.Rows.Count > 0 And fpsDMTinh_Sheet1.SelectionCount > 0 And blnSua = True
                btnXoa.Enabled = fpsDMTinh_Sheet1.Rows.Count > 0 And fpsDMTinh_Sheet1.SelectionCount > 0 And blnXoa = True
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub loc()
        Try
            ' Index 1 shows rows in use and index 2 shows rows not in use, counting NULL as not in
            ' use. Any other index applies no filter.
            If cboLoc.SelectedIndex = 1 Then
                loadData("TTSuDung = 1")
            Else
                If cboLoc.SelectedIndex = 2 Then
                    loadData("TTSuDung = 0 or TTSuDung is null ")
                Else
                    loadData("")
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainDM_LoaiHinhTT.loc " & ex.Message)
        End Try
    End Sub
    Private Sub loadData(ByVal strDieuKien As String)

        Try
            'Tao ket noi (kiem tra)
            Dim mDAL As New clsDAL("SQLSERVER")
            Dim mDS As New DataSet
            Dim mSQL As String
            ' TTSuDung is turned into display text for the grid, but a WHERE condition still tests
            ' the raw column. Conditions are appended unescaped, so callers must quote their own
            ' values.
            mSQL = "SELECT ID,TenLoaiHinh,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung FROM  tblDM_LoaiHinhTT "

            If strDieuKien.Length > 0 Then mSQL &= " WHERE " & strDieuKien
            mDS = mDAL.fcnExecQuery(mSQL, "tbl")
            fpsDMTinh.DataSource = mDS
            ' Runs after binding so the buttons reflect the new active row.
            prcSetting()
        Catch ex As Exception
            clsCommon.uError("MainDMLoaiHinhTT.loadData " & ex.Message)
        End Try
    End Sub

    Private Sub DM_LoaiHinhTT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Setting the index can already raise SelectedIndexChanged and load the data before
            ' the rights are read. The loadData below repeats the load with the correct flags.
            cboLoc.SelectedIndex = 0
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            btnThem.Enabled = blnThem
            btnSua.Enabled = blnSua
            btnXoa.Enabled = blnXoa
            loadData("")
            colwidth()
        Catch ex As Exception
            clsCommon.uError("DM_LoaiHinhTT.DM_LoaiHinhTT_Load : " & ex.Message)
        End Try

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Dim frm As frmUpdate
            ' A new record is opened with ID 0, while the edit handler passes the row's ID.
            frm = New frmUpdate(0, strUserName)
            frm.chkTTSuDung.Checked = True
            frm.Text = "Thêm mới loại hình thanh toán"
            ' The dialog's save event is wired to loc, so the grid reloads with the current filter
            ' after saving.
            AddHandler frm.save, AddressOf loc 'Them handle
            frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            clsCommon.uError("Update.Them_Click " & ex.Message)
        End Try

    End Sub

    Private Sub frmMainDMTinh_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        colwidth()
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim lngID As Integer
            ' The text from the hidden ID column is converted implicitly to an Integer. Empty text
            ' throws and is reported by the Catch.
            lngID = fpsDMTinh_Sheet1.GetText(fpsDMTinh_Sheet1.ActiveRowIndex, 0)
            Dim frm As New frmUpdate(lngID, strUserName)
            frm.Text = "Sửa loại hình thanh toán"
            AddHandler frm.save, AddressOf loc
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDM_LoaiHinhTT.Sua" & ex.Message)
        End Try
    End Sub
    Private Sub fpsDMTinh_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsDMTinh.CellDoubleClick
        ' PerformClick only raises Click on a button that can be selected, so double-clicking
        ' respects the edit button's enabled state.
        btnSua.PerformClick()
    End Sub
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim lngID As Integer
            lngID = fpsDMTinh_Sheet1.GetText(fpsDMTinh_Sheet1.ActiveRowIndex, 0)
            Dim strTen As String
            strTen = fpsDMTinh_Sheet1.GetText(fpsDMTinh_Sheet1.ActiveRowIndex, 1)
            ' The user confirms by name before the record is deleted. loc then reloads the grid
            ' with the current filter.
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa hình thức thanh toán [" & strTen & "] không?") = Windows.Forms.DialogResult.Yes Then
                Dim obj As New clsDM_LoaiHinhTT(lngID, "tblDM_LoaiHinhTT")
                obj.Delete(Nothing, "")
                loc()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDM_LoaiHinhTT.Xoa" & ex.Message)
        End Try
    End Sub

    Private Sub cboLoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLoc.SelectedIndexChanged
        loc()
    End Sub

    Private Sub btnTimkiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimkiem.Click
        Try
            Dim frm As New frmTimKiem()
            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim strDieuKien As String
                ' Single quotes are doubled so the keyword stays inside the N'…' Unicode literal.
                ' The search replaces the combo filter until the combo changes.
                strDieuKien = "TenLoaiHinh LIKE N'%" & Replace(frm.txtTuKhoa.Text, "'", "''") & "%'"
                loadData(strDieuKien)
            End If
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDM_LoaiHinhTT.btnTimKiem_Click" & ex.Message)
        End Try
    End Sub

    Private Sub frmMainDMLoaiHinhTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Ctrl+F goes through the search button, so a disabled button also blocks the
            ' shortcut.
            If e.Control And (e.KeyCode = Keys.F) Then btnTimkiem.PerformClick()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMLoaiHinhTT.MainDMTinh_KeyDown" & ex.Message)
        End Try
    End Sub

    Private Sub fpsDMTinh_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsDMTinh.SelectionChanged
        prcSetting()
    End Sub

    Private Sub fpsDMLoaiHinhTT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpsDMTinh.KeyDown
        Try
            ' The Delete key reuses the delete button's confirmation and rights state.
            If e.KeyCode = Keys.Delete Then btnXoa.PerformClick()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMLoaiHinhTT.MainDMTinh_KeyDown" & ex.Message)
        End Try
    End Sub
End Class
