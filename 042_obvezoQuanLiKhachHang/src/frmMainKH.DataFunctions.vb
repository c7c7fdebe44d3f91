Imports obvezo.DAL
Imports FarPoint.Win.Spread
Imports obvezo.Controls


Partial Public Class frmMainKH
    Inherits System.Windows.Forms.Form

#Region "Các hàm dữ liệu"

#Region " Load data to right "

    ''' <summary>
    ''' Loads one customer by ID into the detail panel and refills three grids from the same
    ''' customer code: the supplier commission history, the commission rows for the search agency,
    ''' and the service fees. Any exception is reported through uError. Whatever was filled before
    ''' the failing step stays on screen, so the panel can then show a mix of old and new values.
    ''' </summary>
    Private Sub LoadDataToRight(ByVal id As Integer)

        Dim ds As DataSet
        Dim dsHoaHong As DataSet
        Dim dsFee As DataSet
        ' One clsDAL instance serves all three grid queries in this method and is released in
        ' Finally.
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim objKhachHang As clsKH_KhachHang
            objKhachHang = New clsKH_KhachHang(id, "tblKH_KhachHang")
            clsCommon.fcnComboIndex(cboNhomKH, objKhachHang.MaNhomKH)
            clsCommon.fcnComboIndex(cboTinh1, objKhachHang.TinhID)
            clsCommon.fcnComboIndex(cboHuyen1, objKhachHang.HuyenID)
            clsCommon.fcnComboIndex(cboDaili1, objKhachHang.Agent_Code)

            dtNgaySinh1.Value = objKhachHang.NgaySinh
            ' The record holds only the staff code. GetEmployeeName returns an empty string for an
            ' unknown code or a failed query, so the name box goes blank instead of the load
            ' stopping.
            txtNVPhuTrach1.Text = GetEmployeeName(objKhachHang.MaNVPhuTrach)
            txtMaNVPhuTrach1.Text = objKhachHang.MaNVPhuTrach
            Dim iNCC As Integer = objKhachHang.NhaCC
            Dim strSQL As String
            Dim iCountRowFpsFeeBorder_Sheet As Integer
            Dim irow As Integer
            ' Any nonzero value counts as a supplier. GetData only ever writes 1 or 0 here.
            If iNCC <> 0 Then
                chkNhaCC.Checked = True
                fpsHHDaiLy.Enabled = True
                ' Unbinding and setting RowCount to 0 first means the previous customer's rows
                ' never remain, even when the query below returns no rows.
                fpsHHDaiLy.DataSource = Nothing
                fpsHHDaiLy_Sheet1.RowCount = 0
                dsFee = New DataSet
                ' This query matches the customer's own code against MaNhaCC, so the grid lists
                ' rows where this customer is the supplier, oldest effective date first. Single
                ' quotes are doubled so the code fits inside the N'' literal.
                strSQL = "SELECT NgayApDung, PTHoaHong FROM " _
                    & "tblKH_HHVeQT_Daily " _
                    & "WHERE MaNhaCC =N'" & Replace(objKhachHang.MaKhachHang, "'", "''") _
                    & "' ORDER BY NgayApDung"
                dsFee = objDAL.fcnExecQuery(strSQL, "tbl")
                ' The sheet is unbound, so rows are copied cell by cell. For example, two history
                ' rows give RowCount 2, with the date in column 0 and the percentage in column 1
                ' of each row.
                If dsFee.Tables(0).Rows.Count > 0 Then
                    fpsHHDaiLy_Sheet1.RowCount = dsFee.Tables(0).Rows.Count
                    For iCountRowFpsFeeBorder_Sheet = 0 To dsFee.Tables(0).Rows.Count - 1
                        fpsHHDaiLy_Sheet1.SetValue(iCountRowFpsFeeBorder_Sheet, 0, dsFee.Tables(0).Rows(iCountRowFpsFeeBorder_Sheet)(0))
                        fpsHHDaiLy_Sheet1.SetValue(iCountRowFpsFeeBorder_Sheet, 1, dsFee.Tables(0).Rows(iCountRowFpsFeeBorder_Sheet)(1))

                    Next
                End If
            Else
                ' For a non-supplier only the enabled state changes, and the grid's rows are left
                ' as they are.
                chkNhaCC.Checked = False
                fpsHHDaiLy.Enabled = False
            End If

            Dim iTTSuDung As Integer = objKhachHang.TTSuDung
            ' Only exactly 1 ticks the box. Any other stored value, including 0, clears it.
            If iTTSuDung = 1 Then
                chkTTSuDung.Checked = True
            Else
                chkTTSuDung.Checked = False
            End If

            ' Same rule as the usage flag: only 1 ticks the box.
            If objKhachHang.InHoaHong = 1 Then
                chkHoaHong.Checked = True
            Else
                chkHoaHong.Checked = False
            End If
            fps_HoaHong.DataSource = Nothing
            fps_HoaHong_Sheet1.RowCount = 0
            dsHoaHong = New DataSet
            ' The join to tblKH_KhachHang turns each supplier code into the supplier's name. The
            ' filter uses the search combo cboTKDaili, not the detail combo, so a different search
            ' agency shows a different set of rows for the same customer.
            strSQL = " SELECT MaNhaCC,TenKhachHang,HoaHongVeQT FROM tblKH_HoaHongVeQT,tblKH_KhachHang  where tblKH_HoaHongVeQT.MaNhaCC = tblKH_KhachHang.MaKhachHang " _
                   & " AND tblKH_HoaHongVeQT.MaKhachHang =N'" & Replace(objKhachHang.MaKhachHang, "'", "''") _
                   & "' AND AgentCode =N'" & cboTKDaili.SelectedValue & "'"
            dsHoaHong = objDAL.fcnExecQuery(strSQL, "tbl")
            ' Unlike the other two grids this one is bound straight to the DataSet, so its columns
            ' follow the three selected columns. ColWidthFPSHoaHong then sizes them.
            fps_HoaHong.DataSource = dsHoaHong
            ColWidthFPSHoaHong()

            fpsFee.DataSource = Nothing
            fpsFee_Sheet1.RowCount = 0
            dsFee = New DataSet
            ' Fee rows are those where this customer is MaKhachHang. The aliased self-join
            ' supplies the supplier's name as TenNhaCC.
            strSQL = " SELECT a.MaNhaCC,b.TenKhachHang as TenNhaCC, " _
                   & "a.NgayApDung, a.PhanTramQT, a.SoTienQT, a.PhanTramQN, a.SoTienQN " _
                   & " FROM tblKH_PhiDichVu a, tblKH_KhachHang b " _
                   & " WHERE a.MaNhaCC = b.MaKhachHang " _
                   & " AND a.MaKhachHang =N'" & Replace(objKhachHang.MaKhachHang, "'", "''") & "'"
            dsFee = objDAL.fcnExecQuery(strSQL, "tbl")
            If dsFee.Tables(0).Rows.Count > 0 Then
                fpsFee_Sheet1.RowCount = dsFee.Tables(0).Rows.Count
                For irow = 0 To dsFee.Tables(0).Rows.Count - 1
                    ' Columns are copied by name into fixed positions 0 to 6. btnSua_Click and
                    ' btnThem_Click rely on this layout when they put the start date in column 2.
                    fpsFee_Sheet1.SetValue(irow, 0, dsFee.Tables(0).Rows(irow)("MaNhaCC"))
                    fpsFee_Sheet1.SetValue(irow, 1, dsFee.Tables(0).Rows(irow)("TenNhaCC"))
                    fpsFee_Sheet1.SetValue(irow, 2, dsFee.Tables(0).Rows(irow)("NgayApDung"))
                    fpsFee_Sheet1.SetValue(irow, 3, dsFee.Tables(0).Rows(irow)("PhanTramQT"))
                    fpsFee_Sheet1.SetValue(irow, 4, dsFee.Tables(0).Rows(irow)("SoTienQT"))
                    fpsFee_Sheet1.SetValue(irow, 5, dsFee.Tables(0).Rows(irow)("PhanTramQN"))
                    fpsFee_Sheet1.SetValue(irow, 6, dsFee.Tables(0).Rows(irow)("SoTienQN"))
                Next
            End If
            ColWidthFPSFee()
            txtMaKH1.Text = objKhachHang.MaKhachHang
            txtTenKH1.Text = objKhachHang.TenKhachHang
            txtDiaChi1.Text = objKhachHang.DiaChi
            txtTenGiaoDich1.Text = objKhachHang.TenGiaoDich
            txtMaSoThue1.Text = objKhachHang.MaSoThue
            txtDienThoaiCQ1.Text = objKhachHang.DienThoaiCQ
            txtDienThoaiNR1.Text = objKhachHang.DienThoaiNR
            txtSoFax1.Text = objKhachHang.SoFax
            txtEmail1.Text = objKhachHang.Email
            txtWebsite1.Text = objKhachHang.WebSite
            txtSoTaiKhoan1.Text = objKhachHang.SoTaiKhoan
            txtNganHang1.Text = objKhachHang.NganHang
            txtMaNhomCha1.Text = objKhachHang.MaNhomCha
            ' The parent field holds a customer code, so its display name is looked up in the
            ' customer table.
            txtMaCha1.Text = GetCustomerName(objKhachHang.MaNhomCha)
            txtGhichu1.Text = objKhachHang.GhiChu
            txtNguoiDaiDien.Text = objKhachHang.NguoiDaiDien
            txtDienThoaiNDD.Text = objKhachHang.SoDienThoaiNDD
            objKhachHang = Nothing
        Catch ex As Exception
            clsCommon.uError("MainKH.LoadataToRight" & ex.Message)
        Finally
            ' Finally runs on success and on error alike, dropping the local DataSet and DAL
            ' references.
            ds = Nothing
            dsHoaHong = Nothing
            dsFee = Nothing
            objDAL = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Returns the first TenNhanVien for an exact staff code match. It returns an empty string when
    ''' no row matches or the query throws, so callers never receive an exception from it. With no
    ''' As clause the result is an Object holding the stored value.
    ''' </summary>
    Private Function GetEmployeeName(ByVal MaNhanVien As String)
        Dim ds As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")

        Try
            Dim strSQL As String
            strSQL = "SELECT TenNhanVien " _
                     & "FROM tblNS_NhanVien " _
                     & "WHERE MaNhanVien = '" & Replace(MaNhanVien, "'", "''") & "'"
            ds = objDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)(0)
            Else
                Return ("")
            End If
        Catch ex As Exception
            Return ("")
        Finally
            ds = Nothing
            objDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Works the same way as GetEmployeeName against tblKH_KhachHang. An unknown code or a failed
    ''' query gives an empty string.
    ''' </summary>
    Private Function GetCustomerName(ByVal MaKH As String)
        Dim ds As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")

        Try
            Dim strSQL As String
            strSQL = "SELECT TenKhachHang " _
                     & "FROM tblKH_KhachHang " _
                     & "WHERE MaKhachHang = '" & Replace(MaKH, "'", "''") & "'"
            ds = objDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)(0)
            Else
                Return ("")
            End If
        Catch ex As Exception
            Return ("")
        Finally
            ds = Nothing
            objDAL = Nothing
        End Try
    End Function
#End Region
#Region " Lấy dữ liệu để in "

    'Hàm lấy dữ liệu để print nhiều dòng
    Private Function fcnGetPrintDanhSach(Optional ByVal strDK As String = "") As DataSet
        ' The caller supplies the whole condition text, which is appended after WHERE unchanged.
        ' On an exception the error is shown and the function ends without assigning a result, so
        ' the caller receives Nothing.
        Try
            Dim sSQL As String
            Dim ds As New DataSet
            Dim objDAL As New clsDAL("SQLSERVER")
            sSQL = "SELECT MaKhachHang,TenNhom,TenKhachHang,DiaChi,DienThoaiCQ,SoFax,NguoiDaiDien,SoDienThoaiNDD " _
                 & " FROM vwKhachHang  "
            sSQL += " WHERE " & strDK
            ds = objDAL.fcnExecQuery(sSQL, "tbl")
            Return (ds)
        Catch ex As Exception
            clsCommon.uError("fncGetPrintDanhSach : " & ex.Message)
            Exit Function
        End Try
    End Function
    'Hàm lấy dữ liệu để print chi tiết
    Private Function fcnGetPrintChiTiet(Optional ByVal intID As Integer = -1, Optional ByVal strDK As String = "") As DataSet
        ' WHERE 1 = 1 lets either branch append a clause that starts with AND. With the default
        ' intID of -1, strDK is appended as it stands, so it must be empty or begin with " AND".
        ' Otherwise only that ID is selected. For example, intID 12 gives "... WHERE 1 = 1  AND ID
        ' = 12".
        Try
            Dim sSQL As String = ""
            Dim ds As New DataSet
            Dim objDAL As New clsDAL("SQLSERVER")
            ' Style 103 of convert formats the birth date as dd/mm/yyyy. Each CASE shows 1 as 'Có'
            ' and any other value as 'Không', the same 1-or-other rule the checkboxes use.
            sSQL = "SELECT MaNhomKH,TenNhom,MaKhachHang,TenKhachHang,TenGiaoDich,convert(nvarchar,Ngaysinh,103) as NgaySinh,DiaChi,MaSoThue,DienThoaiCQ, DienThoaiNR,SoFax,Email,WebSite,SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,NAME as DaiLy,CASE NhaCC WHEN 1 THEN 'Có' ELSE 'Không' END as NhaCC,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END as TTSuDung,GhiChu,NguoiDaiDien,SoDienThoaiNDD,MaNhomCha as TenKHCha " _
                 & " FROM vwKhachHang " _
                 & "WHERE 1 = 1 "
            If intID = -1 Then
                sSQL += strDK
            Else
                sSQL += " AND ID = " & intID
            End If
            ds = objDAL.fcnExecQuery(sSQL, "tbl")
            Return (ds)

        Catch ex As Exception
            clsCommon.uError(" fcnGetPrintChiTiet : " & ex.Message)
            Exit Function
        End Try
    End Function
#End Region

#Region "Xóa dữ liệu bên phải"

    'Hàm xóa dữ liệu nhập bên phải
    Private Sub DeleteRight()
        ' Blanks the detail panel for a new entry. The fee grid and the supplier commission grid
        ' are not touched here, and btnThem_Click resets the fee grid itself.
        Try
            txtMaKH1.Text = ""
            txtTenKH1.Text = ""
            txtDiaChi1.Text = ""
            txtTenGiaoDich1.Text = ""
            txtMaSoThue1.Text = ""
            txtDienThoaiCQ1.Text = ""
            txtDienThoaiNR1.Text = ""
            txtSoFax1.Text = ""
            txtEmail1.Text = ""
            txtWebsite1.Text = ""
            txtSoTaiKhoan1.Text = ""
            txtNganHang1.Text = ""
            txtNVPhuTrach1.Text = ""
            txtMaNhomCha1.Text = ""
            txtGhichu1.Text = ""
            txtMaNVPhuTrach1.Text = ""
            txtMaCha1.Text = ""
            chkNhaCC.Checked = False
            chkTTSuDung.Checked = False
            dtNgaySinh1.Text = ""
            txtNguoiDaiDien.Text = ""
            txtDienThoaiNDD.Text = ""
            ' Setting SelectedIndex to 0 on an empty combo throws. The Catch then reports it and
            ' the remaining resets are skipped, which is why btnThem_Click checks the combos
            ' first.
            cboTinh1.SelectedIndex = 0
            cboHuyen1.SelectedIndex = 0
            cboNhomKH.SelectedIndex = 0
            fps_HoaHong.DataSource = Nothing
            fps_HoaHong_Sheet1.RowCount = 0
            chkHoaHong.Checked = False
            ' prcHoaHong runs after the box is cleared, so it sees the unchecked state.
            prcHoaHong()
        Catch ex As Exception
            clsCommon.uError(" DeleteRight : " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Phần xử lý Form"

    'Xét thuộc tính cho các nút
    Private Sub prcSetting()
        ' Decides the idle button state. An empty name in column 1 of the active row means no
        ' customer is active, so Edit, Delete and Print are all turned off. Otherwise the active
        ' row's child view decides when it has rows and a selection, and the parent sheet decides
        ' when it does not. Add follows only blnThem. Save and Cancel are always turned off, so
        ' calling this ends any add or edit mode.
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strTenKH As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1).Trim
            If strTenKH <> "" Then
                Dim child As SheetView = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                ' For example, a child view with 3 rows and nothing selected fails this test. Edit
                ' then depends on the parent sheet having a selection.
                If child.RowCount > 0 And child.SelectionCount > 0 Then
                    btnSua.Enabled = child.RowCount > 0 And child.SelectionCount > 0 And blnSua
                    btnXoa.Enabled = child.RowCount > 0 And child.SelectionCount > 0 And blnXoa
                    ' Print needs rows and the print right, but no selection.
                    btnPrint.Enabled = child.RowCount > 0 And blnPrint
                Else
                    btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                    btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                    btnPrint.Enabled = fps_Sheet1.Rows.Count > 0 And blnPrint
                End If
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
                btnPrint.Enabled = False
            End If
            btnThem.Enabled = blnThem
            btnGhi.Enabled = False
            btnHuy.Enabled = False

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH_NhomKH :: prcSetting " & ex.Message)
        End Try

    End Sub

#End Region

#Region "Kiểm tra trước khi lưu"

    ''' <summary>
    ''' Runs SELECT * on vwKhachHang with the caller's condition. It returns the first column of the
    ''' first matching row, or 0 when nothing matches. btnGhi_Click treats 0 as "code not in use".
    ''' Unlike the other helpers it rethrows after reporting, so the caller's handler reports the
    ''' same error again.
    ''' </summary>
    Private Function fcnKiemtra(Optional ByVal strKiemTra As String = "") As Integer
        Try
            Dim sSQL As String
            Dim ds As New DataSet
            Dim id As Integer
            Dim objDAL As New clsDAL("SQLSERVER")
            sSQL = "SELECT * FROM vwKhachHang " & _
                   "WHERE " & strKiemTra

            ds = objDAL.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                id = ds.Tables(0).Rows(0)(0)
                Return (id)
            Else
                id = 0
                Return (id)
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.fcnKiemTra" & ex.Message)
            Throw
        End Try
    End Function

#End Region

#Region "lay du lieu"
    ''' <summary>
    ''' Copies every detail field into the object it is given. Each checkbox becomes 1 or 0, which
    ''' is what LoadDataToRight reads back. blnThemMoi chooses the stamps: True sets NgayNhap and
    ''' NguoiNhap, and False sets NgaySua and NguoiSua, both using today's date and strUserName. An
    ''' exception is only reported here and is not passed on.
    ''' </summary>
    Private Sub GetData(ByRef objKhachHang As clsKH_KhachHang, ByVal blnThemMoi As Boolean)
        Try
            objKhachHang.Agent_Code = cboDaili1.SelectedValue
            objKhachHang.DiaChi = txtDiaChi1.Text.Trim
            objKhachHang.DienThoaiCQ = txtDienThoaiCQ1.Text.Trim
            objKhachHang.DienThoaiNR = txtDienThoaiNR1.Text.Trim
            objKhachHang.Email = txtEmail1.Text.Trim
            objKhachHang.GhiChu = txtGhichu1.Text.Trim
            objKhachHang.HuyenID = cboHuyen1.SelectedValue
            objKhachHang.MaKhachHang = txtMaKH1.Text.Trim
            objKhachHang.MaNhomKH = cboNhomKH.SelectedValue
            objKhachHang.MaNhomCha = txtMaNhomCha1.Text.Trim
            objKhachHang.MaNVPhuTrach = txtMaNVPhuTrach1.Text.Trim
            objKhachHang.MaSoThue = txtMaSoThue1.Text.Trim
            objKhachHang.NganHang = txtNganHang1.Text.Trim
            ' .Date drops the time of day, so only the calendar day is stored.
            objKhachHang.NgaySinh = dtNgaySinh1.Value.Date

            objKhachHang.NguoiDaiDien = txtNguoiDaiDien.Text
            objKhachHang.SoDienThoaiNDD = txtDienThoaiNDD.Text
            If chkHoaHong.Checked = True Then
                objKhachHang.InHoaHong = 1
            Else
                objKhachHang.InHoaHong = 0
            End If
            If chkNhaCC.Checked = True Then
                objKhachHang.NhaCC = 1
            Else
                objKhachHang.NhaCC = 0
            End If
            If chkTTSuDung.Checked = True Then
                objKhachHang.TTSuDung = 1
            Else
                objKhachHang.TTSuDung = 0
            End If
            objKhachHang.SoFax = txtSoFax1.Text.Trim
            objKhachHang.SoTaiKhoan = txtSoTaiKhoan1.Text.Trim
            objKhachHang.sTenBang = "tblKH_KhachHang"
            objKhachHang.TenGiaoDich = txtTenGiaoDich1.Text.Trim
            objKhachHang.TinhID = cboTinh1.SelectedValue
            objKhachHang.TenKhachHang = txtTenKH1.Text.Trim
            objKhachHang.WebSite = txtWebsite1.Text.Trim
            ' For example, a new record saved today gets NgayNhap set to today and leaves the
            ' modification stamps as the object already had them.
            If blnThemMoi Then
                objKhachHang.NgayNhap = Today
                objKhachHang.NguoiNhap = strUserName
            Else
                objKhachHang.NguoiSua = strUserName
                objKhachHang.NgaySua = Today
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.GetData" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' An exact match on the typed staff code fills in the name and moves on to the notes box.
    ''' Without a match, the employee picker opens filtered to codes containing the typed text and
    ''' to the detail agency. A returned NhanVienID above 0 replaces both boxes with that employee's
    ''' code and name. Otherwise the boxes keep what was typed.
    ''' </summary>
    Private Sub GetNVPhuTrach()
        Try
            Dim objDAL As New clsDAL("SQLSERVER")
            Dim ds As New DataSet
            Dim sSQL As String
            Dim object_id As Integer

            sSQL = "SELECT MaNhanVien,TenNhanVien " _
                & "FROM tblNS_NhanVien " _
                    & "WHERE MaNhanVien = N'" & Replace(txtMaNVPhuTrach1.Text.Trim, "'", "''") & "'"

            ds = objDAL.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtNVPhuTrach1.Text = ds.Tables(0).Rows(0)("TenNhanVien")
                txtGhichu1.Focus()
                Exit Sub
            Else
                object_id = 0
                ' The agency filter is passed as a one-item SQL list such as ('code'), the same
                ' shape as strAgentCode.
                Dim objNhanVien As New EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & Replace(txtMaNVPhuTrach1.Text, "'", "''") & "%'", "('" & cboDaili1.SelectedValue & "')")
                objNhanVien.ShowDialog()
                object_id = objNhanVien.NhanVienID
                ' NhanVienID is read before Dispose, because the form is released here.
                objNhanVien.Dispose()
                If object_id > 0 Then
                    Dim objEmp As New clsNS_NhanVien(object_id, "tblNS_NhanVien")
                    txtMaNVPhuTrach1.Text = objEmp.MaNhanVien
                    txtNVPhuTrach1.Text = objEmp.TenNhanVien
                    txtGhichu1.Focus()
                    objEmp = Nothing
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.GetNVPhuTrach " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' First tries fcnGetKhachHangID for a direct code match within strAgentCode, and opens the
    ''' picker only when that returns 0. The same viewer instance serves both steps and is disposed
    ''' at the end. A positive ID loads the customer and fills in its code and name. Focus moves to
    ''' the staff code box either way.
    ''' </summary>
    Private Sub GetMaNhomCha()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim objCustomer As New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(txtMaNhomCha1.Text, "'", "''") & "%'", strAgentCode)
            Dim CustomerID As Integer = objCustomer.fcnGetKhachHangID(txtMaNhomCha1.Text, strAgentCode)
            If CustomerID = 0 Then
                objCustomer.ShowDialog()
                CustomerID = objCustomer.KhachHangID
            End If
            If CustomerID > 0 Then
                Dim objKhachHang As New clsKH_KhachHang(CustomerID, "tblKH_KhachHang")
                txtMaNhomCha1.Text = objKhachHang.MaKhachHang
                txtMaCha1.Text = objKhachHang.TenKhachHang
            End If
            txtMaNVPhuTrach1.Focus()

            objCustomer.Dispose()
            objCustomer = Nothing

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("MainKH.GetNVPhuTrach " & ex.Message)
        End Try
    End Sub
#End Region


#End Region

    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Close()
    End Sub

    ''' <summary>
    ''' The order of steps matters. Permissions are read first because prcSetting uses them. Both
    ''' agency combos are filled before the group combos and LoadData, whose filters read
    ''' cboTKDaili.SelectedValue. bLoad becomes True only after every combo is loaded, so the
    ''' province handlers skip reloading districts during startup.
    ''' </summary>
    Private Sub frmMainKH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objInputMap As InputMap
        Try
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            blnPrint = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
            btnThem.Enabled = blnThem
            btnShow.Text = "Hiện >> "
            grbTop.Height = 75
            fps.Height = pnlLeft.Height - 75
            pnlLeft.Width = Me.Width - 5
            cboIn.SelectedIndex = 0
            txtNVPhuTrach1.ReadOnly = True
            txtMaCha1.ReadOnly = True
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            ' Subtracting DayOfYear - 1 days gives 1 January. For example, on 14 February (day 45)
            ' 44 days are subtracted. Together with 31 December below, the birth date search
            ' covers the whole current year.
            txtTKSNTu.Value = DateAdd(DateInterval.DayOfYear, -Now.DayOfYear + 1, Today)
            txtTKSNDen.Value = New Date(Today.Year, 12, 31)
            clsCommon.subLoadComboData(cboTinh1, "ID", "TenTinh", "tblDM_Tinh", "")
            clsCommon.subLoadComboData(cboHuyen1, "ID", "TenHuyen", "tblDM_Huyen", "")
            clsCommon.subLoadComboData_IncludeAll(cboTKTinh, "ID", "TenTinh", "tblDM_Tinh", "")
            clsCommon.subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")
            ' strAgentCode is placed straight after "Code in", so it must already be a
            ' parenthesized SQL list such as ('A','B').
            clsCommon.subLoadComboData(cboTKDaili, "Code", "Name", "tblRC_Agents", "Code in " & strAgentCode)
            clsCommon.subLoadComboData(cboDaili1, "Code", "Name", "tblRC_Agents", "Code in " & strAgentCode)
            clsCommon.subLoadComboData_IncludeAll_String(cboTKNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & cboTKDaili.SelectedValue & "'")
            clsCommon.subLoadComboData(cboNhomKH, "MaNhom", "TenNhom", "tblKH_NhomKH", " Agent_Code =N'" & cboTKDaili.SelectedValue & "'")
            LoadData(" Agent_Code =N'" & cboTKDaili.SelectedValue & "'")
            ColWidthFps()
            prcSetting()
            cboTTSuDung.SelectedIndex = 0
            fps.Sheets(0).Columns(-1).AllowAutoSort = True
            chkHoaHong.Checked = False
            ' The commission box is cleared before prcHoaHong, as in DeleteRight, so the first
            ' call sees the unchecked state.
            prcHoaHong()
            bLoad = True
            Dim objKeystroke As Keystroke
            ' Enter is mapped in both input maps, while a cell editor inside the grid has focus
            ' and while the grid itself has focus. In both cases Enter moves to the next fee
            ' column and wraps to the next row.
            objInputMap = fpsFee.GetInputMap(InputMapMode.WhenAncestorOfFocused)
            With objInputMap
                objKeystroke = New Keystroke(Keys.Enter, Keys.None)
                .Put(objKeystroke, SpreadActions.MoveToNextColumnWrap)
            End With
            objInputMap = fpsFee.GetInputMap(InputMapMode.WhenFocused)
            With objInputMap
                objKeystroke = New Keystroke(Keys.Enter, Keys.None)
                .Put(objKeystroke, SpreadActions.MoveToNextColumnWrap)
            End With
        Catch ex As Exception
            clsCommon.uError("MainKH.MainKH_Load" & ex.Message)
        End Try
    End Sub
End Class
