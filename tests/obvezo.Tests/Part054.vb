' Airline vs agent ticket data (054) through frmMainKiemTra as DoProg opens it (menu 02.03), with 058's editor.
Imports obvezo.BC_ChenhLech_DLHK

<TestFixture>
Public Class Part054
    <Test>
    Public Sub CompareFilterOpenAndPrintTickets()
        ' Part058.Tickets makes t(0) with an agent row. The row added here gives t(1) an agent
        ' side of fare 190 and net 3,800,000, against 200 and 4,000,000 on the provider side.
        Dim c As String = Db.Unique("K"), t As String() = Part058.Tickets(c)
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, ISS_DATE, FARE_ROE_BUY, FARE_PROVIDER, NET_PROVIDER_VND) VALUES ('A58', @p0, 'S', @p1, 20000, 190, 3800000)", t(1), Today)
        Ui.Clear()
        Dim f As frmMainKiemTra = Ui.Open(New frmMainKiemTra(Db.UserWithRights("02.03"), "02.03", "('A58')", False))
        Try
            f.txtTKT_NO.Text = t(0)
            Ui.Click(f.btnFind)
            ' Each ticket fills three rows: provider, agent and difference. The ticket number
            ' appears only on the first row, and the difference for t(1) is 190 - 200 = -10 in
            ' fare and 3,800,000 - 4,000,000 = -200,000 in net.
            Assert.AreEqual(6, f.fps_Sheet1.RowCount)
            Assert.AreEqual({"1", t(0), "", "Chênh lệch", "2", t(1), "-10", "-200000"},
                            {f.fps_Sheet1.GetText(0, 0), f.fps_Sheet1.GetText(0, 1), f.fps_Sheet1.GetText(1, 1), f.fps_Sheet1.GetText(2, 5),
                             f.fps_Sheet1.GetText(3, 0), f.fps_Sheet1.GetText(3, 1), CDec(f.fps_Sheet1.GetValue(5, 8)).ToString("0"), CDec(f.fps_Sheet1.GetValue(5, 14)).ToString("0")})
            ' At index 2 only t(1), whose two sides differ, is listed.
            f.cboChenhLech.SelectedIndex = 2
            Ui.Click(f.btnFind)
            Assert.AreEqual(t(1), f.fps_Sheet1.GetText(0, 1))
            Assert.AreEqual(3, f.fps_Sheet1.RowCount)
            f.cboChenhLech.SelectedIndex = 0
            ' With index 0 again, looking up c fills its name. The search then keeps only t(0),
            ' the one ticket that has customer c.
            f.txtCustomerCode.Text = c
            Ui.Click(f.btnCustomerFind)
            Assert.AreEqual("Khách " & c, f.txtCustomerName.Text)
            Ui.Click(f.btnFind)
            Assert.AreEqual({3, t(0)}, {f.fps_Sheet1.RowCount, f.fps_Sheet1.GetText(0, 1)})

            ' A double-click on a ticket opens it in 058's editor.
            Dim shown As String = Nothing
            ' The handler records the editor's row count and first ticket, then closes the editor
            ' so that the double-click returns.
            Ui.OnDialog(Of obvezo.Update_TicketInfo_Provider.frmMain)(Sub(d)
                                                                         shown = d.fps_Sheet1.RowCount & " " & d.fps_Sheet1.GetText(0, 1)
                                                                         d.Close()
                                                                     End Sub)
            Ui.ClickCell(f.fps, 0, 1, twice:=True)
            Assert.AreEqual("1 " & t(0), shown)

            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReport)(f, "btnIn")
            Assert.AreEqual(6, CType(r.DataSource, DataTable).Rows.Count)
            ' The report condition starts on 1 January of the current year, ends today and names
            ' the ticket filter t(0).
            Assert.AreEqual({"Từ ngày " & New Date(Today.Year, 1, 1).ToString("dd/MM/yyyy") & " đến ngày " & Today.ToString("dd/MM/yyyy") & ", Đầu vé: " & t(0), "Đại lý A58"},
                            {Grid.Param(r, "DieuKien"), Grid.Param(r, "TEN_DL")})
        Finally
            f.Close()
        End Try
    End Sub
End Class
