' 025: summarise ticket sales per day into interface entries and post them (menu 03.06).
Imports obvezo.TongHopDLBanVe

<TestFixture>
Public Class Part025
    ''' <summary>An agent with a customer, a sale on each of two days of March 2031, voucher type TBV and that month open.</summary>
    Public Shared Function Sales(ByRef cust As String) As String
        ' The agent code is unique per call, so every test that uses Sales works on its own agent.
        Dim code As String = Db.Unique("S")
        cust = Db.Unique("KH")
        Db.AgentList(code)
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, Agent_Code) VALUES (@p0, @p1, @p2)", cust, "Khách " & cust, code)
        ' Voucher type TBV carries debit account 131 and credit account 511 for this agent.
        Db.Query("INSERT INTO tblKT_LoaiCT (AgentCode, MaLoaiCT, TenLoaiCT, tkno, tkco) VALUES (@p0, 'TBV', N'Bán vé', '131', '511')", code)
        ' KhoaSo 0 leaves March 2031 open; the tests that want it closed set KhoaSo to 1
        ' afterwards.
        Db.Query("INSERT INTO tblKT_InvMonth (AgentCode, Nam, ThangCT, KhoaSo) VALUES (@p0, 2031, 3, 0)", code)
        For d As Integer = 5 To 6
            ' NET_VND is d*100, so the sale on the 5th is 500 and the one on the 6th is 600, 1100
            ' in all. STA_POST '00' marks them as not yet summarised.
            Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, CUST_CODE, PROVIDER_CODE, TKT_NO, TKT_TYPE, ISS_DATE, NET_VND, STA_POST) VALUES (@p0, @p1, 'VN', @p2, 'S', @p3, @p4, '00')",
                     code, cust, Db.Unique("738"), New Date(2031, 3, d), d * 100)
        Next
        Return code
    End Function

    Private Shared Sub Summarise(ByVal f As frmMain)
        Ui.OnDialog(Of Frm_TongHop)(Sub(d)
                                        d.txtFirstDate.Value = New Date(2031, 3, 5)
                                        d.txtEndDate.Value = New Date(2031, 3, 6)
                                        Ui.Click(d.btnTongHop)
                                        If d.Visible Then d.Close()
                                    End Sub)
        Ui.Click(f.btnTongHop)
    End Sub

    <Test>
    Public Sub SummariseThenPostTheTickedEntries()
        Dim cust As String = Nothing, code As String = Sales(cust)
        ' The third argument is a parenthesised, quoted agent list built by concatenation, e.g.
        ' ('S…'), so the form is limited to this test's agent.
        Dim f As frmMain = Ui.Open(New frmMain(Db.UserWithRights("03.06"), "03.06", "('" & code & "')"))
        Try
            Ui.Clear()
            Summarise(f)
            Assert.AreEqual("Tổng hợp dữ liệu xong", Ui.LastMessage)
            ' 500 + 600 = 1100: both days' sales become unposted TBV interface entries (STA_POST
            ' '0').
            Assert.AreEqual(1100, CDec(Db.Scalar("SELECT SUM(SOTIEN) FROM tblKT_InterFaces WHERE AGENT_CODE=@p0 AND LOAICT='TBV' AND STA_POST='0'", code)))
            ' A whole-month range lists both daily entries.
            f.txtFirstDate.Value = New Date(2031, 3, 1) : f.txtEndDate.Value = New Date(2031, 3, 31)
            Ui.Click(f.btnSearch)
            ' The grid's dates read back as text in the machine's format, which the code takes for dd/MM/yyyy.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            Assert.AreEqual(2, f.fps_Sheet1.RowCount, "listed")
            ' CheckBox1 ticks the listed entries, so btnTaoketchuyen posts both of them.
            f.CheckBox1.Checked = True
            Ui.Click(f.btnTaoketchuyen)
            Assert.AreEqual(2, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_InterFaces WHERE AGENT_CODE=@p0 AND STA_POST='1'", code)))
            ' Posting creates one header per entry for the customer, so two entries give two
            ' headers.
            Assert.AreEqual(2, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_HEADERS WHERE AGT_CODE=@p0 AND MADT=@p1", code, cust)))
            Assert.AreEqual("1", f.fps_Sheet1.GetText(0, 9), "posted rows show as posted")
        Finally
            ' The culture is reset to the invariant culture, not to whatever it was before the
            ' test.
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub ClosedDecember_IsLeftOut_WhenTheRangeEndsInJanuary()
        Dim cust As String = Nothing, code As String = Sales(cust)
        ' December 2030 is marked closed, while January 2031 gets no tblKT_InvMonth row at all.
        Db.Query("INSERT INTO tblKT_InvMonth (AgentCode, Nam, ThangCT, KhoaSo) VALUES (@p0, 2030, 12, 1)", code)
        ' 700 on each side of the year end, and both fall inside the 1 Dec – 2 Jan range; the
        ' March sales from Sales fall outside it.
        For Each d As Date In {New Date(2030, 12, 30), New Date(2031, 1, 2)}
            Db.Query("INSERT INTO tblRC_Auditors (AGENT_CODE, CUST_CODE, PROVIDER_CODE, TKT_NO, TKT_TYPE, ISS_DATE, NET_VND, STA_POST) VALUES (@p0, @p1, 'VN', @p2, 'S', @p3, 700, '00')",
                     code, cust, Db.Unique("738"), d)
        Next
        Dim f As frmMain = Ui.Open(New frmMain(Db.UserWithRights("03.06"), "03.06", "('" & code & "')"))
        Try
            Ui.Clear()
            Ui.OnDialog(Of Frm_TongHop)(Sub(d)
                                            d.txtFirstDate.Value = New Date(2030, 12, 1)
                                            d.txtEndDate.Value = New Date(2031, 1, 2)
                                            Ui.Click(d.btnTongHop)
                                            If d.Visible Then d.Close()
                                        End Sub)
            Ui.Click(f.btnTongHop)
            ' December is reported as already summarised and is skipped, and the run still
            ' finishes with the done message.
            Assert.AreEqual({"Tháng 12 đã tổng hợp dữ liệu!", "Tổng hợp dữ liệu xong"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_InterFaces WHERE AGENT_CODE=@p0 AND NGAYCT < @p1", code, New Date(2031, 1, 1))), "the closed month")
            ' Only the 2 January sale is summarised, so the total is 700 even though January has
            ' no month row.
            Assert.AreEqual(700, CDec(Db.Scalar("SELECT SUM(SOTIEN) FROM tblKT_InterFaces WHERE AGENT_CODE=@p0", code)))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub ClosedMonthOrInvertedDates_AreRefused()
        Dim cust As String = Nothing, code As String = Sales(cust)
        ' Every month of this agent is closed, which here means only March 2031.
        Db.Query("UPDATE tblKT_InvMonth SET KhoaSo=1 WHERE AgentCode=@p0", code)
        Dim f As frmMain = Ui.Open(New frmMain(Db.UserWithRights("03.06"), "03.06", "('" & code & "')"))
        Try
            Ui.Clear()
            Summarise(f)
            Assert.AreEqual("Tháng 3 đã tổng hợp dữ liệu!", Ui.LastMessage)
            ' The refused summary writes no interface entries.
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKT_InterFaces WHERE AGENT_CODE=@p0", code)))
            ' A start date after the end date is refused when searching.
            f.txtFirstDate.Value = New Date(2031, 3, 6) : f.txtEndDate.Value = New Date(2031, 3, 5)
            Ui.Click(f.btnSearch)
            StringAssert.Contains("Ngày bắt đầu phải nhỏ hơn hoặc bằng ngày kết thúc", Ui.LastMessage)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
