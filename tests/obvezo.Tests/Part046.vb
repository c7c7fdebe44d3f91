' Customer contracts (046) through frmMainHopDong as DoProg opens it (menu 06.03), with the customer and staff pickers.
Imports obvezo.HopDong

<TestFixture>
Public Class Part046
    <Test>
    Public Sub AddSearchEditCancelDeleteAndPrintContracts()
        ' k names two customers (k and k & "B") inserted below. s is the staff whose name the
        ' pickers and the printed report must show.
        Dim a As String = Db.AgentList("A46"), k As String = Db.Unique("H"), s As Staff = Staff.Add("A46"), nv As String = s.Ma
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, Agent_Code) VALUES (@p0, N'Công ty ' + @p0, 'A46'), (@p0 + 'B', N'Công ty ' + @p0 + 'B', 'A46')", k)
        Db.Query("UPDATE tblHT_NguoiDung SET MaNhanVien = @p0, AgentCode = 'A46' WHERE Ten = @p1", nv, Db.UserWithRights("06.03"))
        Ui.Clear()
        Dim f As frmMainHopDong = Ui.Open(New frmMainHopDong("TEST", "06.03", a))
        Try
            Ui.Click(f.btnThem)
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Số hợp đồng không được trống", Ui.LastMessage)
            ' The first contract's customer and staff come from the pickers, the second's by exact code.
            f.txtSoHopDong.Text = k & "-1" : f.txtMaKH.Text = k.Substring(0, 5) : f.txtMaNV.Text = nv.Substring(0, 6)
            Ui.OnDialog(Of obvezo.CustomerViewer.frmCustomerViewer)(Sub(v)
                                                                      v.txtMaKhachHang.Text = k
                                                                      Ui.Click(v.btnSelect)
                                                                  End Sub)
            Ui.Click(f.btnKH)
            Ui.OnDialog(Of obvezo.EmployViewer.frmEmloyViewer)(Sub(v)
                                                                 v.txtMaNhanVien.Text = nv
                                                                 Ui.Click(v.btnSelect)
                                                             End Sub)
            Ui.Click(f.btnNV)
            Assert.AreEqual({"Công ty " & k, s.Ten}, {f.txtTenKH.Text, f.txtTenNhanVien.Text})
            ' "1tr" is not a number, so the first save is refused and only the retry with 1000000
            ' is stored.
            f.txtNoiDung.Text = "Vé đoàn" : f.txtGiaTriHD.Text = "1tr"
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Giá trị hợp đồng không được là kí tự", Ui.LastMessage)
            f.txtGiaTriHD.Text = "1000000"
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Thêm mới thành công ", Ui.LastMessage)
            ' Saving k-1 again must be refused as a duplicate number, and k-2 must be added; the
            ' last two messages are checked in that order.
            For Each so As String In {k & "-1", k & "-2"}
                f.txtSoHopDong.Text = so : f.txtMaKH.Text = k & "B" : f.txtMaNV.Text = nv : f.txtNoiDung.Text = "Khách sạn" : f.txtGiaTriHD.Text = "5000000"
                Ui.Click(f.btnKH) : Ui.Click(f.btnNV) : Ui.Click(f.btnGhi)
            Next
            Assert.AreEqual({"Trùng Số hợp đồng, Hãy nhập lại ", "Thêm mới thành công "}, Ui.Messages.Skip(Ui.Messages.Count - 2).ToArray())

            f.txtTKSoHopDong.Text = k
            f.txtTKGiatriTu.Text = "x"
            Ui.Click(f.btnTKTimKiem)
            Assert.AreEqual("Giá trị hợp đồng phải là số, Hãy nhập lại", Ui.LastMessage)
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            ' With a lower bound of 2000000, only k-2 (5000000) remains; k-1 (1000000) falls below
            ' it.
            f.txtTKGiatriTu.Text = "2000000"
            Ui.Click(f.btnTKTimKiem)
            Assert.AreEqual({1, k & "-2", "A46"}, {f.fps_Sheet1.RowCount, f.fps_Sheet1.GetText(0, 0), Db.Scalar("SELECT Agent_Code FROM tblKH_HopDong WHERE SoHopDong=@p0", k & "-2")})

            ' Edit, then a cancelled edit shows the stored contract again.
            Ui.ClickCell(f.fps, 0, 0, twice:=True)
            Assert.AreEqual(k & "B", f.txtMaKH.Text)
            f.txtGiaTriHD.Text = "6000000"
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Sửa thành công ", Ui.LastMessage)
            Assert.AreEqual(6000000D, CDec(Db.Scalar("SELECT GiaTriHD FROM tblKH_HopDong WHERE SoHopDong=@p0", k & "-2")))
            f.txtTKGiatriTu.Text = ""
            Ui.Click(f.btnTKTimKiem)
            Ui.ClickCell(f.fps, 0, 0) : Ui.ClickCell(f.fps, 1, 0)
            Dim stored As String = f.txtNoiDung.Text
            Ui.Click(f.btnSua)
            f.txtNoiDung.Text = "Sửa dở"
            Ui.Click(f.btnHuy)
            Assert.That({"Khách sạn", "Vé đoàn"}, Does.Contain(stored))
            Assert.AreEqual(stored, f.txtNoiDung.Text)

            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmPrint)(f, "btnPrint")
            Assert.AreEqual(2, CType(r.DataSource, DataTable).Rows.Count)
            Assert.AreEqual({s.Ten, "Đại lý A46"}, {Grid.Param(r, "nguoilap"), Grid.Param(r, "TenDaily")})

            ' The first row is deleted. The expected message embeds the customer name taken from
            ' column 1 before the delete.
            Ui.ClickCell(f.fps, 0, 0)
            Dim del As String = f.fps_Sheet1.GetText(0, 0), ten As String = f.fps_Sheet1.GetText(0, 1)
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Bạn có muốn xóa hợp đồng với khách hàng " & ten & " hay không ", Ui.LastMessage)
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblKH_HopDong WHERE SoHopDong=@p0", del))
            ' After the delete, the detail panel must no longer show the removed contract number.
            Assert.AreNotEqual(del, f.txtSoHopDong.Text)
        Finally
            f.Close()
        End Try
    End Sub
End Class
