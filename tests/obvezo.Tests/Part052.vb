' Frequent-flyer sales statistics (052) through frmMain as DoProg opens it (menu 06.07).
Imports obvezo.ThongKeDoanhSo

<TestFixture>
Public Class Part052
    <Test>
    Public Sub ListTickComputeAndPrintSales()
        Dim a As String = Db.AgentList("A52"), k As String = Db.Unique("F"), nv As String = Db.Unique("NV")
        ' The user with right 06.07 is bound to this A52 employee, so the report's nguoilap comes
        ' out as Lê Văn followed by nv.
        Db.Query("INSERT INTO tblNS_NhanVien (MaNhanVien, TenNhanVien, Agent_Code) VALUES (@p0, N'Lê Văn ' + @p0, 'A52')", nv)
        Db.Query("UPDATE tblHT_NguoiDung SET MaNhanVien = @p0, AgentCode = 'A52' WHERE Ten = @p1", nv, Db.UserWithRights("06.07"))
        ' The second member was born on 31 December: the birthday range of a new form reaches the end of the year.
        Db.Query("INSERT INTO tblKH_FFPInfo (MaKhachHang, TenKhachHang, NgaySinh, Agent_Code) VALUES (@p0, N'Bà ' + @p0, '1990-06-15', 'A52'), (@p0 + 'B', N'Ông ' + @p0, '1985-12-31', 'A52')", k)
        ' Four sales are inserted: k gets 1,000,000 and 2,000,000 today, k & "B" gets 500,000
        ' today, and k gets 700,000 dated two years back.
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, ISS_DATE, NET_VND) VALUES ('A52', @p0 + '1', 'S', @p1, 1000000), ('A52', @p0 + '2', 'S', @p1, 2000000), ('A52', @p0 + '3', 'S', @p1, 500000), ('A52', @p0 + '4', 'S', @p2, 700000)", k, Today, Today.AddYears(-2))
        Db.Query("INSERT INTO tblKH_FFPInfo_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, FFPCODE) VALUES ('A52', @p0 + '1', 'S', @p0), ('A52', @p0 + '2', 'S', @p0), ('A52', @p0 + '3', 'S', @p0 + 'B'), ('A52', @p0 + '4', 'S', @p0)", k)
        Ui.Clear()
        Dim f As frmMain = Ui.Open(New frmMain("TEST", "06.07", a))
        Try
            ' Printing before any list is shown is refused with the no-data message.
            Ui.Click(f.btnPrint)
            Assert.AreEqual("Không có dữ liệu để in. Hãy kiểm tra lại! ", Ui.LastMessage)
            f.txtMaKH.Text = k
            Ui.Click(f.btnTimKiem)
            ' Searching k finds both members, with k & "B" in row 1.
            Assert.AreEqual({2, k & "B"}, {f.fps_Sheet1.RowCount, f.fps_Sheet1.GetText(1, 1)})
            f.dtDen.Value = Today
            ' This unticks row 1 (k & "B"), so the detail holds only k.
            f.fps_Sheet1.SetValue(1, 3, 0)
            Ui.Click(f.btnChiTiet)
            ' k counts tickets 1 and 2, which makes 1,000,000 + 2,000,000 = 3,000,000. The sale
            ' from two years back is not counted.
            Assert.AreEqual({1, k, "2", "3000000"}, {f.fpsChiTiet_Sheet1.RowCount, f.fpsChiTiet_Sheet1.GetText(0, 0), f.fpsChiTiet_Sheet1.GetText(0, 5), CDec(f.fpsChiTiet_Sheet1.GetValue(0, 6)).ToString("0")})

            Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument = Grid.Printed(Of frmIn)(f, "btnPrint")
            ' Only the one ticked member reaches the report.
            Assert.AreEqual(1, CType(r.DataSource, DataTable).Rows.Count)
            Assert.AreEqual({"Lê Văn " & nv, Today, "Đại lý A52"}, {Grid.Param(r, "nguoilap"), Grid.Param(r, "denngay"), Grid.Param(r, "TenDaily")})

            ' k & "X" matches no member. A check-all on the empty list then gives the empty-list
            ' message.
            f.txtMaKH.Text = k & "X"
            Ui.Click(f.btnTimKiem)
            ' Raising OnClick through Part058.Raise acts like a user click on the box.
            Part058.Raise(f.chkCheckAll, "OnClick", EventArgs.Empty)
            Assert.AreEqual("Không có khách hàng nào trong danh sách. Hãy kiểm tra lại!", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub StatisticsBesideATicketLinkedWithAnEmptyCode()
        Dim a As String = Db.AgentList("A52"), k As String = Db.Unique("F")
        Db.Query("INSERT INTO tblKH_FFPInfo (MaKhachHang, TenKhachHang, NgaySinh, Agent_Code) VALUES (@p0, N'Bà ' + @p0, '1990-06-15', 'A52')", k)
        ' Both tickets are today's sales for A52, so only their FFP links tell them apart.
        Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, ISS_DATE, NET_VND) VALUES ('A52', @p0 + '1', 'S', @p1, 1000000), ('A52', @p0 + '2', 'S', @p1, 2000000)", k, Today)
        ' 07.05 links a ticket saved with an empty FFP code box to the code ''.
        Db.Query("INSERT INTO tblKH_FFPInfo_Auditors (AGENT_CODE, TKT_NO, TKT_TYPE, FFPCODE) VALUES ('A52', @p0 + '1', 'S', @p0), ('A52', @p0 + '2', 'S', '')", k)
        Ui.Clear()
        Dim f As frmMain = Ui.Open(New frmMain("TEST", "06.07", a))
        Try
            f.txtMaKH.Text = k
            Ui.Click(f.btnTimKiem)
            f.dtDen.Value = Today
            Ui.Click(f.btnChiTiet)
            ' The messages are joined into the failure text so that any unexpected one is shown.
            Assert.AreEqual(0, Ui.Messages.Count, String.Join(" | ", Ui.Messages))
            ' Only k is listed, with one ticket. The ticket linked to the empty code is left out
            ' and raises no error.
            Assert.AreEqual({1, k, "1"}, {f.fpsChiTiet_Sheet1.RowCount, f.fpsChiTiet_Sheet1.GetText(0, 0), f.fpsChiTiet_Sheet1.GetText(0, 5)})
        Finally
            f.Close()
        End Try
    End Sub
End Class
