' Buying rates per supplier (010) through frmDM_Tygia_Mua as DoProg opens it (menu 03.01.07).
Imports obvezo.DM_Tygia_Mua

<TestFixture>
Public Class Part010
    <Test>
    Public Sub AddForAllSuppliersAndForOneThenEditAndDelete()
        ' The currency and the agent are unique. Every rate written here belongs only to this run.
        Dim cur As String = Db.Unique("B"), agent As String = Db.Unique("G")
        Dim p1 As String = Db.Unique("NCC1"), p2 As String = Db.Unique("NCC2")
        Db.Query("INSERT INTO tblRC_Currencies (CODE, MEANING) VALUES (@p0, @p1)", cur, "Tiền " & cur)
        ' Both suppliers belong to the same agent, which the form is opened for.
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, NhaCC, Agent_Code) VALUES (@p0, @p1, 1, @p4), (@p2, @p3, 1, @p4)", p1, "Hãng " & p1, p2, "Hãng " & p2, agent)
        Ui.Clear()
        Dim f As frmDM_Tygia_Mua = Ui.Open(New frmDM_Tygia_Mua(Db.UserWithRights("03.01.07"), "03.01.07", Db.AgentList(agent)))
        Try
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          d.dtDate.Value = New Date(2026, 5, 4)
                                          ' "abc" is refused as not a number. The date fixed above
                                          ' applies to every save in this dialog.
                                          d.txtMaTien.Text = cur : d.txtTygia.Text = "abc" : Ui.Click(d.btnGhi)
                                          ' Index 0 of the supplier combo stands for all suppliers
                                          ' here. The lookup for p2 returning 24000 shows that
                                          ' this one save covered p2 too.
                                          d.txtTygia.Text = "24000" : d.cboNhaCC.SelectedIndex = 0 : Ui.Click(d.btnGhi)
                                          ' A second save for p2 on the same date is refused with
                                          ' a message naming that date, so p2 keeps 24000.
                                          d.txtMaTien.Text = cur : d.txtTygia.Text = "24100" : d.cboNhaCC.SelectedValue = p2 : Ui.Click(d.btnGhi)
                                          d.Close()
                                      End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Tỷ giá phải là số", "Thêm mới thành công", "Tỷ giá cho loại tiền này trong ngày 04/05/2026 đã được nhập. Hãy kiểm tra lại!"}, Ui.Messages.ToArray())
            ' The lookup date is six days after the saved date, yet it still returns 24000. A rate
            ' entered earlier therefore serves later dates.
            Assert.AreEqual(24000, clsCommon.GetRateOfExchange_Buy(cur, p2, New Date(2026, 5, 10)))

            f.txtMaTien.Text = cur
            Ui.Click(f.btnTimKiem)
            ' The all-suppliers save produced one row per supplier, which is two rows.
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            Ui.Clear()
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          d.txtTygia.Text = "24500" : Ui.Click(d.btnGhi)
                                      End Sub)
            ' The row is found by the supplier name in column 4, and a double-click edits only
            ' that supplier's rate.
            Ui.ClickCell(f.fps, Part030.Pick(f.fps_Sheet1, 4, "Hãng " & p1), 0, twice:=True)
            Assert.AreEqual("Cập nhật thông tin tỷ giá thành công.", Ui.LastMessage)
            ' Only p1 changed to 24500. p2 keeps its earlier value because each supplier has its
            ' own row.
            Assert.AreEqual(24500, clsCommon.GetRateOfExchange_Buy(cur, p1, New Date(2026, 5, 4)))

            Ui.ClickCell(f.fps, Part030.Pick(f.fps_Sheet1, 4, "Hãng " & p2), 0)
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Xóa dữ liệu thành công", Ui.LastMessage)
            ' Deleting p2's row leaves p1's row alone in the grid.
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub OverwriteForAllSuppliersKeepsOtherAgentsRates()
        Dim cur As String = Db.Unique("O"), agent As String = Db.Unique("G"), other As String = Db.Unique("H")
        Dim p1 As String = Db.Unique("NCC1"), p3 As String = Db.Unique("NCC3")
        Db.Query("INSERT INTO tblRC_Currencies (CODE, MEANING) VALUES (@p0, @p1)", cur, "Tiền " & cur)
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, NhaCC, Agent_Code) VALUES (@p0, @p1, 1, @p2), (@p3, @p4, 1, @p5)", p1, "Hãng " & p1, agent, p3, "Hãng " & p3, other)
        ' Rates already exist on the same date for p1, under this agent, and for p3, under another
        ' agent.
        Db.Query("INSERT INTO tblRC_Roe_7Days_Buy (FROMDATE, VNDRATE, CURR_CODE, PRO_CODE) VALUES (@p0, 24000, @p1, @p2), (@p0, 25000, @p1, @p3)", New Date(2026, 6, 1), cur, p1, p3)
        Ui.Clear()
        Dim f As frmDM_Tygia_Mua = Ui.Open(New frmDM_Tygia_Mua(Db.UserWithRights("03.01.07"), "03.01.07", Db.AgentList(agent)))
        Try
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          d.dtDate.Value = New Date(2026, 6, 1)
                                          ' The all-suppliers save hits the existing row for p1.
                                          ' The overwrite question is shown and the save then
                                          ' succeeds, so the question was answered with yes.
                                          d.txtMaTien.Text = cur : d.txtTygia.Text = "24200" : d.cboNhaCC.SelectedIndex = 0 : Ui.Click(d.btnGhi)
                                          d.Close()
                                      End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Tồn tại dữ liệu. Bạn có muốn ghi đè lên không?", "Thêm mới thành công"}, Ui.Messages.ToArray())
            Assert.AreEqual(24200, clsCommon.GetRateOfExchange_Buy(cur, p1, New Date(2026, 6, 1)))
            ' The overwrite reaches only this agent's suppliers. p3 keeps its own rate of 25000.
            Assert.AreEqual(25000, clsCommon.GetRateOfExchange_Buy(cur, p3, New Date(2026, 6, 1)), "another agent's supplier keeps its rate")
        Finally
            f.Close()
        End Try
    End Sub
End Class
