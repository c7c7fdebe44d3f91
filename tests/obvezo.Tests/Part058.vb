' Imported airline tickets (058) through frmMain as DoProg opens it (menu 02.02): list, search, compare, edit, save, check.
Imports System.Reflection
Imports obvezo.Update_TicketInfo_Provider

<TestFixture>
Public Class Part058
    ''' <summary>Raises a protected event method (OnClick, OnKeyDown) of a control as the user's click or key does.</summary>
    Public Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' OnClick and OnKeyDown are protected on Control, so they are found by reflection with
        ' NonPublic and Instance and called with e. Ui.Pump then lets the handlers' follow-up
        ' messages run.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
        Ui.Pump()
    End Sub

    ''' <summary>Two tickets of agent A58 issued today, the first with its agent-side row; returns their numbers.</summary>
    Public Shared Function Tickets(ByVal cust As String) As String()
        Dim t As String = Db.Unique("5")
        Db.AgentList("A58")
        ' The customer has NhaCC 0, and the provider, P plus cust, has NhaCC 1.
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, Agent_Code, NhaCC) VALUES (@p0, N'Khách ' + @p0, 'A58', 0), ('P' + @p0, N'Hãng ' + @p0, 'A58', 1)", cust)
        ' Both rows have a FARE_BSR of 20,000 and zero taxes and charges. t(0) has fare 100 and
        ' COMM_CUST 5, giving net (100 - 5) × 20,000 = 1,900,000. t & "2" has fare 200, no
        ' commission, no customer and no provider, giving net 4,000,000. Both start with STA_CHECK
        ' 0.
        Db.Query("INSERT INTO tblRC_Auditors_Provider (TKT_NO, TKT_TYPE, ISS_AGENT3, ISS_DATE, FARE, FARE_BSR, TAX, TAX_BSR, CHARGE, CHARGE_BSR, VAT, VAT_BSR, PENALTY, PENALTY_BSR, COMM_CUST, NET_VND, CUST_CODE, PROV_CODE, STA_CHECK) VALUES " &
                 "(@p0, 'S', 'A58', @p1, 100, 20000, 0, 1, 0, 1, 0, 1, 0, 1, 5, 1900000, @p2, 'P' + @p2, 0), (@p0 + '2', 'S', 'A58', @p1, 200, 20000, 0, 1, 0, 1, 0, 1, 0, 1, 0, 4000000, NULL, NULL, 0)", t, Today, cust)
        ' Only t(0) gets an agent-side row, and its fare and net match the provider side.
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, ISS_DATE, CUST_CODE, PROVIDER_CODE, FARE_ROE_BUY, FARE_PROVIDER, NET_PROVIDER_VND, COMM_CUST) VALUES ('A58', @p0, 'S', @p1, @p2, 'P' + @p2, 20000, 100, 1900000, 5)", t, Today, cust)
        Return {t, t & "2"}
    End Function

    <Test>
    Public Sub ListSearchCompareEditSaveAndCheckTickets()
        Dim c As String = Db.Unique("K"), t As String() = Tickets(c)
        Ui.Clear()
        Dim f As frmMain = Ui.Open(New frmMain(Db.UserWithRights("02.02"), "02.02", "('A58')"))
        Try
            ' The customer picker opens for a partial code, and its choice filters the list.
            f.txtCusCode_F.Text = c.Substring(0, 6)
            Ui.OnDialog(Of obvezo.CustomerViewer.frmCustomerViewer)(Sub(d)
                                                                      d.txtMaKhachHang.Text = c
                                                                      Ui.Click(d.btnSelect)
                                                                  End Sub)
            Ui.Click(f.btnViewCus_F)
            Assert.AreEqual({c, "Khách " & c}, {f.txtCusCode_F.Text, f.txtCusName_F.Text})
            Ui.Click(f.btn_SeachPro)
            ' The customer filter leaves only t(0), because the second ticket has no customer.
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            f.txtCusCode_F.Text = ""
            f.txtTKTNo_F.Text = t(0)
            Ui.Click(f.btn_SeachPro)
            ' Searching t(0) lists both tickets, because the second ticket's number begins with
            ' t(0).
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)

            ' Clicking row 0 loads the provider-side boxes (_B) and the agent-side boxes (_S) of
            ' t(0).
            Ui.ClickCell(f.fps, 0, 1)
            Assert.AreEqual({t(0), t(0), "Hãng " & c, "Khách " & c, "20,000.00", "1,900,000.00"},
                            {f.txtTKT_NO_B.Text, f.txtTKT_NO_S.Text, f.txtProName_B.Text, f.txtCusName_B.Text, f.txtFareRoe_S.Text, f.txtNetVND_S.Text})
            ' The letter O in 1O0 is refused when Enter is pressed.
            f.txtFare_B.Text = "1O0"
            Raise(f.txtFare_B, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.AreEqual("Fare must be a decimal. Check again!", Ui.LastMessage)
            f.txtFare_B.Text = "150"
            Raise(f.txtFare_B, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            ' The net is recomputed as (150 - 5) × 20,000 = 2,900,000.
            Assert.AreEqual("2,900,000.00", f.txtNetVND_B.Text)
            Ui.Click(f.btnUpdate)
            Assert.AreEqual("Update success!", Ui.LastMessage)
            ' The update writes the fare and the net and sets STA_CHECK to 1.
            Assert.AreEqual({150D, 2900000D, 1}, Db.Query("SELECT FARE, NET_VND, STA_CHECK FROM tblRC_Auditors_Provider WHERE TKT_NO=@p0", t(0)).Rows(0).ItemArray)

            ' A click in the status column checks that ticket only.
            Ui.ClickCell(f.fps, 1, 3)
            Assert.AreEqual(1, Db.Scalar("SELECT STA_CHECK FROM tblRC_Auditors_Provider WHERE TKT_NO=@p0", t(1)))
            ' Unchecking all asks for confirmation and then clears STA_CHECK on both tickets,
            ' which the LIKE on t(0) covers. Check-all then sets both to 1 again.
            Raise(f.chkUnCheckAll, "OnClick", EventArgs.Empty)
            Assert.AreEqual("Are you sure you want to uncheck all ticket and save all data? ", Ui.LastMessage)
            Assert.AreEqual(0, Db.Scalar("SELECT SUM(STA_CHECK) FROM tblRC_Auditors_Provider WHERE TKT_NO LIKE @p0", t(0) & "%"))
            Raise(f.chkCheckAll, "OnClick", EventArgs.Empty)
            Assert.AreEqual(2, Db.Scalar("SELECT SUM(STA_CHECK) FROM tblRC_Auditors_Provider WHERE TKT_NO LIKE @p0", t(0) & "%"))

            ' No ticket matches this number, so check-all is refused with the empty-list message.
            f.txtTKTNo_F.Text = t(0) & "X"
            Ui.Click(f.btn_SeachPro)
            Raise(f.chkCheckAll, "OnClick", EventArgs.Empty)
            Assert.AreEqual("There aren't tickets in your list! Please check again! ", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub SaveTicketWithoutAgentSide()
        ' t(1) has no agent-side row, so this checks that the update still works on the provider
        ' side alone.
        Dim t As String() = Tickets(Db.Unique("K"))
        Ui.Clear()
        Dim f As frmMain = Ui.Open(New frmMain(Db.UserWithRights("02.02"), "02.02", "('A58')"))
        Try
            f.txtTKTNo_F.Text = t(1)
            Ui.Click(f.btn_SeachPro)
            Ui.ClickCell(f.fps, 0, 1)
            f.txtFare_B.Text = "150"
            Raise(f.txtFare_B, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            ' With no commission, the net is 150 × 20,000 = 3,000,000.
            Assert.AreEqual("3,000,000.00", f.txtNetVND_B.Text)
            Ui.Click(f.btnUpdate)
            Assert.AreEqual("Update success!", Ui.LastMessage)
            Assert.AreEqual(3000000D, Db.Scalar("SELECT NET_VND FROM tblRC_Auditors_Provider WHERE TKT_NO=@p0", t(1)))
        Finally
            f.Close()
        End Try
    End Sub
End Class
