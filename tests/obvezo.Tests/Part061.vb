' 061: prospects (menu 06.05).
Imports obvezo.QuanLiKhachHangTiemNang

<TestFixture>
Public Class Part061
    ''' <summary>
    ''' The user that Db.UserWithRights returns for 06.05 is made a supervisor before the form
    ''' opens. The form itself is given the user name TEST, which the first test also ties to a
    ''' staff member and to agent P61.
    ''' </summary>
    Private Function Open(ByVal agent As String) As frmMainKHTiemNang
        Ui.Clear()
        Db.Query("UPDATE tblHT_NguoiDung SET IsSupervisor = 1 WHERE Ten = @p0", Db.UserWithRights("06.05"))
        Return Ui.Open(New frmMainKHTiemNang("TEST", "06.05", agent))
    End Function

    ''' <summary>
    ''' Fill starts a new record, types the code, name and staff code, and clicks btnNVPhuTrach so
    ''' the form resolves the staff member. It does not save; callers click btnGhi afterwards.
    ''' </summary>
    Private Sub Fill(ByVal f As Form, ByVal ma As String, ByVal ten As String, ByVal nv As Staff)
        Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
        Grid.Ctl(Of TextBox)(f, "txtMaKH1").Text = ma
        Grid.Ctl(Of TextBox)(f, "txtTenKH1").Text = ten
        Grid.Ctl(Of TextBox)(f, "txtMaNVPhuTrach1").Text = nv.Ma
        Ui.Click(Grid.Ctl(Of Button)(f, "btnNVPhuTrach"))
    End Sub

    <Test>
    Public Sub Prospects_AddSearchEditConvertDelete()
        Dim agent As String = Db.AgentList("P61")
        Customer.Setup("P61")
        Dim nv As Staff = Staff.Add("P61")
        ' cha is the code of an official customer just created, and con is a fresh code. Both are
        ' inserted as prospects, with con pointing to cha through MaNhomCha. Because cha already
        ' exists as an official customer, converting it is refused at the end.
        Dim cha As String = Customer.Add("P61").Ma, con As String = Db.Unique("TN")
        For Each m As String In {cha, con}
            Db.Query("INSERT INTO tblKH_KH_TiemNang (MaKhachHang, TenKhachHang, NgaySinh, Agent_Code, MaNhomCha) VALUES (@p0, @p0, '1990-06-15', 'P61', @p1)", m, If(m = con, cha, Nothing))
        Next
        ' TEST is linked to staff member nv and to agent P61. The printed list is therefore
        ' expected to carry nv.Ten as its "nguoilap" parameter.
        Db.Query("UPDATE tblHT_NguoiDung SET MaNhanVien = @p0, AgentCode = 'P61' WHERE Ten = 'TEST'", nv.Ma)
        Dim f As frmMainKHTiemNang = Open(agent)
        Try
            ' Grid.Row finds cha's row in column 0. The first cell of that row's child view 0 must
            ' be con.
            Assert.AreEqual(con, Grid.Sheet(f).GetChildView(Grid.Row(f, 0, cha), 0).GetText(0, 0), "a prospect under its parent")
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmInDanhSach)(f, "btnPrint")
            ' The printed data is expected to hold cha exactly once.
            Assert.AreEqual(1, CType(r.DataSource, DataTable).Select("MaKhachHang = '" & cha & "'").Length)
            Assert.AreEqual(nv.Ten, Grid.Param(r, "nguoilap"))
            Dim ma As String = Db.Unique("TN"), ten As String = Db.Unique("Công ty ")
            ' The new prospect is added under agent P61, as the following query checks.
            Fill(f, ma, ten, nv)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Thêm mới thành công!", Ui.LastMessage)
            Assert.AreEqual(ten, Db.Scalar("SELECT TenKhachHang FROM tblKH_KH_TiemNang WHERE MaKhachHang = @p0 AND Agent_Code = 'P61'", ma))
            Grid.Ctl(Of TextBox)(f, "txtTKTenKH").Text = ten
            Ui.Click(Grid.Ctl(Of Button)(f, "btnTKTimKiem"))
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            ' The name search is expected to list exactly one row, so index 0 is the new prospect
            ' for the edit and the conversion below.
            Grid.Select(f, 0)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Grid.Ctl(Of TextBox)(f, "txtDiaChi1").Text = "Huế"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Sửa dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual("Huế", Db.Scalar("SELECT DiaChi FROM tblKH_KH_TiemNang WHERE MaKhachHang = @p0", ma))
            Grid.Select(f, 0)
            ' Converting copies the prospect, including the address just edited, into
            ' tblKH_KhachHang under P61.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnChuyen"))
            Assert.AreEqual("Chuyển thành công!", Ui.LastMessage)
            Assert.AreEqual("Huế", Db.Scalar("SELECT DiaChi FROM tblKH_KhachHang WHERE MaKhachHang = @p0 AND Agent_Code = 'P61'", ma))
            Grid.Select(f, 0)
            ' After the conversion the selected prospect can no longer be converted, but it can
            ' still be deleted, and its prospect row disappears.
            Assert.IsFalse(Grid.Ctl(Of Button)(f, "btnChuyen").Enabled, "a converted prospect is not converted again")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            CollectionAssert.Contains(Ui.Messages, "Xóa dữ liệu thành công!")
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_KH_TiemNang WHERE MaKhachHang = @p0", ma)))
            ' Searching for cha and converting it is refused, because Customer.Add already created
            ' an official customer with that code.
            Grid.Ctl(Of TextBox)(f, "txtTKTenKH").Text = cha
            Ui.Click(Grid.Ctl(Of Button)(f, "btnTKTimKiem"))
            Grid.Select(f, 0)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnChuyen"))
            Assert.AreEqual("Trùng mã khách hàng với khách hàng chính thức! Hãy kiểm tra lại!", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Add_RefusesAnEmptyName_AndTheParentComesFromTheCustomerPicker()
        Dim agent As String = Db.AgentList("P61")
        Customer.Setup("P61")
        Dim nv As Staff = Staff.Add("P61")
        Dim p As Customer = Customer.Add("P61")
        Dim f As frmMainKHTiemNang = Open(agent)
        Try
            ' A name made only of a space is refused with the empty-name message, just as an empty
            ' name would be.
            Fill(f, Db.Unique("TN"), " ", nv)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Tên Khách hàng không được trống", Ui.LastMessage)
            ' Typing the parent code and clicking btnMaNhomCha fills txtMaCha1 with that
            ' customer's name.
            Grid.Ctl(Of TextBox)(f, "txtMaNhomCha1").Text = p.Ma
            Ui.Click(Grid.Ctl(Of Button)(f, "btnMaNhomCha"))
            Assert.AreEqual(p.Ten, Grid.Ctl(Of TextBox)(f, "txtMaCha1").Text)
        Finally
            f.Close()
        End Try
    End Sub
End Class
