' Purchase data of other airlines (008) through frmMain as DoProg opens it (menu 02.00).
Imports obvezo.ImportOtherAirlines

<TestFixture>
Public Class Part008
    <Test>
    Public Sub ImportTheTickedSuppliersForADateRange()
        Dim a As String = Db.AgentList("A19"), p As String = Db.Unique("P"), t As String = Db.Unique("9")
        ' Two rows are suppliers (NhaCC = 1) and one is an ordinary customer (NhaCC = 0), all
        ' sharing the prefix p. Searching by p is therefore expected to list only the two
        ' suppliers.
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, Agent_Code, NhaCC) VALUES (@p0, N'Hãng A', 'A19', 1), (@p1, N'Hãng B', 'A19', 1), (@p2, N'Khách', 'A19', 0)", p, p & "B", p & "C")
        Db.Query("INSERT INTO tblRC_Receipts (ReceiptNbr, AgentCode, CustomName) VALUES (@p0, 'A19', N'Khách lẻ')", t)
        Dim r As Object = Db.Scalar("SELECT ID FROM tblRC_Receipts WHERE ReceiptNbr=@p0", t)
        ' Three tickets are inserted. Two were issued today by suppliers A and B, and the third
        ' was issued by A a year ago, outside the import range. All three point to the receipt
        ' whose CustomName becomes CUST_NAME.
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, ISS_DATE, PROVIDER_CODE, RECEIPT_ID, FARE_PROVIDER, NET_PROVIDER_VND, CHARGE, CHA_ROE_BUY) VALUES " &
                 "('A19', @p0, 'S', @p3, @p1, @p4, 100, 2000000, 0, 1), ('A19', @p0 + '2', 'S', @p3, @p2, @p4, 200, 4000000, 0, 1), ('A19', @p0 + '3', 'S', @p5, @p1, @p4, 300, 6000000, 0, 1)",
                 t, p, p & "B", Today, r, Today.AddYears(-1))
        Ui.Clear()
        Dim f As frmMain = Ui.Open(New frmMain(Db.UserWithRights("02.00"), "02.00", a))
        Try
            f.txtNhaCC.Text = p
            Ui.Click(f.btnTimKiem)
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            ' With no supplier ticked, the import is refused with a prompt to choose one.
            Ui.Click(f.btnImport)
            Assert.AreEqual("Hãy chọn nhà cung cấp cần import dữ liệu!", Ui.LastMessage)
            f.chkCheckAll.Checked = True
            Assert.IsTrue(CBool(f.fps_Sheet1.GetValue(1, 0)))
            f.DTPKFirstDate.Value = Today.AddDays(-3)
            f.DTPKEndDate.Value = Today
            ' The import runs twice over the last three days. Still getting exactly two rows shows
            ' that a second import does not duplicate tickets, and that the year-old ticket is
            ' left out.
            For i As Integer = 1 To 2
                Ui.Click(f.btnImport)
                Assert.AreEqual("Đã import xong dữ liệu!", Ui.LastMessage)
            Next
            Dim d As DataTable = Db.Query("SELECT TKT_NO, PROV_NAME, CUST_NAME, FARE, NET_VND FROM tblRC_Auditors_Provider WHERE TKT_NO LIKE @p0 ORDER BY TKT_NO", t & "%")
            Assert.AreEqual(2, d.Rows.Count)
            ' The first ticket carries its supplier's name, the receipt's customer name, and its
            ' fare and net VND unchanged.
            Assert.AreEqual({t, "Hãng A", "Khách lẻ", 100D, 2000000D}, d.Rows(0).ItemArray)
            Assert.AreEqual(t & "2", d.Rows(1)("TKT_NO"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
