' 044: review the work reports staff sent me (menu 04.06).
Imports obvezo.THBCCongViec

<TestFixture>
Public Class Part044
    <Test>
    Public Sub Review_FindsPostedReportsToMe_PrintsAndReturnsThem()
        Dim agent As String = Db.AgentList("E44")
        Dim writer As Staff = Staff.Add(agent), boss As Staff = Staff.Add(agent), other As Staff = Staff.Add(agent)
        Db.Query("UPDATE tblHT_NguoiDung SET MaNhanVien = @p0 WHERE Ten = @p1", boss.Ma, Db.UserWithRights("04.06"))
        For Each w As Staff In {writer, other}
            Db.Query("INSERT INTO tblNS_BCCongViec (AgentCode, NgayLap, NguoiLap, CongViec, NguoNhan1, Status_Post) VALUES ('E44', @p0, @p1, @p2, @p3, '01')", Date.Today, w.Ma, "Việc của " & w.Ten, boss.Ma)
        Next
        Db.Query("INSERT INTO tblNS_BCCongViec (AgentCode, NgayLap, NguoiLap, CongViec, NguoNhan1, Status_Post) VALUES ('E44', @p0, @p1, N'Nháp', @p2, '00')", Date.Today, writer.Ma, boss.Ma)
        Ui.Clear()
        Dim f As frmMainKTBaoCao = Ui.Open(New frmMainKTBaoCao("TEST", "04.06", agent))
        Try
            ' Ticks column 0 of writer's row in fps1, located by writer.Ma in column 1, before
            ' searching.
            Grid.Sheet(f, "fps1").SetValue(Grid.Row(f, 1, writer.Ma, "fps1"), 0, True)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnFind"))
            Dim found As FarPoint.Win.Spread.SheetView = Grid.Sheet(f, "fps2")
            Assert.AreEqual(1, found.RowCount, "only the ticked writer's posted report")
            Assert.AreEqual(writer.Ten, found.GetText(0, 1))
            StringAssert.Contains("Việc của " & writer.Ten, Grid.Ctl(Of TextBox)(f, "txtNoiDungCongViec").Text)

            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmReportViewer)(f, "btnIn")
            Assert.AreEqual(1, CType(r.DataSource, DataTable).Rows.Count)
            Assert.AreEqual("Đại lý E44", Grid.Param(r, "TenDaiLy"))
            Assert.AreEqual(boss.Ten, Grid.Param(r, "TenNguoiLap"))

            ' Unposting returns the found report to '00', and the found grid must then be empty.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnUnpost"))
            Assert.AreEqual("00", Db.Scalar("SELECT Status_Post FROM tblNS_BCCongViec WHERE CongViec = @p0", "Việc của " & writer.Ten))
            Assert.AreEqual(0, found.RowCount)
        Finally
            f.Close()
        End Try
    End Sub
End Class
