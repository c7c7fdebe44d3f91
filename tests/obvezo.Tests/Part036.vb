' 036: accounting vouchers (menu 03.04) and paying tickets against them (03.05).
Imports obvezo.Invoices
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part036
    Public Shared Function Setup(ByVal agent As String) As String
        Dim list As String = Db.AgentList(agent)
        Db.Query("IF NOT EXISTS (SELECT * FROM tblKT_LoaiCT WHERE AgentCode=@p0) INSERT INTO tblKT_LoaiCT (AgentCode, MaLoaiCT, TenLoaiCT, tkno, tkco) VALUES (@p0, 'PTU', N'Phiếu thu', '1111', '1311'), (@p0, 'PCI', N'Phiếu chi', '3311', '1111')", agent)
        Db.Query("IF NOT EXISTS (SELECT * FROM tblKT_TaiKhoan WHERE MA_TK='1111') INSERT INTO tblKT_TaiKhoan (MA_TK, TEN_TK) VALUES ('1111', N'Tiền mặt'), ('1311', N'Phải thu'), ('3311', N'Phải trả')")
        Db.Query("IF NOT EXISTS (SELECT * FROM tblKT_InvMonth WHERE AgentCode=@p0 AND Nam=@p1 AND ThangCT=@p2) INSERT INTO tblKT_InvMonth (AgentCode, Nam, ThangCT, KhoaSo) VALUES (@p0, @p1, @p2, 0)", agent, Today.Year, Today.Month)
        Return list
    End Function

    <Test>
    Public Sub Vouchers_NewLinesSaveEditDelete()
        Dim list As String = Setup("I36")
        Dim c As Customer = Customer.Add("I36")
        Ui.Clear()
        Dim f As frmInvoices = Ui.Open(New frmInvoices(Db.UserWithRights("03.04"), "03.04", list))
        Try
            Grid.Ctl(Of ComboBox)(f, "cboLoaiCT").SelectedValue = "PTU"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnMoi"))
            Dim so As String = Grid.Ctl(Of TextBox)(f, "txtSoCT").Text
            Console.WriteLine("so=" & so & " msgs=" & String.Join("|", Ui.Messages))
            Grid.Ctl(Of TextBox)(f, "txtTienNT").Text = "1500000"
            Grid.Ctl(Of TextBox)(f, "txtTienVND").Text = "1500000"
            Grid.Ctl(Of TextBox)(f, "txtMaDT").Text = c.Ma
            Grid.Ctl(Of TextBox)(f, "txtHoTen").Text = "Nguyễn A"
            Ui.Click(Grid.Ctl(Of Button)(f, "btnHachToan"))
            Dim s As SheetView = Grid.Sheet(f, "fpsLine")
            Console.WriteLine("lines=" & s.RowCount & " " & s.GetText(0, 2) & "/" & s.GetText(0, 3) & " " & s.GetText(0, 8) & " tot=" & s.GetText(1, 4))
            Dim g As Button = Grid.Ctl(Of Button)(f, "btnGhi")
            Console.WriteLine("before " & g.Enabled & g.Visible & g.CanSelect & " " & g.Parent.Name)
            AddHandler g.Click, Sub() Console.WriteLine("clicked; msgs so far " & Ui.Messages.Count)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Console.WriteLine("msgs=" & String.Join("|", Ui.Messages))
            Console.WriteLine(Db.Scalar("SELECT COUNT(*) FROM tblKT_HEADERS h WHERE h.SOCT=@p0", so))
            Console.WriteLine(Db.Scalar("SELECT COUNT(*) FROM tblKT_LINES l, tblKT_HEADERS h WHERE l.GLHEADER_ID=h.ID AND h.SOCT=@p0", so))
            Console.WriteLine("enabled " & Grid.Ctl(Of Button)(f, "btnGhi").Enabled & " rows " & Grid.Sheet(f, "fpsHeader").RowCount)
        Finally
            f.Close()
        End Try
    End Sub
End Class
