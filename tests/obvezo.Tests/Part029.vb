' Payment types (029) through frmDM_HinhThucTT as DoProg opens it (menu 03.01.03).
Imports obvezo.DM_HinhThucTT

<TestFixture>
Public Class Part029
    Private Function Open() As frmDM_HinhThucTT
        Ui.Clear()
        Return Ui.Open(New frmDM_HinhThucTT(Db.UserWithRights("03.01.03"), "03.01.03"))
    End Function

    <Test>
    Public Sub AddFindEditAndDelete()
        Dim a As String = Db.Unique("Tiền mặt "), b As String = Db.Unique("Chuyển khoản ")
        Dim f As frmDM_HinhThucTT = Open()
        Try
            ' Four saves in one dialog: empty is refused, a and b are saved, and a second a is
            ' refused as a duplicate.
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          Ui.Click(d.btnGhi)
                                          d.txtTenLoaiHinhTT.Text = a : Ui.Click(d.btnGhi)
                                          d.txtTenLoaiHinhTT.Text = b : Ui.Click(d.btnGhi)
                                          d.txtTenLoaiHinhTT.Text = a : Ui.Click(d.btnGhi)
                                          d.Close()
                                      End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Tên loại hình thanh toán không được trống", "Ghi dữ liệu thành công", "Ghi dữ liệu thành công", "Trùng tên Loại hình thanh toán, hãy nhập lại"}, Ui.Messages.ToArray())

            Ui.OnDialog(Of frmTimKiem)(Sub(d)
                                           d.txtTuKhoa.Text = a
                                           d.btnTim.PerformClick()
                                       End Sub)
            Ui.Click(f.btnTimkiem)
            Assert.AreEqual(1, f.fpsDMTinh_Sheet1.RowCount)
            Assert.AreEqual(a, f.fpsDMTinh_Sheet1.GetText(0, 1))

            Ui.Clear()
            ' Clicking the cell selects the single found row for btnSua.
            Ui.ClickCell(f.fpsDMTinh, 0, 1)
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          d.txtTenLoaiHinhTT.Text = b : Ui.Click(d.btnGhi)
                                          ' Renaming to b is refused; a & " sửa" with the box
                                          ' unchecked saves TTSuDung as 0.
                                          d.txtTenLoaiHinhTT.Text = a & " sửa" : d.chkTTSuDung.Checked = False : Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.Click(f.btnSua)
            Assert.AreEqual({"Trùng tên loại hình thanh toán , hãy nhập lại", "Ghi dữ liệu thành công"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT TTSuDung FROM tblDM_LoaiHinhTT WHERE TenLoaiHinh=@p0", a & " sửa"))

            ' Filter index 2 lists the not-in-use row, which Pick then selects in column 1 for
            ' deletion.
            f.cboLoc.SelectedIndex = 2
            Ui.Pump()
            Assert.That(Part030.Pick(f.fpsDMTinh_Sheet1, 1, a & " sửa"), [Is].GreaterThanOrEqualTo(0))
            Ui.Click(f.btnXoa)
            ' No confirmation is asserted here; the row is simply gone from both the table and the
            ' grid.
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblDM_LoaiHinhTT WHERE TenLoaiHinh=@p0", a & " sửa"))
            Assert.AreEqual(-1, Part030.Pick(f.fpsDMTinh_Sheet1, 1, a & " sửa"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
