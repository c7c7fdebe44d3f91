' Fare tables (005) through frmDM_BangGia as DoProg opens it (menu 08.03.01).
Imports obvezo.DM_BangGia

<TestFixture>
Public Class Part005
    <Test>
    Public Sub TablesWithTheirRouteFares()
        ' Each code comes from a unique seed so repeated runs do not collide with earlier rows.
        ' The suffixes "A", "B", "1" and "2" added below build the individual table and route
        ' codes.
        Dim agent As String = Db.Unique("F"), ma As String = Db.Unique("BG"), route As String = Db.Unique("R")
        Ui.Clear()
        Dim f As frmDM_BangGia = Ui.Open(New frmDM_BangGia(Db.UserWithRights("08.03.01"), "08.03.01", Db.AgentList(agent)))
        Try
            ' The saves run in the same order as the expected messages. First comes a save with no
            ' code, then a valid table with commission 5. The same code with another control
            ' number is refused as a duplicate. A second code that reuses "KS-B" is accepted, so
            ' only the table code has to be unique.
            Ui.OnDialog(Of frmThemSuaCha)(Sub(d)
                                              Ui.Click(d.btnGhi)
                                              d.txtMa.Text = ma & "A" : d.txtMaSoKiemSoat.Text = "KS-A" : d.txtHoaHong.Text = "5" : Ui.Click(d.btnGhi)
                                              d.txtMa.Text = ma & "A" : d.txtMaSoKiemSoat.Text = "KS-B" : Ui.Click(d.btnGhi)
                                              d.txtMa.Text = ma & "B" : d.txtMaSoKiemSoat.Text = "KS-B" : Ui.Click(d.btnGhi)
                                              d.Close()
                                          End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Mã bảng giá không được trống", "Thêm mới thành công", "Trùng mã bảng giá", "Thêm mới thành công"}, Ui.Messages.ToArray())
            ' Only two of the four saves succeed, so the parent grid holds exactly two rows.
            Assert.AreEqual(2, f.fpsCha_Sheet1.RowCount)

            ' Selecting the "A" table loads its details into the main form, so the control number
            ' shown is the one saved with it. The route fares added next belong to this table.
            Ui.ClickCell(f.fpsCha, Part030.Pick(f.fpsCha_Sheet1, 0, ma & "A"), 0)
            Assert.AreEqual("KS-A", f.txtMaSoKiemSoat.Text)
            Ui.Clear()
            Ui.OnDialog(Of frmThemSuaCon)(Sub(d)
                                              ' "1.5tr" is refused as non-numeric, and the same
                                              ' route then saves with 1500000. Reusing the ID
                                              ' ending in "1" for another route is refused. The ID
                                              ' ending in "2" is accepted with the route and fare
                                              ' still in the fields.
                                              d.txtID.Text = route & "1" : d.txtHanhTrinh.Text = "HAN-SGN" : d.txtGia.Text = "1.5tr" : Ui.Click(d.btnGhi)
                                              d.txtGia.Text = "1500000" : Ui.Click(d.btnGhi)
                                              d.txtID.Text = route & "1" : d.txtHanhTrinh.Text = "HAN-DAD" : d.txtGia.Text = "900000" : Ui.Click(d.btnGhi)
                                              d.txtID.Text = route & "2" : Ui.Click(d.btnGhi)
                                              d.Close()
                                          End Sub)
            Ui.Click(f.btnThemCon)
            ' These messages carry leading and trailing spaces that the parent messages lack, and
            ' the comparison is exact.
            Assert.AreEqual({" Giá phải là kiểu số ", "Thêm mới thành công ", "Trùng ID", "Thêm mới thành công "}, Ui.Messages.ToArray())
            Assert.AreEqual(2, f.fpsCon_Sheet1.RowCount)

            Ui.Clear()
            ' The delete acts on the still-selected "A" table and also removes its route fares, as
            ' the count over the route prefix shows. Only the "B" table stays in the grid.
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Xóa dữ liệu thành công", Ui.LastMessage)
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblTC_BangGiaChiTiet WHERE ROUTE_CODE LIKE @p0", route & "%"))
            Assert.AreEqual(1, f.fpsCha_Sheet1.RowCount)
        Finally
            f.Close()
        End Try
    End Sub
End Class
