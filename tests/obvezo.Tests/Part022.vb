' The account picker (022) as 036 and 039 open it.
Imports obvezo.AccountViewer

<TestFixture>
Public Class Part022
    <Test>
    Public Sub PickAccount_TypingANameLocatesItsRowAndChonReturnsIt()
        Dim code As String = Db.Unique("9")
        ' Both account codes begin with code, and the form is given code, so both rows are listed.
        ' Only the second name begins with "Tiền gửi".
        Db.Query("INSERT INTO tblKT_TaiKhoan (MA_TK, TEN_TK) VALUES (@p0, @p1), (@p2, @p3)", code & "1", code & " Tiền mặt", code & "2", "Tiền gửi ngân hàng")
        Dim f As frmAccountView = Ui.Open(New frmAccountView(code))
        Try
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            ' Typing into the focused name box moves to the matching row. Chon then hands back
            ' that row's code and name through MATK and TENTK.
            f.txtTen.Focus()
            f.txtTen.Text = "Tiền gửi"
            Ui.Click(f.btnChon)
            Assert.AreEqual(code & "2", f.MATK)
            Assert.AreEqual("Tiền gửi ngân hàng", f.TENTK)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
