' 036: accounting vouchers (menu 03.04) and paying tickets against them (03.05).
Imports obvezo.Invoices
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part036
    ''' <summary>
    ''' NUnit runs this before every test in the fixture, so each test starts after Ui.Clear().
    ''' </summary>
    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>Voucher types PTU/PCI with their default accounts, the accounts and an open month for the agent.</summary>
    Public Shared Function Setup(ByVal agent As String) As String
        ' The agent list returned here is what the voucher and payment forms are opened with.
        Dim list As String = Db.AgentList(agent)
        ' Each insert is guarded by IF NOT EXISTS, so calling Setup again for the same agent adds
        ' nothing. PTU defaults to debit 1111 and credit 1311, and PCI to debit 3311 and credit
        ' 1111.
        Db.Query("IF NOT EXISTS (SELECT * FROM tblKT_LoaiCT WHERE AgentCode=@p0) INSERT INTO tblKT_LoaiCT (AgentCode, MaLoaiCT, TenLoaiCT, tkno, tkco) VALUES (@p0, 'PTU', N'Phiếu thu', '1111', '1311'), (@p0, 'PCI', N'Phiếu chi', '3311', '1111')", agent)
        ' Only 1111 is checked, so 1311 and 3311 are inserted only together with it; the accounts
        ' are shared by all agents.
        Db.Query("IF NOT EXISTS (SELECT * FROM tblKT_TaiKhoan WHERE MA_TK='1111') INSERT INTO tblKT_TaiKhoan (MA_TK, TEN_TK) VALUES ('1111', N'Tiền mặt'), ('1311', N'Phải thu'), ('3311', N'Phải trả')")
        ' The current month is opened unlocked, so vouchers dated today can be saved; the
        ' closed-month test sets KhoaSo to 1 on this row.
        Db.Query("IF NOT EXISTS (SELECT * FROM tblKT_InvMonth WHERE AgentCode=@p0 AND Nam=@p1 AND ThangCT=@p2) INSERT INTO tblKT_InvMonth (AgentCode, Nam, ThangCT, KhoaSo) VALUES (@p0, @p1, @p2, 0)", agent, Today.Year, Today.Month)
        Return list
    End Function

    Private Shared Function OpenVouchers(ByVal list As String) As frmInvoices
        Return Ui.Open(New frmInvoices(Db.UserWithRights("03.04"), "03.04", list))
    End Function

    ''' <summary>New voucher of the type with the amount, its lines built from the type's accounts; returns its number.</summary>
    Private Shared Function NewVoucher(ByVal f As frmInvoices, ByVal loai As String, ByVal amount As String, ByVal c As Customer) As String
        ' The type is chosen before btnMoi, and btnHachToan later builds the lines from that
        ' type's default accounts. The same amount goes into both currency fields, and txtSoCT
        ' then holds the number given to the voucher.
        Grid.Ctl(Of ComboBox)(f, "cboLoaiCT").SelectedValue = loai
        Ui.Click(Grid.Ctl(Of Button)(f, "btnMoi"))
        Grid.Ctl(Of TextBox)(f, "txtTienNT").Text = amount
        Grid.Ctl(Of TextBox)(f, "txtTienVND").Text = amount
        Grid.Ctl(Of TextBox)(f, "txtMaDT").Text = c.Ma
        Grid.Ctl(Of TextBox)(f, "txtHoTen").Text = "Nguyễn Văn A"
        Ui.Click(Grid.Ctl(Of Button)(f, "btnHachToan"))
        Return Grid.Ctl(Of TextBox)(f, "txtSoCT").Text
    End Function

    <Test>
    Public Sub Vouchers_NewLinesSaveEditDelete()
        Dim agent As String = Db.Unique("I")
        Dim list As String = Setup(agent)
        Dim c As Customer = Customer.Add(agent)
        Dim f As frmInvoices = OpenVouchers(list)
        Try
            Dim so As String = NewVoucher(f, "PTU", "1500000", c)
            ' The number starts with the type code and the two-digit year.
            StringAssert.StartsWith("PTU" & Today.ToString("yy"), so)
            Dim s As SheetView = Grid.Sheet(f, "fpsLine")
            Assert.AreEqual(2, s.RowCount, "one line and the totals row")
            ' Columns 2 and 3 hold the debit and credit accounts taken from PTU's defaults, and
            ' columns 8 and 9 hold the partner's code and name.
            Assert.AreEqual({"1111", "1311", c.Ma, c.Ten}, {s.GetText(0, 2), s.GetText(0, 3), s.GetText(0, 8), s.GetText(0, 9)})
            ' Column 1 of a line holds the insert button, and column 0 of the inserted row holds
            ' the delete button.
            Ui.ClickCell(Grid.Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "fpsLine"), 0, 1)
            Assert.AreEqual(3, s.RowCount, "the + button cell inserts a line")
            Ui.ClickCell(Grid.Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "fpsLine"), 1, 0)
            Assert.AreEqual(2, s.RowCount, "the - button cell deletes it")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            ' The parameters are matched by name, so @p2 is the agent even though it is given
            ' last.
            Dim id As Object = Db.Scalar("SELECT ID FROM tblKT_HEADERS WHERE SOCT=@p0 AND AGT_CODE=@p2 AND SOTIEN_VND=1500000 AND MADT=@p1", so, c.Ma, agent)
            Assert.IsNotNull(id, "the header is saved")
            Assert.AreEqual(1, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_LINES WHERE GLHEADER_ID=@p0 AND TK_NO='1111' AND TK_CO='1311' AND SOTIEN_VND=1500000 AND MADT_CO=@p1", id, c.Ma)))
            Dim so2 As String = NewVoucher(f, "PTU", "200000", c)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            ' Both vouchers are dated today and belong to this agent, so the header list shows two
            ' rows.
            Assert.AreEqual(2, Grid.Sheet(f, "fpsHeader").RowCount, "both vouchers of the day are listed")

            ' Column 2 of fpsHeader holds the voucher number, and selecting a row loads its amount
            ' formatted as "1,500,000.00".
            Grid.Select(f, Grid.Row(f, 2, so, "fpsHeader"), "fpsHeader")
            Assert.AreEqual("1,500,000.00", Grid.Ctl(Of TextBox)(f, "txtTienVND").Text)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Grid.Ctl(Of TextBox)(f, "txtTienNT").Text = "1600000"
            Grid.Ctl(Of TextBox)(f, "txtTienVND").Text = "1600000"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            ' Raising the header to 1,600,000 while the lines still total 1,500,000 is refused.
            ' Running btnHachToan again rebuilds the lines to 1,600,000, so the next save
            ' succeeds.
            StringAssert.StartsWith("Tổng tiền nguyên tệ hạch toán [1,500,000.00]", Ui.LastMessage, "the lines must balance the voucher")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnHachToan"))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Cập nhật dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual(1600000D, CDec(Db.Scalar("SELECT SUM(SOTIEN_VND) FROM tblKT_LINES WHERE GLHEADER_ID=@p0", id)))

            ' A PTU voucher prints as "PHIẾU THU", and the amount in words starts with 1,600,000
            ' spelled out.
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmInvoicesViewer)(f, "btnPrint")
            Assert.AreEqual("PHIẾU THU", Grid.Param(r, "TieuDe"))
            StringAssert.StartsWith("Một triệu sáu trăm", CStr(Grid.Param(r, "TienBangChu")))
            Grid.Select(f, Grid.Row(f, 2, so2, "fpsHeader"), "fpsHeader")
            ' Only the second voucher is deleted, and the message names its number.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual("Số chứng từ [" & so2 & "] đã được xóa!", Ui.LastMessage)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_HEADERS WHERE SOCT=@p0 AND AGT_CODE=@p1", so2, agent)))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Vouchers_PaymentSlipCarriesItsFormNumber()
        Dim agent As String = Db.Unique("I")
        Dim list As String = Setup(agent)
        Dim c As Customer = Customer.Add(agent)
        Dim f As frmInvoices = OpenVouchers(list)
        Try
            ' A PCI voucher prints "PHIẾU CHI" together with its form number in the Mau parameter.
            Dim so As String = NewVoucher(f, "PCI", "500000", c)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Grid.Select(f, Grid.Row(f, 2, so, "fpsHeader"), "fpsHeader")
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmInvoicesViewer)(f, "btnPrint")
            Assert.AreEqual({"PHIẾU CHI", "Mẫu số 02-TT"}, {Grid.Param(r, "TieuDe"), Grid.Param(r, "Mau")})
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Vouchers_BankOrderOfAnAmountWithCentsPrints()
        Dim agent As String = Db.Unique("I")
        Dim list As String = Setup(agent)
        ' UNC exists only for this agent; the amount 1500.5 has a fractional part.
        Db.Query("INSERT INTO tblKT_LoaiCT (AgentCode, MaLoaiCT, TenLoaiCT, tkno, tkco) VALUES (@p0, 'UNC', N'Ủy nhiệm chi', '3311', '1111')", agent)
        Dim c As Customer = Customer.Add(agent)
        Dim f As frmInvoices = OpenVouchers(list)
        Try
            Dim so As String = NewVoucher(f, "UNC", "1500.5", c)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Grid.Select(f, Grid.Row(f, 2, so, "fpsHeader"), "fpsHeader")
            ' The bank dialog opens on print: the second bank entry is chosen and btnXoa confirms
            ' it.
            Ui.OnDialog(Of frmInBaoNoNH)(Sub(d)
                                             Grid.Ctl(Of ComboBox)(d, "cboLoaiNganHang").SelectedIndex = 1
                                             Ui.Click(Grid.Ctl(Of Button)(d, "btnXoa"))
                                         End Sub)
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmInvoicesViewer)(f, "btnPrint")
            Assert.IsNotNull(r, "the bank order is shown")
            ' The words in TienBangChu_NT start with the whole part, 1,500, spelled out.
            StringAssert.StartsWith("Một nghìn năm trăm", CStr(Grid.Param(r, "TienBangChu_NT")))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Vouchers_RefusedInAClosedMonth()
        Dim agent As String = Db.Unique("I")
        Dim list As String = Setup(agent)
        ' Locking the month makes btnMoi refuse a new voucher and leaves btnGhi disabled.
        Db.Query("UPDATE tblKT_InvMonth SET KhoaSo=1 WHERE AgentCode=@p0", agent)
        Dim f As frmInvoices = OpenVouchers(list)
        Try
            Ui.Click(Grid.Ctl(Of Button)(f, "btnMoi"))
            Assert.AreEqual("Tháng chứng từ này đã được khóa sổ!", Ui.LastMessage)
            Assert.IsFalse(Grid.Ctl(Of Button)(f, "btnGhi").Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Vouchers_SearchByPartnerOfTheLines()
        Dim agent As String = Db.Unique("I")
        Dim list As String = Setup(agent)
        Dim c1 As Customer = Customer.Add(agent), c2 As Customer = Customer.Add(agent)
        ' The headers carry no MADT; each partner code appears only in its voucher's line as
        ' MADT_CO, so the search below must look through the lines.
        For Each c As Customer In {c1, c2}
            Db.Query("INSERT INTO tblKT_HEADERS (AGT_CODE, LOAICT, SOCT, NGAYCT, SOTIEN_VND) VALUES (@p0, 'PTU', @p1, @p2, 1000)", agent, "PTU-" & c.Ma, Today)
            Db.Query("INSERT INTO tblKT_LINES (GLHEADER_ID, TK_NO, TK_CO, SOTIEN_NT, SOTIEN_VND, MADT_CO) SELECT ID, '1111', '1311', 1000, 1000, @p1 FROM tblKT_HEADERS WHERE SOCT=@p0", "PTU-" & c.Ma, c.Ma)
        Next
        Dim f As frmInvoices = OpenVouchers(list)
        Try
            Assert.AreEqual(2, Grid.Sheet(f, "fpsHeader").RowCount)
            ' In frmTimKiem, btnXoa is the button that runs the search with the partner code.
            Grid.ViaDialog(Of frmTimKiem)(f, "btnTimKiem", "btnXoa", "txtMaDT", c2.Ma)
            Assert.AreEqual(1, Grid.Sheet(f, "fpsHeader").RowCount)
            Assert.AreEqual("PTU-" & c2.Ma, Grid.Sheet(f, "fpsHeader").GetText(0, 2))
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>A posted sale ticket of the customer with what is still owed.</summary>
    Public Shared Function Ticket(ByVal agent As String, ByVal c As Customer, ByVal net As Decimal) As String
        ' The ticket number is "738" plus a unique suffix. STA_POST '01' marks it posted, STA_PAY
        ' '0' unpaid, and NET_VND is the amount still owed.
        Dim no As String = "738" & Db.Unique("")
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, PAX_NAME, NET_VND, ISS_DATE, RECEIPT_NBR, STA_POST, STA_PAY, CUST_CODE) VALUES (@p0, @p1, 'S', N'NGUYEN/A', @p2, @p3, '000001', '01', '0', @p4)", agent, no, net, Today, c.Ma)
        Return no
    End Function

    <Test>
    Public Sub DebtPayment_PaysTicketsUpToTheVoucherAndUndoClearsThem()
        Dim agent As String = Db.Unique("I")
        Dim list As String = Setup(agent)
        Dim c As Customer = Customer.Add(agent)
        ' Tickets of 100,000, 150,000 and 200,000 face a 300,000 voucher, so they cannot all be
        ' paid.
        Dim t1 As String = Ticket(agent, c, 100000), t2 As String = Ticket(agent, c, 150000), t3 As String = Ticket(agent, c, 200000)
        Db.Query("INSERT INTO tblKT_HEADERS (AGT_CODE, LOAICT, SOCT, NGAYCT, MADT, SOTIEN_NT, LOAITIEN, TYGIA, SOTIEN_VND, STA_POST) VALUES (@p0, 'PTU', 'PTU001', @p1, @p2, 300000, 'VND', 1, 300000, '0')", agent, Today, c.Ma)
        Dim f As frmThanhToanVe = Ui.Open(New frmThanhToanVe(list, "", Db.UserWithRights("03.05"), ""))
        Try
            Dim sale As SheetView = Grid.Sheet(f, "fpsTicketSale"), pay As SheetView = Grid.Sheet(f, "fpsTicketPay")
            Assert.AreEqual(3, sale.RowCount, "the customer's unpaid tickets")
            ' All three sale rows are selected: row 0 through Grid.Select, and rows 1 and 2 added
            ' to the selection.
            Grid.Select(f, 0, "fpsTicketSale")
            sale.AddSelection(1, 0, 1, 1)
            sale.AddSelection(2, 0, 1, 1)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnAdd"))
            ' Filling from t3 uses 200,000, then 100,000 of t2's 150,000 reaches 300,000; t1 gets
            ' no row.
            Assert.AreEqual(2, pay.RowCount, "no ticket is added once the voucher's amount is used")
            Assert.AreEqual({t3, t2}, {pay.GetText(0, 0), pay.GetText(1, 0)})
            Assert.AreEqual(100000D, CDec(pay.GetValue(1, 2)), "the last ticket is paid only in part")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnPay"))
            Assert.AreEqual("Chứng từ đã được thanh toán vào các vé", Ui.LastMessage)
            ' The payments sum to the voucher. t3 is fully paid, so STA_PAY is "1", and the
            ' voucher is marked posted.
            Assert.AreEqual(300000D, CDec(Db.Scalar("SELECT SUM(PAY_VND) FROM tblRC_Payments p, tblRC_Auditors a WHERE p.ADT_ID=a.ID AND a.AGENT_CODE=@p0", agent)))
            Assert.AreEqual("1", Db.Scalar("SELECT STA_PAY FROM tblRC_Auditors WHERE TKT_NO=@p0", t3))
            Assert.AreEqual("1", Db.Scalar("SELECT STA_POST FROM tblKT_HEADERS WHERE AGT_CODE=@p0", agent))
            Grid.Select(f, 0, "fpsHeader")
            ' Cancelling the voucher's payment deletes every payment row of the agent and resets
            ' both flags to "0".
            Ui.Click(Grid.Ctl(Of Button)(f, "btnHuy"))
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_Payments p, tblRC_Auditors a WHERE p.ADT_ID=a.ID AND a.AGENT_CODE=@p0", agent)))
            Assert.AreEqual("0", Db.Scalar("SELECT STA_PAY FROM tblRC_Auditors WHERE TKT_NO=@p0", t3))
            Assert.AreEqual("0", Db.Scalar("SELECT STA_POST FROM tblKT_HEADERS WHERE AGT_CODE=@p0", agent))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub DebtPayment_RaisingAnEarlierRowTrimsTheLastToTheVoucher()
        Dim agent As String = Db.Unique("I")
        Dim list As String = Setup(agent)
        Dim c As Customer = Customer.Add(agent)
        Ticket(agent, c, 150000) : Ticket(agent, c, 200000)
        Db.Query("INSERT INTO tblKT_HEADERS (AGT_CODE, LOAICT, SOCT, NGAYCT, MADT, SOTIEN_NT, LOAITIEN, TYGIA, SOTIEN_VND, STA_POST) VALUES (@p0, 'PTU', 'PTU001', @p1, @p2, 300000, 'VND', 1, 300000, '0')", agent, Today, c.Ma)
        Dim f As frmThanhToanVe = Ui.Open(New frmThanhToanVe(list, "", Db.UserWithRights("03.05"), ""))
        Try
            Dim sale As SheetView = Grid.Sheet(f, "fpsTicketSale"), pay As SheetView = Grid.Sheet(f, "fpsTicketPay")
            Dim fps As FpSpread = Grid.Ctl(Of FpSpread)(f, "fpsTicketPay")
            Grid.Select(f, 0, "fpsTicketSale")
            sale.AddSelection(1, 0, 1, 1)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnAdd"))
            ' With 150,000 and 200,000 against 300,000, the first row takes 200,000 and the last
            ' takes the remaining 100,000.
            Assert.AreEqual({200000D, 100000D}, {CDec(pay.GetValue(0, 2)), CDec(pay.GetValue(1, 2))})
            ' The user types a paid amount and leaves the cell: first row down, last row up, first row back up.
            For Each edit As Decimal() In {New Decimal() {0, 100000}, New Decimal() {1, 150000}, New Decimal() {0, 200000}}
                Ui.ClickCell(fps, CInt(edit(0)), 2)
                pay.SetValue(CInt(edit(0)), 2, edit(1))
                Ui.ClickCell(fps, CInt(edit(0)), 0)
            Next
            ' Trace: the first row goes to 100,000, then the last to 150,000 (250,000 in all).
            ' Raising the first row back to 200,000 would make 350,000, so the last row is cut to
            ' 300,000 − 200,000 = 100,000.
            Assert.AreEqual(100000D, CDec(pay.GetValue(1, 2)), "the last row takes what the others leave of the voucher")
            ' The paid total label equals the voucher amount after the trim.
            Assert.AreEqual("300,000.00", Grid.Ctl(Of Label)(f, "lblTienTT").Text)
        Finally
            f.Close()
        End Try
    End Sub
End Class
