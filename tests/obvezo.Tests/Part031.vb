' 031: ticket payment check (07.08) and unpost (03.09).
Imports obvezo.KiemTraCheck

<TestFixture>
Public Class Part031
    <Test>
    Public Sub FindPostedTickets_AndUnpostOne_ButNotInAClosedMonth()
        ' cust and tkts start as Nothing and are read after this call, so Part017.Tickets must
        ' fill them; only the first ticket is used, and the returned code is the agent code that
        ' is quoted into the list passed to the form and matched against AgentCode below.
        Dim cust As String = Nothing, tkts() As String = Nothing, code As String = Part017.Tickets(cust, tkts)
        ' The third argument is a parenthesised, quoted agent list such as ('X'), the same shape
        ' the other fixtures build for one or more agents.
        Dim f As frmMainKiemTra = Ui.Open(New frmMainKiemTra(Db.UserWithRights("03.09"), "03.09", "('" & code & "')", True))
        ' The code reads the grid's date text as dd/MM/yyyy.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            f.txtTKT_NO.Text = tkts(0)
            Ui.Click(f.btnFind)
            ' Searching by one ticket number must give exactly one row, and column 6 of that row
            ' shows the customer as "Khách " followed by its code.
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual("Khách " & cust, f.fps_Sheet1.GetText(0, 6))
            Grid.Select(f, 0)
            ' Unpost is only offered while the selected ticket has no payment recorded against it.
            Assert.IsTrue(f.btnUnpost.Enabled, "nothing paid")
            ' Every month row of the agent is locked, so the unpost must be refused with a message
            ' that names the ticket's month, 3/2031.
            Db.Query("UPDATE tblKT_InvMonth SET KhoaSo=1 WHERE AgentCode=@p0", code)
            Ui.Clear()
            Ui.Click(f.btnUnpost)
            Assert.AreEqual("Tháng [3/2031] đã khóa sổ. Không thể Unpost!", Ui.LastMessage)
            ' Unlocking the months again lets the same click succeed; STA_POST goes back to "00"
            ' and the row leaves the grid.
            Db.Query("UPDATE tblKT_InvMonth SET KhoaSo=0 WHERE AgentCode=@p0", code)
            Ui.Click(f.btnUnpost)
            Assert.AreEqual("Unpost thành công!", Ui.LastMessage)
            Assert.AreEqual("00", Db.Scalar("SELECT STA_POST FROM tblRC_Auditors WHERE TKT_NO=@p0", tkts(0)))
            Assert.AreEqual(0, f.fps_Sheet1.RowCount, "an unposted ticket leaves the unpost list")
        Finally
            ' This resets to the invariant culture, not to the culture the thread had before the
            ' test.
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
            f.Dispose()
        End Try
    End Sub
End Class
