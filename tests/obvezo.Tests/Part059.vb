' Exchange rates (059) through frmDM_Tygia as DoProg opens it (menu 03.01.02), and the rate 003 reads from them.
Imports obvezo.DM_Tygia

<TestFixture>
Public Class Part059
    <Test>
    Public Sub AddFilterEditAndDeleteRates()
        ' Both currency codes come from Db.Unique and are inserted directly, so the rate dialog
        ' has known codes to accept. The lookups and the final delete count all filter on these
        ' codes.
        Dim usd As String = Db.Unique("U"), eur As String = Db.Unique("E")
        Db.Query("INSERT INTO tblRC_Currencies (CODE, MEANING) VALUES (@p0, @p1), (@p2, @p3)", usd, "Đô la " & usd, eur, "Euro " & eur)
        Dim day As Date = New Date(2026, 3, 2)
        Ui.Clear()
        Dim f As frmDM_Tygia = Ui.Open(New frmDM_Tygia(Db.UserWithRights("03.01.02"), "03.01.02", Db.AgentList()))
        Try
            ' This handler is armed before btnThem is clicked and then drives one dialog through
            ' four saves. A code with an "XX" prefix is not in tblRC_Currencies and is refused,
            ' the first USD rate is added, a second USD rate for the same day is refused as a
            ' duplicate, and EUR is added. The messages assertion after the click expects exactly
            ' that order.
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          d.dtDate.Value = day
                                          d.txtMaTien.Text = "XX" & usd : d.txtTygia.Text = "25000" : Ui.Click(d.btnGhi)
                                          d.txtMaTien.Text = usd : d.txtTygia.Text = "25000" : Ui.Click(d.btnGhi)
                                          d.txtMaTien.Text = usd : d.txtTygia.Text = "25100" : Ui.Click(d.btnGhi)
                                          d.txtMaTien.Text = eur : d.txtTygia.Text = "27000" : Ui.Click(d.btnGhi)
                                          d.Close()
                                      End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Bạn đã nhập sai mã tiền, hãy nhập lại ", "Thêm mới thành công ", "Loại tiền này trong ngày 02/03/2026 đã được nhập ", "Thêm mới thành công "}, Ui.Messages.ToArray())
            ' The 25100 save was refused, so 25000 is the expected rate three days after the
            ' rate's day. A day before it is expected to give 0, so in what is checked here a rate
            ' counts from its own date onward.
            Assert.AreEqual(25000, clsCommon.GetRateOfExchange(usd, day.AddDays(3)))
            Assert.AreEqual(0, clsCommon.GetRateOfExchange(usd, day.AddDays(-1)))

            f.txtMaTien.Text = usd
            Ui.Click(f.btnTimKiem)
            ' The search by the USD code should list a single row, because only one USD rate was
            ' saved.
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Ui.Clear()
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          d.txtTygia.Text = "25200" : Ui.Click(d.btnGhi)
                                      End Sub)
            ' Double-clicking row 0 opens the edit dialog with that row's data. The handler
            ' changes only the rate, so the currency and day stay the same and the rate on the
            ' same day reads 25200.
            Ui.ClickCell(f.fps, 0, 1, twice:=True)
            Assert.AreEqual("Sửa thành công ", Ui.LastMessage)
            Assert.AreEqual(25200, clsCommon.GetRateOfExchange(usd, day))

            Ui.ClickCell(f.fps, 0, 1)
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Xóa dữ liệu thành công", Ui.LastMessage)
            ' The selected row was the only USD rate, so after the delete no rate rows for that
            ' code should remain.
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblRC_Roe_7Days WHERE CURR_CODE=@p0", usd))
        Finally
            f.Close()
        End Try
    End Sub
End Class
