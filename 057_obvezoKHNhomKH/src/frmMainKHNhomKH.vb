' A Windows form that lists the rows of tblKH_NhomKH belonging to the agent codes given to it, and
' lets the user search, add, edit or delete them. On load, clsRight supplies three permission
' flags that enable the buttons. Later, prcSetting combines those flags with the current grid
' selection. Every refresh goes through loadData, which rebinds the grid and then reapplies column
' widths and button states. Adding and editing happen in a frmUpdate dialog, and the list is
' reloaded afterwards.
Imports obvezo.DAL
Public Class frmMainKHNhomKH
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' AgentCodeQuerry is appended directly after " Agent_Code IN ", so it must already be a
    ''' parenthesised, quoted SQL list such as the default ('ALS').
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ANNV", _
                               Optional ByVal FunctionCode As String = "08.04", _
                               Optional ByVal AgentCodeQuerry As String = "('ALS')")

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCodeQuerry

    End Sub

#End Region
#Region "Khai bao bien"
    Dim strUserName As String
    Dim strFunctionCode As String
    Dim strAgentCode As String
    ''' <summary>
    ''' These flags are set once in Load and never recomputed, so a selection change can never
    ''' enable a button the user's rights disallow.
    ''' </summary>
    Dim blnThem, blnSua, blnXoa As Boolean
#End Region

#Region "Khai bao ham"
    Private Sub colwidth()
        Try
            ' Columns 1 to 7 share the usable width in the ratio 2:3:4:3:2:3:2, which totals 19;
            ' for example, w = 950 gives 100, 150, 200, 150, 100, 150 and 100. Columns 0 (ID) and
            ' 8 (Agent_Code) get zero width but stay readable through GetText.
            Dim w As Integer = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            fps_Sheet1.Columns(0).Width = 0
            fps_Sheet1.Columns(1).Width = w / 19 * 2
            fps_Sheet1.Columns(2).Width = w / 19 * 3
            fps_Sheet1.Columns(3).Width = w / 19 * 4
            fps_Sheet1.Columns(4).Width = w / 19 * 3
            fps_Sheet1.Columns(5).Width = w / 19 * 2
            fps_Sheet1.Columns(6).Width = w / 19 * 3
            fps_Sheet1.Columns(7).Width = w / 19 * 2
            fps_Sheet1.Columns(8).Width = 0

        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: colwidth" & ex.Message)
        End Try
    End Sub
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The active row's column-1 code decides the button state; a blank code disables
            ' editing and deleting whatever the user's rights are.
            Dim strDK As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1).Trim
            If strDK <> "" Then
                btnSua.Enabled = (fps_Sheet1.Rows.Count > 0) And (fps_Sheet1.SelectionCount > 0) And blnSua
                btnXoa.Enabled = (fps_Sheet1.Rows.Count > 0) And (fps_Sheet1.SelectionCount > 0) And blnXoa
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If

        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: prcSetting " & ex.Message)
        End Try
    End Sub
    Private Sub loadData(ByVal strDieuKien As String)
        Try
            Dim objDAL As New clsDAL("SQLSERVER")
            Dim ds As New DataSet
            Dim sql As String
            ' The column order here fixes the indices used elsewhere: ID is column 0, MaNhom is
            ' column 1 and Agent_Code is column 8.
            sql = "SELECT ID,MaNhom,TenNhom,Ghichu,NguoiNhap,NgayNhap,NguoiSua,NgaySua,Agent_Code FROM  tblKH_NhomKH"
            ' An empty condition loads every row with no WHERE clause.
            If strDieuKien.Length > 0 Then
                sql &= " WHERE " & strDieuKien
            End If
            ds = objDAL.fcnExecQuery(sql, "tbl")

            ' Rebinding replaces the grid contents, so widths and button states are reapplied
            ' afterwards.
            fps.DataSource = ds
            colwidth()
            prcSetting()
        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: LoadData " & ex.Message)
        End Try
    End Sub

#End Region
#Region "Khai bao su kien form"
    Private Sub loc()
        ' loc is a parameterless reload, which lets it serve as the handler for frmUpdate's save
        ' event.
        LoadData(" Agent_Code IN " & strAgentCode)
    End Sub
    Private Sub DMTinh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            btnThem.Enabled = blnThem
            btnSua.Enabled = blnSua
            btnXoa.Enabled = blnXoa

            LoadData(" Agent_Code IN " & strAgentCode)
        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: DMTinh_Load " & ex.Message)

        End Try
    End Sub

    Private Sub frmMainDMTinh_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        colwidth()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' An id of 0 is passed for a new record, and the grid is refreshed through the save
            ' event rather than after the dialog closes.
            Dim frm As New frmUpdate(0, strUserName, strAgentCode)
            AddHandler frm.save, AddressOf loc
            frm.Text = "Thêm mới nhóm khách hàng"
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: Them_click " & ex.Message)
        End Try
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' The ID comes from hidden column 0; a blank value makes CInt throw, and the Catch
            ' below handles it.
            Dim id As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))
            Dim frm As New frmUpdate(id, strUserName, strAgentCode)
            frm.Text = "Sửa thông tin nhóm khách hàng"

            frm.ShowDialog()
            frm.Dispose()
            ' The grid reloads after the dialog closes, whether or not anything was saved.
            LoadData(" Agent_Code IN " & strAgentCode)

        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: Sua_click " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' PerformClick raises Click only when the button is enabled, so a double-click obeys the
        ' same rights and selection rules as the button.
        btnSua.PerformClick()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try

            Dim id As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))
            Dim key As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)

            'kiem tra du lieu lien quan
            Dim ds As New DataSet
            ' Deletion is blocked if any customer row references this group's code in MaNhomKH.
            ' Quotes are doubled, so a code like O'K is searched as O''K.
            Dim sql As String = "SELECT ID FROM tblKH_KhachHang where MaNhomKH = '" & Replace(key, "'", "''") & "'"
            Dim objDAL As New clsDAL("SQLSERVER")
            ds = objDAL.fcnExecQuery(sql, "tbl")

            If ds.Tables(0).Rows.Count > 0 Then
                clsCommon.uMsgboxInfo(" Có dữ liệu liên quan. Không thể xóa!")
                Exit Sub
            End If

            Dim ten As String
            ten = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa nhóm khách hàng [" & ten & "] không?") = DialogResult.Yes Then
                ' The record is deleted by its ID, and loc then reloads the filtered list.
                Dim objID As New clsKH_NhomKH(id, "tblKH_NhomKH")
                objID.Delete(Nothing, "")
                Me.loc()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("MainDMTinh.Xoa" & ex.Message)
        End Try
    End Sub

    Private Sub btnTimkiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimkiem.Click
        Try
            Dim frm As New frmTimKiem()

            frm.ShowDialog()
            If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The keyword can match anywhere in TenNhom, but results stay limited to the
                ' form's agent codes; cancelling the dialog leaves the grid as it was.
                Dim strDK As String = "TenNhom LIKE '%" & Replace(frm.txtTuKhoa.Text, "'", "''") & "%' and Agent_Code IN " & strAgentCode
                Call Me.LoadData(strDK)

            End If
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: TimKiem_click " & ex.Message)
        End Try
    End Sub

    Private Sub frmMainDMTinh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.Control And e.KeyCode = Keys.F Then
                btnTimkiem.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: MainDMTinh_KeyDown " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        ' Each change of selection recomputes the button states against the stored rights.
        prcSetting()
    End Sub


#End Region

End Class
