' The event handlers of this partial form run one record-editing screen. The grid fps lists
' records. Selecting a row, or double-clicking it through btnSua, loads that row's detail, with
' the ID read from column 26. The shared flag blnThemmoi decides what btnGhi_Click does: with it
' set, a new clsNS_NhanVien is inserted; with it cleared, the record whose ID is in column 26 is
' updated. After the main record saves, each row of the second grid, FpSpread1, is written to
' tblNS_NV_Bang with SQL built in code. The search handlers build a WHERE fragment in which each
' condition starts with AND and pass it to LoadNSNhanVienDK.
Imports obvezo.DAL
Imports System.IO

Partial Public Class frmMainNhanVien
    Inherits System.Windows.Forms.Form

#Region "Nhóm hàm sự kiện control trên form"
    ''' <summary>
    ''' Validates the input, checks both unique fields, saves the main record, then saves the
    ''' FpSpread1 rows. Any exception is shown as a message prefixed with the method name.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String, strTinhTrang As String
        Dim index As Integer, intNhanVienID As Integer
        Try

            ' A False result ends the save with no further message from this method; any warning
            ' comes from KiemTraNull itself.
            If KiemTraNull() = False Then Exit Sub


            'Kiem tra nhan vien da ton tai chua
            If blnThemmoi = True Then
                ' Adding passes an empty second argument. Editing makes the same two checks but
                ' passes strMaNV and strSoCMTND instead, and the called functions decide what that
                ' argument excludes.
                If clsNSNhanVien_BUS.fcnCheckExistMNV(txtMaNV.Text, "") = True Then
                    clsCommon.uMsgboxInfo("Mã nhân viên này đã có!")
                    Exit Sub
                End If
                If clsNSNhanVien_BUS.fcnCheckExistCMTND(txtSoCMTND.Text, "") = True Then
                    clsCommon.uMsgboxInfo("Số chứng minh thư này đã có!")
                    Exit Sub
                End If
            Else
                If clsNSNhanVien_BUS.fcnCheckExistMNV(txtMaNV.Text, strMaNV) = True Then
                    clsCommon.uMsgboxInfo("Mã nhân viên này đã có!")
                    Exit Sub
                End If
                If clsNSNhanVien_BUS.fcnCheckExistCMTND(txtSoCMTND.Text, strSoCMTND) = True Then
                    clsCommon.uMsgboxInfo("Số chứng minh thư này đã có!")
                    Exit Sub
                End If
            End If

            'Thêm mới dữ liệu
            If blnThemmoi = True Then
                ' Built without an ID, unlike the edit branch, which constructs the object from an
                ' existing ID. Both branches then call the same Update(Nothing, "").
                Dim clsNV As New clsNS_NhanVien
                clsNV.sTenBang = TABLE_NAME
                'hình ảnh
                If strImagePath <> "" Then
                    Dim strm As New System.IO.MemoryStream
                    PictureBox1.Image.Save(strm, PictureBox1.Image.RawFormat)
                    Dim rawdata As Byte()
                    rawdata = strm.ToArray
                    strm.Close()
                    clsNV.Anh = rawdata
                End If
                clsNV.MaNhanVien = txtMaNV.Text
                clsNV.TenNhanVien = txtTenNV.Text
                clsNV.PhongBanID = cboPhongBan.SelectedValue
                clsNV.ChucVuID = cboChucVu.SelectedValue
                clsNV.TrinhDoID = cboTrinhDo.SelectedValue
                ' .Date drops the time part, so only the calendar day is stored.
                clsNV.NgayVaoCongTy = dtNgayVaoCT.Value.Date
                clsNV.HoKhauTT = txtHoKhauTT.Text
                clsNV.DiaChi = txtDiaChi.Text
                clsNV.DienThoaiNR = txtDienThoaiNR.Text
                clsNV.DienThoaiDD = txtDienThoaiDD.Text
                clsNV.Email = txtEmail.Text
                clsNV.YMnick = txtYMnick.Text
                clsNV.SoTaiKhoan = txtSoTaiKhoan.Text
                clsNV.NganHang = txtNganHang.Text
                clsNV.NgaySinh = dtNgaySinh.Value.Date
                clsNV.TonGiaoID = cboTonGiao.SelectedValue
                clsNV.DanTocID = cboDanToc.SelectedValue
                clsNV.SoCMND = txtSoCMTND.Text
                clsNV.TinhID = cboTinh.SelectedValue
                clsNV.HuyenID = cboHuyen.SelectedValue
                clsNV.Agent_Code = cboDaiLy.SelectedValue
                clsNV.GhiChu = txtGhiChu.Text
                clsNV.NguoiNhap = strUserName
                clsNV.NgayNhap = Today
                ' Each checkbox maps to 1 when checked and 0 otherwise; the same mapping is
                ' repeated in the edit branch.
                If chbDangVien.Checked = True Then
                    clsNV.DangVien = 1
                Else
                    clsNV.DangVien = 0
                End If

                If chbDoanVien.Checked = True Then
                    clsNV.DoanVien = 1
                Else
                    clsNV.DoanVien = 0
                End If

                If chbTTSuDung.Checked = True Then
                    clsNV.TTSuDung = 1
                Else
                    clsNV.TTSuDung = 0
                End If
                ' rdbGTNam gives 1 and any other choice gives 0. The CStr then CInt round trip
                ' returns the same integer.
                If rdbGTNam.Checked = True Then
                    strTinhTrang = CStr(1)
                Else
                    strTinhTrang = CStr(0)

                End If
                clsNV.GioiTinh = CInt(strTinhTrang)

                ' The grid rows are written only when Update returns True. On False nothing is
                ' written and no message is shown.
                If clsNV.Update(Nothing, "") = True Then
                    ' Each FpSpread1 row becomes one insert. Column 3 is BangID, converted with
                    ' CLng. Column 1 is formatted dd/MM/yyyy and read back with SQL Server style
                    ' 103, which also puts the day first. A ' in txtMaNV becomes '' inside the
                    ' literal. Each statement runs on its own, so a failure stops the loop but
                    ' leaves the main record and earlier rows saved.
                    For index = 0 To FpSpread1_Sheet1.RowCount - 1
                        strSQL = CStr(" INSERT INTO tblNS_NV_Bang(BangID,MaNhanVien,NgayHetHan) " _
                                    & " values(" & CLng(FpSpread1_Sheet1.GetValue(index, 3)) & ",'" & txtMaNV.Text.Replace("'", "''") & _
                                    "', Convert(datetime,'" & Format(FpSpread1_Sheet1.GetValue(index, 1), "dd/MM/yyyy") & "',103))")
                        If clsDAL.fcnExecNonQuery(strSQL) = False Then
                            clsCommon.uMsgboxInfo("Lỗi")
                            Exit Sub
                        End If
                    Next
                    ' After success the buttons return to browse mode and the grid is reloaded
                    ' before the inputs are cleared. Combo boxes, checkboxes and the gender choice
                    ' keep their values.
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    btnHien.Enabled = True
                    btnThem.Enabled = True
                    btnSua.Enabled = False
                    btnGhi.Enabled = False
                    btnHuy.Enabled = False
                    btnXoa.Enabled = False
                    btnAnh.Enabled = False
                    btnIn.Enabled = True
                    LoadNSNhanVien()
                    txtMaNV.Text = ""
                    txtTenNV.Text = ""
                    dtNgayVaoCT.Value = Today
                    txtHoKhauTT.Text = ""
                    txtDiaChi.Text = ""
                    txtDienThoaiNR.Text = ""
                    txtDienThoaiDD.Text = ""
                    txtEmail.Text = ""
                    txtYMnick.Text = ""
                    txtSoTaiKhoan.Text = ""
                    txtNganHang.Text = ""
                    dtNgaySinh.Value = Today
                    txtSoCMTND.Text = ""
                    txtGhiChu.Text = ""
                    ' Only hides the picture box; PictureBox1.Image and strImagePath keep their
                    ' current values.
                    PictureBox1.Hide()

                End If
            Else
                'Sua dư liệu

                intNhanVienID = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 26))
                ' The record to update is taken from column 26 of the grid's active row, not from
                ' the loaded fields, so the active row must still be the one being edited.
                Dim clsNV As New clsNS_NhanVien(intNhanVienID, TABLE_NAME)
                clsNV.MaNhanVien = txtMaNV.Text
                clsNV.TenNhanVien = txtTenNV.Text
                clsNV.PhongBanID = cboPhongBan.SelectedValue
                clsNV.ChucVuID = cboChucVu.SelectedValue
                clsNV.TrinhDoID = cboTrinhDo.SelectedValue
                clsNV.NgayVaoCongTy = dtNgayVaoCT.Value.Date
                clsNV.HoKhauTT = txtHoKhauTT.Text
                clsNV.DiaChi = txtDiaChi.Text
                clsNV.DienThoaiNR = txtDienThoaiNR.Text
                clsNV.DienThoaiDD = txtDienThoaiDD.Text
                clsNV.Email = txtEmail.Text
                clsNV.YMnick = txtYMnick.Text
                clsNV.SoTaiKhoan = txtSoTaiKhoan.Text
                clsNV.NganHang = txtNganHang.Text
                clsNV.NgaySinh = dtNgaySinh.Value.Date
                clsNV.TonGiaoID = cboTonGiao.SelectedValue
                clsNV.DanTocID = cboDanToc.SelectedValue
                clsNV.SoCMND = txtSoCMTND.Text
                clsNV.TinhID = cboTinh.SelectedValue
                clsNV.HuyenID = cboHuyen.SelectedValue
                clsNV.Agent_Code = cboDaiLy.SelectedValue
                clsNV.GhiChu = txtGhiChu.Text
                ' Edit stamps NguoiSua/NgaySua, whereas the add branch stamps NguoiNhap/NgayNhap.
                clsNV.NguoiSua = strUserName
                clsNV.NgaySua = Today


                ' In edit mode the picture is re-encoded whenever the box holds an image, whether
                ' or not a new file was chosen. An empty box sets blnXoaAnh so the stored image is
                ' nulled after the update.
                If IsNothing(Me.PictureBox1.Image) = False Then
                    Dim strm As New System.IO.MemoryStream
                    PictureBox1.Image.Save(strm, PictureBox1.Image.RawFormat)
                    Dim rawdata As Byte()
                    rawdata = strm.ToArray
                    clsNV.Anh = rawdata
                    blnXoaAnh = False
                Else
                    blnXoaAnh = True
                End If

                If chbDangVien.Checked = True Then
                    clsNV.DangVien = 1
                Else
                    clsNV.DangVien = 0
                End If

                If chbDoanVien.Checked = True Then
                    clsNV.DoanVien = 1
                Else
                    clsNV.DoanVien = 0
                End If

                If chbTTSuDung.Checked = True Then
                    clsNV.TTSuDung = 1
                Else
                    clsNV.TTSuDung = 0
                End If
                If rdbGTNam.Checked = True Then
                    strTinhTrang = CStr(1)
                Else
                    strTinhTrang = CStr(0)
                End If
                clsNV.GioiTinh = CInt(strTinhTrang)

                If clsNV.Update(Nothing, "") = True Then
                    ' ClearImage runs only after Update succeeded, and its Boolean result is not
                    ' checked.
                    If blnXoaAnh = True Then
                        ClearImage(intNhanVienID)
                    End If

                    For index = 0 To FpSpread1_Sheet1.RowCount - 1
                        ' An empty column 2 marks a row not yet stored, so it is inserted.
                        ' Otherwise column 2 holds that row's tblNS_NV_Bang ID, and the UPDATE
                        ' rewrites BangID, MaNhanVien and NgayHetHan with the same conversions as
                        ' the insert.
                        If FpSpread1_Sheet1.GetText(index, 2).ToString = "" Then
                            strSQL = CStr(" INSERT INTO tblNS_NV_Bang(BangID,MaNhanVien,NgayHetHan) " _
                                        & " values(" & CLng(FpSpread1_Sheet1.GetValue(index, 3)) & ",'" & txtMaNV.Text.Replace("'", "''") & _
                                        "', Convert(datetime,'" & Format(FpSpread1_Sheet1.GetValue(index, 1), "dd/MM/yyyy") & "',103))")
                            If clsDAL.fcnExecNonQuery(strSQL) = False Then
                                clsCommon.uMsgboxInfo("Lỗi")
                                Exit Sub
                            End If
                        Else
                            'Update data
                            strSQL = CStr("UPDATE tblNS_NV_Bang" _
                                & " SET BangID= " & _
                                CLng(FpSpread1_Sheet1.GetValue(index, 3)) & _
                                ", MaNhanVien =  '" & _
                                txtMaNV.Text.Replace("'", "''") & "', NgayHetHan =  Convert(datetime,'" & Format(FpSpread1_Sheet1.GetValue(index, 1), "dd/MM/yyyy") & _
                                "',103) WHERE ID = " & CLng(FpSpread1_Sheet1.GetValue(index, 2)))
                            If clsDAL.fcnExecNonQuery(strSQL) = False Then
                                clsCommon.uMsgboxInfo("Lỗi")
                                Exit Sub
                            End If
                        End If

                    Next

                    ' Save is raised only on this edit path, after every row has been written; the
                    ' add path never raises it. Unlike the add path, the fields stay filled.
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    btnHien.Enabled = True
                    btnThem.Enabled = True
                    btnGhi.Enabled = False
                    btnHuy.Enabled = False
                    btnIn.Enabled = True
                    btnAnh.Enabled = False
                    btnXoaAnh.Enabled = False

                End If
            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click :: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a three-statement batch that declares a varbinary variable, sets it to null and
    ''' writes it to the image column of row ID. Returns True only when fcnExecNonQuery reports
    ''' success, and returns False on failure or on any exception.
    ''' </summary>
    Private Function ClearImage(ByVal ID As Integer) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Try
            strSQL = "declare @Anh varbinary(16) " & vbCrLf
            strSQL = strSQL & "set @ANh=null " & vbCrLf
            strSQL = strSQL & "Update tblNS_NhanVien set ANh=@Anh where ID=" & ID
            If clsDAL.fcnExecNonQuery(strSQL) = True Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Puts the form in edit mode. Clearing blnThemmoi sends the next btnGhi_Click down the update
    ''' path, and the image, add and remove buttons are enabled.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click

        Try
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnIn.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnThem.Enabled = False
            btnHien.Enabled = False
            btnAnh.Enabled = True
            btnXoaAnh.Enabled = True
            btnAdd.Enabled = True
            btnRemove.Enabled = True
            blnThemmoi = False

            ' The left panel is sized to the row header plus the first two grid columns plus 20;
            ' widths 40, 100 and 150 give 310. The top panel is collapsed to zero height.
            pnlLeft.Width = (fps_Sheet1.RowHeader.Columns.Item(0).Width + fps_Sheet1.Columns.Item(0).Width + fps_Sheet1.Columns.Item(1).Width) + 20
            pnlLeftTop.Height = 0
            ' Splits FpSpread1 into two thirds minus 20 and one third; a width of 300 gives 180
            ' and 100.
            FpSpread1_Sheet1.Columns(0).Width = FpSpread1.Width / 3 * 2 - 20
            FpSpread1_Sheet1.Columns(1).Width = FpSpread1.Width / 3

            ' Declared as Integer, so the cell text is converted on assignment. A non-numeric cell
            ' throws, and the Catch below reports it.
            Dim strNhanVienID As Integer = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 26)
            LoadDetail(strNhanVienID)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click :: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the active grid row after a yes/no prompt. The name shown in the prompt comes from
    ''' column 1 and the ID from column 26.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim strTenNV As String
        Dim intNhanVienID As Integer
        Dim objDal As New clsDAL("SQLSERVER")

        Try
            strTenNV = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            intNhanVienID = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 26)

            If clsCommon.uQuestionYesNo("Bạn có muốn xóa [" & strTenNV & "] không?") = DialogResult.Yes Then
                ' The child rows are matched on txtMaNV.Text, the loaded detail field, and they
                ' are removed before the main record. If this delete fails, the method stops and
                ' the main record is left in place.
                Dim strSQL As String = " DELETE FROM tblNS_NV_Bang WHERE MaNhanVien = '" & txtMaNV.Text.Replace("'", "''") & "'"
                If objDal.fcnExecNonQuery(strSQL) = False Then
                    clsCommon.uMsgboxInfo("Lỗi")
                    Exit Sub
                End If
                ' The result of Delete is not checked, and the grid is reloaded either way.
                Dim clsNV As New clsNS_NhanVien(intNhanVienID, TABLE_NAME)
                clsNV.Delete(Nothing, "")
                LoadNSNhanVien()
            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the detail of the newly active row and resets the buttons to browse mode.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Dim iNhanVienID As Integer
        Try
            ' fps_CellDoubleClick sets the flag, so one selection change is skipped. The flag
            ' stays set until a SelectionChanged consumes it.
            If bCellDoubleClick = True Then
                bCellDoubleClick = False
                Exit Sub
            End If

            iNhanVienID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 26))
            LoadDetail(iNhanVienID)

            ISXprcSetting()


            ' blnThemmoi is not changed here, but the save and cancel buttons are disabled, so a
            ' new selection cannot be saved until edit mode is entered again.
            btnThem.Enabled = True
            btnIn.Enabled = True
            btnHien.Enabled = True
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Each filled criterion appends a clause starting with " AND ", so the fragment is either
    ''' empty or begins with AND. That is the same shape cboTTSuDung passes to LoadNSNhanVienDK.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim strDieuKien As String
        Try
            strDieuKien = ""
            If txtTKTenNV.Text.Trim <> "" Then
                strDieuKien = strDieuKien & " AND TenNhanVien LIKE N'%" & txtTKTenNV.Text.Replace("'", "''") & "%' "
            End If
            ' This combo is compared with the string "0", while the later combos are compared
            ' numerically with 0. In each case that value means no filter.
            If cboTKDaiLy.SelectedValue <> "0" Then
                strDieuKien = strDieuKien & " AND Agent_Code =" & _
                            "N'" & CStr(cboTKDaiLy.SelectedValue).Replace("'", "''") & "' "
            End If
            ' The month is used only when it is numeric and between 1 and 12. Input such as "13"
            ' or "abc" adds no condition, and no message is shown.
            If txtThangSinh.Text <> "" Then
                If IsNumeric(txtThangSinh.Text) = True Then
                    If CInt(txtThangSinh.Text) > 0 And CInt(txtThangSinh.Text) <= 12 Then
                        strDieuKien = strDieuKien & " And Month(NgaySinh)='" & txtThangSinh.Text & "'"
                    End If
                End If
            End If

            ' Applies only while the date picker's check box is ticked. It keeps records that have
            ' at least one tblNS_NV_Bang row whose NgayHetHan is on or before the chosen day, with
            ' both sides read in style 103.
            If dtTKNgayHetHan.Checked = True Then
                strDieuKien = strDieuKien & " AND MaNhanVien in (SELECT MaNhanVien FROM tblNS_NV_Bang" _
                    & " WHERE Convert(datetime,NgayHetHan,103) <= convert(datetime,'" _
                    & dtTKNgayHetHan.Value.Date.ToString("dd/MM/yyyy") & "',103)) "
            End If
            If cboTKPhongBan.SelectedValue > 0 Then
                strDieuKien = strDieuKien & " AND PhongBanID = " & cboTKPhongBan.SelectedValue
            End If

            If cboTKTrinhDo.SelectedValue > 0 Then
                strDieuKien = strDieuKien & " AND TrinhDoID = " & cboTKTrinhDo.SelectedValue
            End If

            If cboTKTinh.SelectedValue > 0 Then
                strDieuKien = strDieuKien & " AND TinhID = " & cboTKTinh.SelectedValue
            End If

            If cboTKHuyen.SelectedValue > 0 Then
                strDieuKien = strDieuKien & " AND HuyenID = " & cboTKHuyen.SelectedValue
            End If

            If cboTKChucVu.SelectedValue > 0 Then
                strDieuKien = strDieuKien & " AND ChucVuID = " & cboTKChucVu.SelectedValue
            End If
            LoadNSNhanVienDK(strDieuKien)

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Index 0 reloads without a filter, 1 keeps TTSuDung = 1 and 2 keeps TTSuDung = 0. Any other
    ''' index does nothing.
    ''' </summary>
    Private Sub cboTTSuDung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTTSuDung.SelectedIndexChanged
        Try
            If cboTTSuDung.SelectedIndex = 0 Then
                LoadNSNhanVienDK("")
            ElseIf cboTTSuDung.SelectedIndex = 1 Then
                LoadNSNhanVienDK(" AND TTSuDung = 1")
            ElseIf cboTTSuDung.SelectedIndex = 2 Then
                LoadNSNhanVienDK("AND TTSuDung = 0")
            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("cboTTSuDung_SelectedIndexChanged:: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only restores the button states. The fields, blnThemmoi and any unsaved edits stay as they
    ''' are until another row is loaded.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Try
            btnThem.Enabled = True
            btnHien.Enabled = True
            btnHuy.Enabled = False
            btnGhi.Enabled = False
            btnAnh.Enabled = False
            btnIn.Enabled = True
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' bLoad guards against events raised while the combos are first filled. cboHuyen is then
    ''' reloaded from tblDM_Huyen rows whose TinhID equals cboTinh's value.
    ''' </summary>
    Private Sub cboTinh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTinh.SelectedIndexChanged
        If bLoad = True Then
            clsCommon.subLoadComboData(cboHuyen, "ID", "TenHuyen", "tblDM_Huyen", "TinhID=" & cboTinh.SelectedValue)
        End If

    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only when attached with AddHandler. A value of 0
    ''' loads every tblDM_Huyen row through the include-all loader; any other value filters on
    ''' TinhID.
    ''' </summary>
    Private Sub cboTKTinh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bLoad = True Then
            If cboTKTinh.SelectedValue = 0 Then
                clsCommon.subLoadComboData_IncludeAll(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "")
            Else
                clsCommon.subLoadComboData(cboTKHuyen, "ID", "TenHuyen", "tblDM_Huyen", "TinhID=" & cboTKTinh.SelectedValue)
            End If
        End If
    End Sub


    ''' <summary>
    ''' FilterIndex is 1-based, so 2 preselects the Bitmaps filter.
    ''' </summary>
    Private Sub btnAnh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnh.Click
        With OpenFileDialog1
            .InitialDirectory = "C:\"
            .Filter = "All Files|*.*|Bitmaps|*.bmp|GIFs|*.gif|JPEGs|*.jpg"
            .FilterIndex = 2
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            PictureBox1.Show()
            With PictureBox1
                Dim oldImage As Image = .Image
                ' Image.FromFile keeps the file open while the image lives. Disposing the replaced
                ' image releases the previously chosen file.
                .Image = Image.FromFile(OpenFileDialog1.FileName)
                If oldImage IsNot Nothing Then oldImage.Dispose()
                .SizeMode = PictureBoxSizeMode.StretchImage
                .BorderStyle = BorderStyle.Fixed3D
            End With
            strImagePath = OpenFileDialog1.FileName


        Else
            strImagePath = ""
        End If
    End Sub

    ''' <summary>
    ''' The flag makes the following SelectionChanged skip its reload. Button.PerformClick raises
    ''' Click only when btnSua can be selected, so a double-click while it is disabled only sets the
    ''' flag.
    ''' </summary>
    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        bCellDoubleClick = True
        btnSua.PerformClick()

    End Sub
#End Region
End Class
