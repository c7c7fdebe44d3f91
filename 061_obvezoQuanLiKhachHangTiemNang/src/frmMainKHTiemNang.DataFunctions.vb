' Supports a screen for prospective customers: it builds SQL, runs it through clsDAL, and shows
' the results in a FarPoint Spread grid next to a detail panel. GetStrTimKiem turns the search
' controls into a WHERE fragment. LoadData appends that fragment to two queries over
' vwKhachHangTiemNang, one for rows without a parent code and one for rows with one, and links
' them by a "KhachHang" relation so child rows nest under their parent. LoadToRight takes the
' grid's active row and passes its ID to LoadDataToRight, which fills the right-hand controls. The
' Check functions look up codes and supervisor rights, and GetKHData copies a prospect into a
' customer object.
Imports obvezo.ViewKHTiemNang
Imports obvezo.DAL
Imports FarPoint.Win.Spread

Partial Public Class frmMainKHTiemNang
    Inherits System.Windows.Forms.Form

#Region "Checking"

    Private Function CheckCBOData() As Boolean
        ' check du lieu nhom kh, tinh/huyen
        Dim bln As Boolean
        Try

            ' Or does not short-circuit, so all three counts are read; the result is True only
            ' when the group, province and district combos each hold at least one item.
            If cboNhomKH.Items.Count = 0 Or cboTinh1.Items.Count = 0 Or cboHuyen1.Items.Count = 0 Then
                bln = False
            Else
                bln = True
            End If
        Catch ex As Exception
            bln = False
        End Try
        Return bln
    End Function

#End Region

#Region " Get Data"

    ' Getdata to Khachhang => Them Khach hang
    Private Sub GetKHData(ByRef objKhachHang As clsKH_KhachHang, ByVal objKHTiemNang As clsKH_KH_TiemNang)
        ' Any exception stops the copy where it happened, leaving objKhachHang partly filled with
        ' no report to the caller.
        Try
            objKhachHang.Agent_Code = objKHTiemNang.Agent_Code
            objKhachHang.DiaChi = objKHTiemNang.DiaChi
            objKhachHang.DienThoaiCQ = objKHTiemNang.DienThoaiCQ
            objKhachHang.DienThoaiNR = objKHTiemNang.DienThoaiNR
            objKhachHang.Email = objKHTiemNang.Email
            objKhachHang.GhiChu = objKHTiemNang.GhiChu
            objKhachHang.HuyenID = objKHTiemNang.HuyenID
            objKhachHang.MaKhachHang = objKHTiemNang.MaKhachHang
            objKhachHang.MaNhomKH = objKHTiemNang.MaNhomKH
            objKhachHang.MaNhomCha = objKHTiemNang.MaNhomCha
            objKhachHang.MaNVPhuTrach = objKHTiemNang.MaNVPhuTrach
            objKhachHang.MaSoThue = objKHTiemNang.MaSoThue
            objKhachHang.NganHang = objKHTiemNang.NganHang
            objKhachHang.NgaySinh = objKHTiemNang.NgaySinh
            objKhachHang.NguoiDaiDien = objKHTiemNang.NguoiDaiDien
            objKhachHang.SoDienThoaiNDD = objKHTiemNang.SoDienThoaiNDD
            objKhachHang.InHoaHong = objKHTiemNang.InHoaHong
            objKhachHang.NhaCC = objKHTiemNang.NhaCC
            ' These values do not come from the prospect: the new customer is always marked in use
            ' (1), bound to tblKH_KhachHang, and stamped with today's date and the logged-in user.
            objKhachHang.TTSuDung = 1
            objKhachHang.SoFax = objKHTiemNang.SoFax
            objKhachHang.SoTaiKhoan = objKHTiemNang.SoTaiKhoan
            objKhachHang.sTenBang = "tblKH_KhachHang"
            objKhachHang.TenGiaoDich = objKHTiemNang.TenGiaoDich
            objKhachHang.TinhID = objKHTiemNang.TinhID
            objKhachHang.TenKhachHang = objKHTiemNang.TenKhachHang
            objKhachHang.WebSite = objKHTiemNang.WebSite
            objKhachHang.NgayNhap = Today()
            objKhachHang.NguoiNhap = strUserName
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Check"

    ''' <summary>
    ''' Returns True only when no tblKH_KhachHang row has this code under the agent selected in
    ''' cboTKDaili; a match or any error gives False.
    ''' </summary>
    Private Function CheckMaCha(ByVal strMaCha As String) As Boolean
        Dim bln As Boolean
        Dim aDS As DataSet
        Dim aDAL As clsDAL
        Try
            Dim aStrQuery As String
            ' Single quotes in both values are doubled so that they stay inside the N'...'
            ' literals.
            aStrQuery = "SELECT ID from tblKH_KhachHang where Agent_Code =N'" & _
            Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "' and MaKhachHang =N'" & Replace(strMaCha, "'", "''") & "'"
            aDS = New DataSet
            aDAL = New clsDAL("SQLSERVER")
            aDS = aDAL.fcnExecQuery(aStrQuery, "tbl")
            ' Exit Function returns the function's own implicit result, which is False by default,
            ' so it agrees with bln here.
            If aDS.Tables(0).Rows.Count > 0 Then bln = False : Exit Function
            bln = True
        Catch ex As Exception
            bln = False
        Finally
            aDAL = Nothing
            aDS = Nothing
        End Try
        Return bln
    End Function

    ''' <summary>
    ''' Runs the same lookup as CheckMaCha: True when the code is not yet used under the selected
    ''' agent, False when it is taken or the query fails.
    ''' </summary>
    Private Function CheckMaKH(ByVal strMaKH As String) As Boolean
        Dim bln As Boolean
        Dim aDS As DataSet
        Dim aDAL As clsDAL
        Try
            Dim aStrQuery As String
            aStrQuery = "SELECT ID from tblKH_KhachHang where Agent_Code =N'" & _
            Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "' and MaKhachHang =N'" & Replace(strMaKH, "'", "''") & "'"
            aDS = New DataSet
            aDAL = New clsDAL("SQLSERVER")
            aDS = aDAL.fcnExecQuery(aStrQuery, "tbl")
            If aDS.Tables(0).Rows.Count > 0 Then bln = False : Exit Function

            bln = True
        Catch ex As Exception
            bln = False
        Finally
            aDAL = Nothing
            aDS = Nothing
        End Try
        Return bln
    End Function

    ''' <summary>
    ''' Reads IsSupervisor for the named user. It returns True only when the first matching row
    ''' holds 1. When there is no row, the function falls off its end, and an error returns Nothing;
    ''' both become False for a Boolean.
    ''' </summary>
    Private Function CheckSupervisor(ByVal strUserName As String) As Boolean
        Dim strCheckSP As String = ""
        Dim ds As New DataSet
        Dim dal As New clsDAL("SQLSERVER")
        Try
            strCheckSP = "select IsSupervisor from tblHT_NguoiDung where Ten=N'" & Replace(strUserName, "'", "''") & "'"
            ds = dal.fcnExecQuery(strCheckSP, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                If ds.Tables(0).Rows(0).Item(0) = 1 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Return Nothing
        Finally
            ds = Nothing
            dal = Nothing
        End Try

    End Function

#End Region

#Region " Common "

    ''' <summary>
    ''' Only acts when the active parent row has text in column 0. If that row's child view has rows
    ''' and a selection, the ID is read from column 3 of the child, which is where ID sits in
    ''' LoadData's select list (MaKhachHang, TenKhachHang, DiaChi, ID). Otherwise the parent's ID
    ''' column is used.
    ''' </summary>
    Private Sub LoadToRight()
        Dim sheet As SheetView
        Try
            Dim strCheckRow As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            If strCheckRow <> "" Then
                sheet = New SheetView
                sheet = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)
                If sheet.RowCount > 0 And sheet.SelectionCount > 0 Then
                    LoadDataToRight(sheet.GetValue(sheet.ActiveRowIndex, 3))
                Else
                    LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, ColData.ID))
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.LoadToRight" & ex.Message)
        Finally
            sheet = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the left panel between 290 pixels and nearly the full form width, switching the
    ''' button text to match. When bnlThemSua is True the panel is only ever narrowed to 290, never
    ''' widened. Narrowing also copies the search agent selection into cboDaili1, so the detail side
    ''' starts on the same agent.
    ''' </summary>
    Private Sub ColWidth(Optional ByVal bnlThemSua As Boolean = False)
        Try
            If bnlThemSua = False Then
                If Panel1.Width = 290 Then
                    btnShow.Text = "Hiện >>"
                    Panel1.Width = Me.Width - 5
                Else
                    btnShow.Text = "Ẩn <<"
                    Panel1.Width = 290
                    cboDaili1.SelectedIndex = cboTKDaili.SelectedIndex 'Set Default DL1
                End If
            Else
                If Panel1.Width <> 290 Then
                    Panel1.Width = 290
                    cboDaili1.SelectedIndex = cboTKDaili.SelectedIndex 'Set Default DL1
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainKH.ColWidth" & ex.Message)
        End Try
    End Sub

#End Region

#Region " Tim Kiem "

    ''' <summary>
    ''' Builds a WHERE fragment without the WHERE keyword. It always starts with the agent filter,
    ''' and each non-empty search control adds one more AND clause. On an error it reports the error
    ''' and returns Nothing.
    ''' </summary>
    Private Function GetStrTimKiem() As String
        Try
            Dim aStr As String
            Dim strSNTu As String
            Dim strSNDen As String
            aStr = ""
            Dim strNgaySinhTu() As String = New String(1) {}
            Dim strNgaySinhDen() As String = New String(1) {}
            'Get Strtimkiem Agent_Code
            aStr += " Agent_Code=N'" & Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "' "
            ' Index 0 of cboTTSuDung adds no filter; index 1 keeps rows in use and index 2 keeps
            ' rows not in use.
            If cboTTSuDung.SelectedIndex = 1 Then
                aStr += " And TTSuDung = 1 "
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                aStr += " And TTSuDung = 0 "
            End If
            'get strtimkiem nhom
            If cboTKNhomKH.SelectedIndex <> 0 Then
                aStr += " AND MaNhomKH =N'" & Replace(CStr(cboTKNhomKH.SelectedValue), "'", "''") & "'"
            End If
            'get strtimkiem SN
            If Not txtTKSNTu.Text.Trim = "" And Not txtTKSNDen.Text.Trim = "" Then
                ' The dates are split on "/" and read as day (part 0) then month (part 1), so each
                ' side needs at least one slash or indexing part 1 throws and the error handler
                ' runs.
                strNgaySinhTu = Split(txtTKSNTu.Text, "/")
                strNgaySinhDen = Split(txtTKSNDen.Text, "/")
                ' Builds "1" + two-digit month + two-digit day. For example, "5/3/1990" becomes
                ' "1" + "03" + "05" = "10305"; any year part is ignored.
                strSNTu = "1" & IIf(strNgaySinhTu(1).Length < 2, "0" & strNgaySinhTu(1), strNgaySinhTu(1)) & IIf(strNgaySinhTu(0).Length < 2, "0" & strNgaySinhTu(0), strNgaySinhTu(0))
                strSNDen = "1" & IIf(strNgaySinhDen(1).Length < 2, "0" & strNgaySinhDen(1), strNgaySinhDen(1)) & IIf(strNgaySinhDen(0).Length < 2, "0" & strNgaySinhDen(0), strNgaySinhDen(0))
                ' Style 112 formats NgaySinh as yyyymmdd, and the right four characters give mmdd,
                ' so both sides compare as "1mmdd" strings. This matches birthdays by month and
                ' day in any year. A range such as 5/3 to 20/4 becomes '10305' to '10420'. When
                ' the start is later in the year than the end, BETWEEN matches nothing.
                aStr += " AND '1' + right(convert(nvarchar,NgaySinh,112),4) between N'" & Replace(strSNTu, "'", "''") & "' AND N'" & Replace(strSNDen, "'", "''") & "' "
            End If
            'get strtimkiem tenkh
            If txtTKTenKH.Text.Trim <> "" Then
                aStr += "AND TenKhachHang LIKE N'%" & Replace(txtTKTenKH.Text.Trim, "'", "''") & "%'"
            End If
            'get strtimkiem 'DienThoai
            If txtTKDienThoai.Text.Trim <> "" Then
                aStr += "AND (DienThoaiCQ LIKE N'%" & Replace(txtTKDienThoai.Text.Trim, "'", "''") & "%' OR DienThoaiNR LIKE N'%" & Replace(txtTKDienThoai.Text.Trim, "'", "''") & "%')"
            End If
            'get strtimkiem DiaChi
            If txtTKDiaChi.Text.Trim <> "" Then
                aStr += "AND DiaChi LIKE N'%" & Replace(txtTKDiaChi.Text.Trim, "'", "''") & "%'"
            End If
            'get strtimkiem NVChamSoc'
            If txtTKNVChamSoc.Text.Trim <> "" Then
                aStr += "AND TenNhanVien LIKE N'%" & Replace(txtTKNVChamSoc.Text.Trim, "'", "''") & "%'"
            End If
            'get strtimkiem Tinh
            If cboTKTinh.SelectedValue > 0 Then
                aStr += "AND TinhID = " & cboTKTinh.SelectedValue
            End If
            'get strtimkiem Huyen
            If cboTKHuyen.SelectedValue > 0 Then
                aStr += "AND HuyenID = " & cboTKHuyen.SelectedValue
            End If
            GetStrTimKiem = aStr
        Catch ex As Exception
            clsCommon.uError("MainKH.GetStrTimKiem" & ex.Message)
        End Try
    End Function

#End Region

#Region " Show Data"

    ''' <summary>
    ''' Applies only to views whose ParentRelationName is "KhachHang", meaning the nested child
    ''' views made by LoadData. It turns off the automatic headings, sizes and cell types so that
    ''' the captions and widths set here are kept.
    ''' </summary>
    Private Sub ColWidthSheet(ByRef sheet As SheetView)
        Try
            With sheet
                ' column with
                .RowHeader.AutoText = HeaderAutoText.Blank
                .OperationMode = OperationMode.SingleSelect
                If .ParentRelationName = "KhachHang" Then
                    .DataAutoHeadings = False
                    .DataAutoSizeColumns = False
                    .DataAutoCellTypes = False
                    .OperationMode = OperationMode.SingleSelect

                    .ColumnHeader.Cells(0, ColumnKH.MaKhach).Text = "Mã KH"
                    .ColumnHeader.Cells(0, ColumnKH.Tenkhachhang).Text = "Tên Khách hàng"
                    .ColumnHeader.Cells(0, ColumnKH.DiaChi).Text = "Địa chỉ"
                    .ColumnHeader.Cells(0, ColumnKH.ID).Text = "ID"
                    .ColumnHeader.Cells(0, ColumnKH.TenNhom).Text = "Tên nhóm"
                    .ColumnHeader.Cells(0, ColumnKH.TenGiaoDich).Text = "Tên giao dịch"
                    .ColumnHeader.Cells(0, ColumnKH.NguoiDaiDien).Text = "Nhân viên GD"
                    .ColumnHeader.Cells(0, ColumnKH.SoDienThoaiNDD).Text = "Số điện thoại NVGD"
                    .ColumnHeader.Cells(0, ColumnKH.NgaySinh).Text = "Ngày sinh"
                    .ColumnHeader.Cells(0, ColumnKH.MaSoThue).Text = "Mã số thuế"
                    .ColumnHeader.Cells(0, ColumnKH.DienThoaiCQ).Text = "Điện thoại CQ"
                    .ColumnHeader.Cells(0, ColumnKH.DienThoaiNR).Text = "Điện thoại NR"
                    .ColumnHeader.Cells(0, ColumnKH.SoFax).Text = "Số Fax"
                    .ColumnHeader.Cells(0, ColumnKH.Email).Text = "Email"
                    .ColumnHeader.Cells(0, ColumnKH.Website).Text = "Website"
                    .ColumnHeader.Cells(0, ColumnKH.SoTaiKhoan).Text = "Số tài khoản"
                    .ColumnHeader.Cells(0, ColumnKH.NganHang).Text = "Ngân hàng"
                    .ColumnHeader.Cells(0, ColumnKH.TenNVPhuTrach).Text = "Tên NV phụ trách"
                    .ColumnHeader.Cells(0, ColumnKH.TenTinh).Text = "Tên tỉnh"
                    .ColumnHeader.Cells(0, ColumnKH.TenHuyen).Text = "Tên Huyện"
                    .ColumnHeader.Cells(0, ColumnKH.MaNhomCha).Text = "Mã nhóm cha"
                    .ColumnHeader.Cells(0, ColumnKH.NhaCC).Text = "Nhà CC"
                    .ColumnHeader.Cells(0, ColumnKH.GhiChu).Text = "Ghi chú"
                    .ColumnHeader.Cells(0, ColumnKH.NguoiNhap).Text = "Người nhập"
                    .ColumnHeader.Cells(0, ColumnKH.NgayNhap).Text = "Ngày nhập"
                    .ColumnHeader.Cells(0, ColumnKH.NguoiSua).Text = "Người sửa"
                    .ColumnHeader.Cells(0, ColumnKH.NgaySua).Text = "Ngày sửa"
                    .ColumnHeader.Cells(0, ColumnKH.InHoaHong).Text = "Hoa hồng"
                    .ColumnHeader.Cells(0, ColumnKH.TTSuDung).Text = "TT Sử dụng"
                    .Columns(ColumnKH.MaKhach).Width = 50
                    .Columns(ColumnKH.Tenkhachhang).Width = 138
                    .Columns(ColumnKH.DiaChi).Width = 200
                    ' Width 0 hides the ID column while keeping its value readable through
                    ' GetValue.
                    .Columns(ColumnKH.ID).Width = 0 ' Set ID =0
                    .Columns(ColumnKH.TenNhom).Width = 150
                    .Columns(ColumnKH.TenGiaoDich).Width = 150
                    .Columns(ColumnKH.NguoiDaiDien).Width = 150
                    .Columns(ColumnKH.SoDienThoaiNDD).Width = 100
                    .Columns(ColumnKH.NgaySinh).Width = 100
                    .Columns(ColumnKH.MaSoThue).Width = 100
                    .Columns(ColumnKH.DienThoaiCQ).Width = 100
                    .Columns(ColumnKH.DienThoaiNR).Width = 100
                    .Columns(ColumnKH.SoFax).Width = 100
                    .Columns(ColumnKH.Email).Width = 100
                    .Columns(ColumnKH.Website).Width = 150
                    .Columns(ColumnKH.SoTaiKhoan).Width = 150
                    .Columns(ColumnKH.NganHang).Width = 200
                    .Columns(ColumnKH.TenNVPhuTrach).Width = 150
                    .Columns(ColumnKH.TenTinh).Width = 150
                    .Columns(ColumnKH.TenHuyen).Width = 150
                    .Columns(ColumnKH.MaNhomCha).Width = 100
                    .Columns(ColumnKH.NhaCC).Width = 50
                    .Columns(ColumnKH.GhiChu).Width = 200
                    .Columns(ColumnKH.NguoiNhap).Width = 150
                    .Columns(ColumnKH.NgayNhap).Width = 100
                    .Columns(ColumnKH.NguoiSua).Width = 150
                    .Columns(ColumnKH.NgaySua).Width = 100
                    .Columns(ColumnKH.InHoaHong).Width = 70
                    .Columns(ColumnKH.TTSuDung).Width = 70
                    .Columns(ColumnKH.NgaySua).HorizontalAlignment = CellHorizontalAlignment.Center
                End If
            End With
        Catch ex As Exception
            clsCommon.uError("MainKH.ColWidthSheet" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the parent sheet's ID column and the column fourteen places after it.
    ''' </summary>
    Private Sub ColWidthFps()
        Try
            fps_Sheet1.Columns(ColData.ID).Width = 0 ' Set ID =0
            fps_Sheet1.Columns(ColData.ID + 14).Width = 0
        Catch ex As Exception
            clsCommon.uError("MainKH.Colwith" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid from two queries run together. Table 0 holds top-level rows (MaNhomCha null)
    ''' and table 1 holds rows that carry a parent code. Both get the strDK filter, both get an
    ''' owner filter unless blnChuyen is set, and both are ordered by name.
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim ds As DataSet = New DataSet
        Dim strPayment() As String = New String(1) {}
        Try

            ' The grid is unbound and emptied first, so a failed load leaves it blank rather than
            ' showing old rows.
            fps.DataSource = Nothing
            fps_Sheet1.RowCount = 0
            strPayment(0) = "SELECT MaKhachHang,TenKhachHang,DiaChi,ID,TenNhom,TenGiaoDich,NguoiDaiDien,SoDienThoaiNDD," & _
                            "NgaySinh,MaSoThue,DienThoaiCQ,DienThoaiNR,SoFax,Email," & _
                            "Website,SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,MaNhomCha,convert(bit,NhaCC) AS NhaCC,GhiChu," & _
                            "NguoiNhap,NgayNhap,NguoiSua,NgaySua ,CASE InHoaHong WHEN 1 THEN 'Có' ELSE 'Không' END AS HoaHong " & _
                            ",CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung " & _
                            " FROM vwKhachHangTiemNang "
            strPayment(0) += "WHERE MaNhomCha is null"
            If strDK.Trim <> "" Then
                strPayment(0) += " AND " & strDK
            End If
            ' When blnChuyen is False, only prospects whose MaNVPhuTrach is the logged-in user are
            ' shown.
            If blnChuyen = False Then
                strPayment(0) += " And MaNVPhuTrach =N'" & Replace(strUserName, "'", "''") & "'"
            End If
            strPayment(0) += " ORDER BY TenKhachHang"
            strPayment(1) = "SELECT MaKhachHang,TenKhachHang,DiaChi,ID,TenNhom,TenGiaoDich,NguoiDaiDien,SoDienThoaiNDD," & _
                            "NgaySinh,MaSoThue,DienThoaiCQ,DienThoaiNR,SoFax,Email,Website," & _
                            "SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,MaNhomCha,convert(bit,NhaCC) AS NhaCC,GhiChu," & _
                            "NguoiNhap,NgayNhap,NguoiSua,NgaySua ,CASE InHoaHong WHEN 1 THEN 'Có' ELSE 'Không' END AS HoaHong " & _
                           ",CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung " & _
                            " FROM vwKhachHangTiemNang "
            strPayment(1) += "WHERE MaNhomCha is not null"
            If strDK.Trim <> "" Then
                ' A child row must meet strDK itself, and its parent code must also belong to a
                ' top-level row that meets strDK.
                strPayment(1) += " AND MaNhomCha in (Select MaKhachHang From vwKhachHangTiemNang where MaNhomCha is null AND " & strDK & ") AND " & strDK
            End If
            If blnChuyen = False Then
                strPayment(1) += " And MaNVPhuTrach =N'" & Replace(strUserName, "'", "''") & "'"
            End If
            ds = objDAL.fcnExecQueries(strPayment, "tbl")
            ' The relation pairs each parent's MaKhachHang with the children's MaNhomCha. Spread
            ' uses it to show expandable child views, and ColWidthSheet recognises those views by
            ' this relation name.
            ds.Relations.Add("KhachHang", ds.Tables(0).Columns("MaKhachHang"), ds.Tables(1).Columns("MaNhomCha"))
            fps.DataSource = ds
            If ds.Tables(0).Rows.Count > 0 Then
                Dim n As Integer
                Dim sheet As SheetView

                ' Only child views that contain rows get their headings and widths set.
                For n = 0 To fps_Sheet1.RowCount - 1
                    sheet = fps_Sheet1.GetChildView(n, 0)
                    If sheet.RowCount > 0 Then
                        ColWidthSheet(sheet)
                    End If
                Next
            End If
            ColWidthFps()
            prcSetting()
        Catch ex As Exception
            clsCommon.uError("MainKH.LoadData: " & ex.Message)
        Finally
            objDAL = Nothing
            ds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads one prospect by ID from tblKH_KH_TiemNang and copies its values into the right-hand
    ''' controls. The group, province, district and agent combos are selected through
    ''' clsCommon.fcnComboIndex. The employee and parent-customer codes are turned into names by
    ''' separate lookups.
    ''' </summary>
    Private Sub LoadDataToRight(ByVal id As Integer)
        Dim ds As DataSet
        Dim dal As clsDAL
        Dim aobjKH_TtinChiTiet As clsKH_KH_TiemNang
        Try
            aobjKH_TtinChiTiet = New clsKH_KH_TiemNang(id, "tblKH_KH_TiemNang")
            clsCommon.fcnComboIndex(cboNhomKH, aobjKH_TtinChiTiet.MaNhomKH)
            clsCommon.fcnComboIndex(cboTinh1, aobjKH_TtinChiTiet.TinhID)
            clsCommon.fcnComboIndex(cboHuyen1, aobjKH_TtinChiTiet.HuyenID)
            clsCommon.fcnComboIndex(cboDaili1, aobjKH_TtinChiTiet.Agent_Code)
            dtNgaySinh1.Value = aobjKH_TtinChiTiet.NgaySinh
            txtNVPhuTrach1.Text = GetEmployeeName(aobjKH_TtinChiTiet.MaNVPhuTrach)
            txtMaNVPhuTrach1.Text = aobjKH_TtinChiTiet.MaNVPhuTrach

            ' Any NhaCC other than 0 ticks the supplier box. The in-use and commission boxes are
            ' ticked only for a value of exactly 1.
            Select Case aobjKH_TtinChiTiet.NhaCC
                Case 0
                    chkNhaCC.Checked = False
                Case Else
                    chkNhaCC.Checked = True
            End Select

            Select Case aobjKH_TtinChiTiet.TTSuDung
                Case 1 'Sử dụng
                    chkTTSuDung.Checked = True
                Case Else 'ko Sử dụng
                    chkTTSuDung.Checked = False
            End Select

            If aobjKH_TtinChiTiet.InHoaHong = 1 Then
                chkHoaHong.Checked = True
            Else
                chkHoaHong.Checked = False
            End If

            Dim strCustomer_Code As String
            ds = New DataSet
            dal = New clsDAL("SQLSERVER")
            ' Reads the commission rows for this customer under the agent selected in the search
            ' combo, joining them to tblKH_KhachHang to get each supplier's name.
            strCustomer_Code = " SELECT MaNhaCC,TenKhachHang,HoaHongVeQT FROM tblKH_HoaHongVeQT,tblKH_KhachHang  where tblKH_HoaHongVeQT.MaNhaCC = tblKH_KhachHang.MaKhachHang " & _
            " AND tblKH_HoaHongVeQT.MaKhachHang =N'" & Replace(aobjKH_TtinChiTiet.MaKhachHang, "'", "''") & "' AND AgentCode =N'" & Replace(CStr(cboTKDaili.SelectedValue), "'", "''") & "'"
            ds = dal.fcnExecQuery(strCustomer_Code, "tbl")

            txtMaKH1.Text = aobjKH_TtinChiTiet.MaKhachHang
            txtTenKH1.Text = aobjKH_TtinChiTiet.TenKhachHang
            txtDiaChi1.Text = aobjKH_TtinChiTiet.DiaChi
            txtTenGiaoDich1.Text = aobjKH_TtinChiTiet.TenGiaoDich
            txtMaSoThue1.Text = aobjKH_TtinChiTiet.MaSoThue
            txtDienThoaiCQ1.Text = aobjKH_TtinChiTiet.DienThoaiCQ
            txtDienThoaiNR1.Text = aobjKH_TtinChiTiet.DienThoaiNR
            txtSoFax1.Text = aobjKH_TtinChiTiet.SoFax
            txtEmail1.Text = aobjKH_TtinChiTiet.Email
            txtWebsite1.Text = aobjKH_TtinChiTiet.WebSite
            txtSoTaiKhoan1.Text = aobjKH_TtinChiTiet.SoTaiKhoan
            txtNganHang1.Text = aobjKH_TtinChiTiet.NganHang
            txtMaNhomCha1.Text = aobjKH_TtinChiTiet.MaNhomCha
            ' The parent code is shown raw in txtMaNhomCha1 and, through GetCustomerName, as a
            ' name in txtMaCha1; no parent or no match gives an empty name.
            txtMaCha1.Text = GetCustomerName(aobjKH_TtinChiTiet.MaNhomCha)
            txtGhichu1.Text = aobjKH_TtinChiTiet.GhiChu
            txtNguoiDaiDien.Text = aobjKH_TtinChiTiet.NguoiDaiDien
            txtDienThoaiNDD.Text = aobjKH_TtinChiTiet.SoDienThoaiNDD
        Catch ex As Exception
            clsCommon.uError("MainKH.LoadataToRight" & ex.Message)
        Finally
            ds = Nothing
            dal = Nothing
            aobjKH_TtinChiTiet = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first TenNhanVien matching the code, or "" when there is no row or the query
    ''' fails. The return type is Object, so callers receive the column value as it was read.
    ''' </summary>
    Private Function GetEmployeeName(ByVal MaNhanVien As String)
        Dim strAgentCode As String
        Dim ds As New DataSet
        Dim dal As New clsDAL("SQLSERVER")
        Try
            strAgentCode = "SELECT TenNhanVien" & _
                           " FROM tblNS_NhanVien WHERE MaNhanVien = '" & Replace(MaNhanVien, "'", "''") & "'"
            ds = dal.fcnExecQuery(strAgentCode, "tbl")

            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0).Item(0)
            End If

            Return ""
        Catch ex As Exception
            Return ""
        Finally
            ds = Nothing
            dal = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Works like GetEmployeeName but against tblKH_KhachHang: the first matching TenKhachHang, or
    ''' "" when there is no match or an error.
    ''' </summary>
    Private Function GetCustomerName(ByVal MaKH As String)
        Dim strAgentCode As String
        Dim ds As New DataSet
        Dim dal As New clsDAL("SQLSERVER")
        Try
            strAgentCode = "SELECT TenKhachHang" & _
                           " FROM tblKH_KhachHang WHERE MaKhachHang = '" & Replace(MaKH, "'", "''") & "'"
            ds = dal.fcnExecQuery(strAgentCode, "tbl")

            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0).Item(0)
            End If

            Return ""
        Catch ex As Exception
            Return ""
        Finally
            ds = Nothing
            dal = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Returns the columns used for a printed list from vwKhachHangTiemNang. strDK is appended
    ''' directly after WHERE, so it must be a complete condition such as the one from GetStrTimKiem.
    ''' After an error is reported, the function returns Nothing.
    ''' </summary>
    Private Function fcnGetPrintDanhSach(Optional ByVal strDK As String = "") As DataSet
        Try
            Dim aDS As New DataSet
            Dim aDAL As New clsDAL("SQLSERVER")
            Dim aStrQuery As String
            aStrQuery = "SELECT MaKhachHang,TenNhom,TenKhachHang,DiaChi,DienThoaiCQ,SoFax,NguoiDaiDien,SoDienThoaiNDD " & _
            " FROM vwKhachHangTiemNang  "
            aStrQuery += " WHERE " & strDK
            aDS = aDAL.fcnExecQuery(aStrQuery, "tbl")
            Return aDS
        Catch ex As Exception
            clsCommon.uError("fncGetPrintDanhSach : " & ex.Message)
        End Try
    End Function

#End Region

End Class
