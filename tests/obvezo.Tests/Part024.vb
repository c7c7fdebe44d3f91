' 024: employees (menu 04.04).
Imports obvezo.NSNhanVien

<TestFixture>
Public Class Part024
    ''' <summary>
    ''' Set by Open, and read by AddQualification to pick the matching item, so Open must run before
    ''' any AddQualification call in the same test.
    ''' </summary>
    Private bang As String

    Private Function Open(ByVal agent As String) As frmMainNhanVien
        Ui.Clear()
        bang = Db.Unique("Bằng ")
        ' The qualification row is inserted before the form is created. Its name is unique per
        ' test, so AddQualification can find it by exact text among the form's qualifications.
        Db.Query("INSERT INTO tblDM_BangCap (TenBangCap, TTSuDung) VALUES (@p0, 1)", bang)
        Return Ui.Open(New frmMainNhanVien(Db.UserWithRights("04.04"), "04.04", agent))
    End Function

    Private Sub AddQualification(ByVal f As Form)
        Dim c As ComboBox = Grid.Ctl(Of ComboBox)(f, "cboBangCap")
        ' FindStringExact returns -1 when the text is not listed, and setting SelectedIndex to -1
        ' only clears the combo, so a missing item is not caught here but by the later assertions.
        c.SelectedIndex = c.FindStringExact(bang)
        ' The third test calls this twice with the same item, and the second btnAdd is expected to
        ' produce the repeated-qualification message.
        Ui.Click(Grid.Ctl(Of Button)(f, "btnAdd"))
    End Sub

    <Test>
    Public Sub Employees_AddWithQualification_FindEditPrintDelete()
        Dim f As frmMainNhanVien = Open(Db.AgentList("E24"))
        Try
            Dim ma As String = Db.Unique("N"), ten As String = Db.Unique("Trần Thị ")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
            Grid.Ctl(Of TextBox)(f, "txtMaNV").Text = ma
            Grid.Ctl(Of TextBox)(f, "txtTenNV").Text = ten
            ' The ID-card field reuses the unique code, so it is unique as well.
            Grid.Ctl(Of TextBox)(f, "txtSoCMTND").Text = ma
            AddQualification(f)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            ' Exactly one link row shows that the qualification added before btnGhi was saved with
            ' the new employee.
            Assert.AreEqual(1, CInt(Db.Scalar("SELECT COUNT(*) FROM tblNS_NV_Bang WHERE MaNhanVien = @p0", ma)))

            Grid.Ctl(Of TextBox)(f, "txtTKTenNV").Text = ten
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            ' Searching by the unique name narrows the grid to the new employee, whose code sits
            ' in column 0.
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            Assert.AreEqual(ma, Grid.Sheet(f).GetText(0, 0))

            Dim png As New IO.MemoryStream
            Call New Bitmap(4, 4).Save(png, Imaging.ImageFormat.Png)
            ' A 4×4 PNG is written straight into Anh. The edit screen then has a stored photo to
            ' show, and btnXoaAnh is there to remove it.
            Db.Query("UPDATE tblNS_NhanVien SET Anh = @p0 WHERE MaNhanVien = @p1", png.ToArray(), ma)
            Grid.Select(f, 0)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Assert.IsNotNull(Grid.Ctl(Of PictureBox)(f, "PictureBox1").Image, "the stored photo shows")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoaAnh"))
            Grid.Ctl(Of TextBox)(f, "txtDiaChi").Text = "Đà Nẵng"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Dim row As DataRow = Db.Query("SELECT DiaChi, Anh, NguoiNhap, NguoiSua FROM tblNS_NhanVien WHERE MaNhanVien = @p0", ma).Rows(0)
            Assert.AreEqual("Đà Nẵng", row("DiaChi"))
            ' Clearing the photo and saving must set Anh to NULL, not store an empty image;
            ' NguoiSua records the test user.
            Assert.IsTrue(IsDBNull(row("Anh")), "the cleared photo is removed")
            Assert.AreEqual("TEST", row("NguoiSua"))

            ' Ticking the expiry-date filter before printing makes the report's data source
            ' include this employee as its first row.
            Grid.Ctl(Of DateTimePicker)(f, "dtTKNgayHetHan").Checked = True
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReportViewer)(f, "btnIn")
            Assert.IsNotNull(r, "the list with an expiry date prints")
            Assert.AreEqual(ma, CType(r.DataSource, DataTable).Rows(0)("MaNhanVien"))

            ' The search runs again with txtTKTenNV still holding the unique name, so row 0 is
            ' this employee when it is selected for deletion.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            Grid.Select(f, 0)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblNS_NhanVien WHERE MaNhanVien = @p0", ma)))
            ' Deleting the employee must also remove the qualification link rows.
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblNS_NV_Bang WHERE MaNhanVien = @p0", ma)))
        Finally
            ' The form is closed in Finally, so a failed assertion does not leave it open for
            ' later tests.
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub EmployeeWithoutDates_ShowsHisOwnDetails()
        Dim agent As String = Db.AgentList("E24")
        Dim a As Staff = Staff.Add(agent), b As Staff = Staff.Add(agent)
        ' Only a gets birth and start dates, and b keeps none. Moving from a's row to b's must
        ' still refresh the address, rather than leaving "Huế" from the previous row.
        Db.Query("UPDATE tblNS_NhanVien SET NgaySinh = @p0, NgayVaoCongTy = @p0, DiaChi = N'Huế' WHERE ID = @p1", New Date(1980, 5, 6), a.ID)
        Db.Query("UPDATE tblNS_NhanVien SET DiaChi = N'Vinh' WHERE ID = @p0", b.ID)
        Dim f As frmMainNhanVien = Open(agent)
        Try
            Grid.Select(f, Grid.Row(f, 0, a.Ma))
            Assert.AreEqual("Huế", Grid.Ctl(Of TextBox)(f, "txtDiaChi").Text)
            Grid.Select(f, Grid.Row(f, 0, b.Ma))
            Assert.AreEqual("Vinh", Grid.Ctl(Of TextBox)(f, "txtDiaChi").Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Employees_RefuseMissingCodeDuplicateCodeAndRepeatedQualification()
        Dim agent As String = Db.AgentList("E24")
        Dim s As Staff = Staff.Add(agent)
        Dim f As frmMainNhanVien = Open(agent)
        Try
            Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
            ' Saving a blank new record gives the missing-code message first.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Bạn chưa nhập mã nhân viên!", Ui.LastMessage)
            ' s.Ma already belongs to a saved employee, so the next save is refused as a duplicate
            ' code even with a name and a fresh ID-card number.
            Grid.Ctl(Of TextBox)(f, "txtMaNV").Text = s.Ma
            Grid.Ctl(Of TextBox)(f, "txtTenNV").Text = "Lê Văn Tám"
            Grid.Ctl(Of TextBox)(f, "txtSoCMTND").Text = Db.Unique("C")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Mã nhân viên này đã có!", Ui.LastMessage)
            AddQualification(f)
            AddQualification(f)
            Assert.AreEqual(" Bằng cấp này đã có ", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub
End Class
