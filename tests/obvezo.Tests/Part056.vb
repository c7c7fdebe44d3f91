' Route commission rates (056) through frmMainNetComm as DoProg opens it (menu 06.04).
Imports obvezo.RCNetComm

<TestFixture>
Public Class Part056
    <Test>
    Public Sub AddSearchEditAndDeleteRates()
        ' The IF NOT EXISTS adds the three cities only once, however often the tests run.
        Db.Query("IF NOT EXISTS (SELECT * FROM tblRC_Cities WHERE CODE='QQA') INSERT INTO tblRC_Cities (CODE, CITY_NAME) VALUES ('QQA', 'A'), ('QQB', 'B'), ('QQC', 'C')")
        ' Deleting every rate from QQA lets the counts below start from zero.
        Db.Query("DELETE FROM tblRC_NetComm WHERE ORI_POINT='QQA'")
        Ui.Clear()
        Dim f As frmMainNetComm = Ui.Open(New frmMainNetComm(Db.UserWithRights("06.04"), "06.04"))
        Try
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           ' There are six attempts in one dialog, each with its
                                           ' own message. QQA to QQA is the same city, QQX is
                                           ' unknown, QQB is saved and then repeats, 5O is not a
                                           ' number, and QQC is saved. The trailing space only
                                           ' marks the bad-ADL attempt and is trimmed before use.
                                           For Each des As String In {"QQA", "QQX", "QQB", "QQB", "QQC ", "QQC"}
                                               d.txtORI_POINT.Text = "QQA" : d.txtIN_CLASS.Text = "Y" : d.txtPAX_TYPE.Text = "ADT"
                                               d.txtDES_POINT.Text = des.Trim : d.txtADL.Text = If(des = "QQC ", "5O", "7") : Ui.Click(d.btnGhi)
                                           Next
                                           d.Close()
                                       End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Thành phố đi đã chùng với thành phố đến. Xin nhập lại!", "Không có mã thanh phố điểm đến này. Xin nhập lại!", "Thêm mới dữ liệu thành công",
                             "Dữ liệu đã có! Hãy nhập lại", "ADL phải là kiểu số", "Thêm mới dữ liệu thành công"}, Ui.Messages.ToArray())
            f.txtTKDiemDi.Text = "QQA"
            Ui.Click(f.btnFind)
            ' The search finds the two saved rates, with QQB first.
            Assert.AreEqual({2, "QQB", "P"}, {f.fps_Sheet1.RowCount, f.fps_Sheet1.GetText(0, 1), f.fps_Sheet1.GetText(0, 11)})

            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           d.txtADL.Text = "9" : Ui.Click(d.btnGhi)
                                       End Sub)
            ' A double-click on QQB's row opens the editor, and the ADL of 9 is stored as a
            ' decimal.
            Ui.ClickCell(f.fps, 0, 0, twice:=True)
            Assert.AreEqual("Sửa thông tin hoa hồng thành công", Ui.LastMessage)
            Assert.AreEqual(9D, Db.Scalar("SELECT ADL FROM tblRC_NetComm WHERE ORI_POINT='QQA' AND DES_POINT='QQB'"))

            ' Deleting row 1, which holds QQC, ends with the confirmation and the success message.
            ' One rate remains.
            Ui.ClickCell(f.fps, 1, 0)
            Ui.Click(f.btnXoa)
            Assert.AreEqual({"Bạn có muốn xoá hoa hồng của [QQA] đến [QQC] không?", "Xoá dữ liệu thành công!"}, Ui.Messages.Skip(Ui.Messages.Count - 2).ToArray())
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_NetComm WHERE ORI_POINT='QQA'"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
