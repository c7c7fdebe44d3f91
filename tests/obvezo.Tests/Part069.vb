' Usage log (069) through frmNhatKy as DoProg opens it (menu 09.05).
Imports obvezo.NhatKySuDung

<TestFixture>
Public Class Part069
    <Test>
    Public Sub FilterPrintAndDeleteLogEntries()
        ' Part050.NewUser adds the user whose name filters the log. Agent T69 gets a SUPERIOR_NAME
        ' next, which the report shows.
        Dim agents As String = Db.AgentList("T69"), u As String = Part050.NewUser("T69")
        Db.Query("UPDATE tblRC_Agents SET SUPERIOR_NAME=N'Công ty mẹ' WHERE CODE='T69'")
        ' Both entries fall on the previous day, from 8 to 9 and from 10 to 11 o'clock, inside the
        ' range set below.
        Dim d As Date = Today.AddDays(-1)
        Db.Query("INSERT INTO tblHT_ND_QTSD (NguoiDungID, NoiDung, Tu, Den) SELECT ID, N'Vé máy bay', @p1, @p2 FROM tblHT_NguoiDung WHERE Ten=@p0", u, d.AddHours(8), d.AddHours(9))
        Db.Query("INSERT INTO tblHT_ND_QTSD (NguoiDungID, NoiDung, Tu, Den) SELECT ID, N'Phiếu thu', @p1, @p2 FROM tblHT_NguoiDung WHERE Ten=@p0", u, d.AddHours(10), d.AddHours(11))
        Ui.Clear()
        Dim f As frmNhatKy = Ui.Open(New frmNhatKy(agents))
        Try
            f.txtUserName.Text = u : f.dtBatDau.Value = d : f.dtKetThuc.Value = Today
            Ui.Click(f.btnFind)
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
            ' The report is captured and the viewer is closed, so the modal viewer returns and
            ' btnIn can finish.
            Ui.OnDialog(Of frmReportViewer)(Sub(v)
                                                rpt = v.CrystalReportViewer1.ReportSource
                                                v.Close()
                                            End Sub)
            Ui.Click(f.btnIn)
            Assert.AreEqual(2, CType(rpt.DataSource, DataTable).Rows.Count)
            ' TenTruong carries the agent's SUPERIOR_NAME set above.
            Assert.AreEqual("Công ty mẹ", rpt.DataDefinition.ParameterFields("TenTruong").CurrentValues(0).Value)

            ' Ui answers Yes to the confirmation, so one of the two entries is deleted and one is
            ' left.
            Ui.Click(f.btnXoa)
            Assert.AreEqual({"Bạn có chắc chắn xóa dòng nhật ký này không?"}, Ui.Messages.ToArray())
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblHT_ND_QTSD a, tblHT_NguoiDung b WHERE a.NguoiDungID=b.ID AND b.Ten=@p0", u))

            Ui.Clear()
            ' Adding an x to the name matches no entry, so printing is refused with the no-data
            ' message and no viewer opens.
            f.txtUserName.Text = u & "x" : Ui.Click(f.btnFind)
            Ui.Click(f.btnIn)
            Assert.AreEqual({"Không có dữ liệu để in!"}, Ui.Messages.ToArray())
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub TodaysLineListedWithBothDatesAtToday()
        Dim agents As String = Db.AgentList("T69"), u As String = Part050.NewUser("T69")
        ' Tu and Den are both Now and no dates are set on the form, so the form's initial range
        ' must already cover today for this row to be listed.
        Db.Query("INSERT INTO tblHT_ND_QTSD (NguoiDungID, NoiDung, Tu, Den) SELECT ID, N'Vé máy bay', @p1, @p1 FROM tblHT_NguoiDung WHERE Ten=@p0", u, Now)
        Dim f As frmNhatKy = Ui.Open(New frmNhatKy(agents))
        Try
            f.txtUserName.Text = u
            Ui.Click(f.btnFind)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
        Finally
            f.Close()
        End Try
    End Sub
End Class
