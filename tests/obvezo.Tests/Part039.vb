' 039: opening balances of the accounts (menu 03.03).
Imports obvezo.SoDuDN
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part039
    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>
    ''' Part036.Setup returns the agent list the form is given. A month row for the previous year is
    ''' added first; the second test saves a balance under that year.
    ''' </summary>
    Private Shared Function Open(ByVal agent As String) As frmSoDuDN
        Dim list As String = Part036.Setup(agent)
        Db.Query("INSERT INTO tblKT_InvMonth (AgentCode, Nam, ThangCT, KhoaSo) VALUES (@p0, @p1, 1, 0)", agent, Today.Year - 1)
        Return Ui.Open(New frmSoDuDN(Db.UserWithRights("03.03"), "03.03", list))
    End Function

    ''' <summary>
    ''' Begins a new balance with btnMoi and fills account, name, VND currency and the same amount
    ''' in both balance boxes, without saving. Callers click btnGhi or btnHachToan next.
    ''' </summary>
    Private Shared Sub Fill(ByVal f As frmSoDuDN, ByVal tk As String, ByVal amount As String)
        Ui.Click(Grid.Ctl(Of Button)(f, "btnMoi"))
        Grid.Ctl(Of TextBox)(f, "txtMaTK").Text = tk
        Grid.Ctl(Of TextBox)(f, "txtTenTK").Text = "TK " & tk
        Grid.Ctl(Of TextBox)(f, "txtMaTT").Text = "VND"
        Grid.Ctl(Of TextBox)(f, "txtDuDK").Text = amount
        Grid.Ctl(Of TextBox)(f, "txtDuDKNT").Text = amount
    End Sub

    <Test>
    Public Sub Balances_AddWithDetailEditDeleteAndPrint()
        Dim agent As String = Db.Unique("S")
        Dim c As Customer = Customer.Add(agent)
        Dim f As frmSoDuDN = Open(agent)
        Try
            ' Printing before any balance exists is refused.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnIn"))
            Assert.AreEqual("Không có dữ liệu để in.", Ui.LastMessage)
            Fill(f, "1311", "500000")
            ' btnHachToan brings up the partner detail in fpsLine. Columns 2 to 5 take the partner
            ' code, name and the two amounts.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnHachToan"))
            Dim s As SheetView = Grid.Sheet(f, "fpsLine")
            s.SetText(0, 2, c.Ma) : s.SetText(0, 3, c.Ten) : s.SetText(0, 4, "400000") : s.SetText(0, 5, "400000")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            ' Detail amounts of 400000 against a 500000 balance are refused; raising them to
            ' 500000 lets the save go through.
            Assert.AreEqual("Tổng số tiền hạch toán KHÁC với tiền tổng!", Ui.LastMessage)
            s.SetText(0, 4, "500000") : s.SetText(0, 5, "500000")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            ' Both the balance and its partner detail row are found by the amount 500000.
            Dim id As Object = Db.Scalar("SELECT ID FROM tblKT_DuDK WHERE AGENT_CODE=@p0 AND MA_TK='1311' AND NAM=@p1 AND DUDK=500000", agent, Today.Year)
            Assert.IsNotNull(id)
            Assert.AreEqual(c.Ma, Db.Scalar("SELECT Ma_DT FROM tblKT_DuDK_DT WHERE DuDK_ID=@p0 AND DuDK=500000", id))
            Fill(f, "3311", "70000")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Dim h As SheetView = Grid.Sheet(f, "fpsHeader")
            Assert.AreEqual(2, h.RowCount)
            ' Searching for account 3311 narrows fpsHeader from 2 rows to 1, and clearing the box
            ' brings back both.
            Grid.Ctl(Of TextBox)(f, "txtTKMaTK").Text = "3311"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            Assert.AreEqual(1, h.RowCount)
            Grid.Ctl(Of TextBox)(f, "txtTKMaTK").Text = ""
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            Assert.AreEqual(2, h.RowCount)

            ' Selecting the 1311 header reloads its partner detail into fpsLine.
            Grid.Select(f, Grid.Row(f, 0, "1311", "fpsHeader"), "fpsHeader")
            Assert.AreEqual(c.Ma, s.GetText(0, 2), "the partner detail of the balance")
            Grid.Select(f, Grid.Row(f, 0, "3311", "fpsHeader"), "fpsHeader")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            ' "5OO000" has letter O's in place of zeros, so the numeric check refuses it. NGUOISUA
            ' staying null shows no edit of 3311 was stored.
            Grid.Ctl(Of TextBox)(f, "txtDuDK").Text = "5OO000"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Dư đầu kì phải là kiểu số!", Ui.LastMessage)
            Assert.IsInstanceOf(Of DBNull)(Db.Scalar("SELECT NGUOISUA FROM tblKT_DuDK WHERE AGENT_CODE=@p0 AND MA_TK='3311'", agent), "a non-numeric amount is not saved")


            Grid.Select(f, Grid.Row(f, 0, "1311", "fpsHeader"), "fpsHeader")
            ' Deleting 1311 also removes its partner detail rows.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Tài khoản [TK 1311] đã được xóa!", Ui.LastMessage)
            Assert.AreEqual(1, h.RowCount)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_DuDK_DT WHERE DuDK_ID=@p0", id)))
            f.Close()
            ' Reopened with a plain ('agent') list, the printed report names the agent and lists
            ' the one balance left.
            f = Ui.Open(New frmSoDuDN(Db.UserWithRights("03.03"), "03.03", "('" & agent & "')"))
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReportViewer)(f, "btnIn")
            Assert.AreEqual("Đại lý " & agent, Grid.Param(r, "TenDaiLy"))
            Assert.AreEqual(1, CType(r.DataSource, DataTable).Rows.Count, "the balances listed")
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Balance_OfAnotherYear_IsSavedAndTheListStaysOnThisYear()
        Dim agent As String = Db.Unique("S")
        Dim f As frmSoDuDN = Open(agent)
        Try
            Fill(f, "1111", "1000")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Fill(f, "1311", "2000")
            ' Index 1 of cboNam is the previous year, as the query below checks. The balance saves
            ' there without a message, while the list stays on this year's single 1111 row and the
            ' boxes show 1111 again.
            Grid.Ctl(Of ComboBox)(f, "cboNam").SelectedIndex = 1
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.IsEmpty(Ui.Messages)
            Assert.AreEqual(1, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_DuDK WHERE AGENT_CODE=@p0 AND NAM=@p1 AND MA_TK='1311'", agent, Today.Year - 1)))
            Assert.AreEqual(1, Grid.Sheet(f, "fpsHeader").RowCount)
            Assert.AreEqual("1111", Grid.Ctl(Of TextBox)(f, "txtMaTK").Text)
        Finally
            f.Close()
        End Try
    End Sub
End Class
