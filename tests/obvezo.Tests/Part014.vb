' Visas (014) through frmMainViSa as DoProg opens it (menu 08.03.04).
Imports obvezo.TCViSa

<TestFixture>
Public Class Part014
    <Test>
    Public Sub AddSearchEditAndDeleteVisas()
        Dim agent As String = Db.Unique("V"), loai As String = Db.Unique("Visa Mỹ ")
        Ui.Clear()
        Dim f As frmMainViSa = Ui.Open(New frmMainViSa(Db.UserWithRights("08.03.04"), "08.03.04", Db.AgentList(agent)))
        Try
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           ' Saving with a type but no price is refused, a price
                                           ' in words is refused as non-numeric, and "500" saves.
                                           d.txtLoaiVS.Text = loai : Ui.Click(d.btnGhi)
                                           d.txtGia.Text = "năm trăm" : Ui.Click(d.btnGhi)
                                           d.txtGia.Text = "500" : Ui.Click(d.btnGhi)
                                           ' The second visa name starts with loai, so both rows
                                           ' share that prefix.
                                           d.txtLoaiVS.Text = loai & " Pháp" : d.txtGia.Text = "300" : Ui.Click(d.btnGhi)
                                           d.Close()
                                       End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Bạn chưa nhập giá!", "Bạn nhập giá chưa đúng kiểu số", "Thêm mới dữ liệu thành công", "Thêm mới dữ liệu thành công"}, Ui.Messages.ToArray())

            f.txtTKLoaiVisa.Text = loai
            ' The 400–600 range keeps the visa at 500 and leaves out the one at 300, even though
            ' both names match loai.
            f.txtGiaTu.Text = "400" : f.txtGiaDen.Text = "600"
            Ui.Click(f.btnFind)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(loai, f.fps_Sheet1.GetText(0, 0))

            Ui.Clear()
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           d.txtGia.Text = "550" : Ui.Click(d.btnGhi)
                                       End Sub)
            ' Double-clicking the only row opens the edit dialog, where the price becomes 550.
            Ui.ClickCell(f.fps, 0, 0, twice:=True)
            Assert.AreEqual("Sửa thông tin Visa thành công", Ui.LastMessage)
            ' The scalar reads the price by the exact name, so the edit must have changed the
            ' existing row to 550.
            Assert.AreEqual(550, Db.Scalar("SELECT GIA FROM tblTC_Visa WHERE LOAI=@p0", loai), "the edit changes the visa, adding none")

            ' The row is looked up again by name before selecting it for deletion.
            Ui.ClickCell(f.fps, Part030.Pick(f.fps_Sheet1, 0, loai), 0)
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Xoá dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblTC_Visa WHERE LOAI=@p0", loai))
        Finally
            f.Close()
        End Try
    End Sub
End Class
