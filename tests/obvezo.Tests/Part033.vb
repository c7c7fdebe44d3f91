' 033: positions (menu 04.03).
Imports obvezo.NSChucVu

<TestFixture>
Public Class Part033
    ''' <summary>
    ''' Each test opens the positions form as a user holding rights for menu 04.03.
    ''' </summary>
    Private Function Open() As frmMainChucVu
        Ui.Clear()
        Return Ui.Open(New frmMainChucVu(Db.UserWithRights("04.03"), "04.03"))
    End Function

    <Test>
    Public Sub Positions_AddFindEditDelete()
        Dim f As frmMainChucVu = Open()
        Try
            Dim a As String = Db.Unique("Chức vụ ")
            ' Grid.ViaDialog takes the form, the button that opens the dialog, the button that
            ' saves in it, then field name and value pairs; the allowance test passes two pairs.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenChucVu", a)
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            ' -1 from Grid.Row means no row in column 0 holds that name.
            Assert.AreNotEqual(-1, Grid.Row(f, 0, a))
            Grid.ViaDialog(Of frmFind)(f, "btnFind", "btnDongY", "txtTenChucVu", a)
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            ' After the find only one row is left, so row 0 is the position to edit.
            Grid.Select(f, 0)
            Grid.ViaDialog(Of frmThemSua)(f, "btnSua", "btnGhi", "txtTenChucVu", a & "B")
            ' NguoiSua records the editing user, expected here to be "TEST".
            Assert.AreEqual("TEST", Db.Scalar("SELECT NguoiSua FROM tblNS_ChucVu WHERE TenChucVu = @p0", a & "B"))
            ' The row is located again by its new name before deleting, because the edit changed
            ' what the grid lists.
            Grid.Select(f, Grid.Row(f, 0, a & "B"))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Xoá dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblNS_ChucVu WHERE TenChucVu = @p0", a & "B")))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Positions_RefuseEmptyAndDuplicateNamesAndBadAllowance_AndDeletingOneInUse()
        ' The staff member's position has data linked to it, which is why its delete is refused at
        ' the end of this test.
        Dim s As Staff = Staff.Add(Db.AgentList("E33"))
        Dim f As frmMainChucVu = Open()
        Try
            ' A single space counts as an empty name.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenChucVu", " ")
            Assert.AreEqual("Bạn chưa nhập tên chức vụ!", Ui.LastMessage)
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenChucVu", s.ChucVu)
            Assert.AreEqual("Tên chức vụ này đã có!", Ui.LastMessage)
            ' The name is unique, so the only cause of the refusal is the non-numeric allowance.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtTenChucVu", Db.Unique("Chức vụ "), "txtPhuCap", "một trăm")
            Assert.AreEqual("Bạn giá trị phụ cấp chưa đúng kiểu số. Xin nhập lại", Ui.LastMessage)
            Grid.Select(f, Grid.Row(f, 0, s.ChucVu))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Tên chức vụ [" & s.ChucVu & "] có dữ liệu liên quan không thể xoá đựơc!", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub
End Class
