' 074: create a working year (menu 09.03).
Imports obvezo.NamLamViec

<TestFixture>
Public Class Part074
    <Test>
    Public Sub Create_MakesMonthsDaysAndWeeks_AndRefusesTheSameYearOrABadYear()
        Dim code As String = Db.Unique("N")
        Dim f As frmNamLamViec = Ui.Open(New frmNamLamViec(Db.UserWithRights("09.03"), "09.03", Db.AgentList(code)))
        Try
            Ui.Clear()
            ' A valid year makes 12 open months, one day row for each day (365 in a year that is
            ' not a leap year), and weeks that reach the year's last day.
            f.txtNam.Text = "2031"
            Ui.Click(f.btnTao)
            Assert.AreEqual("Tạo năm làm việc [2031] thành công!", Ui.LastMessage)
            Assert.AreEqual(12, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_InvMonth WHERE AgentCode=@p0 AND Nam=2031 AND KhoaSo=0", code)))
            Assert.AreEqual(365, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_InvDay WHERE AGENT_CODE=@p0 AND YEAR(INV_DATE)=2031", code)))
            Assert.IsNotNull(Db.Scalar("SELECT ID FROM tblKT_InvWeek WHERE @p0 BETWEEN FROM_DATE AND TO_DATE", New Date(2031, 12, 31)))
            ' The same year again is refused, and so is a year with a letter in it. The month
            ' count stays 12 after both.
            Ui.Click(f.btnTao)
            Assert.AreEqual("Năm làm việc [2031] đã tồn tại!", Ui.LastMessage)
            f.txtNam.Text = "20x1"
            Ui.Click(f.btnTao)
            Assert.AreEqual("Năm làm việc không hợp lệ!", Ui.LastMessage)
            Assert.AreEqual(12, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_InvMonth WHERE AgentCode=@p0", code)))
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
