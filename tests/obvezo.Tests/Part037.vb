' 037: exchange orders (menu 07.10).
Imports obvezo.ExchangeOrde
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part037
    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>
    ''' agent is set through ByRef so the tests can query by it; the user is staffed for that agent
    ''' with menu 07.10.
    ''' </summary>
    Private Shared Function Open(ByRef agent As String) As frmMainEX_ORDER
        agent = Quote.Agent("EX")
        Return Ui.Open(New frmMainEX_ORDER(Quote.Staffed(agent, "07.10"), "07.10", "('" & agent & "')"))
    End Function

    ''' <summary>
    ''' The amounts are chosen to give known totals: fare 100 + add 10 + tax 20 − com 5 = 125, and
    ''' 125 × ROE 20000 = 2,500,000, the values checked in the first test. One itinerary line is
    ''' written with a route, the flight and today's date.
    ''' </summary>
    Private Shared Sub Add(ByVal f As frmMainEX_ORDER, ByVal airline As String, ByVal flight As String)
        Ui.Click(f.btnThem)
        f.txtTo.Text = airline
        f.txtIssue.Text = "2"
        f.txtName1.Text = "NGUYEN/A MR"
        f.txtFare.Text = "100"
        f.txtAdd.Text = "10"
        f.txtTax.Text = "20"
        f.txtCom.Text = "5"
        f.txtRoe.Text = "20000"
        f.fpsLine_Sheet1.SetText(0, 0, "HAN/SGN")
        f.fpsLine_Sheet1.SetText(0, 1, flight)
        f.fpsLine_Sheet1.SetValue(0, 2, Today)
        Ui.Click(f.btnGhi)
    End Sub

    ''' <summary>
    ''' col is joined into the SQL text, so only literal column names from these tests are passed.
    ''' </summary>
    Private Shared Function Order(ByVal no As String, ByVal col As String) As Object
        Return Db.Scalar("SELECT " & col & " FROM tblTI_EX_Order WHERE SERIAL_NO=@p0", no)
    End Function

    <Test>
    Public Sub Orders_AddNumbersPerAgent_EditSearchPrintDelete()
        Dim agent As String = Nothing, f As frmMainEX_ORDER = Open(agent)
        Try
            ' one and two are the serial numbers expected for this agent's first and second
            ' orders.
            Dim s As SheetView = f.fpsHeader_Sheet1, one As String = Quote.No("EX", 1), two As String = Quote.No("EX", 2)
            Add(f, "Vietnam Airlines", "VN213")
            Assert.AreEqual("Thêm mới thành công!", Ui.LastMessage)
            Add(f, "Jetstar", "BL791")
            Assert.AreEqual(2, s.RowCount)
            ' The sender fields come from the agent's data: NOIGUI is Quote.Address and
            ' NOIGUI_AGENTCODE is "37312345".
            Assert.AreEqual({"Vietnam Airlines", Quote.Address, "37312345", "125.00", "2500000.00"}, {Order(one, "NOINHAN_AIRLINES"), Order(one, "NOIGUI"), Order(one, "NOIGUI_AGENTCODE"), CDec(Order(one, "NET_FARE")).ToString("0.00"), CDec(Order(one, "NETVND")).ToString("0.00")})
            Assert.AreEqual("BL791", Db.Scalar("SELECT FLIGHT_NO FROM tblTI_EX_Itineary WHERE SERIAL_NO=@p0", two))

            ' Clicking the header row loads the order's number and its itinerary lines into the
            ' editor.
            Ui.ClickCell(f.fpsHeader, Grid.Row(f, 0, two, "fpsHeader"), 0)
            Assert.AreEqual({two, "BL791"}, {f.txtNb.Text, f.fpsLine_Sheet1.GetText(0, 1)})
            Ui.Click(f.btnSua)
            f.txtTo.Text = "Pacific Airlines"
            f.fpsLine_Sheet1.SetText(0, 1, "BL792")
            ' A second route line is added without a flight, so after saving order two has 2
            ' itinerary rows and the largest flight number is BL792.
            f.fpsLine_Sheet1.SetText(1, 0, "SGN/HAN")
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Cập nhật dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual("Pacific Airlines", Order(two, "NOINHAN_AIRLINES"))
            Assert.AreEqual({2, "BL792"}, Db.Query("SELECT COUNT(*), MAX(FLIGHT_NO) FROM tblTI_EX_Itineary WHERE SERIAL_NO=@p0", two).Rows(0).ItemArray)

            ' "Pacific" matches only the edited airline name, so exactly order two is listed.
            f.txtTKProvider.Text = "Pacific"
            Ui.Click(f.btnFind)
            Assert.AreEqual({1, two}, {s.RowCount, s.GetText(0, 0)})
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReportViewer)(f, "btnIn")
            Dim t As DataTable = CType(rpt.DataSource, DataTable)
            ' The report table has 2 rows, the same count as order two's itinerary lines, and the
            ' agent's name is passed as TenDaiLy.
            Assert.AreEqual({2, "Pacific Airlines", "Đại lý " & agent}, {t.Rows.Count, t.Rows(0)("NOINHAN_AIRLINES"), Grid.Param(rpt, "TenDaiLy")})

            ' The delete acts on order two, still current after the find. It removes the order and
            ' its itinerary rows, while order one keeps its line.
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Hoá đơn [" & two & "] đã được xóa!", Ui.LastMessage)
            Assert.AreEqual({0, 0}, Db.Query("SELECT (SELECT COUNT(*) FROM tblTI_EX_Order WHERE SERIAL_NO=@p0), (SELECT COUNT(*) FROM tblTI_EX_Itineary WHERE SERIAL_NO=@p0)", two).Rows(0).ItemArray)
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblTI_EX_Itineary WHERE SERIAL_NO=@p0", one))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Save_RefusesMissingIssueDuplicateNumberAndBadAmountOnEdit()
        Dim agent As String = Nothing, f As frmMainEX_ORDER = Open(agent)
        Try
            Add(f, "Vietnam Airlines", "VN213")
            Dim one As String = Quote.No("EX", 1)
            ' A new order with nothing filled in is refused first for the missing issue value.
            ' Then a filled issue with an existing number is refused as a duplicate.
            Ui.Click(f.btnThem)
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Bạn chưa nhập thông tin Issue TKT!", Ui.LastMessage)
            f.txtIssue.Text = "1"
            f.txtNb.Text = one
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Số hoá đơn này dã có! Bạn hãy nhập số khác.", Ui.LastMessage)

            Ui.ClickCell(f.fpsHeader, 0, 0)
            Ui.Click(f.btnSua)
            f.txtTo.Text = "Jetstar"
            f.txtAdd.Text = "x"
            Ui.Click(f.btnGhi)
            ' The non-numeric Add value blocks the whole edit, so the airline change is not stored
            ' and the refused new order was never saved either.
            Assert.AreEqual("Add chưa đúng kiểu số. Xin nhập lại", Ui.LastMessage)
            Assert.AreEqual({"Vietnam Airlines", 1}, {Order(one, "NOINHAN_AIRLINES"), Db.Scalar("SELECT COUNT(*) FROM tblTI_EX_Order WHERE Agent_Code=@p0", agent)})
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub WithoutAddOrPrintRight_CancelOfAnEditLeavesThemOff()
        Dim agent As String = Quote.Agent("EX"), user As String = Quote.Staffed(agent, "07.10")
        Dim f As frmMainEX_ORDER = Ui.Open(New frmMainEX_ORDER(user, "07.10", "('" & agent & "')"))
        Add(f, "Vietnam Airlines", "VN213")
        f.Close()
        ' The rights are changed between the two forms, and the test then opens a new form for the
        ' same user and agent.
        Db.Rights(user, "07.10", 0, 1, 1, 0)
        f = Ui.Open(New frmMainEX_ORDER(user, "07.10", "('" & agent & "')"))
        Try
            Ui.ClickCell(f.fpsHeader, 0, 0)
            Ui.Click(f.btnSua)
            Ui.Click(f.btnHuy)
            ' Cancelling the edit must leave both the add button and the print button disabled
            ' under these rights.
            Assert.IsFalse(f.btnThem.Enabled Or f.btnIn.Enabled)
        Finally
            f.Close()
        End Try
    End Sub
End Class
