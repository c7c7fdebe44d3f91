' Lists hotel records for one agent and lets the user filter, add, edit and delete them. On load,
' the form fills the agent combo, loads the rows for the selected agent, sizes the columns, reads
' the three permission flags and sets the buttons. Every later refresh goes through
' btnTimKiem_Click: it builds a WHERE suffix that LoadData appends to a fixed join query. bload
' keeps combo changes from searching until loading is done.
Imports obvezo.DAL
Public Class frmDM_KhachSan
    ''' <summary>
    ''' strAgentCode is a parenthesised SQL list such as "('STA','ALS')", placed straight after
    ''' "CODE in".
    ''' </summary>
    Dim strUserName, strAgentCode, strFunctionCode As String
    ''' <summary>
    ''' Set once in Load from the user name and function code; prcSetting combines them with the
    ''' grid state.
    ''' </summary>
    Dim bThem, bSua, bxoa As Boolean

    ''' <summary>
    ''' Stays False while Load fills the combo, so SelectedIndexChanged does not run a search too
    ''' early.
    ''' </summary>
    Dim bload As Boolean = False

    Public Sub New(Optional ByVal UserName As String = "ADMIN", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    ''' <summary>
    ''' Add depends only on permission. Edit and Delete also need rows, a selection and a non-empty
    ''' column 0 (NAME) in the active row. VB And does not short-circuit, so GetValue runs even when
    ''' the sheet is empty, and any exception goes to uError.
    ''' </summary>
    Private Sub prcSetting()
        Try
            Me.btnThem.Enabled = bThem
            Me.btnSua.Enabled = bSua And Me.fps_Sheet1.RowCount > 0 And Me.fps_Sheet1.SelectionCount > 0 And Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 0) <> ""
            Me.btnXoa.Enabled = bxoa And Me.fps_Sheet1.RowCount > 0 And Me.fps_Sheet1.SelectionCount > 0 And Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 0) <> ""
        Catch ex As Exception
            uError("MainDM_KhachSan.prcSetting : " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Splits i (grid width minus row header minus 20) into 22 shares, 4+2+2+3+3+1+2+2+3 for
    ''' columns 0-8. For example, width 1000 and a header of 40 give i=940, so column 0 gets about
    ''' 170.9 and column 5 about 42.7.
    ''' </summary>
    Private Sub ColWidth()
        Try
            With Me.fps_Sheet1
                Dim i As Integer
                i = CInt(Me.fps.Width - .RowHeader.Columns(0).Width - 20)
                .Columns(0).Width = i / 22 * 4
                .Columns(1).Width = i / 22 * 2
                .Columns(2).Width = i / 22 * 2
                .Columns(3).Width = i / 22 * 3
                .Columns(4).Width = i / 22 * 3
                .Columns(5).Width = i / 22 * 1
                .Columns(6).Width = i / 22 * 2
                .Columns(7).Width = i / 22 * 2
                .Columns(8).Width = i / 22 * 3
                ' Column 9 is tblTC_KhachSan.ID, hidden but read by the edit and delete handlers.
                .Columns(9).Width = 0
            End With
        Catch ex As Exception
            uError("MainDM_KhachSan.ColWidth : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Takes no parameters so it can handle frm.save, and reruns the current search.
    ''' </summary>
    Private Sub TempsLoad()
        btnTimKiem_Click(Nothing, Nothing)
    End Sub
#Region " Data Process "
    ''' <summary>
    ''' strDK must begin with " AND" because it is appended after the join condition. Handlers rely
    ''' on the column order: index 3 is TENKS and index 9 is ID.
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)
        Dim obj As New clsDAL("SQLSERVER")

        Dim ds As New DataSet
        Try
            Dim sp As String
            sp = "SELECT NAME,NGAY,KHUVUC,TENKS,DIACHI,HANG,LOAIPHONG,GIA,GHICHU,tblTC_KhachSan.ID FROM tblTC_KhachSan,tblRC_Agents WHERE tblTC_KhachSan.Agent_Code = tblRC_Agents.CODE "
            sp = sp & strDK
            ds = obj.fcnExecQuery(sp, "tbl")
            Me.fps.DataSource = ds
        Catch ex As Exception
            uError("MainDM_KhachSan.LoadData : " & ex.Message)
        Finally
            ' Runs on both success and failure.
            obj = Nothing
            ds = Nothing
        End Try
    End Sub
#End Region

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmDM_KhachSan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only agents whose CODE is in strAgentCode are listed, and the combo's first
            ' selection drives the first load.
            subLoadComboData(Me.cboTKDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE in " & strAgentCode)
            ' Doubling single quotes keeps the value inside the string literal; this is the same
            ' agent filter the search uses, with no other fields.
            LoadData(" AND AGENT_CODE ='" & Replace(Convert.ToString(Me.cboTKDaiLy.SelectedValue), "'", "''") & "'")
            ColWidth()
            bThem = fcnQuyenThem(strUserName, strFunctionCode)
            bSua = fcnQuyenSua(strUserName, strFunctionCode)
            bxoa = fcnQuyenXoa(strUserName, strFunctionCode)
            Call prcSetting()
            ' An unchecked date picker means searches ignore dtNgay until the user ticks it.
            Me.dtNgay.Checked = False
            Me.fps_Sheet1.Columns.Item(-1).AllowAutoSort = True
            ' From here on, combo changes trigger searches.
            bload = True
        Catch ex As Exception
            uError("DM_KhachSan_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' -1 is passed for a new record. The grid refreshes only when the dialog raises save,
            ' which calls TempsLoad.
            Dim frm As New frmThemSua(-1, Me.strAgentCode)
            frm.Text = "Thêm mới thông tin khách sạn"
            AddHandler frm.save, AddressOf TempsLoad
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            uError("Them_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim id As Integer
            id = Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 9)
            Dim frm As New frmThemSua(id, Me.strAgentCode)
            frm.Text = "Sửa thông tin khách sạn"
            frm.ShowDialog()
            frm.Dispose()
            ' Refreshes after the dialog closes, whatever happened in it.
            Me.btnTimKiem.PerformClick()
        Catch ex As Exception
            uError("Sua_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub frmDM_KhachSan_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Call ColWidth()
    End Sub

    ''' <summary>
    ''' PerformClick does nothing on a disabled button, so the prcSetting rules also apply to
    ''' double-click.
    ''' </summary>
    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        Me.btnSua.PerformClick()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Call prcSetting()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim id As Integer
        Try
            Dim strTenKS As String = Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 3)
            If uQuestionYesNo("Bạn có muốn xóa khách sạn " + strTenKS + " đi không") = DialogResult.Yes Then
                id = Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 9)
                Dim obj As New clsTC_KhachSan(id, "tblTC_KhachSan")
                ' After a successful delete, it refreshes, confirms, then re-evaluates the buttons
                ' because the active row may have changed.
                If obj.Delete(Nothing, "") = True Then
                    Me.btnTimKiem.PerformClick()
                    uMsgboxInfo("Xóa thành công")
                    Me.prcSetting()
                End If
                obj = Nothing
            End If
        Catch ex As Exception
            uError("Xoa_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub cboTKDaiLy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTKDaiLy.SelectedIndexChanged
        If bload Then Me.btnTimKiem.PerformClick()
    End Sub

    ''' <summary>
    ''' Always filters by agent, then adds a contains-LIKE for each non-empty box, with N for
    ''' Unicode. For example, txtTen "Sao" adds " AND TENKS LIKE N'%Sao%'". Trim is used only for
    ''' the emptiness test; the untrimmed text goes into the pattern.
    ''' </summary>
    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Dim strDK As String

            strDK = " AND Agent_Code ='" & Replace(Convert.ToString(Me.cboTKDaiLy.SelectedValue), "'", "''") & "'"
            If Me.txtDiaChi.Text.Trim <> "" Then strDK = strDK & " AND DIACHI LIKE N'%" & Replace(Me.txtDiaChi.Text, "'", "''") & "%'"
            If Me.txtGhiChu.Text.Trim <> "" Then strDK = strDK & " AND GHICHU LIKE N'%" & Replace(Me.txtGhiChu.Text, "'", "''") & "%'"
            If Me.txtGia.Text.Trim <> "" Then strDK = strDK & " AND GIA LIKE N'%" & Replace(Me.txtGia.Text, "'", "''") & "%'"
            If Me.txtHang.Text.Trim <> "" Then strDK = strDK & " AND HANG LIKE N'%" & Replace(Me.txtHang.Text, "'", "''") & "%'"
            If Me.txtLoaiPhong.Text.Trim <> "" Then strDK = strDK & " AND LOAIPHONG LIKE N'%" & Replace(Me.txtLoaiPhong.Text, "'", "''") & "%'"
            If Me.txtTen.Text.Trim <> "" Then strDK = strDK & " AND TENKS LIKE N'%" & Replace(Me.txtTen.Text, "'", "''") & "%'"
            If Me.txtKhuVuc.Text.Trim <> "" Then strDK = strDK & " AND KHUVUC LIKE N'%" & Replace(Me.txtKhuVuc.Text, "'", "''") & "%'"
            ' Both sides are converted with style 103 (dd/mm/yyyy), matching the Format pattern,
            ' so NGAY is compared as a date.
            If Me.dtNgay.Checked Then strDK = strDK & " AND Convert(datetime,NGAY,103) = convert(datetime,'" & _
            Format(Me.dtNgay.Value.Date, "dd/MM/yyyy") & "',103)"

            LoadData(strDK)
            Call prcSetting()
        Catch ex As Exception
            ' Errors here show an info box instead of going to uError.
            uMsgboxInfo("TimKiem_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in any of the seven filter boxes runs the search.
    ''' </summary>
    Private Sub txtTen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiaChi.KeyDown, txtGhiChu.KeyDown, txtGia.KeyDown, txtHang.KeyDown, txtKhuVuc.KeyDown, txtLoaiPhong.KeyDown, txtTen.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnTimKiem.PerformClick()
        End If
    End Sub
End Class
