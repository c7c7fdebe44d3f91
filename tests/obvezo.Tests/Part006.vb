' Vehicles (006) through frmDM_Xe as DoProg opens it (menu 08.03.03).
Imports obvezo.DM_Xe

<TestFixture>
Public Class Part006
    <Test>
    Public Sub AddSearchEditAndDeleteVehicles()
        ' The vehicle names all start with the unique prefix in ten, so prefix searches and counts
        ' see only this run's rows.
        Dim agent As String = Db.Unique("X"), ten As String = Db.Unique("Xe ")
        Ui.Clear()
        Dim f As frmDM_Xe = Ui.Open(New frmDM_Xe(Db.UserWithRights("08.03.03"), "08.03.03", Db.AgentList(agent)))
        Try
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           ' The date is set once before any save, so the later
                                           ' edit can be checked against this stored value.
                                           d.dtNgay.Value = New Date(2026, 1, 5)
                                           Ui.Click(d.btnGhi)
                                           ' A seat count written in words is refused as not a
                                           ' natural number. Setting "16" then saves the same
                                           ' vehicle with its name and price.
                                           d.txtTenXe.Text = ten & " 16 chỗ" : d.txtGia.Text = "1200000" : d.txtSoGhe.Text = "mười sáu" : Ui.Click(d.btnGhi)
                                           d.txtSoGhe.Text = "16" : Ui.Click(d.btnGhi)
                                           d.txtTenXe.Text = ten & " 45 chỗ" : d.txtGia.Text = "3000000" : d.txtSoGhe.Text = "45" : Ui.Click(d.btnGhi)
                                           d.Close()
                                       End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Tên xe không được trống", "Số ghế phải là số tự nhiên", "Thêm mới thành công", "Thêm mới thành công"}, Ui.Messages.ToArray())

            ' Searching by the name prefix together with 45 seats leaves only the second vehicle
            ' in the grid.
            f.txtTen.Text = ten : f.txtSoGhe.Text = "45"
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Ui.Clear()
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           d.txtGia.Text = "3500000" : Ui.Click(d.btnGhi)
                                       End Sub)
            ' Double-clicking the only row opens the edit dialog handled just above, where only
            ' the price is changed.
            Ui.ClickCell(f.fps, 0, 2, twice:=True)
            Assert.AreEqual("Sửa thành công", Ui.LastMessage)
            Dim row As DataRow = Db.Query("SELECT GIA, NGAY FROM tblTC_Xe WHERE TENXE=@p0", ten & " 45 chỗ").Rows(0)
            Assert.AreEqual(3500000, CDec(row(0)))
            ' The edit must not overwrite NGAY with a new date. It should hold the date chosen
            ' when the vehicle was added.
            Assert.AreEqual(New Date(2026, 1, 5), row(1), "an edit keeps the stored date")

            Ui.ClickCell(f.fps, 0, 2)
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Xóa thành công", Ui.LastMessage)
            ' After deleting the 45-seat vehicle, only the 16-seat one still matches the prefix.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblTC_Xe WHERE TENXE LIKE @p0", ten & "%"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
