' A Windows Forms screen that lists provinces from tblDM_Tinh in a FarPoint Spread grid and lets
' the user add, edit, delete and search them. On load it reads the user's add, edit and delete
' rights for the function code, then fills the grid. The filter combo, the search dialog and the
' update form's save event all lead back to loadData, which rebuilds the query and then calls
' prcSetting to recheck the edit and delete buttons. Edit and delete take the ID from hidden
' column 0 of the active row, and delete first checks dependent tables.
Option Explicit On 
Imports obvezo.DAL
Imports System.Windows.Forms

Public Class frmMainDMTinh
    Inherits System.Windows.Forms.Form
    Dim strUserName As String
    Dim strFunctionCode As String
    ''' <summary>
    ''' blnThem is used only once, on load; blnSua and blnXoa are read again by prcSetting, so the
    ''' buttons are never enabled beyond the user's rights.
    ''' </summary>
    Dim blnThem As Boolean
    Dim blnSua As Boolean
    Dim blnXoa As Boolean

    ''' <summary>
    ''' These defaults are used when the form is built without arguments; the user name also goes to
    ''' frmUpdate.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "TESTUSER", Optional ByVal FunctionCode As String = "08.04")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub colwidth()
        Try
            ' n is the usable width. Columns 1 to 6 split it in 15 parts (3,3,2,3,2,2), and ID
            ' column 0 is hidden. For example, width 800 and header 35 give n = 745 and n/15 ≈
            ' 49.67, so columns 1, 2 and 4 get about 149 and the others about 99.
            Dim n As Int32 = (fpsDMTinh.Width - fpsDMTinh_Sheet1.RowHeader.Columns(0).Width - 20)
            fpsDMTinh_Sheet1.Columns(0).Width = 0
            fpsDMTinh_Sheet1.Columns(1).Width = (n / 15) * 3
            fpsDMTinh_Sheet1.Columns(2).Width = (n / 15) * 3
            fpsDMTinh_Sheet1.Columns(3).Width = (n / 15) * 2
            fpsDMTinh_Sheet1.Columns(4).Width = (n / 15) * 3
            fpsDMTinh_Sheet1.Columns(5).Width = (n / 15) * 2
            fpsDMTinh_Sheet1.Columns(6).Width = (n / 15) * 2
        Catch ex As Exception
            clsCommon.uError("MainDMTinh.colwidth " & ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Edit and delete are allowed only when the active row has a non-empty name, rows
            ' exist, something is selected and the user has the matching right.
            Dim codeText As String = fpsDMTinh_Sheet1.GetText(fpsDMTinh_Sheet1.ActiveRowIndex, 1).Trim
            If codeText <> "" Then
                btnSua.Enabled = fpsDMTinh_Sheet1.Rows.Count > 0 And fpsDMTinh_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fpsDMTinh_Sheet1.Rows.Count > 0 And fpsDMTinh_Sheet1.SelectionCount > 0 And blnXoa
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

    Private Sub loc()
        Try
            ' Index 1 shows provinces in use. Index 2 shows those not in use, including null
            ' status. Any other index loads every row.
            If cboLoc.SelectedIndex = 1 Then
                loadData("TTSuDung = 1")
            ElseIf cboLoc.SelectedIndex = 2 Then
                loadData("TTSuDung = 0 or TTSuDung is null ")
            Else : loadData("")

            End If
        Catch ex As Exception
            clsCommon.uError("MainDMTinh.loc " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' strDieuKien is raw SQL placed after WHERE, and an empty string means no filter. The CASE
    ''' shows 1 as 'Có' and anything else, null included, as 'Không'.
    ''' </summary>
    Private Sub loadData(ByVal strDieuKien As String)
        Try
            Dim objAccess As clsDAL = New clsDAL("SQLSERVER")
            Dim tbl As New DataSet
            Dim strSQL As String = "SELECT ID,TenTinh,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung FROM  tblDM_Tinh "
            If (strDieuKien.Length > 0) Then
                strSQL &= " WHERE " & strDieuKien
            End If
            tbl = objAccess.fcnExecQuery(strSQL, "tbl")
            fpsDMTinh.DataSource = tbl
            ' Rebinding can change the active row, so the button state is checked again.
            prcSetting()
        Catch ex As Exception
            clsCommon.uError("MainDMTinh.loadData " & ex.Message)
        End Try
    End Sub

    'Load du lieu khi form dc load
    Private Sub DMTinh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The rights are read before loadData, because prcSetting inside it needs blnSua and
            ' blnXoa.
            Me.cboLoc.SelectedIndex = 0
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            btnThem.Enabled = blnThem
            btnSua.Enabled = blnSua
            btnXoa.Enabled = blnXoa

            loadData("")
            colwidth()
        Catch ex As Exception
            clsCommon.uError("MainDMTinh.DMTinh_Load " & ex.Message)
        End Try
    End Sub

    'Su kien khi click nut thoat
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    'Vào frmUpdate để thêm thông tin Tỉnh
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' Here 0 is passed where edit passes the row's ID.
            Dim frm As New frmUpdate(0, strUserName)
            frm.Text = "Thêm thông tin tỉnh/thành phố"
            frm.chkTTSuDung.Checked = True
            ' loc runs on each save, so the grid reloads with the current filter while the dialog
            ' is still open.
            AddHandler frm.save, AddressOf loc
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
            ' The cell text is converted to Integer on its own. If the text is not numeric, the
            ' conversion throws and the catch below shows the message.
            Dim ID As Integer = fpsDMTinh_Sheet1.GetText(fpsDMTinh_Sheet1.ActiveRowIndex, 0)
            Dim frm As New frmUpdate(ID, strUserName)
            frm.Text = "Sửa thông tin tỉnh/thành phố"
            AddHandler frm.save, AddressOf loc
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMTinh.Sua" & ex.Message)
        End Try
    End Sub

    Private Sub fpsDMTinh_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsDMTinh.CellDoubleClick
        ' PerformClick raises Click only while the button is enabled, so double-clicking a row
        ' respects the edit rights.
        btnSua.PerformClick()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim ID As Integer = fpsDMTinh_Sheet1.GetText(fpsDMTinh_Sheet1.ActiveRowIndex, 0)
            ' If any district, customer or employee row refers to this province, the delete is
            ' blocked.
            Dim strSql As String = "SELECT ID FROM tblDM_Huyen where TinhID = " & ID & "UNION SELECT ID FROM tblKH_KhachHang where TinhID = " & ID & "UNION SELECT ID FROM tblNS_NhanVien where TinhID = " & ID
            Dim tbl As New DataSet
            Dim objAccess As New clsDAL("SQLSERVER")
            tbl = objAccess.fcnExecQuery(strSql, "tbl")
            If tbl.Tables(0).Rows.Count > 0 Then
                clsCommon.uMsgboxInfo(" Có dữ liệu liên quan. Không thể xóa!")
                Exit Sub
            End If
            Dim strName As String = fpsDMTinh_Sheet1.GetText(fpsDMTinh_Sheet1.ActiveRowIndex, 1)
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa tỉnh/thành [" & strName & "] không?") = DialogResult.Yes Then
                Dim objDelete As clsDM_Tinh = New clsDM_Tinh(ID, "tblDM_Tinh")
                objDelete.Delete(Nothing, "")
                ' The grid reloads with the current filter, not the last search.
                loc()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMTinh.Xoa" & ex.Message)
        End Try
    End Sub

    Private Sub cboLoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLoc.SelectedIndexChanged
        ' Changing the filter reloads the grid from the database.
        loc()
    End Sub

    Private Sub btnTimkiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimkiem.Click
        Try
            Using frm As New frmTimKiem
            frm.ShowDialog()
            If (frm.DialogResult = Windows.Forms.DialogResult.OK) Then
                ' Single quotes are doubled, and N'' keeps the keyword in Unicode. For example,
                ' the keyword Hà gives TenTinh LIKE N'%Hà%'. The search ignores the filter combo.
                Dim strDieuKien As String = "TenTinh LIKE N'%" & Replace(frm.txtTuKhoa.Text, "'", "''") & "%'"
                loadData(strDieuKien)
            End If
            End Using
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMTinh.TimKiem_Click" & ex.Message)
        End Try
    End Sub

    Private Sub frmMainDMTinh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Ctrl+F opens the search the same way the search button does.
            If e.Control And e.KeyCode = Keys.F Then
                btnTimkiem.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMTinh.MainDMTinh_KeyDown" & ex.Message)
        End Try
    End Sub

    Private Sub fpsDMTinh_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsDMTinh.SelectionChanged
        ' Each selection change rechecks whether edit and delete are allowed.
        prcSetting()
    End Sub

    Private Sub fpsDMTinh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpsDMTinh.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                ' The Delete key goes through btnXoa, so the disabled state, the dependency check
                ' and the confirmation all still apply.
                btnXoa.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMTinh.MainDMTinh_KeyDown" & ex.Message)
        End Try
       
    End Sub
End Class
