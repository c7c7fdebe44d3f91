' 023: the financial reports a user's groups may run; a report is a plug-in DLL named by the list (menu 03.08).
Imports obvezo.BCKeToan

<TestFixture>
Public Class Part023
    <Test>
    Public Sub ListsTheGroupsReports_AndRunsThePlugIn()
        Dim user As String = Db.UserWithRights("03.08")
        Dim ma As String = Db.Unique("BC")
        Db.Query("INSERT INTO tblHT_BaoCao (MABAOCAO, TENBAOCAO, TENFILEDLL) VALUES (@p0, N'Chi tiết bán vé', 'obvezo.Report_CT_BANVE_HK')", ma)
        ' Only the first report is linked to group TESTS, which the listing expects among the
        ' user's groups. The second report is linked to no group and must not be listed.
        Db.Query("INSERT INTO tblHT_Nhom_BaoCao (NhomQuyenID, BaoCaoID) SELECT g.ID, b.ID FROM tblHT_NhomQuyen g, tblHT_BaoCao b WHERE g.Ma='TESTS' AND b.MABAOCAO=@p0", ma)
        Db.Query("INSERT INTO tblHT_BaoCao (MABAOCAO, TENBAOCAO, TENFILEDLL) VALUES (@p0, N'Không được xem', 'x')", ma & "X")
        Dim f As frmDSBC = Ui.Open(New frmDSBC(Db.AgentList(), user))
        Try
            ' Column 0 holds the report code; -1 means no row holds it.
            Dim r As Integer = Grid.Row(f, 0, ma)
            Assert.AreNotEqual(-1, r)
            Assert.AreEqual(-1, Grid.Row(f, 0, ma & "X"), "a report of no group of the user is not listed")
            Grid.Select(f, r)
            Dim opened As String = Nothing
            ' The handler records the type of the plug-in form that opens, then closes it so the
            ' Display click can return.
            Ui.OnDialog(Of obvezo.Report_CT_BANVE_HK.frmMain)(Sub(d)
                                                               opened = d.GetType().FullName
                                                               d.Close()
                                                           End Sub)
            ' The expected form's type lies under the name stored in TENFILEDLL for the selected
            ' report.
            Ui.Click(f.btnDisplay)
            Assert.AreEqual("obvezo.Report_CT_BANVE_HK.frmMain", opened)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
