' Voucher types of an agent (035) through frmKT_ChungTu as DoProg opens it (menu 03.01.05).
Imports obvezo.DM_KTLoaiCT

<TestFixture>
Public Class Part035
    <Test>
    Public Sub SeedsEachAgentsTypesAndSavesDefaultsForThatAgentOnly()
        Dim a As String = Db.Unique("A"), b As String = Db.Unique("B")
        Db.AgentList(a) : Db.AgentList(b)
        Ui.Clear()
        ' The form receives both agents as a quoted list.
        Dim f As frmKT_ChungTu = Ui.Open(New frmKT_ChungTu(Db.UserWithRights("03.01.05"), "03.01.05", "('" & a & "','" & b & "')"))
        Try
            ' templates counts distinct code and name pairs across all agents, and the first
            ' agent's grid must show that many rows.
            Dim templates As Integer = CInt(Db.Scalar("SELECT COUNT(*) FROM (SELECT DISTINCT MaLoaiCT, TenLoaiCT FROM tblKT_LoaiCT) t"))
            Assert.AreEqual(templates, f.fps_Sheet1.RowCount)
            ' Choosing b in the combo box must give b one row per template in the table.
            f.cboDaily.SelectedValue = b
            Ui.Pump()
            Assert.AreEqual(templates, Db.Scalar("SELECT COUNT(*) FROM tblKT_LoaiCT WHERE AgentCode=@p0", b))

            ' Clicking row 0 selects a voucher type, whose code is read from column 1 and used to
            ' check the saved accounts.
            Ui.ClickCell(f.fps, 0, 1)
            Dim code As String = f.fps_Sheet1.GetText(0, 1)
            f.txtTaiKhoanNo.Text = "1111"
            f.txtTaiKhoanCo.Text = "5111"
            Ui.Click(f.btnGhi)
            Assert.AreEqual(" Sửa thành công ! ", Ui.LastMessage)
            Assert.AreEqual("1111", Db.Scalar("SELECT tkno FROM tblKT_LoaiCT WHERE AgentCode=@p0 AND MaLoaiCT=@p1", b, code))
            ' Agent a's row for the same code still has no debit account, so the save touched only
            ' b.
            Assert.IsInstanceOf(Of DBNull)(Db.Scalar("SELECT tkno FROM tblKT_LoaiCT WHERE AgentCode=@p0 AND MaLoaiCT=@p1", a, code), "the other agent keeps its own defaults")
        Finally
            f.Close()
        End Try
    End Sub
End Class
