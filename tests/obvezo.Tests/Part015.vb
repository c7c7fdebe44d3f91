' 015: frequent customers and their airline cards (menu 06.06).
Imports obvezo.QuanLiKhachHangVip

<TestFixture>
Public Class Part015
    ''' <summary>
    ''' Each test opens the form for the given agent with message capture cleared first.
    ''' </summary>
    Private Function Open(ByVal agent As String) As frmMainKHVip
        Ui.Clear()
        Return Ui.Open(New frmMainKHVip(Db.UserWithRights("06.06"), "06.06", agent))
    End Function

    ''' <summary>
    ''' btnThem puts the form into add mode. The code, name and staff code are then filled, and
    ''' btnNVPhuTrach is clicked after the staff code is typed.
    ''' </summary>
    Private Sub Fill(ByVal f As Form, ByVal ma As String, ByVal ten As String, ByVal nv As Staff)
        Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
        Grid.Ctl(Of TextBox)(f, "txtMaKH1").Text = ma
        Grid.Ctl(Of TextBox)(f, "txtTenKH1").Text = ten
        Grid.Ctl(Of TextBox)(f, "txtMaNVPhuTrach1").Text = nv.Ma
        Ui.Click(Grid.Ctl(Of Button)(f, "btnNVPhuTrach"))
    End Sub

    ''' <summary>
    ''' The provider is chosen by its code and btnAdd appends a card row. The card number goes into
    ''' column 2 of the last row, which is the row just added.
    ''' </summary>
    Private Sub AddCard(ByVal f As Form, ByVal provider As Customer, ByVal card As String)
        Grid.Ctl(Of ComboBox)(f, "cboProvider").SelectedValue = provider.Ma
        Ui.Click(Grid.Ctl(Of Button)(f, "btnAdd"))
        Dim s As FarPoint.Win.Spread.SheetView = Grid.Sheet(f, "fpsCard")
        s.SetText(s.RowCount - 1, 2, card)
    End Sub

    <Test>
    Public Sub Vip_AddWithCard_SearchEditCardsDelete()
        ' Agent V15 gets a staff member and a provider, vn. The test user is linked to that staff
        ' member and to V15, so the printed list can name that staff member as its preparer.
        Dim agent As String = Db.AgentList("V15")
        Customer.Setup("V15")
        Dim nv As Staff = Staff.Add("V15")
        Dim vn As Customer = Customer.Add("V15", 1)
        Db.Query("UPDATE tblHT_NguoiDung SET MaNhanVien = @p0, AgentCode = 'V15' WHERE Ten = @p1", nv.Ma, Db.UserWithRights("06.06"))
        Dim f As frmMainKHVip = Open(agent)
        Try
            Dim ma As String = Db.Unique("VIP"), ten As String = Db.Unique("Ông ")
            Dim card As String = Db.Unique("VN"), card2 As String = Db.Unique("VN")
            Fill(f, ma, ten, nv)
            AddCard(f, vn, card)
            ' Saving writes the customer and its one card, which the two queries on the customer
            ' code check.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual(" Thêm mới thành công ", Ui.LastMessage)
            Assert.AreEqual(ten, Db.Scalar("SELECT TenKhachHang FROM tblKH_FFPInfo WHERE MaKhachHang = @p0 AND Agent_Code = 'V15'", ma))
            Assert.AreEqual(vn.Ma, Db.Scalar("SELECT ProCode FROM tblKH_FFP_CardDetail WHERE FFBCode = @p0 AND AirlineCardNumber = @p1", ma, card))
            ' btnHuy leaves add mode before searching by the new name.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnHuy"))
            Grid.Ctl(Of TextBox)(f, "txtTKTenKH").Text = ten
            Ui.Click(Grid.Ctl(Of Button)(f, "btnTKTimKiem"))
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            Grid.Select(f, 0)
            ' Selecting the found customer loads its cards, so the first card row shows the saved
            ' number.
            Assert.AreEqual(card, Grid.Sheet(f, "fpsCard").GetText(0, 2), "the customer's cards")
            ' The panel width and the button text are recorded across two clicks. The button text
            ' and the panel width change between the two states.
            Dim show As Button = Grid.Ctl(Of Button)(f, "btnShow"), w As Integer = Grid.Ctl(Of Panel)(f, "Panel1").Width
            Ui.Click(show)
            Dim text As String = show.Text, w1 As Integer = Grid.Ctl(Of Panel)(f, "Panel1").Width
            Ui.Click(show)
            Assert.AreNotEqual(text, show.Text, "the detail panel is shown and hidden")
            Assert.AreNotEqual(w1, Grid.Ctl(Of Panel)(f, "Panel1").Width)
            ' The first print is the list, with one data row for the one customer found.
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmInDanhSach)(f, "btnPrint")
            Assert.AreEqual(1, CType(r.DataSource, DataTable).Rows.Count, "the list")
            Assert.AreEqual(nv.Ten, Grid.Param(r, "nguoilap"))
            Grid.Select(f, 0)
            ' Choosing print option 1 for the selected customer gives the detail report. Its card
            ' subreport's first row joins the provider name and the card number.
            Grid.Ctl(Of ComboBox)(f, "cboIn").SelectedIndex = 1
            r = Grid.Printed(Of frmInDanhSach)(f, "btnPrint")
            Assert.IsInstanceOf(Of rptChiTiet)(r)
            Assert.AreEqual(vn.Ten & card, String.Concat(CType(r.Subreports("rptCard.rpt").DataSource, DataTable).Rows(0).ItemArray), "the card page")
            ' In edit mode the first card's number is replaced, and the save updates the stored
            ' card.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Grid.Sheet(f, "fpsCard").SetText(0, 2, card2)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual(" Cập nhật thành công ", Ui.LastMessage)
            Assert.AreEqual(card2, Db.Scalar("SELECT AirlineCardNumber FROM tblKH_FFP_CardDetail WHERE FFBCode = @p0", ma))
            Grid.Select(f, 0)
            ' Deleting the customer removes both its row and its cards.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_FFPInfo WHERE MaKhachHang = @p0", ma)))
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_FFP_CardDetail WHERE FFBCode = @p0", ma)))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Add_RefusesAnEmptyCardAndATwiceListedProvider_AndTheParentComesFromThePicker()
        Dim agent As String = Db.AgentList("V15")
        Customer.Setup("V15")
        Dim nv As Staff = Staff.Add("V15")
        Dim vn As Customer = Customer.Add("V15", 1)
        Dim p As Customer = Customer.Add("V15")
        Dim f As frmMainKHVip = Open(agent)
        Try
            Fill(f, Db.Unique("VIP"), "Bà Lan", nv)
            ' A card row with an empty number is refused on save.
            AddCard(f, vn, "")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Mã thẻ trống! Hãy kiểm tra lại! ", Ui.LastMessage)
            ' Adding the same provider a second time is refused as a duplicate.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnAdd"))
            Assert.AreEqual(" Nhà cung cấp này đã tồn tại", Ui.LastMessage)
            ' A shortened code, without its first character, is typed as the parent. The picker is
            ' then searched by the full code and confirmed with Enter, and the picked parent's
            ' code and name replace the text.
            Grid.Ctl(Of TextBox)(f, "txtMaNhomCha1").Text = p.Ma.Substring(1)
            Ui.OnDialog(Of obvezo.CustomerViewer.frmCustomerViewer)(Sub(v)
                                                                         Grid.Type(v, "txtMaKhachHang", p.Ma)
                                                                         Grid.Key(v, Keys.Enter)
                                                                     End Sub)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnMaNhomCha"))
            Assert.AreEqual(p.Ma, Grid.Ctl(Of TextBox)(f, "txtMaNhomCha1").Text)
            Assert.AreEqual(p.Ten, Grid.Ctl(Of TextBox)(f, "txtMaCha1").Text)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>Adds a customer with one card through the form, then finds and selects it; returns its code and card.</summary>
    Private Function AddAndSelect(ByVal f As Form, ByVal nv As Staff, ByVal vn As Customer) As String()
        ' The name and the card are unique, so the search afterwards finds exactly this customer.
        Dim ma As String = Db.Unique("VIP"), ten As String = Db.Unique("Ông "), card As String = Db.Unique("VN")
        Fill(f, ma, ten, nv)
        AddCard(f, vn, card)
        Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
        Assert.AreEqual(" Thêm mới thành công ", Ui.LastMessage)
        Ui.Click(Grid.Ctl(Of Button)(f, "btnHuy"))
        Grid.Ctl(Of TextBox)(f, "txtTKTenKH").Text = ten
        Ui.Click(Grid.Ctl(Of Button)(f, "btnTKTimKiem"))
        Grid.Select(f, 0)
        Return New String() {ma, card}
    End Function

    <Test>
    Public Sub Edit_RefusedForAnEmptyCard_KeepsTheStoredCards()
        Dim agent As String = Db.AgentList("V15")
        Customer.Setup("V15")
        Dim nv As Staff = Staff.Add("V15")
        Dim vn As Customer = Customer.Add("V15", 1)
        Dim f As frmMainKHVip = Open(agent)
        Try
            Dim kh() As String = AddAndSelect(f, nv, vn)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            ' Emptying the only card number is refused, and the stored card stays in the table.
            Grid.Sheet(f, "fpsCard").SetText(0, 2, "")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Mã thẻ trống! Hãy kiểm tra lại! ", Ui.LastMessage)
            Assert.AreEqual(1, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_FFP_CardDetail WHERE FFBCode = @p0", kh(0))), "the refused edit keeps the card")
            ' Putting the customer's own card number back is accepted, so that number is not
            ' counted against itself as a duplicate.
            Grid.Sheet(f, "fpsCard").SetText(0, 2, kh(1))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual(" Cập nhật thành công ", Ui.LastMessage, "the customer's own card is no duplicate")
            Assert.AreEqual(kh(1), Db.Scalar("SELECT AirlineCardNumber FROM tblKH_FFP_CardDetail WHERE FFBCode = @p0", kh(0)))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Delete_ThatFails_KeepsTheCustomersCards()
        Dim agent As String = Db.AgentList("V15")
        Customer.Setup("V15")
        Dim nv As Staff = Staff.Add("V15")
        Dim vn As Customer = Customer.Add("V15", 1)
        ' The test table holds a foreign key to tblKH_FFPInfo, so a customer referenced from it
        ' cannot be deleted. The table is dropped in Finally.
        Db.Query("CREATE TABLE tblTest015_Ref (KhID int REFERENCES tblKH_FFPInfo(ID))")
        Dim f As frmMainKHVip = Open(agent)
        Try
            Dim kh() As String = AddAndSelect(f, nv, vn)
            ' a row elsewhere that refers to the customer, so its delete fails
            Db.Query("INSERT INTO tblTest015_Ref (KhID) SELECT ID FROM tblKH_FFPInfo WHERE MaKhachHang = @p0", kh(0))
            ' The delete fails on the reference, and the customer and its card are expected to
            ' stay together.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual(1, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_FFPInfo WHERE MaKhachHang = @p0", kh(0))))
            Assert.AreEqual(1, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_FFP_CardDetail WHERE FFBCode = @p0", kh(0))), "the cards stay with the customer")
        Finally
            f.Close()
            Db.Query("DROP TABLE tblTest015_Ref")
        End Try
    End Sub
End Class
