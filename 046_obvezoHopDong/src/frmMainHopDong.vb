' Manages contract records in one form: a grid of contracts joined with customer and employee
' names, a detail panel for adding or editing one contract, a search panel, and a printed list
' report. Load reads the user's rights, fills the agent combo and loads that agent's contracts.
' Then prcSetting sets the buttons, and it runs again after every change. Them and Sua set the
' mode flags that btnGhi reads to insert or update through clsKH_HopDong, and the hidden ID in
' grid column 14 ties each row to its record. Search and print build their filters as SQL text and
' append them to fixed queries, with every value passed through fcnSqlText.
Option Explicit On 
Imports obvezo.CustomerViewer
Imports obvezo.EmployViewer
Imports obvezo.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class frmMainHopDong

    ''' <summary>
    ''' Defaults apply when the form is opened without arguments. AgentCodeQuerry must be a
    ''' parenthesised list, because Load appends it directly after "Code in " to filter the agent
    ''' combo, and both viewer dialogs also receive it. UserName and FunctionCode select the rights
    ''' that gate the Sua, Xoa and Print buttons.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "user01", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCodeQuerry As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCodeQuerry
    End Sub

#Region " Common Local Variables "
    ''' <summary>
    ''' Rights flags. blnPrint starts True, but Load overwrites all four from clsRight before
    ''' prcSetting first reads them.
    ''' </summary>
    Private blnPrint As Boolean = True
    Private blnSua As Boolean
    Private blnXoa As Boolean
    Private blnThem As Boolean
    ''' <summary>
    ''' Mode flags set by btnThem_Click and btnSua_Click, which btnGhi_Click checks to choose
    ''' between inserting and updating. Setting one always clears the other.
    ''' </summary>
    Private blnCoThem As Boolean = False
    Private blnCoSua As Boolean = False
    Private strUserName As String
    Private strAgentCode As String
    Private strFunctionCode As String
    ''' <summary>
    ''' Stays False until Load has filled the agent combo, so selection changes raised during
    ''' filling do not start a search.
    ''' </summary>
    Private bload As Boolean = False
    ''' <summary>
    ''' Set only while fps_CellDoubleClick runs btnSua; a fps_SelectionChanged that sees it clears it.
    ''' </summary>
    Private bCellDoubleClick As Boolean = False
#End Region

#Region " Right Management "
    '&&% Menu Name=&Hợp đồng
    '&&% Menu Level=0
    '&&% Menu Caption=&Hợp đồng
    '&&% Menu Index=4
    '&&% Group Code=Menu

#End Region

#Region " Common Local Functions "

    '*********************************************************************
    ' Purpose: Chuan bi gia tri de dua vao cau lenh SQL
    ' Inputs:  Gia tri
    ' Outputs: Chuoi da thay dau nhay don
    '*********************************************************************
    Private Function fcnSqlText(ByVal objValue As Object) As String
        ' Doubles every single quote so the value can sit inside a '...' SQL literal, e.g. a'b
        ' becomes a''b. Nothing and DBNull give an empty string.
        If objValue Is Nothing OrElse IsDBNull(objValue) Then Return ""
        Return CStr(objValue).Replace("'", "''")
    End Function

    '*********************************************************************
    ' Purpose: Thay đổi bề rộng của cột
    ' Inputs:  True- Ẩn
    '          False- hiện
    ' Outputs: 
    '*********************************************************************
    Private Sub colWidth(Optional ByVal blnAnHien As Boolean = False)
        Try
            ' The detail panel counts as visible when the grid is exactly 300 wide, and the other
            ' handlers test fps.Width = 300 for that state.
            If blnAnHien = True Then
                ' With True the width toggles: a wide grid shrinks to 300, otherwise the grid
                ' fills the form minus 5 pixels. With False the grid is always narrowed so the
                ' panel can be edited.
                If Me.fps.Width > 300 Then
                    Me.btnShow.Text = "Hiện>>"
                    Me.fps.Width = 300
                Else
                    Me.btnShow.Text = "Ẩn<<"
                    Me.fps.Width = Me.Width - 5
                End If
            Else
                Me.btnShow.Text = "Hiện>>"
                Me.fps.Width = 300
            End If
        Catch ex As Exception
        End Try
    End Sub

    '*********************************************************************
    ' Purpose: Đưa dữ liệu vào spread
    ' Inputs:  Điều kiện
    ' Outputs: 
    '*********************************************************************
    Private Sub LoadData(ByVal strDK As String)
        Dim objdata As New DataSet
        Dim ocls As New clsDAL("SQLSERVER")

        Try
            ' The column order of this SELECT fixes the grid indexes used elsewhere: 0 SoHopDong,
            ' 1 TenKhachHang, 14 ID, 15 MaKhachHang, 16 MaNhanVien. The query has no WHERE, so
            ' strDK either starts with WHERE (search) or with AND. An AND joins the last ON
            ' clause, and for an inner join that filters rows just as a WHERE would.
            Dim strSQL As String = "SELECT dbo.tblKH_HopDong.SoHopDong," + _
                                   "dbo.tblKH_KhachHang.TenKhachHang,dbo.tblKH_HopDong.NgayKy, " + _
                                   "dbo.tblKH_HopDong.NgayHetHan,dbo.tblNS_NhanVien.TenNhanVien," + _
                                   "dbo.tblKH_HopDong.GiaTriHD,dbo.tblKH_HopDong.DaiDienDT,dbo.tblKH_HopDong.ChucVu," + _
                                   "dbo.tblKH_HopDong.NoiDungHD,dbo.tblKH_HopDong.GhiChu,dbo.tblKH_HopDong.NguoiNhap," + _
                                   "dbo.tblKH_HopDong.NgayNhap, dbo.tblKH_HopDong.NguoiSua,dbo.tblKH_HopDong.NgaySua," + _
                                   "dbo.tblKH_HopDong.ID,dbo.tblKH_KhachHang.MaKhachHang,dbo.tblNS_NhanVien.MaNhanVien " + _
                                   "FROM tblKH_HopDong INNER JOIN tblKH_KhachHang ON dbo.tblKH_HopDong.MaKhachHang = " + _
                                   "dbo.tblKH_KhachHang.MaKhachHang INNER JOIN tblNS_NhanVien ON " + _
                                   "dbo.tblKH_HopDong.MaNhanVien = dbo.tblNS_NhanVien.MaNhanVien"
            strSQL = strSQL & strDK
            objdata = ocls.fcnExecQuery(strSQL, "tbl")
            ' DataSource is assigned only after the query succeeds, so on an error the grid keeps
            ' its previous rows.
            fps.DataSource = objdata
        Catch ex As Exception
            uError("MainHopDong.LoadData : " & ex.Message)
        End Try
    End Sub

    '*********************************************************************
    ' Purpose: Đưa lên label
    ' Inputs:  ID
    ' Outputs: 
    '*********************************************************************
    Private Sub LoadDataToRight(ByVal intID As Integer)
        Dim objdata As New DataSet
        ' intID is the contract ID from hidden column 14, and the object built from it supplies
        ' every detail field below.
        Dim objHD As New clsKH_HopDong(intID, "tblKH_HopDong")
        Dim ocls As New clsDAL("SQLSERVER")

        Try
            txtSoHopDong.Text = objHD.SoHopDong
            txtMaKH.Text = objHD.MaKhachHang
            txtMaNV.Text = objHD.MaNhanVien
            dtNgayki.Value = objHD.NgayKy
            dtNgayHetHan.Value = objHD.NgayHetHan
            txtGiaTriHD.Text = objHD.GiatriHD
            txtDaiDienDT.Text = objHD.DaiDienDT
            txtChucVu.Text = objHD.ChucVu
            txtNoiDung.Text = objHD.NoiDungHD
            txtGhiChu.Text = objHD.Ghichu

            ' Names are not read from the contract object, so they are looked up by code. If no
            ' row matches, Rows(0) throws, uError reports it, and the fields already filled stay
            ' in place.
            Dim strSQL As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" + fcnSqlText(objHD.MaKhachHang) + "'"
            objdata = ocls.fcnExecQuery(strSQL, "tbl")
            txtTenKH.Text = objdata.Tables(0).Rows(0)(0)

            strSQL = "SELECT TenNhanVien FROM tblNS_NhanVien WHERE MaNhanVien =N'" + fcnSqlText(objHD.MaNhanVien) + "'"
            objdata = ocls.fcnExecQuery(strSQL, "tbl")
            txtTenNhanVien.Text = objdata.Tables(0).Rows(0)(0)
        Catch ex As Exception
            uError("MainHopDong.LoadDataToRight" & ex.Message)
        Finally
            objdata = Nothing
            objHD = Nothing
            ocls = Nothing
        End Try
    End Sub

    '*********************************************************************
    ' Purpose: Xóa textbox
    ' Inputs:  Không có đầu vào
    ' Outputs: 
    '*********************************************************************
    Private Sub DeleteRight()
        Try
            txtSoHopDong.Text = ""
            txtMaKH.Text = ""
            txtMaNV.Text = ""
            ' The date pickers cannot be blank, so they are reset to fixed default values instead.
            dtNgayki.Value = " 1 / 11 / 2007"
            dtNgayHetHan.Value = " 1 / 1 / 2009"
            txtGiaTriHD.Text = ""
            txtDaiDienDT.Text = ""
            txtChucVu.Text = ""
            txtNoiDung.Text = ""
            txtGhiChu.Text = ""
            txtTenKH.Text = ""
            txtTenNhanVien.Text = ""
        Catch ex As Exception
            uError("MainHopDong.DeleteRight : " + ex.Message)
        End Try
    End Sub

    '*********************************************************************
    ' Purpose: setting control
    ' Inputs:  Không có đầu vào
    ' Outputs: 
    '*********************************************************************
    Private Sub prcSetting()
        Try
            btnThem.Enabled = True
            ' Column 0 is SoHopDong. An empty value there is treated as no row selected, which
            ' disables edit, delete and print.
            Dim intID As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            If intID <> "" Then
                ' Edit and delete need rows, a selection and the matching right. Print needs only
                ' rows and its right.
                btnSua.Enabled = (fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0) And blnSua
                btnXoa.Enabled = (fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0) And blnXoa
                btnPrint.Enabled = fps_Sheet1.Rows.Count > 0 And blnPrint
            Else
                btnPrint.Enabled = False
                btnXoa.Enabled = False
                btnSua.Enabled = False
            End If
            ' Ghi and Huy are usable only during an add or edit, so every reset turns them off.
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            uError("MainHopDong.prcSetting" & ex.Message)
        End Try
    End Sub

    '*********************************************************************
    ' Purpose: kiem tra dieu kien cho ddọc du lieu
    ' Inputs:  Không có đầu vào
    ' Outputs: 
    '*********************************************************************
    Private Function KiemTraNull() As Boolean
        ' Checks run in order and stop at the first failure, focusing the field to fix. The names
        ' are checked rather than the codes because the name boxes are filled only once a code has
        ' been resolved through btnKH or btnNV.
        If txtSoHopDong.Text.Trim = "" Then
            uMsgboxInfo("Số hợp đồng không được trống")
            txtSoHopDong.Focus()
            Return False
        ElseIf txtTenKH.Text = "" Then
            uMsgboxInfo("Tên Khách hàng không được trống ")
            txtMaKH.Focus()
            Return False
        ElseIf txtTenNhanVien.Text = "" Then
            uMsgboxInfo("Tên Nhân viên phụ trách không được trống ")
            txtMaNV.Focus()
            Return False
        ElseIf txtNoiDung.Text.Trim = "" Then
            uMsgboxInfo("Nội dung hợp đồng không được trống")
            txtNoiDung.Focus()
            Return False
        ElseIf IsNumeric("0" & txtGiaTriHD.Text.Trim) = False Then
            uMsgboxInfo("Giá trị hợp đồng không được là kí tự")
            txtGiaTriHD.Focus()
            Return False
        End If
        Return True
    End Function

    '*********************************************************************
    ' Purpose: Kiem tra xem bao nhieu ban ghi
    ' Inputs:  
    ' Outputs: 
    '*********************************************************************
    Private Function fcnKiemTra(Optional ByVal strDK As String = "") As Integer
        Try
            Dim objdata As New DataSet
            Dim ocls As New clsDAL("SQLSERVER")

            ' strDK is a full WHERE clause. btnGhi passes one on SoHopDong to detect a duplicate
            ' contract number.
            Dim strSQL As String = "SELECT * FROM tblKH_HopDong " & strDK
            objdata = ocls.fcnExecQuery(strSQL, "tbl")

            ' Returns 0 when nothing matches, else the first column of the first matching row, and
            ' btnGhi tests only for 0. If an exception is caught, the function returns the Integer
            ' default of 0.
            If objdata.Tables(0).Rows.Count > 0 Then
                fcnKiemTra = objdata.Tables(0).Rows(0)(0)
            Else
                fcnKiemTra = 0
            End If
        Catch ex As Exception
            uError("MainHopDong.fcnKiemTra" & ex.Message)
        End Try
    End Function

    '*********************************************************************
    ' Purpose: Lay du lieu tu textbox vao doi tuong hop dong
    ' Inputs:  Doi tuong hop dong, True- them moi / False- sua
    ' Outputs: 
    '*********************************************************************
    Private Sub GetData(ByRef objHD As clsKH_HopDong, ByVal bln As Boolean)
        ' Copies the detail panel into objHD after the caller's KiemTraNull has passed. bln True
        ' stamps creator and date, False stamps editor and date, and the other pair keeps whatever
        ' objHD already held.
        Try
            objHD.SoHopDong = txtSoHopDong.Text.Trim
            objHD.MaKhachHang = txtMaKH.Text
            objHD.NgayKy = CDate(dtNgayki.Value.Date)
            objHD.NgayHetHan = CDate(dtNgayHetHan.Value.Date)
            objHD.MaNhanVien = txtMaNV.Text
            ' Uses the same "0" prefix as KiemTraNull: blank gives 0 and "2500" gives 2500.
            objHD.GiatriHD = CDbl("0" & txtGiaTriHD.Text.Trim)
            objHD.DaiDienDT = txtDaiDienDT.Text.Trim
            objHD.ChucVu = txtChucVu.Text.Trim
            objHD.NoiDungHD = txtNoiDung.Text
            objHD.Ghichu = txtGhiChu.Text.Trim
            objHD.sTenBang = "tblKH_HopDong"

            Dim objdata As New DataSet
            Dim ocls As New clsDAL("SQLSERVER")
            ' The contract takes its Agent_Code from its customer's row, not from the agent combo.
            Dim strSQL As String = "SELECT Agent_Code FROM tblKH_KhachHang WHERE MaKhachHang =N'" + fcnSqlText(txtMaKH.Text.Trim) + "'"
            objdata = ocls.fcnExecQuery(strSQL, "tbl")
            objHD.Agent_Code = objdata.Tables(0).Rows(0)(0)
            If bln Then
                objHD.NguoiNhap = strUserName
                objHD.NgayNhap = Today
            Else
                objHD.NguoiSua = strUserName
                objHD.NgaySua = Today
            End If
        Catch ex As Exception
            uError("MainHopDong.GetData " & ex.Message)
            ' Rethrown after reporting so that btnGhi skips Update. btnGhi's own handler then
            ' reports the error again.
            Throw
        End Try
    End Sub

    '*********************************************************************
    ' Purpose: Công việc chuan bị cho Print Preview
    ' Inputs: Không có đầu vào
    ' Outputs: 
    '*********************************************************************
    Private Function fcnGetPrintDS(ByVal strDK As String) As DataSet
        Dim objdata As New DataSet
        Dim ocls As New clsDAL("SQLSERVER")

        Try
            ' WHERE 1 =1 lets every caller condition begin with AND. Style 103 turns the dates
            ' into dd/mm/yyyy text for the report.
            Dim strSQL As String = "SELECT tblKH_HopDong.SoHopDong,tblKH_KhachHang.TenKhachHang" + _
                                    ",convert(nvarchar,tblKH_HopDong.NgayKy,103) as NgayKy" + _
                                    ",convert(nvarchar,tblKH_HopDong.NgayHetHan,103) as NgayHetHan" + _
                                    ",tblKH_HopDong.GiaTriHD,tblKH_HopDong.NoiDungHD FROM tblKH_HopDong " + _
                                    " INNER JOIN tblKH_KhachHang ON tblKH_HopDong.MaKhachHang = " + _
                                    "tblKH_KhachHang.MaKhachHang WHERE 1 =1 "
            strSQL = strSQL & strDK
            objdata = ocls.fcnExecQuery(strSQL, "tbl")
            ' Return evaluates objdata before Finally clears the local, so the caller still
            ' receives the DataSet. After an exception the function returns Nothing.
            Return objdata
        Catch ex As Exception
            uError("MainHopDong.fcnGetPrintDS : " & ex.Message)
        Finally
            objdata = Nothing
            ocls = Nothing
        End Try
    End Function

    Private Sub frmMainHopDong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are read first because prcSetting, called below, uses them to enable buttons.
            Me.blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            Me.blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            Me.blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            Me.blnPrint = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)

            ' Fills the agent combo with only the codes in the constructor's list. Its selected
            ' value then filters the first grid load.
            subLoadComboData(Me.cboTKDaili, "Code", "Name", "tblRC_Agents", "Code in " + strAgentCode)

            Me.LoadData(" AND dbo.tblKH_HopDong.Agent_Code =N'" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "'")
            Me.prcSetting()

            txtTenKH.ReadOnly = True
            txtTKTenNV.ReadOnly = True
            Me.dtTKTu.Checked = False
            Me.dtTKDen.Checked = False

            Me.btnGhi.Enabled = False
            Me.btnHuy.Enabled = False

            ' Hides ID, MaKhachHang and MaNhanVien. They stay readable by index for loading and
            ' deleting.
            fps_Sheet1.Columns(14).Width = 0
            fps_Sheet1.Columns(15).Width = 0
            fps_Sheet1.Columns(16).Width = 0
            ' Starts with the grid at full width, so the detail panel stays hidden until a row is
            ' edited or added or btnShow toggles it.
            Me.fps.Width = Me.Width - 5
            ' Set last so cboTKDaili_SelectedIndexChanged searches only after loading has
            ' finished.
            Me.bload = True
        Catch ex As Exception
            uError("MainHopDong.frmMainHopDong_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            colWidth(True)
        Catch ex As Exception
            uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' fps_CellDoubleClick sets this flag while it runs btnSua, which loads the details
            ' itself, so a selection change raised meanwhile is skipped.
            If Me.bCellDoubleClick = True Then
                Me.bCellDoubleClick = False
                Return
            End If
            ' Details are reloaded only while the panel is visible. With a full-width grid a
            ' selection only updates the buttons.
            If fps.Width = 300 Then
                LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 14))
            End If
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            prcSetting()
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainHopDong.fps_SelectionChanged : " & ex.Message)
        End Try
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' Clears the panel and switches to add mode. Only Ghi and Huy stay enabled until the
            ' record is saved or cancelled.
            DeleteRight()
            blnCoSua = False
            blnCoThem = True

            ' The contract number can be typed only when adding, because btnSua makes it
            ' read-only.
            txtSoHopDong.ReadOnly = False
            btnPrint.Enabled = False
            btnThem.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True

            ' Forces the narrow grid so the empty detail panel is visible.
            colWidth()
        Catch ex As Exception
            uError("MainHopDong.btnThem_Click :" & ex.Message)
        End Try
    End Sub

    Private Sub btnKH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKH.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim ocls As New clsDAL("SQLSERVER")
            Dim objdata As New DataSet

            ' An exact code match fills the name directly. Otherwise the customer viewer opens,
            ' filtered by the typed text as a substring.
            Dim strSQL As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" + fcnSqlText(Me.txtMaKH.Text.Trim) + "'"
            objdata = ocls.fcnExecQuery(strSQL, "tbl")

            If objdata.Tables(0).Rows.Count > 0 Then
                txtTenKH.Text = objdata.Tables(0).Rows(0)("TenKhachHang")
            Else
                Dim frm As New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & fcnSqlText(txtMaKH.Text.Trim) & "%'", strAgentCode)
                frm.ShowDialog()
                Cursor.Current = Cursors.WaitCursor
                ' A KhachHangID of 0 means no customer was chosen. Both code and name are cleared,
                ' so KiemTraNull will reject the save.
                Dim intKH As Integer = frm.KhachHangID
                frm.Dispose()
                If intKH = 0 Then
                    txtTenKH.Text = ""
                    txtMaKH.Text = ""
                    Exit Sub
                End If
                ' Both code and name come from the chosen customer, replacing the partial text
                ' that was typed.
                Dim objKH As New clsKH_KhachHang(intKH, "tblKH_HopDong")
                txtTenKH.Text = objKH.TenKhachHang
                txtMaKH.Text = objKH.MaKhachHang
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainHopDong.btnKH_Click :" & ex.Message)
        End Try
    End Sub

    Private Sub btnNV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNV.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim ocls As New clsDAL("SQLSERVER")
            Dim objdata As New DataSet
            ' Same lookup as btnKH_Click, for the responsible employee: an exact code first, else
            ' the employee viewer filtered by substring.
            Dim strSQL As String = "SELECT TenNhanVien FROM tblNS_NhanVien WHERE MaNhanVien =N'" + fcnSqlText(Me.txtMaNV.Text.Trim) + "'"
            objdata = ocls.fcnExecQuery(strSQL, "tbl")
            If objdata.Tables(0).Rows.Count > 0 Then
                txtTenNhanVien.Text = objdata.Tables(0).Rows(0)("TenNhanVien")
            Else
                Dim frm As New EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & fcnSqlText(txtMaNV.Text.Trim) & "%'", strAgentCode)
                frm.ShowDialog()
                ' NhanVienID 0 means no choice. Clearing both boxes makes KiemTraNull stop the
                ' save.
                Dim intNV As Integer = frm.NhanVienID
                frm.Dispose()
                If intNV = 0 Then
                    txtTenNhanVien.Text = ""
                    txtMaNV.Text = ""
                    Exit Sub
                End If
                Dim objNV As New clsNS_NhanVien(intNV, "tblNS_NhanVien")
                txtTenNhanVien.Text = objNV.TenNhanVien
                txtMaNV.Text = objNV.MaNhanVien
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainHopDong.btnKH_Click :" & ex.Message)
        End Try
    End Sub

    Private Sub txtMaKH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter resolves the code to a name before moving on. Together with the other KeyDown
            ' handlers this gives the entry order SoHopDong, MaKH, MaNV, GiaTriHD, DaiDienDT,
            ' ChucVu, NgayKy.
            Me.btnKH.PerformClick()
            txtMaNV.Focus()
        End If
    End Sub

    Private Sub txtMaNV_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNV.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnNV.PerformClick()
            txtGiaTriHD.Focus()
        End If
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            ' Only one of the two branches runs, because the mode flags are always set
            ' exclusively.
            If blnCoThem = True Then
                If KiemTraNull() = True Then
                    ' The number is trimmed here as in GetData, so the duplicate check matches the
                    ' value that would be stored.
                    Dim strDK As String = "WHERE SoHopDong =N'" + fcnSqlText(txtSoHopDong.Text.Trim) + "'"
                    If fcnKiemTra(strDK) = 0 Then
                        Dim objHD As New clsKH_HopDong
                        GetData(objHD, True)
                        ' After a successful insert the form stays in add mode with a cleared
                        ' panel, so another contract can be typed and saved at once.
                        If objHD.Update(Nothing, "") = True Then
                            uMsgboxInfo("Thêm mới thành công ")
                            LoadData(" AND dbo.tblKH_HopDong.Agent_Code =N'" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "'")
                            DeleteRight()
                            objHD = Nothing
                        End If
                    Else
                        ' On a duplicate number the typed data is kept and focus returns to the
                        ' number for correction.
                        uMsgboxInfo("Trùng Số hợp đồng, Hãy nhập lại ")
                        txtSoHopDong.Focus()
                    End If
                End If
            End If

            If blnCoSua = True Then
                If KiemTraNull() = True Then
                    ' Loads the existing record by the ID in column 14 of the active row, then
                    ' GetData overwrites its fields from the panel.
                    Dim objHD As New clsKH_HopDong(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 14), "tblKH_HopDong")
                    GetData(objHD, False)
                    If objHD.Update(Nothing, "") = True Then
                        uMsgboxInfo("Sửa thành công ")
                        ' Reloading with the agent condition replaces the current search result
                        ' with the agent's contracts. The active row index is then read from the
                        ' new list.
                        LoadData(" AND dbo.tblKH_HopDong.Agent_Code =N'" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "'")
                        LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 14))
                        ' prcSetting disables Ghi and Huy again, which ends the edit.
                        prcSetting()
                        objHD = Nothing
                    Else
                        ' On failure the form stays in edit mode with the typed values, so the
                        ' save can be retried.
                        uMsgboxInfo("Sửa không thành công")
                    End If
                End If
            End If
        Catch ex As Exception
            uError("MainHopDong.btnGhi_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            blnCoThem = False
            blnCoSua = True
            btnThem.Enabled = False
            btnPrint.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True

            ' During an edit the contract number keeps its loaded value.
            txtSoHopDong.ReadOnly = True

            ' Narrows the grid so the details can be edited, then loads the active row into them.
            colWidth()
            LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 14))
        Catch ex As Exception
            uError("MainHopDong.btnSua_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        ' prcSetting disables Ghi, so the mode flags left set have no effect until Them or Sua
        ' sets them again.
        prcSetting()
        ' Restores the stored values over unsaved edits, but only when the panel is visible and
        ' btnSua is enabled. After prcSetting, that means a row is selected and the user has edit
        ' rights.
        If Me.fps.Width = 300 And btnSua.Enabled = True Then
            LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 14))
        End If
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 1 holds TenKhachHang, which the confirmation prompt shows.
            Dim strMaHD As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            If uQuestionYesNo("Bạn có muốn xóa hợp đồng với khách hàng " & strMaHD & " hay không ") = Windows.Forms.DialogResult.Yes Then
                ' Deletes by the ID in hidden column 14.
                Dim objHD As New clsKH_HopDong(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 14), "tblKH_HopDong")
                objHD.Delete(Nothing, "")
                ' Reloading with the agent condition drops any search filter. While the panel is
                ' visible it then shows the new active row, or it is cleared if the grid is empty.
                LoadData(" AND dbo.tblKH_HopDong.Agent_Code =N'" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "'")
                If fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) <> "" And Me.fps.Width = 300 Then
                    LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 14))
                End If
                If fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) = "" And Me.fps.Width = 300 Then
                    DeleteRight()
                End If
                prcSetting()
            End If
        Catch ex As Exception
            uError("MainHopDong.btnXoa_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnTKMaKH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTKMaKH.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim ocls As New clsDAL("SQLSERVER")
            Dim objdata As New DataSet

            ' Same resolution as btnKH_Click but for the search fields, so the contract being
            ' edited is not touched.
            Dim strSQL As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" + fcnSqlText(Me.txtTKMaKH.Text.Trim) + "'"
            objdata = ocls.fcnExecQuery(strSQL, "tbl")

            If objdata.Tables(0).Rows.Count > 0 Then
                txtTKTenKH.Text = objdata.Tables(0).Rows(0)("TenKhachHang")
            Else
                Dim frm As New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & fcnSqlText(txtTKMaKH.Text.Trim) & "%'", strAgentCode)
                frm.ShowDialog()
                ' The -1 is overwritten by the dialog's result at once, and 0 still means no
                ' customer was chosen.
                Dim intKH As Integer = -1
                intKH = frm.KhachHangID
                frm.Dispose()
                If intKH = 0 Then
                    txtTKTenKH.Text = ""
                    txtTKMaKH.Text = ""
                    Exit Sub
                End If
                Dim objKH As New clsKH_KhachHang(intKH, "tblKH_HopDong")
                txtTKTenKH.Text = objKH.TenKhachHang
                txtTKMaKH.Text = objKH.MaKhachHang
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainHopDong.btnTKMaKH_Click :" & ex.Message)
        End Try
    End Sub

    Private Sub btnTKMaNV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTKMaNV.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim ocls As New clsDAL("SQLSERVER")
            Dim objdata As New DataSet
            ' Search-field counterpart of btnNV_Click: exact code first, else the employee viewer.
            Dim strSQL As String = "SELECT TenNhanVien FROM tblNS_NhanVien WHERE MaNhanVien =N'" + fcnSqlText(Me.txtTKMaNV.Text.Trim) + "'"
            objdata = ocls.fcnExecQuery(strSQL, "tbl")
            If objdata.Tables(0).Rows.Count > 0 Then
                txtTKTenNV.Text = objdata.Tables(0).Rows(0)("TenNhanVien")
            Else
                Dim frm As New EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & fcnSqlText(txtTKMaNV.Text.Trim) & "%'", strAgentCode)
                frm.ShowDialog()
                Dim intNV As Integer = frm.NhanVienID
                frm.Dispose()
                If intNV = 0 Then
                    txtTKTenNV.Text = ""
                    txtTKMaNV.Text = ""
                    Exit Sub
                End If
                Dim objNV As New clsNS_NhanVien(intNV, "tblNS_NhanVien")
                txtTKTenNV.Text = objNV.TenNhanVien
                txtTKMaNV.Text = objNV.MaNhanVien
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("MainHopDong.btnTKMaNV_Click :" & ex.Message)
        End Try
    End Sub

    Private Sub txtTKMaKH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the search code box resolves it without moving focus.
            Me.btnTKMaKH.PerformClick()
        End If
    End Sub

    Private Sub txtTKMaNV_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKMaNV.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnTKMaNV.PerformClick()
        End If
    End Sub

    Private Sub btnTKTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTKTimKiem.Click
        Try
            ' Starts with WHERE 1 = 1 so every condition can be appended with AND. The agent
            ' filter is always included.
            Dim strDK As String = " WHERE 1 = 1 "

            strDK = strDK & " AND tblKH_HopDong.Agent_Code =N'" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "'"
            If txtTKSoHopDong.Text.Trim <> "" Then
                strDK = strDK & "AND tblKH_HopDong.SoHopdong LIKE N'%" & fcnSqlText(Me.txtTKSoHopDong.Text.Trim) & "%'"
            End If

            ' The date range applies only when both pickers are checked, and a single checked
            ' picker is ignored. Both sides use style 103, matching the dd/MM/yyyy text that
            ' Format produces.
            If dtTKTu.Checked = True And dtTKDen.Checked = True Then
                strDK = strDK & " AND convert(datetime,tblKH_HopDong.NgayKy,103)>= convert(datetime,'" & _
                        Format(dtTKTu.Value, "dd/MM/yyyy") & "',103)"

                strDK = strDK & " AND convert(datetime,tblKH_HopDong.NgayKy,103)<= convert(datetime,'" & _
                        Format(dtTKDen.Value, "dd/MM/yyyy") & "',103)"
            End If

            ' Codes are compared exactly, so they should be resolved through btnTKMaKH and
            ' btnTKMaNV first.
            If txtTKMaKH.Text <> "" Then
                strDK = strDK & " AND tblKH_HopDong.MaKhachHang =N'" & fcnSqlText(txtTKMaKH.Text) & "'"
            End If

            If txtTKMaNV.Text <> "" Then
                strDK = strDK & " AND tblKH_HopDong.MaNhanVien =N'" & fcnSqlText(txtTKMaNV.Text) & "'"
            End If

            ' A non-numeric bound shows a message and is left out, and the search still runs with
            ' the other conditions. For example, "1000" adds GiaTriHD >= 1000.
            If txtTKGiatriTu.Text.Trim <> "" Then
                If IsNumeric(txtTKGiatriTu.Text.Trim) = True Then
                    strDK = strDK & " AND tblKH_HopDOng.GiaTriHD >= " & CDbl(txtTKGiatriTu.Text.Trim)
                Else
                    uMsgboxInfo("Giá trị hợp đồng phải là số, Hãy nhập lại")
                    txtTKGiatriTu.Focus()
                End If
            End If

            If txtTKGiaTriDen.Text.Trim <> "" Then
                If IsNumeric(txtTKGiaTriDen.Text.Trim) = True Then
                    strDK = strDK & " AND tblKH_HopDOng.GiaTriHD <= " & CDbl(txtTKGiaTriDen.Text.Trim)
                Else
                    uMsgboxInfo("Giá trị hợp đồng phải là số, Hãy nhập lại")
                    txtTKGiaTriDen.Focus()
                End If
            End If

            ' The grid now shows the search result. btnGhi and btnXoa replace it with the agent's
            ' full list after saving or deleting.
            LoadData(strDK)
            prcSetting()
        Catch ex As Exception
            uError("MainHopDong.btnTKTimKiem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' Set around PerformClick so that a fps_SelectionChanged raised during it returns early
        ' instead of reloading over the edit.
        bCellDoubleClick = True
        Me.btnSua.PerformClick()
        bCellDoubleClick = False
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim objdata As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        ' The report and viewer form are created up front so Finally can close and dispose them on
        ' every path, including the early exit.
        Dim rpt As New rptDanhSach
        Dim ofrm As New frmPrint
        Dim dsLogo As New DataSet
        Dim dsDaiLy As New DataSet
        Dim dsName As New DataSet
        Dim pStr As String
        Dim pDiscreteValue As New ParameterDiscreteValue
        Dim pValue As New ParameterValues

        Try
            ' Builds the same conditions as btnTKTimKiem_Click but without a WHERE prefix, because
            ' fcnGetPrintDS supplies WHERE 1 =1. pStr starts as Nothing, which & treats as an
            ' empty string.
            pStr = pStr & " AND tblKH_HopDong.Agent_Code =N'" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "'"
            If txtTKSoHopDong.Text.Trim <> "" Then
                pStr = pStr & "AND tblKH_HopDong.SoHopdong LIKE N'%" & fcnSqlText(Me.txtTKSoHopDong.Text.Trim) & "%'"
            End If

            If dtTKTu.Checked = True And dtTKDen.Checked = True Then
                pStr = pStr & " AND convert(datetime,tblKH_HopDong.NgayKy,103)>= convert(datetime,'" & _
                        Format(dtTKTu.Value, "dd/MM/yyyy") & "',103)"

                pStr = pStr & " AND convert(datetime,tblKH_HopDong.NgayKy,103)<= convert(datetime,'" & _
                        Format(dtTKDen.Value, "dd/MM/yyyy") & "',103)"
            End If

            If txtTKMaKH.Text <> "" Then
                pStr = pStr & " AND tblKH_HopDong.MaKhachHang =N'" & fcnSqlText(txtTKMaKH.Text) & "'"
            End If

            If txtTKMaNV.Text <> "" Then
                pStr = pStr & " AND tblKH_HopDong.MaNhanVien =N'" & fcnSqlText(txtTKMaNV.Text) & "'"
            End If

            If txtTKGiatriTu.Text.Trim <> "" Then
                If IsNumeric(txtTKGiatriTu.Text.Trim) = True Then
                    pStr = pStr & " AND tblKH_HopDOng.GiaTriHD >= " & CDbl(txtTKGiatriTu.Text.Trim)
                Else
                    uMsgboxInfo("Giá trị hợp đồng phải là số, Hãy nhập lại")
                    txtTKGiatriTu.Focus()
                End If
            End If

            If txtTKGiaTriDen.Text.Trim <> "" Then
                If IsNumeric(txtTKGiaTriDen.Text.Trim) = True Then
                    pStr = pStr & " AND tblKH_HopDOng.GiaTriHD <= " & CDbl(txtTKGiaTriDen.Text.Trim)
                Else
                    uMsgboxInfo("Giá trị hợp đồng phải là số, Hãy nhập lại")
                    txtTKGiaTriDen.Focus()
                End If
            End If

            objdata = fcnGetPrintDS(pStr)
            ' The logo, the agent's details and the signed-in user's employee name are fetched for
            ' the report header and footer.
            dsLogo = clsDAL.fcnExecQuery("Select logo from tblRC_Agents Where CODE='" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "'", "tbl")

            ' Lay thong tin Dai Ly
            dsDaiLy = clsDAL.fcnExecQuery("Select * from tblRC_Agents Where CODE='" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "'", "tbl")

            ' Lay ten nguoi dang nhap (Lap Bao Cao)
            dsName = clsDAL.fcnExecQuery("Select TenNhanVien From tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" + fcnSqlText(strUserName) + "' and AgentCode='" & fcnSqlText(Me.cboTKDaili.SelectedValue) & "' and tblHT_NguoiDung.MaNhanVien=tblNS_Nhanvien.MaNhanVien", "tbl")

            ' With no matching contracts the report is not shown, though Finally still runs.
            If objdata.Tables(0).Rows.Count = 0 Then
                uMsgboxInfo(" Không có dữ liệu để in! ")
                Exit Sub
            End If

            ' The report's main section binds to the filtered contract list.
            rpt.SetDataSource(objdata.Tables(0))

            ' Each parameter gets its own ParameterDiscreteValue and ParameterValues pair and is
            ' applied by name. This one receives fixed text.
            pDiscreteValue.Value = "© Copyright 2007-2008 Example Soft Ltd., All rights reserved. Tel +84 4 5550100".ToString()
            pValue.Add(pDiscreteValue)
            rpt.DataDefinition.ParameterFields("obvezo").ApplyCurrentValues(pValue)

            pDiscreteValue = New ParameterDiscreteValue
            ' Requires the user to map to an employee under the selected agent. With no such row,
            ' Rows(0) throws, uError reports it and no report appears.
            pDiscreteValue.Value = dsName.Tables(0).Rows(0)("TenNhanVien")
            pValue = New ParameterValues
            pValue.Add(pDiscreteValue)
            rpt.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(pValue)

            pDiscreteValue = New ParameterDiscreteValue
            ' The agent fields come from the tblRC_Agents row for the selected code.
            pDiscreteValue.Value = dsDaiLy.Tables(0).Rows(0)("NAME").ToString()
            pValue = New ParameterValues
            pValue.Add(pDiscreteValue)
            rpt.DataDefinition.ParameterFields("TenDaily").ApplyCurrentValues(pValue)

            pDiscreteValue = New ParameterDiscreteValue
            pDiscreteValue.Value = dsDaiLy.Tables(0).Rows(0)("ADDRESS").ToString()
            pValue = New ParameterValues
            pValue.Add(pDiscreteValue)
            rpt.DataDefinition.ParameterFields("diachi").ApplyCurrentValues(pValue)

            pDiscreteValue = New ParameterDiscreteValue
            ' Telephone and fax share one line, as do website and email below.
            pDiscreteValue.Value = "Tel: " & dsDaiLy.Tables(0).Rows(0)("TEL").ToString() & "   Fax: " & dsDaiLy.Tables(0).Rows(0)("FAX").ToString()
            pValue = New ParameterValues
            pValue.Add(pDiscreteValue)
            rpt.DataDefinition.ParameterFields("dienthoai").ApplyCurrentValues(pValue)

            pDiscreteValue = New ParameterDiscreteValue
            pDiscreteValue.Value = dsDaiLy.Tables(0).Rows(0)("WEBSITE").ToString() & "   Email: " & dsDaiLy.Tables(0).Rows(0)("EMAIL").ToString()
            pValue = New ParameterValues
            pValue.Add(pDiscreteValue)
            rpt.DataDefinition.ParameterFields("web").ApplyCurrentValues(pValue)

            ' The logo subreport gets its own data source, the logo column of the agent row.
            CType(rpt.OpenSubreport("rptLogo.rpt"), ReportDocument).SetDataSource(dsLogo.Tables(0))
            rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            ofrm.CrystalReportViewer1.ReportSource = rpt
            ' The report opens on A4 paper at Zoom(1). ShowDialog blocks until the viewer closes,
            ' and then Finally releases the report.
            ofrm.CrystalReportViewer1.Zoom(1)
            ofrm.ShowDialog()
        Catch ex As Exception
            uError("MainHopDong.btnPrint_Click : " & ex.Message)
        Finally
            objdata = Nothing
            dsLogo = Nothing
            dsDaiLy = Nothing
            clsDAL = Nothing
            ' Close and Dispose run whether printing succeeded, failed or exited early.
            rpt.Close()
            rpt.Dispose()
            ofrm.Dispose()
        End Try
    End Sub

    Private Sub cboTKDaili_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTKDaili.SelectedIndexChanged
        ' Changing the agent reruns the search, so the grid follows the combo once loading has
        ' finished.
        If Me.bload = True Then
            Me.btnTKTimKiem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves three search boxes: Enter runs the search.
    ''' </summary>
    Private Sub txtSoHopDong_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKGiatriTu.KeyDown, txtTKGiaTriDen.KeyDown, txtTKSoHopDong.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnTKTimKiem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the contract number moves focus to the customer code.
    ''' </summary>
    Private Sub txtSoHopDong_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoHopDong.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtMaKH.Focus()
        End If
    End Sub

    Private Sub txtGiaTriHD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGiaTriHD.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtDaiDienDT.Focus()
        End If
    End Sub

    Private Sub txtDaiDienDT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDaiDienDT.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtChucVu.Focus()
        End If
    End Sub

    Private Sub txtChucVu_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChucVu.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dtNgayki.Focus()
        End If
    End Sub

#End Region

End Class
