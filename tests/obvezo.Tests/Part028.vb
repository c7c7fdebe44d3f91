' 028: letter types (menu 05.00).
Imports obvezo.DM_LoaiCV

<TestFixture>
Public Class Part028
    Private Function Open() As frmMainLoaiCV
        Ui.Clear()
        ' Clears recorded messages before opening, so LastMessage only reflects this form's
        ' actions.
        Return Ui.Open(New frmMainLoaiCV(Db.UserWithRights("05.00"), "05.00"))
    End Function

    <Test>
    Public Sub LetterTypes_AddFindEditDelete()
        Dim f As frmMainLoaiCV = Open()
        Try
            Dim a As String = Db.Unique("Loại ")
            ' ViaDialog clicks btnThem, types the name into txtTenLoaiCV in frmThemSua and presses
            ' btnGhi.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenLoaiCV", a)
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            Assert.AreNotEqual(-1, Grid.Row(f, 0, a))
            Grid.ViaDialog(Of frmFind)(f, "btnFind", "btnDongY", "txtTenLoaiCVTK", a)
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            Grid.Select(f, 0)
            ' Renames the row found by the search to a & "B"; NguoiSua then holds the test user.
            Grid.ViaDialog(Of frmThemSua)(f, "btnSua", "btnGhi", "txtTenLoaiCV", a & "B")
            Assert.AreEqual("TEST", Db.Scalar("SELECT NguoiSua FROM tblDM_LoaiCV WHERE TenLoaiCV = @p0", a & "B"))
            ' The renamed row is located again by its new name before it is deleted.
            Grid.Select(f, Grid.Row(f, 0, a & "B"))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Xoá dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblDM_LoaiCV WHERE TenLoaiCV = @p0", a & "B")))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub LetterTypes_RefuseEmptyAndDuplicateNames_AndDeletingOneInUse()
        Dim a As String = Db.Unique("Loại ")
        Db.Query("INSERT INTO tblDM_LoaiCV (TenLoaiCV) VALUES (@p0)", a)
        ' A received letter pointing at the new type makes it in use. @p0 serves both as the
        ' letter number and as the type name used for the lookup.
        Db.Query("INSERT INTO tblCV_Nhan (SoCongVan, LoaiCongVanID) SELECT @p0, ID FROM tblDM_LoaiCV WHERE TenLoaiCV = @p0", a)
        Dim f As frmMainLoaiCV = Open()
        Try
            ' A single space counts as an empty name.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenLoaiCV", " ")
            Assert.AreEqual("Bạn chưa nhập tên loại công văn", Ui.LastMessage)
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenLoaiCV", a)
            Assert.AreEqual("Tên loại công văn này đã có!", Ui.LastMessage)
            Grid.Select(f, Grid.Row(f, 0, a))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Tên loại công văn [" & a & "] có dữ liệu liên quan không thể xoá được!", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub
End Class
