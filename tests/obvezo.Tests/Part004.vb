' 004: ticket audit (menu 07.05): list, view, tick and save, check all, post, post all, unpost, nets, customer, VIP card.
Imports obvezo.TicketControl

<TestFixture>
Public Class Part004
    ''' <summary>
    ''' Set by Open for each test. code is the receipt number, and cust and tkts are passed to
    ''' Part017.Tickets and read by the tests afterwards.
    ''' </summary>
    Private code As String, cust As String, tkts() As String

    ''' <summary>Two unposted tickets of March 2031 on one receipt (Part017's data), opened as DoProg opens 07.05 and searched.</summary>
    Private Function Open() As frmTicketControl
        code = Part017.Tickets(cust, tkts, "00")
        ' The receipt is dated 5 March 2031, the month the closed-month refusal names later.
        Db.Query("UPDATE tblRC_Receipts SET PayDate=@p1, Payer=N'Lê An' WHERE ReceiptNbr=@p0", code, New Date(2031, 3, 5))
        ' Every ticket of the receipt starts unchecked, so the tick tests can watch STA_CHK go
        ' from '0' to '1'.
        Db.Query("UPDATE tblRC_Auditors SET STA_CHK='0' WHERE AGENT_CODE=@p0", code)
        Ui.Clear()
        ' The third argument is a parenthesised, quoted list that holds only code.
        Dim f As frmTicketControl = Ui.Open(New frmTicketControl(Db.UserWithRights("07.05"), "07.05", "('" & code & "')"))
        ' The first load lists nothing, so every test needs the search click to see the two
        ' tickets.
        Assert.AreEqual(0, f.fps_Sheet1.RowCount, "the load lists today's tickets only")
        Ui.Click(f.btnTimKiem)
        Return f
    End Function

    ''' <summary>
    ''' name is spliced into the SQL text, so callers pass fixed column names only.
    ''' </summary>
    Private Function Col(ByVal name As String, ByVal tkt As String) As Object
        Return Db.Scalar("SELECT " & name & " FROM tblRC_Auditors WHERE TKT_NO=@p0", tkt)
    End Function

    ''' <summary>
    ''' Clicks column 2 of the ticket's row, which the tests use to tick a ticket before saving or
    ''' posting.
    ''' </summary>
    Private Sub Tick(ByVal f As frmTicketControl, ByVal tkt As String)
        Ui.ClickCell(f.fps, Grid.Row(f, 0, tkt), 2)
    End Sub

    <Test>
    Public Sub ListFindAndViewTickets()
        Dim f As frmTicketControl = Open()
        Try
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            ' Selecting a row fills the detail panel from that ticket. "HAN SGN 1" is the route
            ' Part017 stores.
            Grid.Select(f, Grid.Row(f, 0, tkts(1)))
            Assert.AreEqual({tkts(1), "HAN SGN 1", code}, {f.txtTicketNo.Text, f.txtRoute.Text, f.txtReCeiptNbr.Text})
            f.txtTicketNo_Find.Text = tkts(0)
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(tkts(0), f.fps_Sheet1.GetText(0, 0))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub TickSavesThePanel_AndANonNumericFareIsRefused()
        Dim f As frmTicketControl = Open()
        Try
            f.txtRoute.Text = "HAN DAD" : f.txtFare.Text = "120" : f.txtFareRoe.Text = "20000"
            ' Space on the grid saves the panel into the current row, which is the first ticket.
            ' NET_VND becomes 120 × 20000 = 2,400,000. The joined messages serve as the failure
            ' text.
            Grid.Key(f.fps, Keys.Space)
            Assert.AreEqual({"1", "HAN DAD"}, {Col("STA_CHK", tkts(0)), Col("ROUTE", tkts(0))}, String.Join("|", Ui.Messages))
            Assert.AreEqual(2400000D, CDec(Col("NET_VND", tkts(0))))
            Grid.Select(f, Grid.Row(f, 0, tkts(1)))
            f.txtFare.Text = "abc"
            ' With a non-numeric fare the save is refused, and the second ticket stays unchecked.
            Grid.Key(f.fps, Keys.Space)
            Assert.AreEqual("Fare phải là kiểu số", Ui.LastMessage)
            Assert.AreEqual("0", Col("STA_CHK", tkts(1)), "nothing is saved")
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub CheckAllAndUncheckAll_AndAnEmptyListIsRefused()
        Dim f As frmTicketControl = Open()
        Try
            ' Raising OnClick on chkAll marks both listed tickets in the database, and chkUnCheck
            ' clears both again.
            Part058.Raise(f.chkAll, "OnClick", EventArgs.Empty)
            Assert.AreEqual({"1", "1"}, {Col("STA_CHK", tkts(0)), Col("STA_CHK", tkts(1))})
            Part058.Raise(f.chkUnCheck, "OnClick", EventArgs.Empty)
            Assert.AreEqual({"0", "0"}, {Col("STA_CHK", tkts(0)), Col("STA_CHK", tkts(1))})
            ' A search that matches nothing leaves an empty list, and check-all on it is refused.
            f.txtTicketNo_Find.Text = "none"
            Ui.Click(f.btnTimKiem)
            Part058.Raise(f.chkAll, "OnClick", EventArgs.Empty)
            Assert.AreEqual("Không có vé nào trong danh sách! Hãy xem lại ", Ui.LastMessage)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub PostOneAndPostAll_ButNotInAClosedMonth()
        Dim f As frmTicketControl = Open()
        Try
            Tick(f, tkts(0))
            ' Posting the ticked ticket sets STA_POST '01' and USER_POST TEST, and drops it from
            ' the list, leaving one row.
            Ui.Click(f.btnPost)
            Assert.AreEqual({"01", "TEST"}, {Col("STA_POST", tkts(0)), Col("USER_POST", tkts(0))})
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Tick(f, tkts(1))
            ' Closing the month for this agent code in tblKT_InvMonth blocks Post All with a
            ' message naming 03/2031.
            Db.Query("UPDATE tblKT_InvMonth SET KhoaSo=1 WHERE AgentCode=@p0", code)
            Ui.Click(f.btnPostAll)
            Assert.AreEqual("Tháng này [03/2031] đã khóa sổ. Không Post được!", Ui.LastMessage)
            Db.Query("UPDATE tblKT_InvMonth SET KhoaSo=0 WHERE AgentCode=@p0", code)
            ' Once the month is reopened, Post All posts the second ticket and the list empties.
            Ui.Click(f.btnPostAll)
            Assert.AreEqual("01", Col("STA_POST", tkts(1)))
            Assert.AreEqual(0, f.fps_Sheet1.RowCount)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub UnpostSendsTheReceiptBack_UnlessATicketIsPaid()
        Dim f As frmTicketControl = Open()
        Try
            ' A payment on the second ticket blocks Unpost of the whole receipt. The message is
            ' matched by its start only.
            Db.Query("INSERT INTO tblRC_Payments (ADT_ID, TICKET_NO) SELECT ID, TKT_NO FROM tblRC_Auditors WHERE TKT_NO=@p0", tkts(1))
            Ui.Click(f.btnUnpost)
            StringAssert.StartsWith("Số Receipt [" & code & "] có chứa số vé đã thanh toán.", Ui.LastMessage)
            Db.Query("DELETE FROM tblRC_Payments WHERE TICKET_NO=@p0", tkts(1))
            ' Without the payment, Unpost deletes every auditor row of the receipt, sets
            ' Status_Post back to "00" and empties the list.
            Ui.Click(f.btnUnpost)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_Auditors WHERE RECEIPT_NBR=@p0", code)))
            Assert.AreEqual("00", Db.Scalar("SELECT Status_Post FROM tblRC_Receipts WHERE ReceiptNbr=@p0", code))
            Assert.AreEqual(0, f.fps_Sheet1.RowCount)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub UnpostIsRefused_WhenAPaidTicketOfTheReceiptHasAnotherDate()
        Dim f As frmTicketControl = Open()
        Try
            ' The paid ticket gets a different issue date and the unpaid one is selected, yet
            ' Unpost is still refused and both rows remain.
            Db.Query("UPDATE tblRC_Auditors SET ISS_DATE=@p1 WHERE TKT_NO=@p0", tkts(1), New Date(2031, 3, 6))
            Db.Query("INSERT INTO tblRC_Payments (ADT_ID, TICKET_NO) SELECT ID, TKT_NO FROM tblRC_Auditors WHERE TKT_NO=@p0", tkts(1))
            Grid.Select(f, Grid.Row(f, 0, tkts(0)))
            Ui.Click(f.btnUnpost)
            StringAssert.StartsWith("Số Receipt [" & code & "] có chứa số vé đã thanh toán.", Ui.LastMessage)
            Assert.AreEqual(2, CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_Auditors WHERE RECEIPT_NBR=@p0", code)))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub NetsAreRecalculated_AndANonNumericTaxIsRefused()
        Dim f As frmTicketControl = Open()
        Try
            f.txtFare.Text = "100" : f.txtFareRoe.Text = "20000" : f.txtCommPercent.Text = "5"
            ' Enter on the percent box sets commission to 5% of 100 = 5.00. Enter on fare then
            ' gives 1,900,000.00, which matches (100 − 5) × 20000.
            Grid.Key(f.txtCommPercent, Keys.Enter)
            Assert.AreEqual("5.00", f.txtCommission.Text)
            Grid.Key(f.txtFare, Keys.Enter)
            Assert.AreEqual("1,900,000.00", f.txtNetVND.Text)
            f.txtFareProvider.Text = "100" : f.txtFareRoe_Buy.Text = "19000"
            ' The provider net is 100 × 19000 = 1,900,000.00.
            Grid.Key(f.txtFareProvider, Keys.Enter)
            Assert.AreEqual("1,900,000.00", f.txtNetVNDPro.Text)
            f.txtTAX.Text = "x"
            ' A non-numeric tax is reported when the fare's Enter recalculates.
            Grid.Key(f.txtFare, Keys.Enter)
            Assert.AreEqual("Tax phải là kiểu số", Ui.LastMessage)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub EnterWithAnEmptyFareOrRate_DoesNotBreakTheForm()
        Dim f As frmTicketControl = Open()
        Try
            f.txtFare.Text = "" : f.txtCommission.Text = "7.00" : f.txtCommPercent.Text = "5"
            ' With an empty fare, the commission keeps its typed 7.00 rather than being recomputed
            ' from 5%.
            Grid.Key(f.txtCommPercent, Keys.Enter)
            Assert.AreEqual("7.00", f.txtCommission.Text)
            f.txtChargeRoe.Text = "" : f.txtFareRoe_Buy.Text = ""
            ' Enter on empty rate boxes must raise no message at all.
            Grid.Key(f.txtChargeRoe, Keys.Enter)
            Grid.Key(f.txtFareRoe_Buy, Keys.Enter)
            Assert.AreEqual(0, Ui.Messages.Count, String.Join("|", Ui.Messages))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub PickTheFilterCustomer()
        Dim f As frmTicketControl = Open()
        Try
            f.txtMaKH.Text = cust
            ' With the full code, the customer's name appears directly, as "Khách " followed by
            ' the code.
            Ui.Click(f.btnCustView)
            Assert.AreEqual("Khách " & cust, f.txtCustView.Text)
            ' With only the first six characters, the click opens the customer viewer, and
            ' choosing there writes the full code back.
            f.txtMaKH.Text = cust.Substring(0, 6)
            Ui.OnDialog(Of obvezo.CustomerViewer.frmCustomerViewer)(Sub(d)
                                                                      d.txtMaKhachHang.Text = cust
                                                                      Ui.Click(d.btnSelect)
                                                                  End Sub)
            Ui.Click(f.btnCustView)
            Assert.AreEqual(cust, f.txtMaKH.Text)
            ' Filtering by this customer still lists both tickets.
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub VipCardIsCheckedAndStoredWithTheTicket()
        Dim f As frmTicketControl = Open()
        Dim vip As String = Db.Unique("V")
        Db.Query("INSERT INTO tblKH_FFPInfo (MaKhachHang, TenKhachHang) VALUES (@p0, @p0)", vip)
        Try
            ' An unknown card number is refused when the box loses focus, and the box is emptied.
            f.txtFFPCode.Text = "NO" & vip
            Part058.Raise(f.txtFFPCode, "OnLostFocus", EventArgs.Empty)
            Assert.AreEqual({"Không có số thẻ vip [NO" & vip & "]. Hãy kiểm tra lại", ""}, {Ui.LastMessage, f.txtFFPCode.Text})
            Ui.Clear()
            f.txtFFPCode.Text = vip
            Part058.Raise(f.txtFFPCode, "OnLostFocus", EventArgs.Empty)
            ' Ticking the ticket shown in the panel saves it without any message, and the card is
            ' stored against that ticket number.
            Tick(f, f.txtTicketNo.Text)
            Assert.AreEqual(0, Ui.Messages.Count, String.Join("|", Ui.Messages))
            Assert.AreEqual(vip, Db.Scalar("SELECT FFPCODE FROM tblKH_FFPInfo_Auditors WHERE TKT_NO=@p0", f.txtTicketNo.Text))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub UnpostOfATicketWithoutReceipt_AndPostAllWithNoneTicked_ChangeNothing()
        Dim f As frmTicketControl = Open()
        Try
            Dim lone As String = Db.Unique("739")
            ' A third ticket for the same agent code, with RECEIPT_ID 0.
            Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, ISS_DATE, STA_CHK, STA_POST, RECEIPT_ID) VALUES (@p0, @p1, 'S', @p2, '0', '00', 0)", code, lone, New Date(2031, 3, 5))
            Ui.Click(f.btnTimKiem)
            Grid.Select(f, Grid.Row(f, 0, lone))
            ' Unpost of that ticket fails, and all three rows for the agent code remain.
            Ui.Click(f.btnUnpost)
            Assert.AreEqual("Unpost thất bại!", Ui.LastMessage)
            Assert.AreEqual(3, CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_Auditors WHERE AGENT_CODE=@p0", code)))
            Ui.Clear()
            ' With nothing ticked, Post All shows no message and every row stays listed.
            Ui.Click(f.btnPostAll)
            Assert.AreEqual(0, Ui.Messages.Count, String.Join("|", Ui.Messages))
            Assert.AreEqual(3, f.fps_Sheet1.RowCount)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
