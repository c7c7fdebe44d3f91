' 011: departments (menu 04.02).
Imports obvezo.NSPhongBan

<TestFixture>
Public Class Part011
    ''' <summary>
    ''' Each test gets a newly opened department form with message capture cleared first.
    ''' </summary>
    Private Function Open() As frmMainPhongBan
        Ui.Clear()
        Return Ui.Open(New frmMainPhongBan(Db.UserWithRights("04.02"), "04.02"))
    End Function

    <Test>
    Public Sub Departments_AddFindEditDelete()
        Dim f As frmMainPhongBan = Open()
        Try
            Dim a As String = Db.Unique("Phòng ")
            ' A new uniquely named department is added through the add dialog, and its name must
            ' then appear in column 0.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenPhong", a)
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            Assert.AreNotEqual(-1, Grid.Row(f, 0, a))
            ' Finding by the exact new name narrows the grid to one row, and that row is then
            ' selected for editing.
            Grid.ViaDialog(Of frmFind)(f, "btnFind", "btnDongY", "txtTenPhongBan", a)
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            Grid.Select(f, 0)
            ' Renaming to a & "B" records the test user TEST as NguoiSua, which shows who made the
            ' change.
            Grid.ViaDialog(Of frmThemSua)(f, "btnSua", "btnGhi", "txtTenPhong", a & "B")
            Assert.AreEqual("TEST", Db.Scalar("SELECT NguoiSua FROM tblNS_PhongBan WHERE TenPhong = @p0", a & "B"))
            ' The row is looked up again by its new name before deleting, since the grid may have
            ' been reloaded by the edit.
            Grid.Select(f, Grid.Row(f, 0, a & "B"))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Xoá dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblNS_PhongBan WHERE TenPhong = @p0", a & "B")))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Departments_RefuseEmptyAndDuplicateNames_AndDeletingOneInUse()
        ' The staff member's department already exists and is referenced by that staff record.
        Dim s As Staff = Staff.Add(Db.AgentList("E11"))
        Dim f As frmMainPhongBan = Open()
        Try
            ' A single space counts as no name.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenPhong", " ")
            Assert.AreEqual("Bạn chưa nhập tên phòng ban!", Ui.LastMessage)
            ' Adding the staff member's existing department name is refused as a duplicate.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenPhong", s.Phong)
            Assert.AreEqual("Tên phòng ban này đã có!", Ui.LastMessage)
            Grid.Select(f, Grid.Row(f, 0, s.Phong))
            ' Deleting a department still in use is refused. The message names the department.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Tên phòng ban [" & s.Phong & "] có dữ liệu liên quan không thể xoá đựơc!", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub
End Class
