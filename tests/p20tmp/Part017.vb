' 017: ticket info: list tickets with filters and show one ticket's details (menu 07.06; also opened by 031).
Imports obvezo.TicketInfo

<TestFixture>
Public Class Part017
    ''' <summary>Two tickets of March 2031 on one receipt of a customer, posted; returns the agent code.</summary>
    Public Shared Function Tickets(ByRef cust As String, ByRef tkts() As String, Optional ByVal post As String = "01") As String
        Dim code As String = Db.Unique("T")
        cust = Db.Unique("KH")
        Db.AgentList(code)
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, Agent_Code) VALUES (@p0, @p1, @p2)", cust, "Khách " & cust, code)
        Db.Query("INSERT INTO tblRC_Receipts (ReceiptNbr, AgentCode, CustomCode, CustomName, Status_Post, User_Post, Date_Post) VALUES (@p0, @p0, @p1, @p2, '01', 'TEST', @p3)", code, cust, "Khách " & cust, New Date(2031, 3, 5))
        Db.Query("INSERT INTO tblKT_InvMonth (AgentCode, Nam, ThangCT, KhoaSo) VALUES (@p0, 2031, 3, 0)", code)
        tkts = {Db.Unique("7381"), Db.Unique("7382")}
        For i As Integer = 0 To 1
            Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, CUST_CODE, PROVIDER_CODE, TKT_NO, TKT_TYPE, ISS_DATE, ROUTE, PAX_NAME, NET_VND, STA_CHK, STA_POST, USER_POST, DATE_POST, RECEIPT_NBR, RECEIPT_ID) " &
                     "SELECT @p0, @p1, 'VN', @p2, 'S', @p3, @p4, 'NGUYEN/AN', 100, '1', @p5, 'TEST', @p3, ReceiptNbr, ID FROM tblRC_Receipts WHERE ReceiptNbr=@p0",
                     code, cust, tkts(i), New Date(2031, 3, 5), "HAN SGN " & i, post)
        Next
        Return code
    End Function

    <Test>
    Public Sub FindTickets_AndShowTheChosenOnesDetails()
        Dim cust As String = Nothing, tkts() As String = Nothing, code As String = Tickets(cust, tkts)
        Dim f As frmTicketInfo = Ui.Open(New frmTicketInfo(Db.UserWithRights("07.06"), "07.06", "('" & code & "')"))
        Try
            f.dtTuNgay.Value = New Date(2031, 3, 1) : f.dtDenNgay.Value = New Date(2031, 3, 31)
            f.txtCustomerCode.Text = cust
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            Grid.Select(f, Grid.Row(f, 0, tkts(1)))
            Assert.AreEqual(tkts(1), f.txtTicketNo.Text)
            Assert.AreEqual("HAN SGN 1", f.txtRoute.Text)
            Assert.AreEqual("Khách " & cust, f.txtCust.Text)
            f.dtTuNgay.Value = New Date(2031, 3, 6)
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(0, f.fps_Sheet1.RowCount, "the date range filters")
        Finally
            f.Dispose()
        End Try
        Dim g As New frmTicketInfo(Db.UserWithRights("07.06"), "07.06", "('" & code & "')") With {.TicketNo = tkts(0)}
        Ui.Open(g)
        Try
            Assert.AreEqual(1, g.fps_Sheet1.RowCount, "opened for one ticket, as 031 opens it")
            Assert.AreEqual(tkts(0), g.txtTicketNo.Text)
        Finally
            g.Dispose()
        End Try
    End Sub
End Class
