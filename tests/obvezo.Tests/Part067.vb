' 067: outgoing letters (menu 05.01).
Imports obvezo.CVGui
Imports obvezo.EmployViewer

<TestFixture>
Public Class Part067
    ''' <summary>
    ''' Clears the recorded messages and makes sure tblDM_LoaiCV holds at least one letter type. The
    ''' second test's seed row takes LoaiCongVanID from that table with SELECT TOP 1, which inserts
    ''' nothing when the table is empty.
    ''' </summary>
    Private Function Open(ByVal agent As String) As frmMainCVGui
        Ui.Clear()
        Db.Query("IF NOT EXISTS (SELECT * FROM tblDM_LoaiCV) INSERT INTO tblDM_LoaiCV (TenLoaiCV) VALUES (N'Công văn')")
        Return Ui.Open(New frmMainCVGui(Db.UserWithRights("05.01"), "05.01", agent))
    End Function

    ''' <summary>
    ''' The fields alternate control name and text, as in Fill(f, "txtA", "1", "txtB", "2"). They
    ''' must come in pairs, because each step reads fields(i + 1).
    ''' </summary>
    Private Sub Fill(ByVal f As Form, ByVal ParamArray fields() As String)
        For i As Integer = 0 To fields.Length - 1 Step 2
            Grid.Ctl(Of Control)(f, fields(i)).Text = fields(i + 1)
        Next
    End Sub

    <Test>
    Public Sub Letters_AddWithPickedAuthor_FindEditPrintDelete()
        Dim agent As String = Db.AgentList("E67")
        Dim author As Staff = Staff.Add(agent), approver As Staff = Staff.Add(agent)
        Dim f As frmMainCVGui = Open(agent)
        Try
            Dim so As String = Db.Unique("CV")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
            ' The author code is left empty here. It is filled by picking the author in the
            ' employee viewer below.
            Fill(f, "txtSoCongVan", so, "txtMaNguoiSoan", "", "txtMaNguoiDuyet", approver.Ma, "txtNoiGui", "Hà Nội", "txtNoiDung", "Thông báo")
            ' This is registered before the click that opens the viewer. Ui's timer runs the
            ' action when a frmEmloyViewer shows: it selects the row whose column 0 holds the
            ' author's code and presses Select.
            Ui.OnDialog(Of frmEmloyViewer)(Sub(v)
                                                Grid.Select(v, Grid.Row(v, 0, author.Ma))
                                                Ui.Click(Grid.Ctl(Of Button)(v, "btnSelect"))
                                            End Sub)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnDSNhanVienGui"))
            ' Pressing Enter in the approver code box looks up the name and writes it into
            ' txtTenNguoiDuyet.
            Grid.Key(Grid.Ctl(Of TextBox)(f, "txtMaNguoiDuyet"), Keys.Enter)
            Assert.AreEqual(approver.Ten, Grid.Ctl(Of TextBox)(f, "txtTenNguoiDuyet").Text)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            ' The stored author is the one picked in the viewer, even though the code box was
            ' emptied first.
            Assert.AreEqual(author.Ma, Db.Scalar("SELECT MaNguoiSoan FROM tblCV_Gui WHERE SoCongVan = @p0", so))

            Fill(f, "txtTKSoCongVan", so)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            ' Column 6 of the row found by number shows the author's name, not the code.
            Assert.AreEqual(author.Ten, Grid.Sheet(f).GetText(0, 6))

            Grid.Select(f, 0)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSua"))
            Fill(f, "txtNoiDung", "Thông báo mới")
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            ' NguoiSua records the editing user, and UserWithRights always returns TEST.
            Assert.AreEqual("TEST", Db.Scalar("SELECT NguoiSua FROM tblCV_Gui WHERE SoCongVan = @p0 AND NoiDung = N'Thông báo mới'", so))

            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            ' Grid.Printed clicks btnIn and returns the report shown in frmReportViewer. TenDaiLy
            ' matches the NAME that Db.AgentList gives the agent: Đại lý plus its code.
            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReportViewer)(f, "btnIn")
            Assert.AreEqual(so, CType(r.DataSource, DataTable).Rows(0)("SoCongVan"))
            Assert.AreEqual("Đại lý E67", Grid.Param(r, "TenDaiLy"))

            Grid.Select(f, 0)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblCV_Gui WHERE SoCongVan = @p0", so)))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Letters_RefuseEmptyNumberAndDuplicate_NewLetterIsDatedToday()
        Dim agent As String = Db.AgentList("E67")
        Dim s As Staff = Staff.Add(agent)
        Dim so As String = Db.Unique("CV")
        ' Seeds a letter with the same number so the duplicate check has something to hit. Khoa is
        ' 1 and the letter type is taken with TOP 1.
        Db.Query("INSERT INTO tblCV_Gui (SoCongVan, LoaiCongVanID, NgayGui, Noigui, MaNguoiSoan, MaNguoiDuyet, NoiDung, Khoa, Agent_Code) SELECT TOP 1 @p0, ID, @p1, N'Huế', @p2, @p2, N'Cũ', 1, 'E67' FROM tblDM_LoaiCV", so, New Date(2020, 1, 2), s.Ma)
        Dim f As frmMainCVGui = Open(agent)
        Try
            ' The older letter is selected first, so the date check below shows that Thêm does not
            ' carry over the selected row's date.
            Grid.Select(f, Grid.Row(f, 1, so))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
            Assert.AreEqual(Date.Today, Grid.Ctl(Of DateTimePicker)(f, "dtNgayGui").Value.Date)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            ' A save with no letter number is refused before the duplicate check is ever reached.
            Assert.AreEqual("Bạn chưa nhập số công văn!", Ui.LastMessage)
            Fill(f, "txtSoCongVan", so, "txtMaNguoiSoan", s.Ma, "txtMaNguoiDuyet", s.Ma, "txtNoiGui", "Huế", "txtNoiDung", "Mới")
            Grid.Key(Grid.Ctl(Of TextBox)(f, "txtMaNguoiSoan"), Keys.Enter)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGhi"))
            Assert.AreEqual("Số công văn này đã có!", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub
End Class
