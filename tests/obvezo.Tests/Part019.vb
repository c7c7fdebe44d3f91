' 019: tour quotations (menu 07.11).
Imports obvezo.BaoGiaTour
Imports FarPoint.Win.Spread

<TestFixture>
Public Class Part019
    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>
    ''' Opens a new quote, fills only the group and package names, and saves. The number and sender
    ''' are left to the form.
    ''' </summary>
    Private Shared Sub Add(ByVal f As frmMainBaoGiaTour, ByVal group As String)
        Ui.Click(f.btnThem)
        f.txtGroupName.Text = group
        f.txtPackageName.Text = "Hạ Long 3N2Đ"
        Ui.Click(f.btnGhi)
    End Sub

    <Test>
    Public Sub TourQuotes_AddNumbersPerAgent_EditSearchPrintDelete()
        ' nv receives the staff record through ByRef, and its Ten is later expected as the
        ' report's preparer.
        Dim agent As String = Quote.Agent("BGT"), nv As Staff = Nothing
        Dim user As String = Quote.Staffed(agent, "07.11", nv)
        Dim f As frmMainBaoGiaTour = Ui.Open(New frmMainBaoGiaTour(user, "07.11", "('" & agent & "')"))
        Try
            Dim s As SheetView = Grid.Sheet(f)
            Add(f, "Đoàn A")
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            Add(f, "Đoàn B")
            Assert.AreEqual(2, s.RowCount)
            ' The agent's first quote gets number 1 and the second gets number 2. Each row stores
            ' the company address and the creating user.
            Assert.AreEqual({Quote.No("BGT", 1), Quote.Address, user}, Db.Query("SELECT SERIAL_NO, COMPANY_ADD, CREATED_USER FROM tblTI_BaoGiaTour WHERE GROUP_NAME=N'Đoàn A' AND COMPANY_NAME=@p0", agent).Rows(0).ItemArray)
            Assert.AreEqual(Quote.No("BGT", 2), Db.Scalar("SELECT SERIAL_NO FROM tblTI_BaoGiaTour WHERE GROUP_NAME=N'Đoàn B' AND COMPANY_NAME=@p0", agent))

            ' Column 1 holds the quote number. Selecting a quote this user made leaves Edit
            ' enabled.
            Grid.Select(f, Grid.Row(f, 1, Quote.No("BGT", 2)))
            Assert.IsTrue(f.btnSua.Enabled, "the creator may edit")
            Ui.Click(f.btnSua)
            f.txtGroupName.Text = "Đoàn C"
            Ui.Click(f.btnGhi)
            ' After an edit, both the number box and the stored row keep number 2 while the group
            ' name changes.
            Assert.AreEqual({Quote.No("BGT", 2), "Đoàn C"}, {f.txtNo.Text, Db.Scalar("SELECT GROUP_NAME FROM tblTI_BaoGiaTour WHERE SERIAL_NO=@p0", Quote.No("BGT", 2))}, "an edit keeps its number")

            ' Searching by the new group name leaves one row, with its number in column 1; that
            ' row is what gets printed.
            f.txtTKGName.Text = "Đoàn C"
            Ui.Click(f.btnFind)
            Assert.AreEqual({1, Quote.No("BGT", 2)}, {s.RowCount, s.GetText(0, 1)})
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of obvezo.Report.frmReportViewer)(f, "btnIn")
            ' The report's first data row carries the group name. Its parameters carry "Đại lý "
            ' plus the agent code, and the staff name.
            Assert.AreEqual({"Đoàn C", "Đại lý " & agent, nv.Ten}, {CType(rpt.DataSource, DataTable).Rows(0)("GROUP_NAME"), Grid.Param(rpt, "TenDaiLy"), Grid.Param(rpt, "tenlapbc")})

            Ui.Click(f.btnXoa)
            ' The confirmation names the quote by its number. Afterwards its row is gone and one
            ' quote is left in the grid.
            Assert.AreEqual("Bạn có muốn xóa báo giá số [" & Quote.No("BGT", 2) & "] không?", Ui.LastMessage)
            Assert.IsNull(Db.Scalar("SELECT ID FROM tblTI_BaoGiaTour WHERE SERIAL_NO=@p0", Quote.No("BGT", 2)))
            Assert.AreEqual(1, s.RowCount)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub SenderFollowsAgent_DuplicateNumberRefused_OthersQuotesReadOnly()
        Dim a As String = Quote.Agent("BGT"), b As String = Quote.Agent("BGT")
        Db.Query("UPDATE tblRC_Agents SET ADDRESS=N'Sài Gòn' WHERE CODE=@p0", b)
        ' A quote with number 1 is made for agent a by another user before the form opens, so the
        ' quote shown is not the tester's.
        Db.Query("INSERT INTO tblTI_BaoGiaTour (SERIAL_NO, COMPANY_NAME, NGAY, CREATED_USER) VALUES (@p0, @p1, GETDATE(), 'someone')", Quote.No("BGT", 1), a)
        Dim f As frmMainBaoGiaTour = Ui.Open(New frmMainBaoGiaTour(Quote.Staffed(a, "07.11"), "07.11", "('" & a & "','" & b & "')"))
        Try
            ' Neither Edit nor Delete is enabled for a quote whose creator is another user.
            Assert.IsFalse(f.btnSua.Enabled Or f.btnXoa.Enabled, "a quote made by someone else")
            ' Choosing agent b fills the sender box with b's address; the pump lets the selection
            ' handler run first.
            f.cboDaiLy.SelectedValue = b
            Ui.Pump()
            Assert.AreEqual("Sài Gòn", f.txtFrom.Text)
            f.cboDaiLy.SelectedValue = a
            Ui.Click(f.btnThem)
            ' Typing number 1 over the new quote's number collides with the existing quote. Saving
            ' is refused, and agent a still has one quote.
            f.txtNo.Text = Quote.No("BGT", 1)
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Số báo giá này đã có! Bạn hãy nhập số báo gia khác.", Ui.LastMessage)
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblTI_BaoGiaTour WHERE COMPANY_NAME=@p0", a))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub WithoutAddOrPrintRight_CancelAndSaveOfAnEditLeaveThemOff()
        Dim agent As String = Quote.Agent("BGT"), user As String = Quote.Staffed(agent, "07.11")
        Dim f As frmMainBaoGiaTour = Ui.Open(New frmMainBaoGiaTour(user, "07.11", "('" & agent & "')"))
        ' The first quote is saved before the rights change, so the reopened form has a row to
        ' edit.
        Add(f, "Đoàn A")
        f.Close()
        ' The form is reopened after this call. Add and Print must then stay off both after
        ' cancelling an edit and after saving one.
        Db.Rights(user, "07.11", 0, 1, 1, 0)
        f = Ui.Open(New frmMainBaoGiaTour(user, "07.11", "('" & agent & "')"))
        Try
            Grid.Select(f, 0)
            Ui.Click(f.btnSua)
            Ui.Click(f.btnHuy)
            Assert.IsFalse(f.btnThem.Enabled Or f.btnIn.Enabled, "after cancel")
            Grid.Select(f, 0)
            Ui.Click(f.btnSua)
            Ui.Click(f.btnGhi)
            Assert.AreEqual("Ghi dữ liệu thành công !", Ui.LastMessage)
            Assert.IsFalse(f.btnThem.Enabled Or f.btnIn.Enabled, "after save")
        Finally
            f.Close()
        End Try
    End Sub
End Class
