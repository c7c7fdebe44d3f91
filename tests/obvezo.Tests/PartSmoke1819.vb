<TestFixture>
Public Class PartSmoke1819
    <Test>
    Public Sub Dbg()
        Ui.Clear()
        Dim f As New obvezo.ThongKeDoanhSo.frmMain("TEST", "06.07", "('A52')")
        Ui.Open(f)
        Console.WriteLine("TEXT [" & f.dtTuNgay.Text & "] [" & f.dtDenNgay.Text & "] " & String.Join("|", Ui.Messages))
        Console.WriteLine(Db.Scalar("SELECT '1' + right(convert(nvarchar,CAST('1990-06-15' AS datetime),112),4)"))
        Console.WriteLine(Db.Scalar("SELECT COUNT(*) FROM tblKH_FFPInfo WHERE Agent_Code=N'A52' AND '1' + right(convert(nvarchar,NgaySinh,112),4) between N'10101' AND N'11231'"))
        f.Close()
    End Sub
End Class
