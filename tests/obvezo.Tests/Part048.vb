' 048: air fare quotations (menu 07.09). Also holds Quote, the agent and staff set-up the quotation fixtures (019 037 038) share.
Imports obvezo.BaoGia
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part048
    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>
    ''' fields alternates a control name and the text to put in it, in the order given. Controls are
    ''' looked up as Control so that any control with a Text property can be filled. The method
    ''' always ends by clicking btnGhi.
    ''' </summary>
    Private Shared Sub Fill(ByVal f As Form, ByVal ParamArray fields() As String)
        For i As Integer = 0 To fields.Length - 1 Step 2
            Grid.Ctl(Of Control)(f, fields(i)).Text = fields(i + 1)
        Next
        Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
    End Sub

    <Test>
    Public Sub Quotes_AddNumbersPerAgent_EditSearchPrintDelete()
        Dim agent As String = Quote.Agent(), nv As Staff = Nothing
        ' nv is filled in by Staffed through ByRef. The agent string is passed as "('code')".
        Dim f As frmMainBaoGia = Ui.Open(New frmMainBaoGia(Quote.Staffed(agent, "07.09", nv), "07.09", "('" & agent & "')"))
        Try
            Dim s As SheetView = Grid.Sheet(f)
            Ui.Click(f.btnThem)
            ' A new quote is numbered at once: the first number after the agent's Base, the
            ' agent's address from Quote.Address, and the staff name.
            Assert.AreEqual({Quote.No("BG", 1), Quote.Address, nv.Ten}, {f.txtNo.Text, f.txtFrom.Text, f.txtNameST.Text})
            Fill(f, "txtTo", "Công ty A", "txtTotalPax", "2", "txtFare", "100", "txtTax", "20.5", "txtROEX", "20000")
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            Ui.Click(f.btnThem)
            Fill(f, "txtTo", "Công ty B", "txtTotalPax", "3", "txtFare", "200", "txtROEX", "1")
            Assert.AreEqual(2, s.RowCount)
            Dim r As DataRow = Db.Query("SELECT * FROM tblTI_BaoGia WHERE Agent_Code=@p0 ORDER BY So", agent).Rows(0)
            ' Worked totals for the first quote: USD 100 fare + 20.5 tax = 120.50, and VND 120.50
            ' × 20000 = 2410000.00. The pax count of 2 does not enter either total.
            Assert.AreEqual({Quote.No("BG", 1), "120.50", "2410000.00", nv.Ten}, {r("So"), CDec(r("TotalInUSD")).ToString("0.00"), CDec(r("TotalInVND")).ToString("0.00"), r("NguoiLap")})
            ' The second quote takes the next number in the agent's sequence.
            Assert.AreEqual(Quote.No("BG", 2), Db.Scalar("SELECT So FROM tblTI_BaoGia WHERE NoiNhan=N'Công ty B' AND Agent_Code=@p0", agent))

            Grid.Select(f, Grid.Row(f, 0, Quote.No("BG", 2)))
            Ui.Click(f.btnSua)
            Fill(f, "txtTo", "Công ty C")
            Assert.AreEqual("Công ty C", Db.Scalar("SELECT NoiNhan FROM tblTI_BaoGia WHERE So=@p0 AND Agent_Code=@p1", Quote.No("BG", 2), agent))

            f.txtTKTo.Text = "ty C"
            Ui.Click(f.btnFind)
            Assert.AreEqual({1, Quote.No("BG", 2)}, {s.RowCount, s.GetText(0, 0)})
            ' Each radio button switches the printed number label: rdbTV gives "Số:" and rdbTA
            ' gives "No:".
            f.rdbTV.Checked = True
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReportViewer)(f, "btnIn")
            Assert.AreEqual({Quote.No("BG", 2), "Số:", "Đại lý " & agent}, {CType(rpt.DataSource, DataTable).Rows(0)("So"), Grid.Param(rpt, "No"), Grid.Param(rpt, "TenDaiLy")})
            f.rdbTA.Checked = True
            Assert.AreEqual("No:", Grid.Param(Grid.Printed(Of frmReportViewer)(f, "btnIn"), "No"))

            ' The selected row is still Công ty C's quote from the search, so that is the one
            ' removed.
            Ui.Click(f.btnXoa)
            Assert.AreEqual(1, s.RowCount)
            Assert.IsNull(Db.Scalar("SELECT ID FROM tblTI_BaoGia WHERE NoiNhan=N'Công ty C' AND Agent_Code=@p0", agent))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Save_RefusesMissingFieldsAndZeroRate_AndOthersQuotesAreReadOnly()
        Dim agent As String = Quote.Agent()
        Dim user As String = Quote.Staffed(agent, "07.09")
        Db.Query("INSERT INTO tblTI_BaoGia (Agent_Code, Ngay, So, NoiNhan, NguoiLap) VALUES (@p0, GETDATE(), 'BGX', N'X', N'Người khác')", agent)
        Dim f As frmMainBaoGia = Ui.Open(New frmMainBaoGia(user, "07.09", "('" & agent & "')"))
        Try
            Assert.IsFalse(f.btnSua.Enabled Or f.btnXoa.Enabled, "a quote made by someone else")
            Ui.Click(f.btnThem)
            Fill(f, "txtTotalPax", "1")
            Assert.AreEqual("Bạn chưa nhập tên công ty cần gửi báo giá!", Ui.LastMessage)
            Fill(f, "txtTo", "Công ty A", "txtFare", "10", "txtROEX", "0")
            Assert.AreEqual("ROEX phải khác 0 !", Ui.LastMessage)
            ' Typing a non-numeric tax raises its message without clicking save.
            f.txtTax.Text = "x"
            Assert.AreEqual("TAX phải là kiểu số", Ui.LastMessage)
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblTI_BaoGia WHERE Agent_Code=@p0", agent))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Save_TotalInVndFollowsAFareTypedAfterTheRate()
        Dim agent As String = Quote.Agent()
        Dim f As frmMainBaoGia = Ui.Open(New frmMainBaoGia(Quote.Staffed(agent, "07.09"), "07.09", "('" & agent & "')"))
        Try
            Ui.Click(f.btnThem)
            ' The rate is typed before fare and tax, yet the VND total must still be (100 + 20) ×
            ' 20000 = 2400000.
            Fill(f, "txtTo", "Công ty A", "txtTotalPax", "1", "txtROEX", "20000", "txtFare", "100", "txtTax", "20")
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            Assert.AreEqual(2400000D, CDec(Db.Scalar("SELECT TotalInVND FROM tblTI_BaoGia WHERE Agent_Code=@p0", agent)))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub WithoutAddRight_CancelOfAnEditLeavesAddOff()
        Dim agent As String = Quote.Agent(), nv As Staff = Nothing
        Dim user As String = Quote.Staffed(agent, "07.09", nv)
        Db.Rights(user, "07.09", 0, 1, 1, 1)
        ' The quote is inserted under nv's own name, so editing it is allowed even though adding
        ' is not.
        Db.Query("INSERT INTO tblTI_BaoGia (Agent_Code, Ngay, So, NoiNhan, NguoiLap) VALUES (@p0, GETDATE(), 'BGX', N'X', @p1)", agent, nv.Ten)
        Dim f As frmMainBaoGia = Ui.Open(New frmMainBaoGia(user, "07.09", "('" & agent & "')"))
        Try
            Grid.Select(f, 0)
            Ui.Click(f.btnSua)
            Ui.Click(f.btnHuy)
            Assert.IsFalse(f.btnThem.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Quotes_OpenForTheStartsAdmin()
        ' CheckADMIN runs before the form opens as "admin" for the agent list; the test passes
        ' only if opening and closing raised no message.
        Call New obvezo.Users.clsUserBUS().CheckADMIN()
        Ui.Open(New frmMainBaoGia("admin", "07.09", Db.AgentList())).Close()
        Assert.IsEmpty(Ui.Messages)
    End Sub
End Class

''' <summary>An agent with an address and a logo-less header, and user TEST as one of its staff with rights on a menu code.</summary>
Public Module Quote
    Public Const Address As String = "12 Tràng Tiền, Hà Nội"

    ''' <summary>Number documents of the new agent continue from (numbers are unique across agents, sequences run per agent).</summary>
    Public Base As Integer

    ''' <summary>
    ''' Creates a fresh agent with a per-year sequence row for prefix and starting value Base. Base
    ''' is module state, so No only matches the agent made by the latest call.
    ''' </summary>
    Public Function Agent(Optional ByVal prefix As String = "BG") As String
        Dim code As String = Db.Unique("Q")
        Db.AgentList(code)
        ' \ binds tighter than Mod: for a tick value of 1234567890000, Ticks \ 10000 = 123456789,
        ' 123456789 Mod 99000 = 3789, and Base = 37890. Base is always a multiple of 10 between 0
        ' and 989990.
        Base = CInt(DateTime.Now.Ticks \ 10000 Mod 99000) * 10
        Db.Query("INSERT INTO tblSQ_SequenceNumber (Agent_Code, SeqYear, Prefix, SeqNumber) VALUES (@p0, @p1, @p2, @p3)", code, Today.Year, prefix, Base)
        Db.Query("UPDATE tblRC_Agents SET ADDRESS=@p1, TEL='024 111', FAX='024 222', EMAIL='a@b.vn', IATA_CODE='37312345', MASOTHUE='0101' WHERE CODE=@p0", code, Address)
        Return code
    End Function

    ''' <summary>The n-th number the agent's documents get this year.</summary>
    Public Function No(ByVal prefix As String, ByVal n As Integer) As String
        ' With Base 37890, No("BG", 1) is "BG", then the year's two digits, then "037891". It is
        ' six digits while Base + n stays below 1000000.
        Return prefix & Format(Today, "yy") & (Base + n).ToString("000000")
    End Function

    ''' <summary>A user of its own (other fixtures move TEST between employees) in group TESTS, as staff nv of the agent.</summary>
    Public Function Staffed(ByVal agent As String, ByVal code As String, Optional ByRef nv As Staff = Nothing) As String
        ' nv is returned ByRef so callers can check the staff's name on quotes.
        nv = Staff.Add(agent)
        Dim user As String = Db.Unique("U")
        Db.UserWithRights(code)
        Db.Query("INSERT INTO tblHT_NguoiDung (Ten, HoTen, MatKhau, TrangThai, MaNhanVien) VALUES (@p0, @p0, '', 1, @p1)", user, nv.Ma)
        ' The cross join links the new user to the group with code TESTS; if no such group exists,
        ' no row is inserted.
        Db.Query("INSERT INTO tblHT_ND_Quyen (NguoiDungID, NhomQuyenID) SELECT u.ID, g.ID FROM tblHT_NguoiDung u, tblHT_NhomQuyen g WHERE u.Ten=@p0 AND g.Ma='TESTS'", user)
        Return user
    End Function
End Module
