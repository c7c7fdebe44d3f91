' 043: ticket refund requests (menu 07.07).
Imports obvezo.RCDeNghiHoan
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part043
    ''' <summary>
    ''' Runs before each test in this class.
    ''' </summary>
    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>
    ''' Adds one sold ticket for the agent and customer, with fixed amounts: NET_VND 1250000 =
    ''' 1000000 fare + 200000 tax + 100000 VAT − 50000 commission. It returns the ticket number the
    ''' refund dialog looks up.
    ''' </summary>
    Private Shared Function Ticket(ByVal agent As String, ByVal c As Customer) As String
        Dim no As String = "738" & Db.Unique("")
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, PAX_NAME, ROUTE, FARE, TAX, VAT, COMM_CUST, NET_VND, CUST_CODE, STA_POST) VALUES (@p0, @p1, 'S', N'TRAN/B', 'HAN/SGN', 1000000, 200000, 100000, 50000, 1250000, @p2, '01')", agent, no, c.Ma)
        Return no
    End Function

    Private Shared Sub Request(ByVal d As Form, ByVal ticket As String, ByVal so As String)
        Grid.Ctl(Of TextBox)(d, "txtSoVe").Text = ticket
        Grid.Key(Grid.Ctl(Of TextBox)(d, "txtSoVe"), Keys.Enter)
        Grid.Ctl(Of TextBox)(d, "txtNguoiDeNghi").Text = "Lê C"
        Grid.Ctl(Of TextBox)(d, "txtSoDeNghi").Text = so
        Grid.Ctl(Of TextBox)(d, "txtREF_FARE").Text = "800000"
        Grid.Ctl(Of TextBox)(d, "txtPhiHoan").Text = "100000"
        Grid.Ctl(Of TextBox)(d, "txtTiGia").Text = "1"
        Ui.Click(Grid.Ctl(Of Button)(d, "btnGhi"))
    End Sub

    <Test>
    Public Sub Requests_AddEditPrintDelete()
        Dim agent As String = Db.Unique("R")
        Dim c As Customer = Customer.Add(agent)
        Dim t1 As String = Ticket(agent, c), t2 As String = Ticket(agent, c)
        Dim so1 As String = Db.Unique("DN"), so2 As String = Db.Unique("DN")
        Dim f As frmMainDeNghiHoan = Ui.Open(New frmMainDeNghiHoan(Db.UserWithRights("07.07"), "07.07", Db.AgentList(agent)))
        Try
            Dim msgs As New List(Of String)
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           Grid.Ctl(Of TextBox)(d, "txtSoVe").Text = "0000"
                                           Grid.Key(Grid.Ctl(Of TextBox)(d, "txtSoVe"), Keys.Enter)
                                           msgs.Add(Ui.LastMessage)
                                           Request(d, t1, so1)
                                           msgs.Add(Ui.LastMessage)
                                           Request(d, t2, so1)
                                           msgs.Add(Ui.LastMessage)
                                           Request(d, t2, so2)
                                           msgs.Add(Ui.LastMessage)
                                           d.Close()
                                       End Sub)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
            Assert.AreEqual({"Không tìm thấy số vé bạn vừa nhập trong hệ thống. Xin nhập lại!", "Ghi dữ liệu thành công !", "Số đề nghị này đã có!", "Ghi dữ liệu thành công !"}, msgs)
            Dim s As SheetView = Grid.Sheet(f)
            Assert.AreEqual(2, s.RowCount)
            Assert.AreEqual(700000D, CDec(Db.Scalar("SELECT NET_VND FROM tblRC_DeNghiHoan WHERE SODN=@p0", so1)), "(refund fare - charge) x rate")
            Assert.AreEqual(c.Ten, Db.Scalar("SELECT CUSTOMER FROM tblRC_DeNghiHoan WHERE SODN=@p0", so1))
            ' Searching by t2 must return only its request, whose number is in column 1.
            Grid.Ctl(Of TextBox)(f, "txtTKSoVe").Text = t2
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            Assert.AreEqual(so2, s.GetText(0, 1))
            Assert.AreEqual(1, s.RowCount)
            ' Clears the ticket filter so that both requests are listed again before so1 is looked
            ' up in column 1.
            Grid.Ctl(Of TextBox)(f, "txtTKSoVe").Text = ""
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))

            Grid.Select(f, Grid.Row(f, 1, so1))
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           Grid.Ctl(Of TextBox)(d, "txtNguoiDeNghi").Text = "Phạm D"
                                           Ui.Click(Grid.Ctl(Of Button)(d, "btnGhi"))
                                       End Sub)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Assert.AreEqual("Dữ liệu đã được thay đổi!", Ui.LastMessage)
            Assert.AreEqual({"Phạm D", agent}, {Db.Scalar("SELECT NGUOIDN FROM tblRC_DeNghiHoan WHERE SODN=@p0", so1), Db.Scalar("SELECT AGENT_CODE FROM tblRC_DeNghiHoan WHERE SODN=@p0", so1)})

            ' Re-selects so1 after the edit, so the printed request is so1's: its DocTien
            ' parameter must start with the Vietnamese words for seven hundred, matching the
            ' 700000 net, and its first data row must carry t1.
            Grid.Select(f, Grid.Row(f, 1, so1))
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReportViewer)(f, "btnIn")
            StringAssert.StartsWith("Bảy trăm", CStr(Grid.Param(r, "DocTien")))
            Assert.AreEqual(t1, CType(r.DataSource, DataTable).Rows(0)("TICKET_NO"))

            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual(1, s.RowCount)
            Assert.IsNull(Db.Scalar("SELECT ID FROM tblRC_DeNghiHoan WHERE SODN=@p0", so1))
        Finally
            f.Close()
        End Try
    End Sub
End Class
