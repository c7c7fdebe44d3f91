' Transfer rules (065) through frmMainlKetChuyen as DoProg opens it (menu 03.01.06).
Imports obvezo.KetChuyenPara

<TestFixture>
Public Class Part065
    ''' <summary>
    ''' Adds one rule for the given agent. It fills the header, puts the account in the first detail
    ''' row with both flags N, and saves. It then sets the second flag to C and saves again. The
    ''' first save is refused because the two flags match, so each call records a refusal and then a
    ''' success, as the four messages below show.
    ''' </summary>
    Private Sub AddRule(ByVal f As frmMainlKetChuyen, ByVal agent As String, ByVal loai As String, ByVal account As String)
        Ui.Click(f.btnThem)
        f.cboDaily.SelectedValue = agent
        f.txtLoaiKC.Text = loai : f.txtPre.Text = "KC" : f.txtTenKC.Text = "Kết chuyển " & loai
        f.txtAmTKNo.Text = account : f.txtAmTKCo.Text = account : f.txtDuongTKNo.Text = account : f.txtDuongTKCo.Text = account
        f.fps1_Sheet1.SetText(0, 1, account) : f.fps1_Sheet1.SetValue(0, 2, "N") : f.fps1_Sheet1.SetValue(0, 3, "N")
        Ui.Click(f.btnGhi)
        f.fps1_Sheet1.SetValue(0, 3, "C")
        Ui.Click(f.btnGhi)
    End Sub

    <Test>
    Public Sub EachAgentKeepsItsOwnRuleDetails()
        ' Db.Unique appends the current ticks, so the codes differ from run to run. Agents a and b
        ' share the one rule type loai.
        Dim a As String = Db.Unique("KA"), b As String = Db.Unique("KB"), acc As String = Db.Unique("9"), loai As String = Db.Unique("KQ")
        Db.AgentList(a) : Db.AgentList(b)
        ' Two accounts, acc & "1" and acc & "2", one for each agent's rule, so each agent's
        ' details can be told apart.
        Db.Query("INSERT INTO tblKT_TaiKhoan (MA_TK, TEN_TK) VALUES (@p0, N'Kết quả'), (@p1, N'Lãi')", acc & "1", acc & "2")
        Ui.Clear()
        ' The third argument is the agent list in SQL IN form, such as ('KA…','KB…'), so the form
        ' shows the rules of both agents.
        Dim f As frmMainlKetChuyen = Ui.Open(New frmMainlKetChuyen(Db.UserWithRights("03.01.06"), "03.01.06", "('" & a & "','" & b & "')"))
        Try
            AddRule(f, a, loai, acc & "1")
            AddRule(f, b, loai, acc & "2")
            Assert.AreEqual({"Nợ có 1 và Nợ có 2 phải khác nhau! Bạn hãy chon lại.", "Thêm mới thành công!", "Nợ có 1 và Nợ có 2 phải khác nhau! Bạn hãy chon lại.", "Thêm mới thành công!"}, Ui.Messages.ToArray())
            ' After the two adds, the first row of the rule grid is agent B's rule, and clicking
            ' it loads that rule's details into fps1.
            Ui.ClickCell(f.fps2, 0, 0)
            Assert.AreEqual(acc & "2", f.fps1_Sheet1.GetText(0, 1), "agent B sees only its own details")
            ' The confirmation is message index 4, after the four messages from the adds. Ui
            ' answers Yes by default, so the delete goes ahead.
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Bạn có thực sự muốn xoá kết chuyển [" & loai & "] không ?", Ui.Messages(4))
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblKT_KC_Para WHERE Agent_Code=@p0", b))
            ' Both agents' details are stored under the same LoaiKC, so deleting B's rule must
            ' still leave A's row with acc & "1".
            Assert.AreEqual(acc & "1", Db.Scalar("SELECT TaiKhoan FROM tblKT_KC_Para_Detail WHERE LoaiKC=@p0", loai), "agent A's details stay")
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub EditKeepsEveryDetailRow()
        Dim a As String = Db.Unique("KC"), acc As String = Db.Unique("8"), loai As String = Db.Unique("KL")
        Db.AgentList(a)
        Db.Query("INSERT INTO tblKT_TaiKhoan (MA_TK, TEN_TK) VALUES (@p0, N'Kết quả')", acc)
        Db.Query("INSERT INTO tblKT_KC_Para (Agent_Code, LoaiKC, TenLoaiKC, Am_TKN, Am_TKC, Duong_TKN, Duong_TKC, Prefix) VALUES (@p0, @p1, N'Kết chuyển', @p2, @p2, @p2, @p2, 'KC')", a, loai, acc)
        ' Twenty-one identical detail rows are added. An edit that is saved with no change must
        ' leave the count at 21, so a save that drops or duplicates rows fails the check.
        For i As Integer = 1 To 21
            Db.Query("INSERT INTO tblKT_KC_Para_Detail (LoaiKC, TaiKhoan, NoCo1, NoCo2, Agent_Code) VALUES (@p0, @p1, 'N', 'C', @p2)", loai, acc, a)
        Next
        Ui.Clear()
        Dim f As frmMainlKetChuyen = Ui.Open(New frmMainlKetChuyen(Db.UserWithRights("03.01.06"), "03.01.06", "('" & a & "')"))
        Try
            Ui.Click(f.btnSua)
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Cập nhật dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual(21, Db.Scalar("SELECT COUNT(*) FROM tblKT_KC_Para_Detail WHERE LoaiKC=@p0 AND Agent_Code=@p1", loai, a))
        Finally
            f.Close()
        End Try
    End Sub
End Class
