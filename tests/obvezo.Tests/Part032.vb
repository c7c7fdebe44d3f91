' Chart of accounts (032) through frmMainTaiKhoan as DoProg opens it (menu 03.01.04).
Imports obvezo.KTTaiKhoan

<TestFixture>
Public Class Part032
    <Test>
    Public Sub AddFindEditAndDeleteAccounts()
        ' A unique prefix keeps code & "1" and code & "2" from clashing with accounts left by
        ' other runs.
        Dim code As String = Db.Unique("8")
        Ui.Clear()
        Dim f As frmMainTaiKhoan = Ui.Open(New frmMainTaiKhoan(Db.UserWithRights("03.01.04"), "03.01.04"))
        Try
            ' All five saves happen in one dialog, so Ui.Messages holds five entries in order: no
            ' code, level "x" not numeric, success, code & "1" again (refused for its code even
            ' though the name differs), and success for a level-2 account whose parent in txtTKGoc
            ' is code & "1".
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           ' This first save has a name but an empty code.
                                           d.txtTenTK.Text = "Tiền " & code : Ui.Click(d.btnGhi)
                                           d.txtMaTK.Text = code & "1" : d.txtTenTK.Text = "Tiền " & code : d.txtBacTK.Text = "x" : Ui.Click(d.btnGhi)
                                           d.txtBacTK.Text = "1" : Ui.Click(d.btnGhi)
                                           d.txtMaTK.Text = code & "1" : d.txtTenTK.Text = "Khác " & code : Ui.Click(d.btnGhi)
                                           ' The level-2 account is saved under the level-1
                                           ' account just created, which is why the grid later
                                           ' shows code & "1" as its parent.
                                           d.txtMaTK.Text = code & "2" : d.txtTenTK.Text = "Tiền gửi " & code : d.txtBacTK.Text = "2" : d.txtTKGoc.Text = code & "1" : Ui.Click(d.btnGhi)
                                           d.Close()
                                       End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Bạn chưa nhập mã tài khoản!", "Bạn nhập bậc tài khoản chưa đúng kiểu số. Xin nhập lại", "Ghi dữ liệu thành công !",
                             "Mã tài khoản này đã có!", "Ghi dữ liệu thành công !"}, Ui.Messages.ToArray())

            ' Searching with only the prefix must return both accounts, so the find does not match
            ' the code exactly.
            Ui.OnDialog(Of frmFind)(Sub(d)
                                        d.txtMaTK.Text = code
                                        Ui.Click(d.btnDongY)
                                    End Sub)
            Ui.Click(f.btnFind)
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            ' Row 1 is the level-2 account, and column 3 carries its parent's code.
            Assert.AreEqual(code & "1", f.fps_Sheet1.GetText(1, 3), "the level-2 account names its parent")

            Ui.Clear()
            ' The double-click opens the edit dialog for row 0, code & "1". Renaming it to the
            ' other account's name is refused, and the second name is saved.
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           d.txtTenTK.Text = "Tiền gửi " & code : Ui.Click(d.btnGhi)
                                           d.txtTenTK.Text = "Tiền mặt " & code : Ui.Click(d.btnGhi)
                                       End Sub)
            Ui.ClickCell(f.fps, 0, 1, twice:=True)
            Assert.AreEqual({"Tên tài khoản này đã có!", "Ghi dữ liệu thành công !"}, Ui.Messages.ToArray())
            Assert.AreEqual("Tiền mặt " & code, Db.Scalar("SELECT TEN_TK FROM tblKT_TaiKhoan WHERE MA_TK=@p0", code & "1"))

            Ui.Clear()
            ' The delete acts on the current row, picked here by code & "2" in column 0; a return
            ' of -1 means the value is absent, as the airport delete test shows.
            Ui.ClickCell(f.fps, Part030.Pick(f.fps_Sheet1, 0, code & "2"), 0)
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Xoá dữ liệu thành công!", Ui.LastMessage)
            ' Only the child account is removed; code & "1" stays in the table.
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblKT_TaiKhoan WHERE MA_TK=@p0", code & "2"))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub FindByLevel()
        Dim code As String = Db.Unique("8")
        ' Both accounts share the prefix, so the level of "2" in the find dialog is what leaves a
        ' single row.
        Db.Query("INSERT INTO tblKT_TaiKhoan (MA_TK, TEN_TK, BAC_TK) VALUES (@p0, @p0, 1), (@p1, @p1, 2)", code & "1", code & "2")
        Ui.Clear()
        Dim f As frmMainTaiKhoan = Ui.Open(New frmMainTaiKhoan(Db.UserWithRights("03.01.04"), "03.01.04"))
        Try
            Ui.OnDialog(Of frmFind)(Sub(d)
                                        d.txtMaTK.Text = code : d.txtBacTK.Text = "2"
                                        Ui.Click(d.btnDongY)
                                    End Sub)
            Ui.Click(f.btnFind)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(code & "2", f.fps_Sheet1.GetText(0, 0))
        Finally
            f.Close()
        End Try
    End Sub
End Class
