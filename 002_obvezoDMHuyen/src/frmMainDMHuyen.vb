' Lists districts from the vwHuyen_Tinh view in a FarPoint Spread grid and offers add, edit,
' delete, status filtering and search over them. Add, edit and delete rights come from clsRight
' and are applied to the buttons by prcSetting, which runs again after every load and selection
' change. The filter combo and the save event raised by frmUpdate both go through loc, which picks
' a WHERE condition and hands it to loadData. colwidth shares the grid width out in eighteenths on
' load and on each resize.
Option Strict On

Public Class frmMainDMHuyen
    Dim strUserName, strFunctionCode As String
    Dim blnThem, blnSua, blnXoa As Boolean
    ''' <summary>
    ''' The user name and function code are the keys for every clsRight lookup, and the user name is
    ''' passed on to frmUpdate when adding or editing.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "TESTUSER", Optional ByVal FunctionCode As String = "08.04")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
    End Sub

#Region "Form Private"
    ''' <summary>
    ''' The seven visible columns take 3+3+3+2+3+2+2 = 18 eighteenths; for a 1000-wide grid with a
    ''' 40-wide row header, GridWidth is 940 and a three-share column gets about 156.7.
    ''' </summary>
    Private Sub colwidth()
        Try
            Dim GridWidth As Integer = CInt(Me.fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20)
            ' ID and TinhID stay in the grid at zero width, so the edit and delete handlers can
            ' still read the record ID from column 0.
            fps_Sheet1.Columns(0).Width = 0
            fps_Sheet1.Columns(1).Width = CSng(GridWidth / 18 * 3)
            fps_Sheet1.Columns(2).Width = CSng(GridWidth / 18 * 3)
            fps_Sheet1.Columns(3).Width = CSng(GridWidth / 18 * 3)
            fps_Sheet1.Columns(4).Width = CSng(GridWidth / 18 * 2)
            fps_Sheet1.Columns(5).Width = CSng(GridWidth / 18 * 3)
            fps_Sheet1.Columns(6).Width = CSng(GridWidth / 18 * 2)
            fps_Sheet1.Columns(7).Width = CSng(GridWidth / 18 * 2)
            fps_Sheet1.Columns(8).Width = 0
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.Colwith()::" + ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            btnThem.Enabled = blnThem
            ' Column 1 holds TenTinh, so an empty value means there is no real active row, and
            ' edit and delete are then disabled whatever the rights say.
            Dim TT As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1).Trim
            If TT <> "" Then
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

    Private Sub loc()
        Try
            ' Index 1 shows only records in use, index 2 only records not in use, and any other
            ' index shows all; the condition tests the view's TTSuDung column, not the Có/Không
            ' text produced in the SELECT.
            If Me.cboLoc.SelectedIndex = 1 Then
                Call loadData("TTSuDung = 1")
            ElseIf Me.cboLoc.SelectedIndex = 2 Then
                Call loadData("TTSuDung = 0")
            Else
                Call loadData("")
            End If
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.loc" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' strDieuKien is a raw SQL condition with no WHERE keyword; an empty string loads every row.
    ''' </summary>
    Private Sub loadData(ByVal strDieuKien As String)
        Try
            Dim dtsData As DataSet
            Dim Dal As obvezo.clsDAL = New obvezo.clsDAL("SQLSERVER")
            dtsData = New DataSet
            Dim strSQL As String

            strSQL = "SELECT ID,TenTinh,TenHuyen,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung,TinhID FROM  vwHuyen_Tinh "
            If strDieuKien.Length > 0 Then strSQL &= " WHERE " & strDieuKien
            ' Sorting by TinhID keeps each province's districts together in the grid.
            strSQL &= " ORDER BY TinhID"
            dtsData = Dal.fcnExecQuery(strSQL, "tbl")
            Me.fps.DataSource = dtsData
            ' Binding a new result can move the active row, so the button state is worked out
            ' again here.
            Call prcSetting()
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.loadData" + ex.Message)
        End Try
    End Sub
#End Region

#Region "Các thủ tục sự kiện"
    Private Sub DMHuyen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Setting the index to 0 raises SelectedIndexChanged if the index changes, and that
            ' handler fills the grid through loc.
            Me.cboLoc.SelectedIndex = 0
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            Call prcSetting()
            Call colwidth()
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.DMHuyen_Load" + ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Close()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' ID 0 opens frmUpdate for a new record; its save event is wired to loc, so the grid
            ' reloads with the current filter once the record is saved.
            Dim frm As New frmUpdate(0, strUserName)
            frm.Text = "Thêm thông tin Quận/Huyện/Thị xã"
            frm.chkTTSuDung.Checked = True
            AddHandler frm.save, AddressOf loc
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.Them_click" + ex.Message)
        End Try
    End Sub

    Private Sub frmMainDMHuyen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Call colwidth()
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' CInt fails when the active row has no ID, and the Catch reports the error.
            Dim i As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))
            Dim frm As New frmUpdate(i, strUserName)
            frm.Text = "Sửa thông tin Quận/Huyện/Thị xã"
            AddHandler frm.save, AddressOf loc
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.Sua" + ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs)
        btnSua.PerformClick()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim hID As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))
            'Kiem tra xem co du lieu lein quan chua
            Dim strSQL As String = "SELECT ID FROM tblKH_KhachHang where HuyenID = " & hID & "UNION SELECT ID FROM tblNS_NhanVien where HuyenID = " & hID
            Dim dtsTon As New DataSet
            Dim Dal As New obvezo.clsDAL("SQLSERVER")
            dtsTon = Dal.fcnExecQuery(strSQL, "tbl")
            If dtsTon.Tables(0).Rows.Count > 0 Then
                clsCommon.uMsgboxInfo("Có dữ liệu liên quan. Không thể xóa")
                Exit Sub
            End If

            ' Column 2 is TenHuyen, shown in the confirmation question.
            Dim strTenHuyen As String = Me.fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 2)
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa quận(huyện/thị xã) " + strTenHuyen + " không?") = DialogResult.Yes Then
                Dim objDMHuyen As New obvezo.clsDM_Huyen(hID, "tblDM_Huyen")
                objDMHuyen.Delete(Nothing, "")
                ' Reloading through loc keeps the status filter that was active before the delete.
                Call loc()
            End If
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.Xoa" + ex.Message)
        End Try
    End Sub

    Private Sub cboLoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLoc.SelectedIndexChanged
        Call loc()
    End Sub

    Private Sub btnTimkiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimkiem.Click
        Try
            Using frm As New frmTimKiem
            frm.ShowDialog()
            ' The inputs are read before DialogResult is checked, so a cancelled dialog loads
            ' nothing.
            Dim tukhoa As String = frm.txtTuKhoa.Text.Trim
            ' A province value of 0 is treated as no province chosen.
            Dim strTinh As Integer = CInt(frm.cboTinh.SelectedValue)
            If frm.DialogResult = DialogResult.OK Then
                ' Exactly one of the four branches runs for a confirmed search: in the first two a
                ' filled keyword is replaced by its LIKE condition, so the later tests on an empty
                ' keyword are false.
                If strTinh = 0 And tukhoa <> "" Then
                    'Tìm theo từ khóa
                    tukhoa = "TenHuyen LIKE N'%" & frm.txtTuKhoa.Text.Replace("'", "''") & "%'"
                    Call loadData(tukhoa)
                End If
                If tukhoa <> "" And strTinh > 0 Then
                    'Tìm theo từ khóa và tỉnh
                    tukhoa = "TenHuyen LIKE N'%" & frm.txtTuKhoa.Text.Replace("'", "''") & "%'" + "And TinhID = " & strTinh
                    Call loadData(tukhoa)
                End If
                If tukhoa = "" And strTinh = 0 Then
                    'Load all
                    Call loadData(tukhoa)
                End If
                If tukhoa = "" And strTinh > 0 Then
                    'Tìm theo tỉnh
                    tukhoa = "TinhID = " & strTinh
                    Call loadData(tukhoa)
                End If
            End If
            End Using
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.TimKiem_click" + ex.Message)
        End Try
    End Sub

    Private Sub frmMainDMHuyen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Ctrl+F opens the same search dialog as the search button.
            If e.Control And e.KeyCode = Keys.F Then 'Ctrl + F là Tìm kiếm
                btnTimkiem.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.DMHuyen_KeyDown" + ex.Message)
        End Try
    End Sub

    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            ' Going through the delete button keeps the same reference check and confirmation as a
            ' click.
            If e.KeyCode = Keys.Delete Then btnXoa.PerformClick()
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.fps_KeyDown" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A double-click on a cell opens the same editor as the edit button, for the active row.
    ''' </summary>
    Private Sub fps_CellDoubleClick1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        btnSua.PerformClick()
    End Sub
#End Region
End Class
