' 073: close and reopen accounting months (menu 03.02).
Imports obvezo.DongMoKyKT

<TestFixture>
Public Class Part073
    ''' <summary>The twelve open months of a year of an agent, as a working year has them.</summary>
    Public Shared Sub AddYear(ByVal code As String, ByVal nam As Integer)
        For m As Integer = 1 To 12
            Db.Query("INSERT INTO tblKT_InvMonth (AgentCode, Nam, ThangCT, KhoaSo) VALUES (@p0, @p1, @p2, 0)", code, nam, m)
        Next
    End Sub

    <Test>
    Public Sub CloseAndReopenAMonth_AndTheMessagesForAMonthAlreadySo()
        Dim code As String = Db.Unique("K")
        AddYear(code, 2030) : AddYear(code, 2031)
        Dim f As frmDongMoKyKT = Ui.Open(New frmDongMoKyKT(Db.UserWithRights("03.02"), "03.02", Db.AgentList(code)))
        Try
            Assert.AreEqual("2031", f.cboNam.Text)
            Assert.AreEqual(12, f.fps_Sheet1.RowCount)
            Ui.Clear()
            f.fps_Sheet1.SetActiveCell(2, 0)
            Ui.Click(f.btnKhoaSo)
            Assert.AreEqual("Khóa sổ tháng [3/2031] thành công!", Ui.LastMessage)
            Assert.AreEqual(1, CInt(Db.Scalar("SELECT KhoaSo FROM tblKT_InvMonth WHERE AgentCode=@p0 AND Nam=2031 AND ThangCT=3", code)))
            Assert.AreEqual("Đã khóa sổ", f.fps_Sheet1.GetText(2, 1))
            Ui.Click(f.btnKhoaSo)
            Assert.AreEqual("Tháng [3/2031] đã khóa sổ!", Ui.LastMessage)
            Ui.Click(f.btnMoSo)
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT KhoaSo FROM tblKT_InvMonth WHERE AgentCode=@p0 AND Nam=2031 AND ThangCT=3", code)))
            Ui.Click(f.btnMoSo)
            Assert.AreEqual("Tháng [3/2031] chưa khóa sổ!", Ui.LastMessage)
            f.cboNam.SelectedIndex = 1
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT SUM(KhoaSo) FROM tblKT_InvMonth WHERE AgentCode=@p0", code)))
            Assert.AreEqual("Chưa khóa sổ", f.fps_Sheet1.GetText(0, 1))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub NoWorkingYear_SaysSo_AndNoRightLeavesTheButtonsOff()
        Ui.Clear()
        Dim f As frmDongMoKyKT = Ui.Open(New frmDongMoKyKT("NOBODY", "03.02", Db.AgentList(Db.Unique("K"))))
        Try
            Assert.AreEqual("Chưa tạo năm làm việc!", Ui.LastMessage)
            Assert.IsFalse(f.btnKhoaSo.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
