' Districts (002) through frmMainDMHuyen as DoProg opens it (menu 08.05).
Imports obvezo.DMHuyen

<TestFixture>
Public Class Part002
    ''' <summary>
    ''' Each test inserts its rows before calling Open, so the form's first load already contains
    ''' them.
    ''' </summary>
    Private Function Open() As frmMainDMHuyen
        Ui.Clear()
        Return Ui.Open(New frmMainDMHuyen(Db.UserWithRights("08.05"), "08.05"))
    End Function

    ''' <summary>
    ''' Inserts a province marked in use and returns the highest ID in tblDM_Tinh as the new row's
    ''' ID. Each call makes a separate province.
    ''' </summary>
    Private Function Tinh() As Integer
        Return CInt(Db.Scalar("INSERT INTO tblDM_Tinh (TenTinh, TTSuDung) VALUES (@p0, 1); SELECT MAX(ID) FROM tblDM_Tinh", Db.Unique("Tỉnh")))
    End Function

    ''' <summary>
    ''' Same pattern as Tinh. inUse goes into TTSuDung, and the tests pass 1 or 0.
    ''' </summary>
    Private Function Add(ByVal name As String, ByVal tinh As Integer, ByVal inUse As Integer) As Integer
        Return CInt(Db.Scalar("INSERT INTO tblDM_Huyen (TenHuyen, TinhID, TTSuDung) VALUES (@p0, @p1, @p2); SELECT MAX(ID) FROM tblDM_Huyen", name, tinh, inUse))
    End Function

    <Test>
    Public Sub ListFilteredByStatus()
        Dim a As String = Db.Unique("Huyện A"), b As String = Db.Unique("Huyện B")
        ' a is in use and b is not, each in its own province.
        Add(a, Tinh(), 1) : Add(b, Tinh(), 0)
        Dim f As frmMainDMHuyen = Open()
        Try
            ' The tests treat Pick's result as a row index, with -1 meaning the name is absent.
            ' Before filtering, both districts are listed.
            Assert.That(Part030.Pick(f.fps_Sheet1, 2, a), [Is].GreaterThanOrEqualTo(0))
            Assert.That(Part030.Pick(f.fps_Sheet1, 2, b), [Is].GreaterThanOrEqualTo(0))
            ' Filter entry 2 keeps only districts not in use, so a vanishes and b shows "Không" in
            ' column 7.
            f.cboLoc.SelectedIndex = 2
            Ui.Pump()
            Assert.AreEqual(-1, Part030.Pick(f.fps_Sheet1, 2, a))
            Assert.AreEqual("Không", f.fps_Sheet1.GetText(Part030.Pick(f.fps_Sheet1, 2, b), 7))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub SearchByNameWithinAProvince()
        Dim t As Integer = Tinh(), n As String = Db.Unique("Huyện tìm")
        ' Both names contain n, because the second only appends " 2", but they lie in different
        ' provinces. A name match alone would find both, and only the province choice narrows the
        ' result to one row.
        Add(n, t, 1) : Add(n & " 2", Tinh(), 1)
        Dim f As frmMainDMHuyen = Open()
        Try
            ' The handler is registered before btnTimkiem is clicked, so it fills the search
            ' dialog as soon as it opens.
            Ui.OnDialog(Of frmTimKiem)(Sub(d)
                                           d.txtTuKhoa.Text = n
                                           d.cboTinh.SelectedValue = t
                                           d.btnOK.PerformClick()
                                       End Sub)
            Ui.Click(f.btnTimkiem)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(n, f.fps_Sheet1.GetText(0, 2))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AddRefusesEmptyAndDuplicateNames()
        Dim t As Integer = Tinh(), n As String = Db.Unique("Huyện mới")
        Dim f As frmMainDMHuyen = Open()
        Try
            ' The dialog stays open across three saves: an empty name, then n in province t, then
            ' n again. The last is refused as a duplicate because the second save already stored
            ' it.
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          Ui.Click(d.btnGhi)
                                          d.txtTenHuyen.Text = n : d.cboTinh.SelectedValue = t : Ui.Click(d.btnGhi)
                                          d.txtTenHuyen.Text = n : Ui.Click(d.btnGhi)
                                          d.Close()
                                      End Sub)
            Ui.Click(f.btnThem)
            ' Messages must match exactly, including the double space in the first one.
            Assert.AreEqual({"Tên Quận/huyện/thị xã  không được trống", "Ghi dữ liệu thành công", "Trùng tên Quận/Huyện/Thị xã, hãy nhập lại"}, Ui.Messages.ToArray())
            ' Exactly one row exists, so the duplicate stored nothing. The saved row is in use
            ' with NguoiNhap TEST.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblDM_Huyen WHERE TenHuyen=@p0 AND TinhID=@p1 AND TTSuDung=1 AND NguoiNhap='TEST'", n, t))
            Assert.That(Part030.Pick(f.fps_Sheet1, 2, n), [Is].GreaterThanOrEqualTo(0))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub EditMovesTheDistrictAndRefusesAnotherName()
        ' Two provinces and two districts are set up, and both districts start in province t.
        Dim t As Integer = Tinh(), t2 As Integer = Tinh(), n As String = Db.Unique("Huyện sửa"), other As String = Db.Unique("Huyện khác")
        Dim id As Integer = Add(n, t, 1)
        Add(other, t, 1)
        Dim f As frmMainDMHuyen = Open()
        Try
            Part030.Pick(f.fps_Sheet1, 2, n)
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          ' The edit dialog opens pre-filled with the picked row's
                                          ' name and province. Both sides are compared as strings
                                          ' because SelectedValue is an Object.
                                          Assert.AreEqual({n, CStr(t)}, {d.txtTenHuyen.Text, CStr(d.cboTinh.SelectedValue)})
                                          ' Renaming to the other district's name in the same
                                          ' province is refused.
                                          d.txtTenHuyen.Text = other : Ui.Click(d.btnGhi)
                                          ' A fresh name, province t2 and an unticked in-use box
                                          ' are then saved together.
                                          d.txtTenHuyen.Text = n & "2" : d.cboTinh.SelectedValue = t2 : d.chkTTSuDung.Checked = False : Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.Click(f.btnSua)
            ' The duplicate text here differs from the add dialog's text in case and in the space
            ' before the comma, so each must be matched as written.
            Assert.AreEqual({"Trùng tên Quận/huyện/thị xã , hãy nhập lại", "Ghi dữ liệu thành công"}, Ui.Messages.ToArray())
            ' Matching on the same ID shows the edit updated the row in place, with NguoiSua TEST.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblDM_Huyen WHERE ID=@p0 AND TenHuyen=@p1 AND TinhID=@p2 AND TTSuDung=0 AND NguoiSua='TEST'", id, n & "2", t2))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub DeleteRefusesADistrictInUse()
        Dim n As String = Db.Unique("Huyện xoá"), used As String = Db.Unique("Huyện dùng")
        Dim id As Integer = Add(n, Tinh(), 1)
        ' An employee row that points at the second district is what makes it "in use". Add's
        ' returned ID feeds the insert directly.
        Db.Query("INSERT INTO tblNS_NhanVien (MaNhanVien, HuyenID) VALUES ('T002', @p0)", Add(used, Tinh(), 1))
        Dim f As frmMainDMHuyen = Open()
        Try
            Part030.Pick(f.fps_Sheet1, 2, used)
            Ui.Click(f.btnXoa)
            Part030.Pick(f.fps_Sheet1, 2, n)
            Ui.Click(f.btnXoa)
            ' The used district gets only the refusal. The confirmed deletion of n produces the
            ' confirmation and no success message.
            Assert.AreEqual({"Có dữ liệu liên quan. Không thể xóa", "Bạn có muốn xóa quận(huyện/thị xã) " & n & " không?"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblDM_Huyen WHERE ID=@p0", id))
            Assert.AreEqual(-1, Part030.Pick(f.fps_Sheet1, 2, n))
        Finally
            f.Close()
        End Try
    End Sub
End Class
