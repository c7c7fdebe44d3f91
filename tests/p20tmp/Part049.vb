' 049: detailed sale / refund statement of the ticked customers (menu 02.04; also the 03.08 plug-in, see Part023).
Imports obvezo.Report_CT_BANVE_HK

<TestFixture>
Public Class Part049
    ''' <summary>An agent with a customer, a sale and a refund of March 2031 in the provider data, and a user who is its employee.</summary>
    Public Shared Function Sales(ByRef cust As String, ByRef user As String) As String
        Dim code As String = Db.Unique("P")
        cust = Db.Unique("KH") : user = Db.Unique("U")
        Db.AgentList(code)
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, Agent_Code) VALUES (@p0, @p1, @p2)", cust, "Khách " & cust, code)
        Db.Query("INSERT INTO tblNS_NhanVien (MaNhanVien, TenNhanVien, Agent_Code) VALUES (@p0, N'Lê Lập', @p1)", user, code)
        Db.Query("INSERT INTO tblHT_NguoiDung (Ten, MaNhanVien, AgentCode, TrangThai) VALUES (@p0, @p0, @p1, 1)", user, code)
        For Each t As String In {"S", "R"}
            Db.Query("INSERT INTO tblRC_Auditors_Provider (TKT_NO, TKT_TYPE, ISS_AGENT3, ISS_DATE, CUST_CODE, CUST_NAME, FARE, FARE_CURR, FARE_BSR, NET_VND) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 100, 'USD', 1, 2000)",
                     Db.Unique("738"), t, code, New Date(2031, 3, 5), cust, "Khách " & cust)
        Next
        Return code
    End Function

    <Test>
    Public Sub StatementOfTheTickedCustomers_AndNoneTickedIsRefused()
        Dim cust As String = Nothing, user As String = Nothing, code As String = Sales(cust, user)
        Dim f As frmMain = Ui.Open(New frmMain("('" & code & "')", user))
        Try
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            f.DTPKFirst.Value = New Date(2031, 3, 1) : f.DTPKenddate.Value = New Date(2031, 3, 31)
            Ui.Clear()
            Ui.Click(f.btnhienthi)
            Assert.AreEqual("Hãy chọn khách hàng cần thông báo nợ!", Ui.LastMessage)
            f.chkCheckALL.Checked = True
            Dim r = Grid.Printed(Of frmCRVReport)(f, "btnhienthi")
            Assert.IsNotNull(r, String.Join("|", Ui.Messages))
            Dim rows As DataTable = CType(r.DataSource, DataTable)
            Assert.AreEqual(2, rows.Rows.Count)
            Assert.AreEqual(-100, CDec(rows.Select("TKT_TYPE='R'")(0)("FARE")), "a refund is negated")
            Assert.AreEqual("Lê Lập", Grid.Param(r, "nguoilap"))
            Assert.AreEqual("01/03/2031", Grid.Param(r, "tungay"))
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
