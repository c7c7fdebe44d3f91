' Currencies (063) through frmDM_TienTe as DoProg opens it (menu 03.01.01).
Imports obvezo.RC_Currencies

<TestFixture>
Public Class Part063
    Private Function Open() As frmDM_TienTe
        Ui.Clear()
        Return Ui.Open(New frmDM_TienTe(Db.UserWithRights("03.01.01"), "03.01.01", Db.AgentList()))
    End Function

    ''' <summary>
    ''' The currency is inserted directly, and the highest ID read in the same batch is returned as
    ''' the new row's ID.
    ''' </summary>
    Private Function Add(ByVal code As String, ByVal name As String, ByVal number As String) As Integer
        Return CInt(Db.Scalar("INSERT INTO tblRC_Currencies (CODE, MEANING, CODE_NUMBER) VALUES (@p0, @p1, @p2); SELECT MAX(ID) FROM tblRC_Currencies", code, name, number))
    End Function

    <Test>
    Public Sub ListAndSearchByCodeNameAndNumber()
        Dim c As String = Db.Unique("Q"), n As String = Db.Unique("Tiền Q")
        ' The first currency's code number is its code followed by "9". The second currency has an
        ' empty number, so searches by number should not match it.
        Add(c, n, c & "9")
        Add(Db.Unique("R"), Db.Unique("Tiền R"), "")
        Dim f As frmDM_TienTe = Open()
        Try
            ' Part030.Pick returns the index of the row whose column 0 holds c. In the delete test
            ' it returns -1 once the currency is gone.
            Assert.That(Part030.Pick(f.fps_Sheet1, 0, c), [Is].GreaterThanOrEqualTo(0))
            Assert.That(f.fps_Sheet1.RowCount, [Is].GreaterThanOrEqualTo(2))
            ' Each search box is focused before it is filled, and the other box is emptied, so
            ' each search uses a single criterion. Column 2 holds the code number.
            f.txtTenTien.Focus()
            f.txtTenTien.Text = n
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(c & "9", f.fps_Sheet1.GetText(0, 2))
            f.txtTenTien.Text = ""
            f.txtMaSo.Focus()
            f.txtMaSo.Text = c & "9"
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(c, f.fps_Sheet1.GetText(0, 0))
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AddChecksCodeNameAndNumber()
        Dim c As String = Db.Unique("A"), n As String = Db.Unique("Tiền A")
        Dim f As frmDM_TienTe = Open()
        Try
            ' Six saves in one dialog check, in order: an empty form gives the missing-code
            ' message, a code alone gives the missing-name message, and code, name and a number
            ' equal to the code are added. The same code again is a duplicate code, a new code
            ' with the same name is a duplicate name, and a new name with number c is a duplicate
            ' number.
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          Ui.Click(d.btnGhi)
                                          d.txtMa.Text = c : Ui.Click(d.btnGhi)
                                          d.txtTen.Text = n : d.txtMaso.Text = c : Ui.Click(d.btnGhi)
                                          d.txtMa.Text = c : d.txtTen.Text = "x" : Ui.Click(d.btnGhi)
                                          d.txtMa.Text = c & "2" : d.txtTen.Text = n : Ui.Click(d.btnGhi)
                                          d.txtTen.Text = n & "2" : d.txtMaso.Text = c : Ui.Click(d.btnGhi)
                                          d.Close()
                                      End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Mã tiền không được trống. Hãy nhập lại", "Tên tiền không được trống. Hãy nhập lại", "Thêm mới thành công ",
                             "Mã tiền không được trùng nhau. Hãy nhập lại", "Tên tiền không được trùng nhau. Hãy nhập lại",
                             "Mã số không được trùng nhau. Hãy nhập lại"}, Ui.Messages.ToArray())
            ' Exactly one row is expected, with c as both code and number, n as name and TEST as
            ' the creating user.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Currencies WHERE CODE=@p0 AND MEANING=@p1 AND CODE_NUMBER=@p0 AND CREATED_USER='TEST'", c, n))
            Assert.That(Part030.Pick(f.fps_Sheet1, 0, c), [Is].GreaterThanOrEqualTo(0))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub EditKeepsTheCodeAndRefusesAnotherName()
        Dim c As String = Db.Unique("E"), n As String = Db.Unique("Tiền E"), other As String = Db.Unique("Tiền F")
        Dim id As Integer = Add(c, n, "")
        Add(Db.Unique("F"), other, "")
        Dim f As frmDM_TienTe = Open()
        Try
            ' Pick is called here only for its effect on the sheet. The edit and delete below are
            ' expected to act on c's row.
            Part030.Pick(f.fps_Sheet1, 0, c)
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          ' The code cannot be edited. Renaming to another
                                          ' currency's name is refused, and the second save
                                          ' changes the name and the number. The row is compared
                                          ' as strings because its columns have different types,
                                          ' and TEST is expected as the last user.
                                          Assert.IsTrue(d.txtMa.ReadOnly)
                                          d.txtTen.Text = other : Ui.Click(d.btnGhi)
                                          d.txtTen.Text = n & " mới" : d.txtMaso.Text = c : Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.Click(f.btnSua)
            Assert.AreEqual({"Tên tiền không được trùng nhau. Hãy nhập lại", "Sửa thành công "}, Ui.Messages.ToArray())
            Dim row As DataRow = Db.Query("SELECT CODE, MEANING, CODE_NUMBER, LATEST_USER FROM tblRC_Currencies WHERE ID=@p0", id).Rows(0)
            Assert.AreEqual({c, n & " mới", c, "TEST"}, row.ItemArray.Select(Function(o) o.ToString()).ToArray())
            ' Column 1 holds the name. The grid is expected to show the new name after the edit.
            Assert.That(Part030.Pick(f.fps_Sheet1, 1, n & " mới"), [Is].GreaterThanOrEqualTo(0))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub DeleteAsksAndRemovesOnlyOnYes()
        Dim c As String = Db.Unique("D"), n As String = Db.Unique("Tiền D")
        Dim id As Integer = Add(c, n, "")
        Dim f As frmDM_TienTe = Open()
        Try
            Part030.Pick(f.fps_Sheet1, 0, c)
            ' Ui.Answer gives the reply to the delete question. Both clicks ask the same question,
            ' which names the currency. Only the Yes reply removes the row, adds the success
            ' message and drops the currency from the grid.
            Ui.Answer = DialogResult.No
            Ui.Click(f.btnXoa)
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Currencies WHERE ID=@p0", id))
            Ui.Answer = DialogResult.Yes
            Ui.Click(f.btnXoa)
            Assert.AreEqual({"Bạn có muốn xóa loại tiền " & n & " đi hay không ", "Bạn có muốn xóa loại tiền " & n & " đi hay không ", "Xóa dữ liệu thành công"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblRC_Currencies WHERE ID=@p0", id))
            Assert.AreEqual(-1, Part030.Pick(f.fps_Sheet1, 0, c))
        Finally
            f.Close()
        End Try
    End Sub
End Class
