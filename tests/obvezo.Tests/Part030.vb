' Provinces (030) through frmMainDMTinh as DoProg opens it (menu 08.04).
Imports obvezo.DMTinh

<TestFixture>
Public Class Part030
    Private Function Open() As frmMainDMTinh
        Ui.Clear()
        Return Ui.Open(New frmMainDMTinh(Db.UserWithRights("08.04"), "08.04"))
    End Function

    Private Function Add(ByVal name As String, ByVal inUse As Integer) As Integer
        ' Inserts and returns the highest ID afterwards, taken as the new province's ID.
        Return CInt(Db.Scalar("INSERT INTO tblDM_Tinh (TenTinh, TTSuDung) VALUES (@p0, @p1); SELECT MAX(ID) FROM tblDM_Tinh", name, inUse))
    End Function

    ' Selects the grid row whose column holds the text as the user does (arrow key up onto it); -1 when absent.
    Friend Shared Function Pick(ByVal s As FarPoint.Win.Spread.SheetView, ByVal col As Integer, ByVal text As String) As Integer
        For r As Integer = 0 To s.RowCount - 1
            If s.GetText(r, col) = text Then
                ' Searches every open form for the FpSpread whose ActiveSheet is s. First throws
                ' if none shows it.
                Dim g As Control = Application.OpenForms.Cast(Of Control)().SelectMany(AddressOf All).OfType(Of FarPoint.Win.Spread.FpSpread)().First(Function(x) x.ActiveSheet Is s)
                ' The active cell goes one row below r, so the Up key lands on r just as a user's
                ' arrow key would.
                s.SetActiveCell(r + 1, 0)
                ' OnKeyDown is protected, so reflection is used to invoke it on the spread, which
                ' raises the form's own row-change handling.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New KeyEventArgs(Keys.Up)})
                Return r
            End If
        Next
        Return -1
    End Function

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree depth-first, each control followed by all of its descendants.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    <Test>
    Public Sub ListAndFilterByStatus()
        Dim a As String = Db.Unique("Tinh A"), b As String = Db.Unique("Tinh B")
        Add(a, 1) : Add(b, 0)
        Dim f As frmMainDMTinh = Open()
        Try
            Assert.That(Pick(f.fpsDMTinh_Sheet1, 1, a), [Is].GreaterThanOrEqualTo(0))
            Assert.That(Pick(f.fpsDMTinh_Sheet1, 1, b), [Is].GreaterThanOrEqualTo(0))
            ' Index 1 shows only provinces in use, so a stays and b (TTSuDung 0) drops out.
            f.cboLoc.SelectedIndex = 1
            Ui.Pump()
            Assert.That(Pick(f.fpsDMTinh_Sheet1, 1, a), [Is].GreaterThanOrEqualTo(0))
            Assert.AreEqual(-1, Pick(f.fpsDMTinh_Sheet1, 1, b))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub FindByName()
        Dim a As String = Db.Unique("Tìm Tinh")
        Add(a, 1) : Add(Db.Unique("Khac"), 1)
        Dim f As frmMainDMTinh = Open()
        Try
            Ui.OnDialog(Of frmTimKiem)(Sub(d)
                                           d.txtTuKhoa.Text = a
                                           d.btnTim.PerformClick()
                                       End Sub)
            Ui.Click(f.btnTimkiem)
            Assert.AreEqual(1, f.fpsDMTinh_Sheet1.RowCount)
            Assert.AreEqual(a, f.fpsDMTinh_Sheet1.GetText(0, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AddRefusesEmptyAndDuplicateNames()
        Dim a As String = Db.Unique("Tinh moi"), b As String = Db.Unique("Tinh hai")
        Dim f As frmMainDMTinh = Open()
        Try
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          Ui.Click(d.btnGhi)
                                          d.txtTenTinh.Text = a : Ui.Click(d.btnGhi)
                                          d.txtTenTinh.Text = b : Ui.Click(d.btnGhi)
                                          d.txtTenTinh.Text = a : Ui.Click(d.btnGhi)
                                          d.Close()
                                      End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Tên Tỉnh/Thành không được trống", "Ghi dữ liệu thành công", "Ghi dữ liệu thành công", "Trùng tên Tỉnh/Thành, hãy nhập lại"}, Ui.Messages.ToArray())
            ' Exactly one row for a proves the later duplicate was not saved. It is in use,
            ' NguoiNhap is the test user.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblDM_Tinh WHERE TenTinh=@p0 AND TTSuDung=1 AND NguoiNhap='TEST'", a))
            Assert.That(Pick(f.fpsDMTinh_Sheet1, 1, b), [Is].GreaterThanOrEqualTo(0))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub EditRenamesAndRefusesAnotherProvincesName()
        Dim a As String = Db.Unique("Sua Tinh"), other As String = Db.Unique("Tinh khac")
        Dim id As Integer = Add(a, 1)
        Add(other, 1)
        Dim f As frmMainDMTinh = Open()
        Try
            Pick(f.fpsDMTinh_Sheet1, 1, a)
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          Assert.AreEqual(a, d.txtTenTinh.Text)
                                          d.txtTenTinh.Text = other : Ui.Click(d.btnGhi)
                                          d.txtTenTinh.Text = a & " moi" : d.chkTTSuDung.Checked = False : Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.Click(f.btnSua)
            Assert.AreEqual({"Trùng tên Tỉnh/Thành , hãy nhập lại", "Ghi dữ liệu thành công"}, Ui.Messages.ToArray())
            Dim row As DataRow = Db.Query("SELECT TenTinh, TTSuDung, NguoiSua FROM tblDM_Tinh WHERE ID=@p0", id).Rows(0)
            ' Values are compared as strings, so TTSuDung reads "0" after the box was unchecked.
            Assert.AreEqual({a & " moi", "0", "TEST"}, {row(0).ToString(), row(1).ToString(), row(2).ToString()})
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub SearchAfterAnEditByDoubleClick()
        Dim a As String = Db.Unique("Nhay Tinh")
        Add(a, 1) : Add(Db.Unique("Tinh nua"), 1)
        Dim f As frmMainDMTinh = Open()
        Try
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          d.txtTenTinh.Text = a & " moi" : Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.ClickCell(f.fpsDMTinh, Pick(f.fpsDMTinh_Sheet1, 1, a), 1, twice:=True)
            Ui.OnDialog(Of frmTimKiem)(Sub(d)
                                           ' Searching by the old name still finds the renamed
                                           ' row, since a is the start of a & " moi", and exactly
                                           ' one row comes back.
                                           d.txtTuKhoa.Text = a
                                           d.btnTim.PerformClick()
                                       End Sub)
            Ui.Click(f.btnTimkiem)
            Assert.AreEqual(a & " moi", f.fpsDMTinh_Sheet1.GetText(0, 1))
            Assert.AreEqual(1, f.fpsDMTinh_Sheet1.RowCount)
            ' Editing by double click and searching afterwards must leave the main form open.
            Assert.IsTrue(f.Visible, "the form stays open")
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub DeleteRefusesAProvinceInUse()
        Dim a As String = Db.Unique("Xoa Tinh"), used As String = Db.Unique("Tinh dung")
        Dim id As Integer = Add(a, 1)
        ' A district pointing at the province makes it in use.
        Db.Query("INSERT INTO tblDM_Huyen (TinhID, TenHuyen) VALUES (@p0, @p1)", Add(used, 1), Db.Unique("Huyen"))
        Dim f As frmMainDMTinh = Open()
        Try
            Pick(f.fpsDMTinh_Sheet1, 1, used)
            Ui.Click(f.btnXoa)
            Pick(f.fpsDMTinh_Sheet1, 1, a)
            Ui.Click(f.btnXoa)
            ' The in-use province is refused, and the deletion of a asks for confirmation before
            ' removing it; used stays in the table.
            Assert.AreEqual(" Có dữ liệu liên quan. Không thể xóa!", Ui.Messages(0))
            Assert.AreEqual("Bạn có muốn xóa tỉnh/thành [" & a & "] không?", Ui.Messages(1))
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblDM_Tinh WHERE ID=@p0", id))
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblDM_Tinh WHERE TenTinh=@p0", used))
            Assert.AreEqual(-1, Pick(f.fpsDMTinh_Sheet1, 1, a))
        Finally
            f.Close()
        End Try
    End Sub
End Class
