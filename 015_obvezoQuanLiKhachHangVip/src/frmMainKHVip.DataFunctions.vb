' Keeps the VIP-customer list, the right-hand edit panel and the customer's frequent-flyer cards
' in step. GetStrTimKiem turns the search panel into a SQL condition, and LoadData feeds it into a
' two-level grid where child customers sit under the parent named by their MaNhomCha. LoadToRight
' takes the ID of the active parent or child row. LoadDataToRight fills the edit panel from that
' customer and loads their card rows into fpsCard. The card helpers share the blnCoThem/blnCoSua
' flags and the agent chosen in cboTKDaili. They check rows for empty or already stored numbers
' and then insert one database row per grid row.
Imports obvezo.CommonLibrary
Imports obvezo.DAL
Imports obvezo.EmployViewer
Imports obvezo.ViewKHVip
Imports FarPoint.Win.Spread

Partial Public Class frmMainKHVip
    Inherits System.Windows.Forms.Form

#Region "Private"

    #Region "Private"

    ''' <summary>
    ''' Scans the card grid for the first row whose column 2 text, the card number, is empty. It
    ''' returns that row index, -1 when every row has a number or the grid is empty, and -2 if
    ''' reading the grid throws.
    ''' </summary>
    Private Function fcnCheckCardNull() As Integer
        Try
            Dim i As Integer
            For i = 0 To fpsCard_Sheet1.RowCount - 1
                If fpsCard_Sheet1.GetText(i, 2) = "" Then
                    Return i
                End If
            Next
            Return -1
        Catch ex As Exception
            Return -2
        End Try
    End Function
    ''' <summary>
    ''' Returns the index of the first grid row whose card number fcnCheckCard rejects, -1 when the
    ''' grid is empty or no row is rejected, and -2 on an exception. Rows are checked only against
    ''' stored data, not against each other. Because fcnCheckCard also returns False when its query
    ''' fails, a database error marks the current row as the conflicting one.
    ''' </summary>
    Private Function fcnSameRow() As Integer
        Try
            If fpsCard_Sheet1.RowCount = 0 Then
                Return -1
            End If
            Dim i As Integer
            For i = 0 To fpsCard_Sheet1.RowCount - 1
                If fcnCheckCard(fpsCard_Sheet1.GetValue(i, 2)) = False Then
                    Return i
                End If
            Next
            Return -1
        Catch ex As Exception
            Return -2
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the number is not yet stored for the agent picked in the search
    ''' panel, on edit not counting the cards of the customer being saved. It returns False
    ''' when the number exists or the query fails.
    ''' </summary>
    Private Function fcnCheckCard(ByVal strCard As String) As Boolean
        Dim ds As DataSet
        Dim objCard As clsDAL
        Try
            Dim strSQL As String = "SELECT * from tblKH_FFP_CardDetail where AirlineCardNumber =N'" & Replace(strCard, "'", "''") & "' and  AgentCode =N'" & cboTKDaili.SelectedValue & "'"
            If blnCoSua Then strSQL &= " and FFBCode <> N'" & Replace(txtMaKH1.Text, "'", "''") & "'"
            ds = New DataSet
            objCard = New clsDAL("SQLSERVER")
            ds = objCard.fcnExecQuery(strSQL, "tbl")
            ' Any matching row counts as a conflict, so one stored copy of the number is enough to
            ' reject it.
            If ds.Tables(0).Rows.Count > 0 Then Return False
            Return True

        Catch ex As Exception
            Return False
        Finally
            ds = Nothing
            objCard = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Picks which customer ID to show. Column 3 holds the hidden ID in both parent and child rows.
    ''' If the active parent row has child rows and one of them is selected, the child's ID wins;
    ''' otherwise the parent's own ID is used. Nothing is loaded when the parent row's column 0 text
    ''' is empty.
    ''' </summary>
    Private Sub LoadToRight()
        Dim objSheet As SheetView
        Try
            Dim strTen As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            If strTen <> "" Then
                objSheet = New SheetView

                objSheet = fps_Sheet1.GetChildView(fps_Sheet1.ActiveRowIndex, 0)

                ' Both conditions are evaluated here, since And does not short-circuit;
                ' SelectionCount is what tells whether the user actually clicked into the child
                ' sheet.
                If objSheet.RowCount > 0 And objSheet.SelectionCount > 0 Then
                    LoadDataToRight(objSheet.GetValue(objSheet.ActiveRowIndex, 3))
                Else
                    LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
                End If
            End If
        Catch ex As Exception
            uError("MainKH.LoadToRight" & ex.Message)
        Finally
            objSheet = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Panel1's width doubles as the mode flag: exactly 242 means collapsed, and any other width
    ''' counts as expanded. With no argument it toggles and updates the button caption. With True it
    ''' only forces the 242 width and leaves the caption as it is.
    ''' </summary>
    Private Sub ColWidth(Optional ByVal bnlThemSua As Boolean = False)
        Try
            If bnlThemSua = False Then
                If Panel1.Width = 242 Then
                    btnShow.Text = "Hiện >>"

                    ' Expanding fills the form width minus a 5-pixel margin.
                    Me.Panel1.Width = Me.Width - 5

                Else
                    btnShow.Text = "Ẩn <<"
                    Me.Panel1.Width = 242
                    ' When the panel returns to 242, the edit panel's agent combo is set to the
                    ' same index as the search combo, so later inserts use the agent the grid was
                    ' filtered by.
                    cboDaili1.SelectedIndex = cboTKDaili.SelectedIndex
                End If
            Else
                If Panel1.Width = 242 Then Exit Sub
                Me.Panel1.Width = 242
                cboDaili1.SelectedIndex = cboTKDaili.SelectedIndex
            End If
        Catch ex As Exception
            uError("MainKH.ColWidth" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one row per card-grid row in a positional INSERT: agent from cboDaili1, customer code
    ''' from txtMaKH1, column 0 (ProCode) and column 2 (card number). The values must therefore
    ''' follow the table's column order. Each INSERT runs on its own, so rows written before a
    ''' failure stay in the table and the function returns False. An empty grid writes nothing and
    ''' returns True.
    ''' </summary>
    Private Function fcnInsertCardNumber() As Boolean
        Dim objInfo As New clsDAL("SQLSERVER")
        Try
            Dim i As Integer
            Dim strSQL As String
            If fpsCard_Sheet1.RowCount > 0 Then
                For i = 0 To fpsCard_Sheet1.RowCount - 1
                    strSQL = " Insert into tblKH_FFP_CardDetail values('" & cboDaili1.SelectedValue & "','" & Replace(txtMaKH1.Text, "'", "''") & "','" & Replace("" & fpsCard_Sheet1.GetValue(i, 0), "'", "''") & "','" & Replace("" & fpsCard_Sheet1.GetValue(i, 2), "'", "''") & "')"
                    objInfo.fcnExecNonQuery(strSQL)
                Next
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            objInfo = Nothing
        End Try
    End Function
    ''' <summary>
    ''' When adding or editing, the card buttons are turned on and columns 0 and 1 are locked, so
    ''' only the card-number column stays editable. Outside those modes the buttons are turned off,
    ''' but column locks are left as they were.
    ''' </summary>
    Private Sub prcCard()
        Try
            If blnCoThem Or blnCoSua Then
                Me.btnAdd.Enabled = True
                Me.btnRemove.Enabled = True
                Me.fpsCard_Sheet1.Columns(0).Locked = True
                Me.fpsCard_Sheet1.Columns(1).Locked = True
                Me.chkGetAll.Enabled = True
            Else
                Me.btnAdd.Enabled = False
                Me.btnRemove.Enabled = False
                Me.chkGetAll.Enabled = False
            End If
        Catch ex As Exception
            uError("MainKH.prcHoaHong : " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shares the grid's usable width, after the row header and a 20-pixel allowance, in a 1:3:2
    ''' ratio. Example: width 620 with a 40-pixel header gives 560, so the columns get about 93, 280
    ''' and 187.
    ''' </summary>
    Private Sub ColWidthFPSCard()
        Try
            Dim deCol0 As Decimal
            deCol0 = Me.fpsCard.Width - Me.fpsCard_Sheet1.RowHeader.Columns(0).Width - 20
            fpsCard_Sheet1.Columns(0).Width = deCol0 / 6
            fpsCard_Sheet1.Columns(1).Width = deCol0 / 6 * 3
            fpsCard_Sheet1.Columns(2).Width = deCol0 / 6 * 2

        Catch ex As Exception
            uError("MainKH.ColWidthFPSHoaHong" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a WHERE body without the WHERE keyword. It always starts with the agent condition,
    ''' and every other clause is appended only when its field is filled. After an error the
    ''' function falls through and returns Nothing.
    ''' </summary>
    Private Function GetStrTimKiem() As String
        Try
            Dim strTimKiem As String = ""
            strTimKiem &= " Agent_Code=N'" & cboTKDaili.SelectedValue & "' "
            ' Index 0 means no usage filter, 1 means in use only, and 2 means not in use only.
            If cboTTSuDung.SelectedIndex = 1 Then
                strTimKiem &= " And TTSuDung = 1 "
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                strTimKiem &= " And TTSuDung = 0 "
            End If
            If cboTKNhomKH.SelectedIndex <> 0 Then
                strTimKiem &= " AND MaNhomKH =N'" & cboTKNhomKH.SelectedValue & "'"
            End If
            ' Birthday range by day and month only, ignoring the year. Each field is split on "/"
            ' as day/month, and both parts are zero-padded and joined as "1"+MM+DD. The SQL side
            ' builds the same form from the MMDD tail of style-112 (yyyymmdd) text. Example: 5/3
            ' to 20/12 gives "10305" to "11220". A range that wraps past year end, such as 20/12
            ' to 5/1, has from > to and matches nothing. Text without "/" throws and lands in the
            ' Catch.
            If Not (txtTKSNTu.Text.Trim = "") And Not (txtTKSNDen.Text.Trim = "") Then
                Dim arrSNTu() As String = Split(txtTKSNTu.Text, "/")
                Dim arrSNDen() As String = Split(txtTKSNDen.Text, "/")

                Dim strSNtu As String = "1" & IIf(arrSNTu(1).Length < 2, "0" + arrSNTu(1), arrSNTu(1)) & IIf(arrSNTu(0).Length < 2, "0" + arrSNTu(0), arrSNTu(0))
                Dim strSNDen As String = "1" & IIf(arrSNDen(1).Length < 2, "0" + arrSNDen(1), arrSNDen(1)) & IIf(arrSNDen(0).Length < 2, "0" + arrSNDen(0), arrSNDen(0))
                strTimKiem &= " AND '1' + right(convert(nvarchar,NgaySinh,112),4) between N'" & Replace(strSNtu, "'", "''") & "' AND N'" & Replace(strSNDen, "'", "''") & "' "
            End If
            If Not (txtTKTenKH.Text.Trim = "") Then
                strTimKiem &= "AND TenKhachHang LIKE N'%" & Replace(txtTKTenKH.Text.Trim, "'", "''") & "%'"
            End If
            If Not (txtTKDienThoai.Text.Trim = "") Then
                strTimKiem &= "AND (DienThoaiCQ LIKE N'%" & Replace(txtTKDienThoai.Text.Trim, "'", "''") & "%' OR DienThoaiNR LIKE N'%" & Replace(txtTKDienThoai.Text.Trim, "'", "''") & "%')"
            End If
            If Not (txtTKDiaChi.Text.Trim = "") Then
                strTimKiem &= "AND DiaChi LIKE N'%" & Replace(txtTKDiaChi.Text.Trim, "'", "''") & "%'"
            End If
            If Not (txtTKNVChamSoc.Text.Trim = "") Then
                strTimKiem &= "AND TenNhanVien LIKE N'%" & Replace(txtTKNVChamSoc.Text.Trim, "'", "''") & "%'"
            End If
            ' Province and district filters apply only for selected values above 0, and the
            ' numeric value is appended without quotes.
            If cboTKTinh.SelectedValue > 0 Then
                strTimKiem &= "AND TinhID = " & cboTKTinh.SelectedValue
            End If
            If cboTKHuyen.SelectedValue > 0 Then
                strTimKiem &= "AND HuyenID = " & cboTKHuyen.SelectedValue
            End If
            Return strTimKiem
        Catch ex As Exception
            uError("MainKH.GetStrTimKiem" & ex.Message)
            Exit Try
        End Try
    End Function
    ''' <summary>
    ''' Applied to child sheets. Blank row headers and single selection are set on every sheet
    ''' passed in, but captions and widths apply only to sheets created through the "KhachHang"
    ''' relation that LoadData adds. The 29 captions follow the column order of LoadData's SELECT,
    ''' and width 0 hides column 3, the ID that LoadToRight reads.
    ''' </summary>
    Private Sub ColWidthSheet(ByRef sheet As SheetView)
        Try
            With sheet
                .RowHeader.AutoText = HeaderAutoText.Blank
                .OperationMode = OperationMode.SingleSelect
                If .ParentRelationName = "KhachHang" Then

                    .DataAutoHeadings = False
                    .DataAutoSizeColumns = False
                    .DataAutoCellTypes = False
                    .OperationMode = OperationMode.SingleSelect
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

                    ' Column 26 is the edit-date column (NgaySua).
                    .Columns(26).HorizontalAlignment = CellHorizontalAlignment.Center

                End If
            End With
        Catch ex As Exception
            uError("MainKH.ColWidthSheet" & ex.Message)
            Exit Try
        End Try

    End Sub
    ''' <summary>
    ''' Hides column 3 (ID) and column 17 (the care employee's name) in the parent sheet by giving
    ''' them zero width.
    ''' </summary>
    Private Sub ColWidthFps()
        Try
            With fps_Sheet1
                .Columns(3).Width = 0
                .Columns(17).Width = 0
            End With

        Catch ex As Exception
            uError("MainKH.Colwith" & ex.Message)
            Exit Try
        End Try
    End Sub
    ''' <summary>
    ''' Runs two queries in one call: table 0 holds customers with no parent and table 1 holds
    ''' customers that have one. It relates them by MaKhachHang to MaNhomCha and binds the DataSet,
    ''' so the spread shows each parent with its children expandable beneath it. strDK is the
    ''' condition from GetStrTimKiem, added with AND.
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)
        Dim objKH As New clsDAL("SQLSERVER")
        Dim strSql(1) As String
        Dim ds As New DataSet

        Try
            ' Unbinding and zeroing the row count before rebinding clears the rows and child views
            ' of the previous load.
            fps.DataSource = Nothing
            fps_Sheet1.RowCount = 0
            'Load du lieu cho badger danh sach
            strSql(0) = "SELECT MaKhachHang,TenKhachHang,DiaChi,ID,TenNhom,TenGiaoDich,NguoiDaiDien,SoDienThoaiNDD,NgaySinh,MaSoThue,DienThoaiCQ,DienThoaiNR,SoFax,Email,Website,SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,MaNhomCha,convert(bit,NhaCC) AS NhaCC,GhiChu,NguoiNhap,NgayNhap,NguoiSua,NgaySua ,CASE InHoaHong WHEN 1 THEN 'Có' ELSE 'Không' END AS HoaHong ,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung  FROM vwKhachHangVip "
            strSql(0) &= "WHERE MaNhomCha is null"
            If Not (strDK.Trim = "") Then
                strSql(0) &= " AND " & strDK
            End If
            strSql(0) &= " ORDER BY TenKhachHang"

            strSql(1) = "SELECT MaKhachHang,TenKhachHang,DiaChi,ID,TenNhom,TenGiaoDich,NguoiDaiDien,SoDienThoaiNDD,NgaySinh,MaSoThue,DienThoaiCQ,DienThoaiNR,SoFax,Email,Website,SoTaiKhoan,NganHang,TenNhanVien,TenTinh,TenHuyen,MaNhomCha,convert(bit,NhaCC) AS NhaCC,GhiChu,NguoiNhap,NgayNhap,NguoiSua,NgaySua ,CASE InHoaHong WHEN 1 THEN 'Có' ELSE 'Không' END AS HoaHong ,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung  FROM vwKhachHangVip "
            strSql(1) &= "WHERE MaNhomCha is not null"
            If Not (strDK.Trim = "") Then
                ' With a filter, a child is kept only when it passes the filter itself and its
                ' parent is also in the filtered parent set. This keeps every child's MaNhomCha
                ' matching a row in table 0.
                strSql(1) &= " AND MaNhomCha in (Select MaKhachHang From vwKhachHangVip where MaNhomCha is null AND " & strDK & ") AND " & strDK
            End If

            ds = objKH.fcnExecQueries(strSql, "tbl")
            'Add quan he giua 2 table
            ds.Relations.Add("KhachHang", ds.Tables(0).Columns("MaKhachHang"), ds.Tables(1).Columns("MaNhomCha"))
            fps.DataSource = ds

            Dim i As Integer
            Dim oSheet As SheetView
            ' Child views exist per parent row only after binding, so each non-empty one is
            ' formatted here one by one.
            If ds.Tables(0).Rows.Count > 0 Then
                For i = 0 To fps_Sheet1.RowCount - 1
                    oSheet = fps_Sheet1.GetChildView(i, 0)
                    If oSheet.RowCount > 0 Then
                        ColWidthSheet(oSheet)
                    End If

                Next
            End If
            ColWidthFps()
            prcSetting()
        Catch ex As Exception
            uError("MainKH.LoadData: " + ex.Message)
        Finally
            objKH = Nothing

        End Try
    End Sub
    ''' <summary>
    ''' Loads one customer by ID through clsKH_FFPInfo and copies it into the edit controls. It then
    ''' reloads fpsCard with that customer's cards for the agent picked in the search panel. The
    ''' card query joins on ProCode to show the linked customer's name, so the grid columns are
    ''' ProCode, name and card number, which fcnInsertCardNumber and prcCard rely on. If any step
    ''' throws, the controls set before it keep their new values.
    ''' </summary>
    Private Sub LoadDataToRight(ByVal id As Integer)
        Dim ds As DataSet
        Dim objCard As clsDAL
        Dim objKH_FFPInfo As clsKH_FFPInfo
        Try
            objKH_FFPInfo = New clsKH_FFPInfo(id, "tblKH_FFPInfo")
            fcnComboIndex(cboNhomKH, objKH_FFPInfo.MaNhomKH)
            fcnComboIndex(cboTinh1, objKH_FFPInfo.TinhID)
            fcnComboIndex(cboHuyen1, objKH_FFPInfo.HuyenID)
            fcnComboIndex(cboDaili1, objKH_FFPInfo.Agent_Code)
            dtNgaySinh1.Value = objKH_FFPInfo.NgaySinh
            txtNVPhuTrach1.Text = GetEmployeeName(objKH_FFPInfo.MaNVPhuTrach)
            txtMaNVPhuTrach1.Text = objKH_FFPInfo.MaNVPhuTrach
            Dim strSQL As String
            ' NhaCC is checked for any non-zero value, while TTSuDung and InHoaHong below are
            ' checked only for exactly 1.
            Select Case objKH_FFPInfo.NhaCC
                Case 0
                    chkNhaCC.Checked = False
                Case Else
                    chkNhaCC.Checked = True
            End Select

            Select Case objKH_FFPInfo.TTSuDung
                Case 1
                    chkTTSuDung.Checked = True
                Case Else
                    chkTTSuDung.Checked = False
            End Select
            Select Case objKH_FFPInfo.InHoaHong
                Case 1
                    chkHoaHong.Checked = True
                Case Else
                    chkHoaHong.Checked = False
            End Select
            Me.fpsCard.DataSource = Nothing
            fpsCard_Sheet1.RowCount = 0
            ds = New DataSet
            objCard = New clsDAL("SQLSERVER")
            strSQL = " SELECT ProCode,TenKhachHang,AirlineCardNumber FROM tblKH_FFP_CardDetail,tblKH_KhachHang " & _
                " where tblKH_FFP_CardDetail.ProCode = tblKH_KhachHang.MaKhachHang " & _
                " AND tblKH_FFP_CardDetail.FFBCode =N'" & Replace(objKH_FFPInfo.MaKhachHang, "'", "''") & "' AND AgentCode =N'" & cboTKDaili.SelectedValue & "'"
            ds = objCard.fcnExecQuery(strSQL, "tbl")
            Me.fpsCard.DataSource = ds
            ' Widths are set after binding, because binding the DataSet rebuilds the grid's
            ' columns.
            ColWidthFPSCard()


            txtMaKH1.Text = objKH_FFPInfo.MaKhachHang
            txtTenKH1.Text = objKH_FFPInfo.TenKhachHang
            txtDiaChi1.Text = objKH_FFPInfo.DiaChi
            txtTenGiaoDich1.Text = objKH_FFPInfo.TenGiaoDich
            txtMaSoThue1.Text = objKH_FFPInfo.MaSoThue
            txtDienThoaiCQ1.Text = objKH_FFPInfo.DienThoaiCQ
            txtDienThoaiNR1.Text = objKH_FFPInfo.DienThoaiNR
            txtSoFax1.Text = objKH_FFPInfo.SoFax
            txtEmail1.Text = objKH_FFPInfo.Email
            txtWebsite1.Text = objKH_FFPInfo.WebSite
            txtSoTaiKhoan1.Text = objKH_FFPInfo.SoTaiKhoan
            txtNganHang1.Text = objKH_FFPInfo.NganHang
            txtMaNhomCha1.Text = objKH_FFPInfo.MaNhomCha
            ' Shows the parent customer's name next to its code; GetCustomerName gives "" when
            ' there is no parent or the code is unknown.
            txtMaCha1.Text = GetCustomerName(objKH_FFPInfo.MaNhomCha)
            txtGhichu1.Text = objKH_FFPInfo.GhiChu

            txtNguoiDaiDien.Text = objKH_FFPInfo.NguoiDaiDien
            txtDienThoaiNDD.Text = objKH_FFPInfo.SoDienThoaiNDD
        Catch ex As Exception
            uError("MainKH.LoadataToRight" & ex.Message)
            Exit Try
        Finally
            ds = Nothing
            objCard = Nothing
            objKH_FFPInfo = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the first TenNhanVien for an employee code and returns "" when none matches or the
    ''' query fails. It is declared without a return type, so callers receive an Object.
    ''' </summary>
    Private Function GetEmployeeName(ByVal MaNhanVien As String)
        Dim ds As New DataSet
        Dim objName As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "SELECT TenNhanVien FROM tblNS_NhanVien WHERE MaNhanVien = '" & Replace(MaNhanVien, "'", "''") & "'"
            ds = objName.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then

                Return ds.Tables(0).Rows(0).Item(0)
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        Finally
            ds = Nothing
            objName = Nothing
        End Try
    End Function
#End Region

#End Region

#Region "Public"

    ''' <summary>
    ''' Same pattern as GetEmployeeName, but against the customer table: it returns the first
    ''' TenKhachHang or "" when none matches or the query fails.
    ''' </summary>
    Private Function GetCustomerName(ByVal MaKH As String)
        Dim ds As New DataSet
        Dim objName As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang = '" & Replace(MaKH, "'", "''") & "'"
            ds = objName.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then

                Return ds.Tables(0).Rows(0).Item(0)
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        Finally
            ds = Nothing
            objName = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the list columns used for printing. Unlike LoadData, a non-empty strDK is added here
    ''' with its own WHERE, so it must be a complete condition body. On an error it logs and returns
    ''' Nothing.
    ''' </summary>
    Private Function fcnGetPrintDanhSach(Optional ByVal strDK As String = "") As DataSet
        Dim ds As DataSet
        Dim objKH As clsDAL
        Try
            ds = New DataSet
            objKH = New clsDAL("SQLSERVER")

            Dim strSQL As String
            strSQL = "SELECT MaKhachHang,TenNhom,TenKhachHang,DiaChi,DienThoaiCQ,SoFax,NguoiDaiDien,SoDienThoaiNDD " & _
                " FROM vwKhachHangVip " _
                    & " "
            If strDK <> "" Then
                strSQL = strSQL & " WHERE " & strDK
            End If
            ds = objKH.fcnExecQuery(strSQL, "tbl")
            Return ds
        Catch ex As Exception
            uError("fncGetPrintDanhSach : " + ex.Message)
            Exit Try
        Finally
            ' The returned reference is taken before Finally runs, so clearing the local ds here
            ' does not empty what the caller receives.
            ds = Nothing
            objKH = Nothing
        End Try
    End Function

#End Region

End Class
