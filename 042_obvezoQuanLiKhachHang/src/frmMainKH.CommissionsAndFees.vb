' Handles the commission and fee grids of the customer form and the customer search list. Each
' save helper deletes a customer's or supplier's existing rows in one table, then re-inserts one
' row per grid row as SQL text, quoting strings with fcnSqlStr and writing decimals in invariant
' culture. GetStrTimKiem turns the search controls into a condition fragment that LoadData appends
' to two queries, one for top-level customers and one for customers under a parent group, bound to
' fps as a parent/child DataSet. The other procedures size grid columns by proportion and switch
' the commission controls on or off according to blnCoThem and blnCoSua.
Imports obvezo.DAL
Imports obvezo.clsCommon

Partial Public Class frmMainKH
    Inherits System.Windows.Forms.Form

#Region " Khai bao "
#End Region

#Region " Function "
    Private Function fcnSqlStr(ByVal value As Object) As String
        ' Concatenating with "" turns Nothing into an empty string, and doubling each single quote
        ' lets the result sit inside a quoted SQL literal, so O'Hara becomes O''Hara.
        Return Replace("" & value, "'", "''")
    End Function
    ''' <summary>
    ''' Text decides between NULL and a number, and value is what gets converted; invariant culture
    ''' keeps a dot as the decimal separator, so 2,5 typed in a comma culture is written as 2.5.
    ''' </summary>
    Private Function fcnSqlDecOrNull(ByVal text As String, ByVal value As Object) As String
        If text = "" Then Return "NULL"
        Return CDec(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Private Function CheckCBOData() As Boolean
        Try
            ' Or evaluates all three counts; the result is False as soon as any one combo has no
            ' items, and also if reading them throws.
            If cboNhomKH.Items.Count = 0 Or _
               cboTinh1.Items.Count = 0 Or _
               cboHuyen1.Items.Count = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function fcnKiemTraHoaHong() As Boolean
        Dim i As Integer
        Try
            For i = 0 To fps_HoaHong_Sheet1.RowCount - 1
                ' Prefixing "0" makes an empty cell read as "0", so blank amounts pass the check;
                ' any row whose text is still not numeric makes the whole check fail.
                If Not IsNumeric("0" & fps_HoaHong_Sheet1.GetValue(i, 2)) Then Return False
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function fcnInsertHoaHong(ByVal MaKhachang As String) As Boolean
        Dim i As Integer
        Dim dalF As New clsDAL("SQLSERVER")
        Dim strSql As String
        Try
            ' Existing commission rows are removed first, so saving replaces the set instead of
            ' adding to it. The delete uses the argument, while the inserts below take the
            ' customer code from txtMaKH1, so the two match only when the caller passes that text.
            strSql = " DELETE tblKH_HoaHongVeQT where MaKhachHang =N'" & fcnSqlStr(MaKhachang) & "'"
            dalF.fcnExecNonQuery(strSql)
            If fps_HoaHong_Sheet1.RowCount > 0 Then
                For i = 0 To fps_HoaHong_Sheet1.RowCount - 1
                    ' The INSERT has no column list, so the values must follow the table's column
                    ' order: agent, customer, grid columns 0 and 1, then the amount. An empty
                    ' amount cell becomes "0" and then 0; "12.5" becomes "012.5" and then 12.5.
                    strSql = " Insert into tblKH_HoaHongVeQT values(" _
                            & "'" & fcnSqlStr(cboDaili1.SelectedValue) & "','" & fcnSqlStr(txtMaKH1.Text) & "'" _
                            & ",'" & fcnSqlStr(fps_HoaHong_Sheet1.GetValue(i, 0)) & "','" & fcnSqlStr(fps_HoaHong_Sheet1.GetValue(i, 1)) _
                            & "'," & CDec("0" & fps_HoaHong_Sheet1.GetValue(i, 2)).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                    ' Each statement runs on its own, so if an insert throws, the delete and the
                    ' earlier inserts stay in place; the catch only logs the error and returns
                    ' False.
                    dalF.fcnExecNonQuery(strSql)
                Next
            End If
            Return True
        Catch ex As Exception
            uError("MainKH.fcnInsertHoaHong : " & ex.Message)
            Return False
        End Try
    End Function
    Private Function fcnInsertHoaHongDaiLy(ByVal ManhaCC As String) As Boolean
        Dim i As Integer
        Dim dalF As New clsDAL("SQLSERVER")
        Dim strSql As String

        Try
            strSql = " DELETE tblKH_HHVeQT_Daily where MaNhaCC =N'" & fcnSqlStr(ManhaCC) & "'"
            dalF.fcnExecNonQuery(strSql)
            If fpsHHDaiLy_Sheet1.RowCount > 0 Then
                For i = 0 To fpsHHDaiLy_Sheet1.RowCount - 1
                    ' The date is written as dd/MM/yyyy and read back by the server with style
                    ' 103, which is the day-first format. A blank percentage cell is written as 0.
                    strSql = " INSERT INTO tblKH_HHVeQT_Daily(MaNhaCC, NgayApDung, PTHoaHong) VALUES('" & fcnSqlStr(txtMaKH1.Text) & "', convert(datetime,'" _
                    & CDate(fpsHHDaiLy_Sheet1.GetValue(i, 0)).ToString("dd/MM/yyyy") _
                    & "',103), " & CDec(IIf(fpsHHDaiLy_Sheet1.GetText(i, 1) = "", "0", fpsHHDaiLy_Sheet1.GetText(i, 1))).ToString(System.Globalization.CultureInfo.InvariantCulture) _
                    & ")"
                    dalF.fcnExecNonQuery(strSql)
                Next
            End If
            Return True
        Catch ex As Exception
            uError("MainKH.fcnInsertHoaHong_Daily : " & ex.Message)
            Return False
        End Try
    End Function

    Private Function fcnInsertFee(ByVal Makhachhang As String) As Boolean
        Dim i As Integer
        Dim dalF As New clsDAL("SQLSERVER")
        Dim strSql As String
        Try
            strSql = " DELETE tblKH_PhiDichVu where MaKhachHang =N'" & fcnSqlStr(Makhachhang) & "'"
            dalF.fcnExecNonQuery(strSql)
            If fpsFee_Sheet1.RowCount > 0 Then
                For i = 0 To fpsFee_Sheet1.RowCount - 1
                    ' Grid column 0 supplies MaNhaCC and column 2 the date; columns 1, 7 and 8 are
                    ' not saved. Each of the four amount columns becomes NULL when its cell text
                    ' is empty, otherwise the cell's value, e.g. text "" gives NULL and value
                    ' 150000 gives 150000.
                    strSql = " INSERT INTO tblKH_PhiDichVu(MaNhaCC, MaKhachHang, NgayApDung, PhanTramQT, SoTienQT, PhanTramQN, SoTienQN) " _
                           & " VALUES('" & fcnSqlStr(fpsFee_Sheet1.GetText(i, 0)) & "','" & fcnSqlStr(txtMaKH1.Text) & "'" _
                           & ", convert(datetime,'" & CDate(fpsFee_Sheet1.GetValue(i, 2)).ToString("dd/MM/yyyy") & "',103), " _
                           & fcnSqlDecOrNull(fpsFee_Sheet1.GetText(i, 3), fpsFee_Sheet1.GetValue(i, 3)) & ", " _
                           & fcnSqlDecOrNull(fpsFee_Sheet1.GetText(i, 4), fpsFee_Sheet1.GetValue(i, 4)) & ", " _
                           & fcnSqlDecOrNull(fpsFee_Sheet1.GetText(i, 5), fpsFee_Sheet1.GetValue(i, 5)) & ", " _
                           & fcnSqlDecOrNull(fpsFee_Sheet1.GetText(i, 6), fpsFee_Sheet1.GetValue(i, 6)) & ")"
                    dalF.fcnExecNonQuery(strSql)
                Next
            End If

            Return True
        Catch ex As Exception
            uError("MainKH.fcnInsertFee : " & ex.Message)
            Return False
        End Try
    End Function
#End Region

#Region " Procedure "
    Private Sub prcHoaHong()
        Try
            ' In add or edit mode the first two commission columns are locked, leaving the grid's
            ' buttons and chkGetAll usable. The other branch does not unlock those columns, so
            ' once locked they stay locked.
            If blnCoThem Or blnCoSua Then
                btnAdd.Enabled = True
                btnRemove.Enabled = True
                fps_HoaHong_Sheet1.Columns(0).Locked = True
                fps_HoaHong_Sheet1.Columns(1).Locked = True
                chkGetAll.Enabled = True
            Else
                btnAdd.Enabled = False
                btnRemove.Enabled = False
                chkGetAll.Enabled = False
            End If
        Catch ex As Exception
            uError("MainKH.prcHoaHong : " & ex.Message)
        End Try

    End Sub
    Private Sub ColWidthFPSHoaHong()
        Try
            Dim ColWidth As Decimal

            ' The usable width is the control width minus the row header and a 20-pixel margin,
            ' split 1:3:2 across the three columns. For example a 640-pixel grid with a 20-pixel
            ' header gives 600, so the columns get 100, 300 and 200.
            ColWidth = fps_HoaHong.Width - fps_HoaHong_Sheet1.RowHeader.Columns(0).Width - 20

            fps_HoaHong_Sheet1.Columns(0).Width = ColWidth / 6
            fps_HoaHong_Sheet1.Columns(1).Width = (ColWidth / 6) * 3
            fps_HoaHong_Sheet1.Columns(2).Width = (ColWidth / 6) * 2

        Catch ex As Exception
            uError("MainKH.ColWidthFPSHoaHong" & ex.Message)
        End Try
    End Sub
    Private Sub ColWidthFPSFee()
        Try
            Dim ColWidth As Decimal

            ' The usable width is split into 30 shares: 3, 8, 4, 2, 4, 2, 4, 1.5 and 1.5, which
            ' add up to exactly 30. With 600 pixels usable, one share is 20, giving 60, 160, 80,
            ' 40, 80, 40, 80, 30 and 30.
            ColWidth = fpsFee.Width - fpsFee_Sheet1.RowHeader.Columns(0).Width - 16

            fpsFee_Sheet1.Columns(0).Width = ((ColWidth / 30) * 3)
            fpsFee_Sheet1.Columns(1).Width = ((ColWidth / 30) * 8)
            fpsFee_Sheet1.Columns(2).Width = ((ColWidth / 30) * 4)
            fpsFee_Sheet1.Columns(3).Width = ((ColWidth / 30) * 2)
            fpsFee_Sheet1.Columns(4).Width = ((ColWidth / 30) * 4)
            fpsFee_Sheet1.Columns(5).Width = ((ColWidth / 30) * 2)
            fpsFee_Sheet1.Columns(6).Width = ((ColWidth / 30) * 4)
            fpsFee_Sheet1.Columns(7).Width = ((ColWidth / 30) * 3) / 2
            fpsFee_Sheet1.Columns(8).Width = ((ColWidth / 30) * 3) / 2
        Catch ex As Exception
            uError("ColWidthFPSFee: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a condition without the WHERE keyword, always starting with the agent filter and
    ''' adding one AND clause per filled search field. If building it throws, the error is logged
    ''' and the function returns Nothing.
    ''' </summary>
    Private Function GetStrTimKiem() As String
        Dim strWhere As String = ""
        Try
            strWhere = strWhere & " Agent_Code=N'" & fcnSqlStr(cboTKDaili.SelectedValue) & "' "

            ' Index 1 keeps only rows with TTSuDung = 1, index 2 only rows with TTSuDung = 0, and
            ' index 0 leaves the status unfiltered.
            If cboTTSuDung.SelectedIndex = 1 Then
                strWhere += " And TTSuDung = 1 "
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                strWhere += " And TTSuDung = 0 "
            End If

            If cboTKNhomKH.SelectedIndex <> 0 Then
                strWhere = strWhere & " AND MaNhomKH =N'" & fcnSqlStr(cboTKNhomKH.SelectedValue) & "'"
            End If
            ' The birthday range compares day and month only and ignores the year. Each box must
            ' hold day/month text with at least one "/", otherwise indexing the split array
            ' throws.
            If txtTKSNTu.Text.Trim <> "" And txtTKSNDen.Text.Trim <> "" Then
                Dim ValueTu, ValueDen As String
                Dim ArrayTu, ArrayDen As String()
                ArrayTu = Split(txtTKSNTu.Text, "/")
                ArrayDen = Split(txtTKSNDen.Text, "/")
                ' The value is "1" followed by a two-digit month and a two-digit day, so "5/3"
                ' gives "10305". The SQL side builds the same shape from the yyyymmdd form, so
                ' string order follows month, then day. A range running from a later to an earlier
                ' date, such as across year end, matches nothing.
                ValueTu = "1" & IIf(ArrayTu(1).Length < 2, "0" & ArrayTu(1), ArrayTu(1)) & IIf(ArrayTu(0).Length < 2, "0" & ArrayTu(0), ArrayTu(0))
                ValueDen = "1" & IIf(ArrayDen(1).Length < 2, "0" & ArrayDen(1), ArrayDen(1)) & IIf(ArrayDen(0).Length < 2, "0" & ArrayDen(0), ArrayDen(0))
                strWhere += " AND '1' + right(convert(nvarchar,NgaySinh,112),4) between N'" & fcnSqlStr(ValueTu) & "' AND N'" & fcnSqlStr(ValueDen) & "' "
            End If
            If txtTKTenKH.Text.Trim <> "" Then
                strWhere = strWhere & "AND TenKhachHang LIKE N'%" & fcnSqlStr(txtTKTenKH.Text.Trim) & "%'"
            End If
            If txtTKDienThoai.Text.Trim <> "" Then
                strWhere = strWhere & "AND (DienThoaiCQ LIKE N'%" & fcnSqlStr(txtTKDienThoai.Text.Trim) & "%' OR DienThoaiNR LIKE N'%" & fcnSqlStr(txtTKDienThoai.Text.Trim) & "%')"
            End If
            If txtTKDiaChi.Text.Trim <> "" Then
                strWhere = strWhere & "AND DiaChi LIKE N'%" & fcnSqlStr(txtTKDiaChi.Text.Trim) & "%'"
            End If
            If txtTKNVChamSoc.Text.Trim <> "" Then
                strWhere = strWhere & "AND TenNhanVien LIKE N'%" & fcnSqlStr(txtTKNVChamSoc.Text.Trim) & "%'"
            End If
            ' Only positive IDs filter. The value goes into the SQL without quotes because the
            ' province and district IDs are compared as numbers.
            If cboTKTinh.SelectedValue > 0 Then
                strWhere = strWhere & "AND TinhID = " & cboTKTinh.SelectedValue
            End If
            If cboTKHuyen.SelectedValue > 0 Then
                strWhere = strWhere & "AND HuyenID = " & cboTKHuyen.SelectedValue
            End If

            Return strWhere
        Catch ex As Exception
            uError("MainKH.GetStrTimKiem" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Every sheet passed in gets a blank row header and single selection. Only child sheets of the
    ''' "KhachHang" relation get the 29 headings and widths, which follow the column order of the
    ''' SELECT in LoadData, so the two lists must be changed together.
    ''' </summary>
    Private Sub ColWidthSheet(ByRef sheet As FarPoint.Win.Spread.SheetView)
        Try
            With sheet
                .RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
                .OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
                If .ParentRelationName = "KhachHang" Then
                    ' Turning off automatic headings, sizing and cell types keeps these manual
                    ' settings from being replaced by the defaults that come with data binding.
                    .DataAutoHeadings = False
                    .DataAutoSizeColumns = False
                    .DataAutoCellTypes = False
                    .OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
                    .ColumnHeader.Cells(0, 0).Text = "Mã KH"
                    .ColumnHeader.Cells(0, 1).Text = "Tên Khách hàng"
                    .ColumnHeader.Cells(0, 2).Text = "Địa chỉ"
                    .ColumnHeader.Cells(0, 3).Text = "ID"
                    .ColumnHeader.Cells(0, 4).Text = "Tên nhóm"
                    .ColumnHeader.Cells(0, 5).Text = "Tên giao dịch"
                    .ColumnHeader.Cells(0, 6).Text = "Nhân viên GD"
                    .ColumnHeader.Cells(0, 7).Text = "Số điện thoại NVGD"
                    .ColumnHeader.Cells(0, 8).Text = "Ngày sinh"
                    .ColumnHeader.Cells(0, 9).Text = "Mã số thuế"
                    .ColumnHeader.Cells(0, 10).Text = "Điện thoại CQ"
                    .ColumnHeader.Cells(0, 11).Text = "Điện thoại NR"
                    .ColumnHeader.Cells(0, 12).Text = "Số Fax"
                    .ColumnHeader.Cells(0, 13).Text = "Email"
                    .ColumnHeader.Cells(0, 14).Text = "Website"
                    .ColumnHeader.Cells(0, 15).Text = "Số tài khoản"
                    .ColumnHeader.Cells(0, 16).Text = "Ngân hàng"
                    .ColumnHeader.Cells(0, 17).Text = "Tên NV phụ trách"
                    .ColumnHeader.Cells(0, 18).Text = "Tên tỉnh"
                    .ColumnHeader.Cells(0, 19).Text = "Tên Huyện"
                    .ColumnHeader.Cells(0, 20).Text = "Mã nhóm cha"
                    .ColumnHeader.Cells(0, 21).Text = "Nhà CC"
                    .ColumnHeader.Cells(0, 22).Text = "Ghi chú"
                    .ColumnHeader.Cells(0, 23).Text = "Người nhập"
                    .ColumnHeader.Cells(0, 24).Text = "Ngày nhập"
                    .ColumnHeader.Cells(0, 25).Text = "Người sửa"
                    .ColumnHeader.Cells(0, 26).Text = "Ngày sửa"
                    .ColumnHeader.Cells(0, 27).Text = "Hoa hồng"
                    .ColumnHeader.Cells(0, 28).Text = "TT Sử dụng"

                    .Columns(0).Width = 50
                    .Columns(1).Width = 138
                    .Columns(2).Width = 200
                    ' Width 0 hides the ID column in the child view while keeping it in the bound
                    ' data.
                    .Columns(3).Width = 0
                    .Columns(4).Width = 150
                    .Columns(5).Width = 150
                    .Columns(6).Width = 150
                    .Columns(7).Width = 100
                    .Columns(8).Width = 100
                    .Columns(9).Width = 100
                    .Columns(10).Width = 100
                    .Columns(11).Width = 100
                    .Columns(12).Width = 100
                    .Columns(13).Width = 100
                    .Columns(14).Width = 150
                    .Columns(15).Width = 150
                    .Columns(16).Width = 200
                    .Columns(17).Width = 150
                    .Columns(18).Width = 150
                    .Columns(19).Width = 150
                    .Columns(20).Width = 100
                    .Columns(21).Width = 50
                    .Columns(22).Width = 200
                    .Columns(23).Width = 150
                    .Columns(24).Width = 100
                    .Columns(25).Width = 150
                    .Columns(26).Width = 100
                    .Columns(27).Width = 70
                    .Columns(28).Width = 70
                    .Columns(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                End If
            End With
        Catch ex As Exception
            uError("MainKH.ColWidthSheet" & ex.Message)
        End Try
    End Sub
    Private Sub ColWidthFps()
        Try
            ' In the parent sheet, width 0 hides column 3 (ID) and column 17 (TenNhanVien).
            fps_Sheet1.Columns(3).Width = 0
            fps_Sheet1.Columns(17).Width = 0
        Catch ex As Exception
            uError("MainKH.Colwith" & ex.Message)
        End Try
    End Sub
    Private Sub LoadData(ByVal strDK As String)
        Dim strSQLs(1) As String
        'Khai bao CSDL
        Dim dalF As New clsDAL("SQLSERVER")
        Dim dstF As New DataSet

        Try
            Dim i As Integer
            Dim aFpViewDaili As FarPoint.Win.Spread.SheetView
            ' Unbinding and clearing the rows first removes the previous results before the new
            ' DataSet is bound.
            fps.DataSource = Nothing
            fps_Sheet1.RowCount = 0
            strSQLs(0) = "SELECT MaKhachHang,TenKhachHang,DiaChi,ID,TenNhom,TenGiaoDich,NguoiDaiDien,SoDienThoaiNDD,NgaySinh,MaSoThue,DienThoaiCQ,DienThoaiNR," & _
                         "SoFax,Email,Website,SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,MaNhomCha,convert(bit,NhaCC) AS NhaCC,GhiChu,NguoiNhap,NgayNhap,NguoiSua,NgaySua " & _
                         ",CASE InHoaHong WHEN 1 THEN 'Có' ELSE 'Không' END AS HoaHong" & _
                         " ,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung " & _
                         " FROM vwKhachHang "
            ' The first query returns top-level customers, those with no parent group. The second
            ' returns customers whose MaNhomCha points to a parent, and it uses the same column
            ' list so both tables share one layout.
            strSQLs(0) += "WHERE (MaNhomCha is null or MaNhomCha='') "
            If strDK.Trim <> "" Then
                strSQLs(0) += " AND " & strDK
            End If
            strSQLs(0) += " ORDER BY MaKhachHang, TenKhachHang"
            strSQLs(1) = "SELECT MaKhachHang,TenKhachHang,DiaChi,ID,TenNhom,TenGiaoDich,NguoiDaiDien,SoDienThoaiNDD,NgaySinh,MaSoThue,DienThoaiCQ,DienThoaiNR," & _
                          "SoFax,Email,Website,SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,MaNhomCha,convert(bit,NhaCC) AS NhaCC,GhiChu,NguoiNhap,NgayNhap,NguoiSua,NgaySua " & _
                          ",CASE InHoaHong WHEN 1 THEN 'Có' ELSE 'Không' END AS HoaHong" & _
                           " ,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung " & _
                          " FROM vwKhachHang "
            strSQLs(1) += "WHERE (MaNhomCha is not null and MaNhomCha <> '') "
            If strDK.Trim <> "" Then
                ' A filtered child must match the search itself and also belong to a parent that
                ' matches it, so children are not shown under parents that the first query
                ' filtered out.
                strSQLs(1) += " AND MaNhomCha in (Select MaKhachHang From vwKhachHang where MaNhomCha is null AND " & strDK & ") AND " & strDK
            End If
            dstF = dalF.fcnExecQueries(strSQLs, "tbl")
            ' The relation links each parent's MaKhachHang to the children's MaNhomCha, using the
            ' tables in the order of the queries. With default constraints, adding it requires
            ' every child MaNhomCha to appear among the parent keys.
            dstF.Relations.Add("KhachHang", dstF.Tables(0).Columns("MaKhachHang"), dstF.Tables(1).Columns("MaNhomCha"))
            fps.DataSource = dstF
            If dstF.Tables(0).Rows.Count > 0 Then
                For i = 0 To fps_Sheet1.RowCount - 1
                    ' Child view 0 of each parent row is the "KhachHang" relation; only child
                    ' views that have rows are formatted.
                    aFpViewDaili = fps_Sheet1.GetChildView(i, 0)
                    If aFpViewDaili.RowCount > 0 Then
                        ColWidthSheet(aFpViewDaili)
                    End If
                Next
            End If
            cboHoaHong.DataSource = Nothing
            ' The commission combo is refilled with customers flagged NhaCC = 1 for the selected
            ' search agent, so it follows the same agent as the list.
            subLoadComboData(cboHoaHong, "MaKhachHang", "TenKhachHang", "tblKH_KhachHang", "NhaCC = 1 and Agent_Code =N'" & fcnSqlStr(cboTKDaili.SelectedValue) & "'")
            ColWidthFps()
            prcSetting()
        Catch ex As Exception
            uError("MainKH.LoadData: " & ex.Message)
        Finally
            dalF = Nothing
        End Try
    End Sub
#End Region

End Class
