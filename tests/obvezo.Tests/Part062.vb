' 062: receipts (menu 07.04): header, ticket lines typed or pasted, payments, posting, printing.
Imports obvezo.Receipt
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part062
    ''' <summary>
    ''' Ui.Clear runs before every test in this fixture, the same call the other fixtures make
    ''' before opening their forms.
    ''' </summary>
    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>The agent with an open month, a customer, the provider of airline 738 and the VND rate; returns the customer.</summary>
    Private Shared Function Setup(ByVal agent As String) As Customer
        ' The IF NOT EXISTS guards let every test run this setup without duplicating the VND
        ' currency, the VND rates or the payment type. The provider row for 738 is inserted once
        ' per agent, and each test passes a new agent code from Db.Unique.
        Part036.Setup(agent)
        Db.Query("IF NOT EXISTS (SELECT * FROM tblRC_Currencies WHERE CODE='VND') INSERT INTO tblRC_Currencies (CODE, MEANING) VALUES ('VND', N'Đồng')")
        ' VND gets a rate of 1 from an early date in both the sell and buy tables. VND amounts
        ' therefore keep their value on any receipt day in these tests.
        Db.Query("IF NOT EXISTS (SELECT * FROM tblRC_Roe_7Days WHERE CURR_CODE='VND') INSERT INTO tblRC_Roe_7Days (FROMDATE, VNDRATE, CURR_CODE) VALUES ('2000-01-01', 1, 'VND')")
        Db.Query("IF NOT EXISTS (SELECT * FROM tblRC_Roe_7Days_Buy WHERE CURR_CODE='VND') INSERT INTO tblRC_Roe_7Days_Buy (FROMDATE, VNDRATE, CURR_CODE) VALUES ('2000-01-01', 1, 'VND')")
        Db.Query("IF NOT EXISTS (SELECT * FROM tblDM_LoaiHinhTT) INSERT INTO tblDM_LoaiHinhTT (TenLoaiHinh) VALUES (N'Tiền mặt')")
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, Agent_Code, NhaCC, TTSuDung) VALUES ('738', 'VIETNAM AIRLINES', @p0, 1, 1)", agent)
        Return Customer.Add(agent)
    End Function

    ''' <summary>Clicks the button and returns the report the receipt viewer (a Friend form) shows; the viewer is closed.</summary>
    Private Shared Function Printed(ByVal f As Form, ByVal btn As String) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        ' The timer is started before the click, so it also fires while the click is still being
        ' handled. Every 50 ms it looks for a visible form whose type name is frmReceiptViewer.
        ' When it finds one, it stops, keeps the viewer's report source and closes the viewer. If
        ' no viewer appears, r stays Nothing.
        Using t As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   ' ToList takes a snapshot, because closing a form changes
                                   ' Application.OpenForms while it is being enumerated.
                                   For Each d As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If d.Visible AndAlso d.GetType().Name = "frmReceiptViewer" Then
                                           t.Stop()
                                           r = CType(d.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().First().ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                                           d.Close()
                                       End If
                                   Next
                               End Sub
            t.Start()
            Ui.Click(Grid.Ctl(Of Button)(f, btn))
        End Using
        Return r
    End Function

    Private Shared Function Box(ByVal f As Form, ByVal name As String) As TextBox
        Return Grid.Ctl(Of TextBox)(f, name)
    End Function

    ''' <summary>A new sale receipt of the customer; returns its number.</summary>
    Private Shared Function NewReceipt(ByVal f As Form, ByVal c As Customer) As String
        ' The receipt is created as type "S", and the customer is found by its code through
        ' btnCustomerFind. The new receipt is the active row of fpsReceipt, and its number is read
        ' from column 0. For a fresh agent the tests expect "000001", then "000002".
        Ui.Click(Grid.Ctl(Of Button)(f, "btnMoi"))
        Grid.Ctl(Of ComboBox)(f, "cboType").Text = "S"
        Box(f, "txtCustomerCode").Text = c.Ma
        Ui.Click(Grid.Ctl(Of Button)(f, "btnCustomerFind"))
        Box(f, "txtPayer").Text = "Nguyễn Văn A"
        Dim s As SheetView = Grid.Sheet(f, "fpsReceipt")
        Return s.GetText(s.ActiveRowIndex, 0)
    End Function

    ''' <summary>A ticket line typed by hand and saved.</summary>
    Private Shared Sub Typed(ByVal f As Form, ByVal ticket As String, ByVal fare As String)
        ' The ticket number goes into the process box, and btnManual opens manual entry. The fare
        ' is in VND at a rate of 1, so the saved fare equals the typed one. A refused save only
        ' leaves its message in Ui.Messages.
        Box(f, "txtTicketNoProcess").Text = ticket
        Ui.Click(Grid.Ctl(Of Button)(f, "btnManual"))
        Box(f, "txtRoute").Text = "HAN SGN"
        Box(f, "txtPassenger").Text = "NGUYEN/A MR"
        Box(f, "txtFareCurr").Text = "VND"
        Box(f, "txtFareBSR").Text = "1"
        Box(f, "txtFare").Text = fare
        Ui.Click(Grid.Ctl(Of Button)(f, "btnSaveTicket"))
    End Sub

    ''' <summary>A ticket face as the *TKT display shows it: one passenger, HAN-SGN, fare 1,500,000 and tax 100,000 VND.</summary>
    Private Shared Function Face(ByVal digits As String) As String
        ' The lines are joined with CRLF, and only the first line depends on digits. The caller
        ' expects the ticket number to be "738" followed by the digits, with the HAN-SGN route,
        ' passenger TRAN/B MS, fare 1,500,000 and tax 100,000.
        Return String.Join(vbCrLf, {"*TKT" & digits, "TKT-E", "1.1TRAN/B MS", "1   HAN   VN 213 Y 20DEC", "SGN", "FARE", "VND 1500000", "100000VN", "VND 1600000"})
    End Function

    <Test>
    Public Sub Receipts_TypedAndPastedTicketsPaymentsPostPrint()
        Dim agent As String = Db.Unique("C")
        Dim c As Customer = Setup(agent)
        Dim f As frmReceipts = Ui.Open(New frmReceipts(Db.UserWithRights("07.04"), "07.04", Db.AgentList(agent)))
        Try
            Dim nbr As String = NewReceipt(f, c)
            Assert.AreEqual("000001", nbr)
            Assert.AreEqual(c.Ten, Box(f, "txtCustomerName").Text)
            Dim id As Object = Db.Scalar("SELECT ID FROM tblRC_Receipts WHERE AgentCode=@p0 AND ReceiptNbr=@p1", agent, nbr)
            ' PadLeft fills the unique value with "1" on the left up to 8 characters, and leaves
            ' longer values unchanged. For example, "42" becomes "11111142", and the ticket
            ' becomes "73811111142".
            Dim t1 As String = "738" & Db.Unique("").PadLeft(8, "1"c)
            Typed(f, t1, "1000000")
            Assert.AreEqual(1000000D, CDec(Db.Scalar("SELECT FARE FROM tblRC_ReceiptDetails WHERE RECEIPTID=@p0 AND TICKETGROUP=@p1", id, t1)))
            ' t2 carries no airline prefix and ends in "00". The face is expected to yield "738"
            ' followed by t2 as the ticket number.
            Dim t2 As String = Db.Unique("").PadLeft(8, "1"c) & "00"
            ' The process box is cleared so that the pasted face, not the t1 left from the
            ' previous entry, drives btnFace.
            Box(f, "txtTicketNoProcess").Text = ""
            Box(f, "txtTicketFace").Text = Face(t2)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFace"))
            Assert.AreEqual({"738" & t2, "HAN  SGN", "TRAN/B MS", "1,500,000.00", "100,000.00"}, {Box(f, "txtTicketNo").Text, Box(f, "txtRoute").Text, Box(f, "txtPassenger").Text, Box(f, "txtFare").Text, Box(f, "txtTAX").Text})
            Assert.AreEqual(2, Grid.Sheet(f, "fpsTicket").RowCount, "the pasted ticket is saved at once")

            ' The total is 1,000,000 for the typed ticket plus 1,500,000 fare and 100,000 tax for
            ' the pasted one, which gives 2,600,000.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnCalculation"))
            Assert.AreEqual("2,600,000.00", Grid.Ctl(Of Label)(f, "lblTotalSale").Text)
            ' Saving records one payment equal to the total. Posting writes auditor rows whose
            ' NET_VND sums to the same 2,600,000 and sets Status_Post to "01".
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual(2600000D, CDec(Db.Scalar("SELECT AMOUNT FROM tblRC_ReceiptPayments WHERE RECEIPTID=@p0", id)))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnPost"))
            Assert.AreEqual(2600000D, CDec(Db.Scalar("SELECT SUM(NET_VND) FROM tblRC_Auditors WHERE RECEIPT_ID=@p0", id)))
            Assert.AreEqual("01", Db.Scalar("SELECT Status_Post FROM tblRC_Receipts WHERE ID=@p0", id))

            ' Both prints are expected to have two data rows, one per ticket. The sale receipt
            ' carries its title, and the second print carries the receipt number.
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Printed(f, "btnPrint")
            Assert.AreEqual("PHIẾU THU TIỀN CƯỚC VẬN CHUYỂN (SALE RECEIPT)", Grid.Param(r, "TieuDe"))
            Assert.AreEqual(2, CType(r.DataSource, DataTable).Rows.Count)
            r = Printed(f, "btnPrintSO")
            Assert.AreEqual(nbr, Grid.Param(r, "Sophieu"))
            Assert.AreEqual(2, CType(r.DataSource, DataTable).Rows.Count)

            Dim nbr2 As String = NewReceipt(f, c)
            Assert.AreEqual("000002", nbr2)
            ' Reusing t1 on a second receipt is refused, and the message names the receipt that
            ' sold it. Only t3 and t4 are added, so the ticket grid has two rows.
            Typed(f, t1, "1000000")
            StringAssert.StartsWith("Lỗi số vé " & t1 & " : This ticket has been sold in receipt [" & nbr & "]", Ui.LastMessage)
            Dim t3 As String = "738" & Db.Unique("").PadLeft(8, "1"c), t4 As String = "738" & Db.Unique("").PadLeft(8, "2"c)
            Typed(f, t3, "500000")
            Typed(f, t4, "700000")
            Assert.AreEqual(2, Grid.Sheet(f, "fpsTicket").RowCount)
            ' Find is refused while the new receipt is in progress. After btnHuy, a search by t4
            ' finds that receipt alone, and deleting it also removes its detail rows.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            Assert.AreEqual("Please, Complete current Receipt process before Find!", Ui.LastMessage)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnHuy"))
            Grid.ViaDialog(Of frmFind)(f, "btnFind", "btnFind", "txtTicketNo", t4)
            Assert.AreEqual(1, Grid.Sheet(f, "fpsReceipt").RowCount)
            Grid.Select(f, 0, "fpsReceipt")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Receipt [" & nbr2 & "] has been deleted successfully!", Ui.LastMessage)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_ReceiptDetails d, tblRC_Receipts h WHERE d.RECEIPTID=h.ID AND h.AgentCode=@p0 AND h.ReceiptNbr=@p1", agent, nbr2)))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub ReceiptNumbers_AskedForAtTheSameTime_AreAllDifferent()
        Dim agent As String = Db.Unique("C")
        ' For a fresh agent and year the first number is "000001". Then 4 tasks each ask 10 times,
        ' and all 40 numbers in the bag must differ. The first number is not in the bag.
        Assert.AreEqual("000001", clsReceiptBUS.GetReceiptNumber_InCode(2030, agent))
        Dim got As New Collections.Concurrent.ConcurrentBag(Of String)
        Task.WaitAll(Enumerable.Range(0, 4).Select(Function(k) Task.Run(Sub()
                                                                           For n As Integer = 1 To 10 : got.Add(clsReceiptBUS.GetReceiptNumber_InCode(2030, agent)) : Next
                                                                       End Sub)).ToArray())
        Assert.AreEqual(40, got.Distinct().Count())
    End Sub

    <Test>
    Public Sub TicketFace_IsFetchedFromTheQueue016Fills()
        Dim agent As String = Db.Unique("C")
        Dim c As Customer = Setup(agent)
        Dim f As frmReceipts = Ui.Open(New frmReceipts(Db.UserWithRights("07.04"), "07.04", Db.AgentList(agent)))
        Try
            NewReceipt(f, c)
            Dim digits As String = Db.Unique("").PadLeft(8, "1"c) & "00"
            ' A queue row with STATUS 1 holds the face for these digits. btnGAB should fetch it by
            ' the typed ticket number.
            Db.Query("INSERT INTO tblRC_AutoGab (TICKETNO, TICKETTYPE, FACE, STATUS) VALUES (@p0, 'S', @p1, 1)", digits, Face(digits))
            Box(f, "txtTicketNoProcess").Text = "738" & digits
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGAB"))
            ' The loop pumps the UI up to 60 times and stops as soon as the ticket grid has a row,
            ' because the fetched ticket may arrive after the click returns.
            For i As Integer = 1 To 60
                If Grid.Sheet(f, "fpsTicket").RowCount > 0 Then Exit For
                Ui.Pump(10)
            Next
            Assert.AreEqual("738" & digits, Grid.Sheet(f, "fpsTicket").GetText(0, 0))
            Assert.AreEqual(1500000D, CDec(Db.Scalar("SELECT FARE FROM tblRC_ReceiptDetails WHERE TICKETGROUP=@p0", "738" & digits)))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub TicketGroup_WhoseSerialStartsWithZero_IsRefusedWhenItsNextTicketIsInAuditors()
        Dim agent As String = Db.Unique("C")
        Dim c As Customer = Setup(agent)
        ' The serial starts with "0". With quantity 2, the group starting at the serial followed
        ' by "0" also covers the serial followed by "1". That second ticket is already in
        ' Auditors, so the whole group is refused and no detail row is saved.
        Dim serial As String = "0" & Db.Unique("").PadLeft(8, "1"c)
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, ROUTE, CUST_CODE, ISS_DATE, STA_POST) VALUES (@p0, @p1, 'S', 'HAN SGN', @p2, @p3, '01')", agent, "738" & serial & "1", c.Ma, Today.AddDays(-1))
        Dim f As frmReceipts = Ui.Open(New frmReceipts(Db.UserWithRights("07.04"), "07.04", Db.AgentList(agent)))
        Try
            NewReceipt(f, c)
            Box(f, "txtTicketNoProcess").Text = "738" & serial & "0"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnManual"))
            Box(f, "txtQuantity").Text = "2"
            Box(f, "txtRoute").Text = "HAN SGN"
            Box(f, "txtPassenger").Text = "NGUYEN/A MR-TRAN/B MS"
            Box(f, "txtFareCurr").Text = "VND"
            Box(f, "txtFareBSR").Text = "1"
            Box(f, "txtFare").Text = "1000000"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSaveTicket"))
            Assert.AreEqual("Ticket No [738" & serial & "1] has existed in Auditors. Recheck before save!", Ui.LastMessage)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_ReceiptDetails WHERE TICKETGROUP=@p0", "738" & serial & "0")))
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' For a sale, the commission comes from the customer's last auditor ticket on the same route.
    ''' For a void, the expected commission is "0".
    ''' </summary>
    <TestCase("S", "30,000.00")>
    <TestCase("V", "0")>
    Public Sub CustomerCommission_FollowsTheLastTicketOfTheRoute_ButNotForAVoid(ByVal type As String, ByVal comm As String)
        Dim agent As String = Db.Unique("C")
        Dim c As Customer = Setup(agent)
        ' The earlier ticket stores COMM_PCT 3 and COMM_CUST 30000. Three percent of the 1,000,000
        ' fare is also 30,000, so the expected "30,000.00" matches both the percentage and the
        ' amount. Pressing Enter on the fare triggers the calculation.
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, ROUTE, CUST_CODE, COMM_PCT, COMM_CUST, ISS_DATE, STA_POST) VALUES (@p0, @p1, @p2, 'HAN SGN', @p3, 3, 30000, @p4, '01')", agent, Db.Unique("738"), type, c.Ma, Today.AddDays(-1))
        Dim f As frmReceipts = Ui.Open(New frmReceipts(Db.UserWithRights("07.04"), "07.04", Db.AgentList(agent)))
        Try
            NewReceipt(f, c)
            Grid.Ctl(Of ComboBox)(f, "cboType").Text = type
            Box(f, "txtTicketNoProcess").Text = "738" & Db.Unique("").PadLeft(8, "1"c)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnManual"))
            Box(f, "txtRoute").Text = "HAN SGN"
            Box(f, "txtFare").Text = "1000000"
            Grid.Key(Box(f, "txtFare"), Keys.Enter)
            Assert.AreEqual(comm, Box(f, "txtCommAmount").Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub PostedReceipt_BecomesAVoucherThatPaysItsTickets()
        Dim agent As String = Db.Unique("C")
        Dim c As Customer = Setup(agent)
        ' The agent gets voucher type UNT, debiting 1121 and crediting 1311, and parameter TTN_PTU
        ' set to 1. SUP062 is a supervisor created once, and it joins group TESTS only while it
        ' has no group yet.
        Db.Query("INSERT INTO tblKT_LoaiCT (AgentCode, MaLoaiCT, TenLoaiCT, tkno, tkco) VALUES (@p0, 'UNT', N'Ủy nhiệm thu', '1121', '1311')", agent)
        Db.Query("INSERT INTO tblHT_Parameter (AGENT_CODE, PARA_CODE, PARA_VALUE) VALUES (@p0, 'TTN_PTU', 1)", agent)
        Db.UserWithRights("07.04")
        Db.Query("IF NOT EXISTS (SELECT * FROM tblHT_NguoiDung WHERE Ten='SUP062') INSERT INTO tblHT_NguoiDung (Ten, HoTen, TrangThai, IsSupervisor) VALUES ('SUP062', 'Supervisor', 1, 1)")
        Db.Query("INSERT INTO tblHT_ND_Quyen (NguoiDungID, NhomQuyenID) SELECT u.ID, g.ID FROM tblHT_NguoiDung u, tblHT_NhomQuyen g WHERE u.Ten='SUP062' AND g.Ma='TESTS' AND NOT EXISTS (SELECT * FROM tblHT_ND_Quyen q WHERE q.NguoiDungID=u.ID)")
        Dim f As frmReceipts = Ui.Open(New frmReceipts("SUP062", "07.04", Db.AgentList(agent)))
        Try
            Dim nbr As String = NewReceipt(f, c)
            Dim t1 As String = "738" & Db.Unique("").PadLeft(8, "1"c)
            Typed(f, t1, "800000")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnCalculation"))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnPost"))
            ' With the first invoice option selected, btnCreateInvoices opens frmInvoices. The
            ' handler records how many lines the dialog already has, then saves and closes it.
            Grid.Ctl(Of ComboBox)(f, "cboInvOption").SelectedIndex = 0
            Dim lines As Integer = 0
            Ui.OnDialog(Of obvezo.Invoices.frmInvoices)(Sub(d)
                                                            lines = Grid.Sheet(d, "fpsLine").RowCount
                                                            Ui.Click(Grid.Ctl(Of Button)(d, "btnGhi"))
                                                            d.Close()
                                                        End Sub)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnCreateInvoices"))
            Assert.AreEqual(2, lines, "the voucher comes with its line built")
            ' The voucher number is "RC" followed by the receipt number. The expected header has
            ' 800,000, STA_POST "1" and the customer as MADT. A payment row ties the header to t1,
            ' and the auditor ticket is marked paid.
            Dim h As DataTable = Db.Query("SELECT ID, SOTIEN_VND, STA_POST, MADT FROM tblKT_HEADERS WHERE AGT_CODE=@p0 AND SOCT=@p1", agent, "RC" & nbr)
            Assert.AreEqual({800000D, "1", c.Ma}, {h.Rows(0)("SOTIEN_VND"), h.Rows(0)("STA_POST"), h.Rows(0)("MADT")})
            Assert.AreEqual(800000D, CDec(Db.Scalar("SELECT PAY_VND FROM tblRC_Payments WHERE GLHEADER_ID=@p0 AND TICKET_NO=@p1", h.Rows(0)("ID"), t1)))
            Assert.AreEqual("1", Db.Scalar("SELECT STA_PAY FROM tblRC_Auditors WHERE TKT_NO=@p0", t1))
            ' A second attempt on the same receipt is refused as already paid.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnCreateInvoices"))
            Assert.AreEqual("This receipt has been paid!", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub
End Class
