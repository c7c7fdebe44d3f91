' 038: travel-insurance quotations (menu 07.12): templates and the quotes issued under them.
Imports obvezo.BaoGiaBaoHiem
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part038
    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>
    ''' Returns the opened form and passes back, through ByRef, the agent code that
    ''' Quote.Agent("BGBH") gives. When insurer is set, one template row for that insurer is
    ''' inserted straight into tblTI_BGBaoHiem under that agent before the form opens, so the form's
    ''' first load can list it. The form's last argument is the agent wrapped as a one-item list,
    ''' ('code').
    ''' </summary>
    Private Shared Function Open(ByRef agent As String, Optional ByVal insurer As String = Nothing) As frmMainBaogiaBH
        agent = Quote.Agent("BGBH")
        If insurer IsNot Nothing Then Db.Query("INSERT INTO tblTI_BGBaoHiem (TenTieuDeBC, TenNhaCungCap, TenLoaiBH, TenCTBH, MucBH, DienThoaiHoTro, Email, Agent_Code) VALUES (N'Báo giá', N'Du lịch Việt', N'Quốc tế', @p0, '10.000 USD', '1900', 'bh@x.vn', @p1)", insurer, agent)
        Return Ui.Open(New frmMainBaogiaBH(Quote.Staffed(agent, "07.12"), "07.12", "('" & agent & "')"))
    End Function

    ''' <summary>
    ''' Starts a new template with btnThem1, fills every box and saves with btnGhi1. The insurer
    ''' name goes into txtTenCTBH, which is the text the tests later look for in column 3 of
    ''' SpreadQuotes and in TenCTBH of the table.
    ''' </summary>
    Private Shared Sub Template(ByVal f As frmMainBaogiaBH, ByVal insurer As String)
        Ui.Click(f.btnThem1)
        f.txtTenTieuDeBC.Text = "Báo giá bảo hiểm du lịch"
        f.txtTenCTDuLich.Text = "Du lịch Việt"
        f.txtTenLoaiBH.Text = "Bảo hiểm du lịch quốc tế"
        f.txtMucBH.Text = "10.000 USD"
        f.txtMail.Text = "bh@x.vn"
        f.txtTel.Text = "1900"
        f.txtTenCTBH.Text = insurer
        Ui.Click(f.btnGhi1)
    End Sub

    ''' <summary>
    ''' True only when exactly one row with this insurer name has a stored logo, so two rows sharing
    ''' the name would also give False.
    ''' </summary>
    Private Shared Function Logo(ByVal insurer As String) As Boolean
        Return CInt(Db.Scalar("SELECT COUNT(*) FROM tblTI_BGBaoHiem WHERE TenCTBH=@p0 AND LogoCTBH IS NOT NULL", insurer)) = 1
    End Function

    <Test>
    Public Sub Templates_AddEditLogoDelete_RequiredFields_TopPanel()
        Dim agent As String = Nothing, f As frmMainBaogiaBH = Open(agent)
        Try
            ' a and b come from separate Db.Unique calls, and each test reads them back by name
            ' from the grid and the table.
            Dim s As SheetView = Grid.Sheet(f, "SpreadQuotes"), a As String = Db.Unique("Bảo Việt "), b As String = Db.Unique("PVI ")
            Ui.Click(f.btnThem1)
            ' Saving a new template with every box empty must be refused with the message that the
            ' report title is missing.
            Ui.Click(f.btnGhi1)
            Assert.AreEqual("Bạn chưa nhập thông tin tên tiêu đề báo cáo!", Ui.LastMessage)
            Template(f, a)
            Template(f, b)
            ' Two saves give two grid rows, and b's row holds the supplier text under this agent.
            Assert.AreEqual({2, "Du lịch Việt"}, {s.RowCount, Db.Scalar("SELECT TenNhaCungCap FROM tblTI_BGBaoHiem WHERE TenCTBH=@p0 AND Agent_Code=@p1", b, agent)})

            ' Clicking column 0 of the row whose column 3 reads b loads that template into the
            ' boxes, as the next assert checks.
            Ui.ClickCell(f.SpreadQuotes, Grid.Row(f, 3, b, "SpreadQuotes"), 0)
            Assert.AreEqual(b, f.txtTenCTBH.Text)
            Ui.Click(f.btnSua1)
            f.txtMucBH.Text = "50.000 USD"
            ' A 4x4 bitmap is encoded as PNG, then loaded from a second stream built from its
            ' bytes. That second stream is not disposed, because Image.FromStream needs its stream
            ' for as long as the image lives.
            Using ms As New IO.MemoryStream
                Call New Bitmap(4, 4).Save(ms, Imaging.ImageFormat.Png)
                f.PictureBox1.Image = Image.FromStream(New IO.MemoryStream(ms.ToArray()))
            End Using
            Ui.Click(f.btnGhi1)
            Assert.AreEqual("Sửa dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual("50.000 USD", Db.Scalar("SELECT MucBH FROM tblTI_BGBaoHiem WHERE TenCTBH=@p0", b))
            Assert.IsTrue(Logo(b))
            ' The row is selected again and put back in edit mode before btnXoaAnh, and saving
            ' must then leave no logo stored.
            Ui.ClickCell(f.SpreadQuotes, Grid.Row(f, 3, b, "SpreadQuotes"), 0)
            Ui.Click(f.btnSua1)
            Ui.Click(f.btnXoaAnh)
            Ui.Click(f.btnGhi1)
            Assert.IsFalse(Logo(b))

            ' Deleting template a leaves b as the only row, now at index 0.
            Ui.ClickCell(f.SpreadQuotes, Grid.Row(f, 3, a, "SpreadQuotes"), 0)
            Ui.Click(f.ButtonDeleteQuote)
            Assert.AreEqual("Xoá dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual({1, b}, {s.RowCount, s.GetText(0, 3)})

            ' btnHien toggles the top panel: the first press collapses it to height 0 and the
            ' second brings it back to 234.
            Ui.Click(f.btnHien)
            Assert.AreEqual(0, f.pnlTop1.Height)
            Ui.Click(f.btnHien)
            Assert.AreEqual(234, f.pnlTop1.Height)
        Finally
            ' Closing in Finally keeps a failed assert from leaving the form open while the later
            ' tests run.
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub IssuedQuotes_AddNumbersPerAgent_EditSearchPrintDelete_TemplateKeptWhileUsed()
        ' Open inserts template a itself here, so its ID can be read from the table before any
        ' quote is added.
        Dim agent As String = Nothing, a As String = Db.Unique("Bảo Minh "), f As frmMainBaogiaBH = Open(agent, a)
        Try
            Dim d As SheetView = Grid.Sheet(f, "SpreadDetails")
            Dim id As Integer = CInt(Db.Scalar("SELECT ID FROM tblTI_BGBaoHiem WHERE TenCTBH=@p0", a))
            ' Each ViaDialog call registers the frmThemSua handler and then clicks btnThem2. The
            ' handler types the recipient and ID number and saves with btnGhi.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem2", "btnGhi", "txtNguoiNhan", "Lê Văn A", "txtSoCMND", "012345")
            Assert.AreEqual("Thêm mới dữ liệu thành công", Ui.LastMessage)
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem2", "btnGhi", "txtNguoiNhan", "Trần B", "txtSoCMND", "067890")
            Assert.AreEqual(2, d.RowCount)
            ' For this new agent the two quotes take the first and second numbers,
            ' Quote.No("BGBH", 1) and 2, read back as the smallest and largest SoBGBaoHiem.
            Assert.AreEqual({Quote.No("BGBH", 1), Quote.No("BGBH", 2)}, Db.Query("SELECT MIN(SoBGBaoHiem), MAX(SoBGBaoHiem) FROM tblTI_BGBaoHiemDetail WHERE FK_LoaiBHID=@p0", id).Rows(0).ItemArray)

            ' The row is found before the handler is registered, because the double click on the
            ' next lines opens the editor.
            Dim row As Integer = Grid.Row(f, 1, "Trần B", "SpreadDetails")
            Ui.OnDialog(Of frmThemSua)(Sub(t)
                                           t.txtNguoiNhan.Text = "Trần C"
                                           Ui.Click(t.btnGhi)
                                       End Sub)
            Ui.ClickCell(f.SpreadDetails, row, 0, twice:=True)
            Assert.AreEqual("Sửa thông tin thành công", Ui.LastMessage)
            ' Changing the recipient keeps the quote's number 2.
            Assert.AreEqual(Quote.No("BGBH", 2), Db.Scalar("SELECT SoBGBaoHiem FROM tblTI_BGBaoHiemDetail WHERE NguoiNhan=N'Trần C' AND FK_LoaiBHID=@p0", id))

            ' Searching by recipient narrows SpreadQuotes to template a, which holds that quote.
            f.txtTKNguoiNhan.Text = "Trần C"
            Ui.Click(f.btnFind)
            Assert.AreEqual({1, a}, {Grid.Sheet(f, "SpreadQuotes").RowCount, Grid.Sheet(f, "SpreadQuotes").GetText(0, 3)})
            Ui.ClickCell(f.SpreadDetails, Grid.Row(f, 1, "Trần C", "SpreadDetails"), 0)
            ' Printing the selected quote returns the report. Its first data row and its TenDaiLy
            ' parameter must match the quote and the agent.
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReportViewer)(f, "btnIn")
            Assert.AreEqual({"Trần C", a, "Đại lý " & agent}, {CType(rpt.DataSource, DataTable).Rows(0)("NguoiNhan"), CType(rpt.DataSource, DataTable).Rows(0)("TenCTBH"), Grid.Param(rpt, "TenDaiLy")})

            ' Template a still has a quote, so its delete is refused. The detail is deleted next,
            ' leaving one quote in the grid and in the table.
            Ui.Click(f.ButtonDeleteQuote)
            StringAssert.EndsWith("có dữ liệu liên quan không thể xoá được!", Ui.LastMessage)
            Ui.ClickCell(f.SpreadDetails, Grid.Row(f, 1, "Trần C", "SpreadDetails"), 0)
            Ui.Click(f.ButtonDeleteDetail)
            Assert.AreEqual("Xoá dữ liệu thành công!", Ui.LastMessage)
            Assert.AreEqual({1, 1}, {d.RowCount, Db.Scalar("SELECT COUNT(*) FROM tblTI_BGBaoHiemDetail WHERE FK_LoaiBHID=@p0", id)})
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub IssuedQuotes_SearchByDate()
        Dim agent As String = Nothing, a As String = Db.Unique("Bảo Long "), f As frmMainBaogiaBH = Open(agent, a)
        Try
            Dim b As String = Db.Unique("Bảo Ngân ")
            ' Template b is added through the form, and each template then gets one quote with the
            ' same recipient.
            Template(f, b)
            For Each t As String In {a, b}
                Ui.ClickCell(f.SpreadQuotes, Grid.Row(f, 3, t, "SpreadQuotes"), 0)
                Grid.ViaDialog(Of frmThemSua)(f, "btnThem2", "btnGhi", "txtNguoiNhan", "Lê Văn A")
            Next
            ' a's quote is dated one year back, so a search from today to today keeps b's template
            ' and drops a's.
            Db.Query("UPDATE tblTI_BGBaoHiemDetail SET Ngay=@p0 WHERE FK_LoaiBHID=(SELECT ID FROM tblTI_BGBaoHiem WHERE TenCTBH=@p1)", Today.AddYears(-1), a)
            f.dtTuNgay.Checked = True : f.dtTuNgay.Value = Today
            f.dtDenNgay.Checked = True : f.dtDenNgay.Value = Today
            Ui.Click(f.btnFind)
            Assert.AreEqual({False, True}, {Grid.Row(f, 3, a, "SpreadQuotes") >= 0, Grid.Row(f, 3, b, "SpreadQuotes") >= 0})
        Finally
            f.Close()
        End Try
    End Sub
End Class
