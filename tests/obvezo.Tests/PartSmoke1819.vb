<TestFixture>
Public Class PartSmoke1819
    <Test>
    Public Sub OpenAll()
        Dim a As String = Db.AgentList(), u As String = Db.UserWithRights("06.03", "06.04", "06.07", "06.08", "02.00", "02.01", "02.02", "02.03")
        Ui.Clear()
        For Each mk As Func(Of Form) In New Func(Of Form)() {
            Function() New obvezo.HopDong.frmMainHopDong(u, "06.03", a),
            Function() New obvezo.RCNetComm.frmMainNetComm(u, "06.04"),
            Function() New obvezo.ThongKeDoanhSo.frmMain(u, "06.07", a),
            Function() New obvezo.KH_TLHoaHong.frmMain(u, "06.08", a),
            Function() New obvezo.ImportOtherAirlines.frmMain(u, "02.00", a),
            Function() New obvezo.ImportFileTxtData.frmImportData(u, "02.01", a),
            Function() New obvezo.Update_TicketInfo_Provider.frmMain(u, "02.02", a),
            Function() New obvezo.BC_ChenhLech_DLHK.frmMainKiemTra(u, "02.03", a, False)}
            Dim f As Form = Nothing
            Try
                f = Ui.Open(mk())
                Console.WriteLine("OPENED " & f.GetType().FullName & " msgs=" & String.Join("|", Ui.Messages))
            Catch ex As Exception
                Console.WriteLine("FAIL " & ex.ToString())
            Finally
                If f IsNot Nothing Then f.Close()
            End Try
            Ui.Clear()
        Next
    End Sub
End Class
