' 042: customers (menu 06.02).
Imports obvezo.QuanLiKhachHang
Imports obvezo.CustomerViewer

<TestFixture>
Public Class Part042
    ''' <summary>
    ''' Opens the customer form for the user name that Db.UserWithRights returns for menu code
    ''' "06.02", scoped to the agent string the caller passes; each test in this class opens its own
    ''' form and closes it in Finally.
    ''' </summary>
    Private Function Open(ByVal agent As String) As frmMainKH
        Ui.Clear()
        Return Ui.Open(New frmMainKH(Db.UserWithRights("06.02"), "06.02", agent))
    End Function

    Private Sub Fill(ByVal f As Form, ByVal ma As String, ByVal ten As String, ByVal nv As Staff)
        Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
        Grid.Ctl(Of TextBox)(f, "txtMaKH1").Text = ma
        Grid.Ctl(Of TextBox)(f, "txtTenKH1").Text = ten
        Grid.Ctl(Of TextBox)(f, "txtMaNVPhuTrach1").Text = nv.Ma
        Ui.Click(Grid.Ctl(Of Button)(f, "btnNVPhuTrach"))
    End Sub

    <Test>
    Public Sub Customers_ListAddSearchEditDeleteAndPrint()
        Dim agent As String = Db.AgentList("K42")
        Customer.Setup("K42")
        Dim nv As Staff = Staff.Add("K42")
        Db.Query("UPDATE tblHT_NguoiDung SET MaNhanVien = @p0, AgentCode = 'K42' WHERE Ten = @p1", nv.Ma, Db.UserWithRights("06.02"))
        Dim old As Customer = Customer.Add("K42")
        Dim child As Customer = Customer.Add("K42", 0, old.Ma)
        Dim f As frmMainKH = Open(agent)
        Try
            ' Grid.Row is compared with -1, so -1 is the value that would mean no row holds old.Ma
            ' in column 0.
            Assert.AreNotEqual(-1, Grid.Row(f, 0, old.Ma), "a customer born in June is listed on opening")
            Assert.AreEqual(child.Ma, Grid.Sheet(f).GetChildView(Grid.Row(f, 0, old.Ma), 0).GetText(0, 0), "its sub-account")
            Dim ma As String = Db.Unique("KH"), ten As String = Db.Unique("Công ty ")
            Fill(f, ma, ten, nv)
            Assert.AreEqual(nv.Ten, Grid.Ctl(Of TextBox)(f, "txtNVPhuTrach1").Text)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual(" Thêm mới thành công ", Ui.LastMessage)
            ' Checks both the stored staff code and that the row was written under agent K42, not
            ' just that the success message appeared.
            Assert.AreEqual(nv.Ma, Db.Scalar("SELECT MaNVPhuTrach FROM tblKH_KhachHang WHERE MaKhachHang = @p0 AND Agent_Code = 'K42'", ma))
            ' After a successful save, cancel must leave btnGhi disabled, so a second click could
            ' not save again.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnHuy"))
            Assert.IsFalse(Grid.Ctl(Of Button)(f, "btnGhi").Enabled, "cancel ends the entry")
            Grid.Ctl(Of TextBox)(f, "txtTKTenKH").Text = ten
            Ui.Click(Grid.Ctl(Of Button)(f, "btnTKTimKiem"))
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            Grid.Select(f, 0)
            Assert.AreEqual(ma, Grid.Ctl(Of TextBox)(f, "txtMaKH1").Text, "the detail panel shows the row")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Grid.Ctl(Of TextBox)(f, "txtTenKH1").Text = ten & " sửa"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual(" Cập nhật thành công ", Ui.LastMessage)
            Assert.AreEqual(ten & " sửa", Db.Scalar("SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang = @p0", ma))
            Grid.Ctl(Of TextBox)(f, "txtTKTenKH").Text = ""
            Ui.Click(Grid.Ctl(Of Button)(f, "btnTKTimKiem"))
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmInDanhSach)(f, "btnPrint")
            Assert.IsNotNull(r, "the list report")
            Assert.AreEqual(nv.Ten, Grid.Param(r, "nguoilap"))
            Assert.AreEqual(1, CType(r.DataSource, DataTable).Select("MaKhachHang = '" & ma & "'").Length)
            Grid.Select(f, Grid.Row(f, 0, ma))
            Grid.Ctl(Of ComboBox)(f, "cboIn").SelectedIndex = 1
            r = Grid.Printed(Of frmInDanhSach)(f, "btnPrint")
            Assert.IsInstanceOf(Of rptChiTiet)(r)
            Assert.AreEqual(1, CType(r.DataSource, DataTable).Rows.Count, "one customer's sheet")
            Grid.Ctl(Of ComboBox)(f, "cboIn").SelectedIndex = 2
            r = Grid.Printed(Of frmInDanhSach)(f, "btnPrint")
            Assert.AreEqual(1, CType(r.DataSource, DataTable).Select("MaKhachHang = '" & child.Ma & "'").Length, "the sheets of all found customers")
            Grid.Select(f, Grid.Row(f, 0, ma))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Xóa dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_KhachHang WHERE MaKhachHang = @p0", ma)))
        Finally
            ' Closing in Finally keeps a failed assertion from leaving the form open for the next
            ' test.
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub ParentAccount_ComesFromTheCustomerPicker_ByExactCodeOrByPick()
        Dim agent As String = Db.AgentList("K42")
        Customer.Setup("K42")
        Dim p As Customer = Customer.Add("K42")
        Dim f As frmMainKH = Open(agent)
        Try
            Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
            ' An exact parent code followed by btnMaNhomCha fills txtMaCha1 with the parent's name
            ' without any dialog.
            Grid.Ctl(Of TextBox)(f, "txtMaNhomCha1").Text = p.Ma
            Ui.Click(Grid.Ctl(Of Button)(f, "btnMaNhomCha"))
            Assert.AreEqual(p.Ten, Grid.Ctl(Of TextBox)(f, "txtMaCha1").Text)
            ' Dropping the last character leaves a code that matches no customer, so the next
            ' click must go through the picker instead.
            Grid.Ctl(Of TextBox)(f, "txtMaNhomCha1").Text = p.Ma.Substring(0, p.Ma.Length - 1)
            Grid.Ctl(Of TextBox)(f, "txtMaCha1").Text = ""
            Ui.OnDialog(Of frmCustomerViewer)(Sub(v)
                                                   Grid.Select(v, Grid.Row(v, 0, p.Ma))
                                                   Ui.Click(Grid.Ctl(Of Button)(v, "btnSelect"))
                                               End Sub)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnMaNhomCha"))
            Assert.AreEqual(p.Ma, Grid.Ctl(Of TextBox)(f, "txtMaNhomCha1").Text)
            Assert.AreEqual(p.Ten, Grid.Ctl(Of TextBox)(f, "txtMaCha1").Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Add_RefusesAnEmptyCodeAndADuplicateCode()
        Dim agent As String = Db.AgentList("K42")
        Customer.Setup("K42")
        Dim nv As Staff = Staff.Add("K42")
        Dim old As Customer = Customer.Add("K42")
        Dim f As frmMainKH = Open(agent)
        Try
            ' Fill leaves txtMaKH1 empty here, so the first save must be refused for the missing
            ' code; the second save reuses the same entry with old's existing code.
            Fill(f, "", "Tên", nv)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Mã Khách hàng không được trống", Ui.LastMessage)
            Grid.Ctl(Of TextBox)(f, "txtMaKH1").Text = old.Ma
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Trùng mã khách hàng, Hãy nhập lại", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Edit_OfAParentWithSubAccounts_SavesTheParent()
        Dim agent As String = Db.AgentList("K42")
        Customer.Setup("K42")
        Dim p As Customer = Customer.Add("K42")
        ' c is a sub-account of p, so the edit below is made on a parent that has a child.
        Dim c As Customer = Customer.Add("K42", 0, p.Ma)
        Dim f As frmMainKH = Open(agent)
        Try
            Grid.Select(f, Grid.Row(f, 0, p.Ma))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Grid.Ctl(Of TextBox)(f, "txtTenKH1").Text = p.Ten & " sửa"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            ' Both checks go by ID: the parent's name changes, and the child's name is still the
            ' one it was created with.
            Assert.AreEqual(p.Ten & " sửa", Db.Scalar("SELECT TenKhachHang FROM tblKH_KhachHang WHERE ID = @p0", p.ID))
            Assert.AreEqual(c.Ten, Db.Scalar("SELECT TenKhachHang FROM tblKH_KhachHang WHERE ID = @p0", c.ID))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Edit_InVietnamese_SavesTheAgencyRateWithItsDecimalComma()
        Dim agent As String = Db.AgentList("K42")
        Customer.Setup("K42")
        Dim p As Customer = Customer.Add("K42")
        ' The thread culture is saved before it is changed, so the Finally block can restore it
        ' for later tests.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim f As frmMainKH = Open(agent)
        Try
            ' Switched to vi-VN after the form opens, so "2,5" below is read with a decimal comma
            ' as 2.5.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("vi-VN")
            Grid.Select(f, Grid.Row(f, 0, p.Ma))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Dim s As FarPoint.Win.Spread.SheetView = Grid.Sheet(f, "fpsHHDaiLy")
            ' Forces the agency-rate sheet down to one row: column 0 gets today's date and column
            ' 1 gets the rate as text, as a user would type it.
            s.RowCount = 1
            s.SetValue(0, 0, Today)
            s.SetText(0, 1, "2,5")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual(" Cập nhật thành công ", Ui.LastMessage)
            ' The comparison uses 2.5D, so the stored PTHoaHong must come back as the decimal 2.5
            ' and not as 25 or as text.
            Assert.AreEqual(2.5D, Db.Scalar("SELECT PTHoaHong FROM tblKH_HHVeQT_Daily WHERE MaNhaCC = @p0", p.Ma))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            f.Close()
        End Try
    End Sub
End Class
