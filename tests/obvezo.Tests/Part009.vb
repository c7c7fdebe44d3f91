' Hotels (009) through frmDM_KhachSan as DoProg opens it (menu 08.03.02).
Imports obvezo.DM_KhachSan

<TestFixture>
Public Class Part009
    <Test>
    Public Sub AddSearchEditAndDeleteHotels()
        ' Two agents are created, and b is the one chosen in both the search combo and the dialog.
        ' The later edit can therefore be checked to keep b.
        Dim a As String = Db.Unique("HA"), b As String = Db.Unique("HB"), ten As String = Db.Unique("Khách sạn ")
        Db.AgentList(a) : Db.AgentList(b)
        Ui.Clear()
        ' The form receives both agents as a quoted SQL-style list built from the two codes.
        Dim f As frmDM_KhachSan = Ui.Open(New frmDM_KhachSan(Db.UserWithRights("08.03.02"), "08.03.02", "('" & a & "','" & b & "')"))
        Try
            ' listed starts at -1, so if the dialog handler never reaches its count the assertion
            ' fails.
            Dim listed As Integer = -1
            f.cboTKDaiLy.SelectedValue = b
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           d.cboDaily.SelectedValue = b : d.dtNgay.Value = New Date(2026, 2, 3)
                                           Ui.Click(d.btnGhi)
                                           d.txtTenKS.Text = ten & " Hà Nội" : d.txtGia.Text = "900000" : Ui.Click(d.btnGhi)
                                           d.txtTenKS.Text = ten & " Huế" : d.txtGia.Text = "700000" : Ui.Click(d.btnGhi)
                                           ' The row count is read inside the dialog handler,
                                           ' before the dialog closes. It checks that the grid
                                           ' already shows both new hotels.
                                           listed = f.fps_Sheet1.RowCount
                                           d.Close()
                                       End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Tên khách sạn không được trống", "Thêm mới thành công", "Thêm mới thành công"}, Ui.Messages.ToArray())
            Assert.AreEqual(2, listed, "the list shows what was just added while the add dialog is open")

            ' Searching by the full name of the second hotel narrows the grid to one row.
            f.txtTen.Text = ten & " Huế"
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Ui.Clear()
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           d.txtGia.Text = "750000" : Ui.Click(d.btnGhi)
                                       End Sub)
            ' A double-click on the row opens the edit dialog, where only the price changes.
            Ui.ClickCell(f.fps, 0, 2, twice:=True)
            Assert.AreEqual("Sửa thành công", Ui.LastMessage)
            Dim row As DataRow = Db.Query("SELECT GIA, NGAY, AGENT_CODE FROM tblTC_KhachSan WHERE TENKS=@p0", ten & " Huế").Rows(0)
            Assert.AreEqual(750000, CDec(row(0)))
            ' The values are compared as strings, so the date and agent match whatever column
            ' types the table uses.
            Assert.AreEqual({New Date(2026, 2, 3).ToString(), b}, {row(1).ToString(), row(2).ToString()}, "an edit keeps the stored date and agent")

            Ui.ClickCell(f.fps, 0, 2)
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Xóa thành công", Ui.LastMessage)
            ' The count uses the exact name, so only the edited and then deleted hotel is checked.
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblTC_KhachSan WHERE TENKS=@p0", ten & " Huế"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
