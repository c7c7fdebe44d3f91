' Change my password (045) through frmUserInfor as DoProg opens it (menu 09.01.03).
Imports obvezo.ChangePass

<TestFixture>
Public Class Part045
    <Test>
    Public Sub ChangeOwnPassword()
        Dim u As String = Part050.NewUser("T18")
        Ui.Clear()
        Dim f As frmUserInfor = Ui.Open(New frmUserInfor(u))
        Try
            f.txtmatkhau.Text = "sai" : Ui.Click(f.btnGhi)
            f.txtmatkhau.Text = "abcde" : f.txtmkmoi.Text = "moi12" : f.txtmkmoilai.Text = "moi13" : Ui.Click(f.btnGhi)
            ' " m1 " is refused as too short; its length is 4 even with the spaces, so the
            ' five-character minimum fails either way.
            f.txtmkmoi.Text = " m1 " : f.txtmkmoilai.Text = " m1 " : Ui.Click(f.btnGhi)
            f.txtmkmoi.Text = " moi12 " : f.txtmkmoilai.Text = " moi12 " : Ui.Click(f.btnGhi)
            Assert.AreEqual({"Sai mật khẩu cũ!", "Mật khẩu nhập lại không giống mật khẩu đã nhập!", "Mật khẩu phải có độ dài tối thiểu là 5 ký tự!", "Thay đổi mật khẩu thành công!"}, Ui.Messages.ToArray())
            ' Login compares the trimmed text it is given.
            Assert.AreEqual("moi12", New clsAlgorithm().DecryptString(CStr(Db.Scalar("SELECT MatKhau FROM tblHT_NguoiDung WHERE Ten=@p0", u))))
        Finally
            f.Close()
        End Try
    End Sub
End Class
