<TestFixture>
Public Class ScratchX
    <Test>
    Public Sub S()
        Dim t As DataTable = Db.Query("SELECT TOP 3 MaKhachHang, NgaySinh, '1' + right(convert(nvarchar,NgaySinh,112),4) AS X, CASE WHEN '1' + right(convert(nvarchar,NgaySinh,112),4) between N'10101' AND N'10101' THEN 1 ELSE 0 END AS Y FROM tblKH_KhachHang WHERE NgaySinh IS NOT NULL")
        For Each r As DataRow In t.Rows
            TestContext.Progress.WriteLine(String.Join(" | ", r.ItemArray))
        Next
        Dim f = Ui.Open(New obvezo.QuanLiKhachHang.frmMainKH("TEST", "06.02", "('K42')"))
        TestContext.Progress.WriteLine("TU=" & Grid.Ctl(Of DateTimePicker)(f, "txtTKSNTu").Text & " DEN=" & Grid.Ctl(Of DateTimePicker)(f, "txtTKSNDen").Text)
        f.Close()
    End Sub
End Class
