' 026: summarise the accounting data per working day into balances, and view them (menu 03.07).
Imports obvezo.TongHop

<TestFixture>
Public Class Part026
    <Test>
    Public Sub SummariseDays_WritesBalances_ShownByTheViewer()
        Dim cust As String = Nothing, code As String = Part025.Sales(cust)
        ' These two rows are the working days the summary covers.
        Db.Query("INSERT INTO tblKT_InvDay (AGENT_CODE, INV_DATE) VALUES (@p0, @p1)", code, New Date(2031, 3, 5))
        Db.Query("INSERT INTO tblKT_InvDay (AGENT_CODE, INV_DATE) VALUES (@p0, @p1)", code, New Date(2031, 3, 6))
        Db.Query("INSERT INTO tblKT_HEADERS (AGT_CODE, SOCT, NGAYCT, MADT, LOAITIEN) VALUES (@p0, @p1, @p2, @p3, 'VND')", code, code, New Date(2031, 3, 5), cust)
        ' The line hangs off the header just inserted, found by SOCT, which is set to the agent
        ' code and is therefore unique: 500 debit on 131, 500 credit on 511.
        Db.Query("INSERT INTO tblKT_LINES (GLHEADER_ID, TK_NO, TK_CO, SOTIEN_NT, SOTIEN_VND) SELECT ID, '131', '511', 500, 500 FROM tblKT_HEADERS WHERE SOCT=@p0", code)
        Dim f As frmTongHop = Ui.Open(New frmTongHop("('" & code & "')"))
        Try
            ' Sales opened only March 2031 for this agent, and the year combo shows 2031.
            Assert.AreEqual("2031", f.cboNam.Text)
            ' The pickers get the current year, yet the balances checked below are dated 2031, the
            ' year in cboNam.
            f.dtTuNgay.Value = New Date(Today.Year, 3, 5) : f.dtDenNgay.Value = New Date(Today.Year, 3, 6)
            Ui.Clear()
            Ui.Click(f.btnTongHop)
            Assert.AreEqual("Tổng hợp dữ liệu thành công !", Ui.LastMessage)
            ' The 500 debit on 131 on the 5th is still the closing balance on the 6th; the credit
            ' side shows as −500 on 511.
            Assert.AreEqual(500, CDec(Db.Scalar("SELECT DU_CK FROM tblKT_BALANCES WHERE AGENT_CODE=@p0 AND MA_TK='131' AND TO_DATE=@p1", code, New Date(2031, 3, 6))))
            Assert.AreEqual(-500, CDec(Db.Scalar("SELECT DU_CK FROM tblKT_BALANCES WHERE AGENT_CODE=@p0 AND MA_TK='511' AND TO_DATE=@p1", code, New Date(2031, 3, 5))))
            Dim shown As Integer = -1
            Ui.OnDialog(Of frmViewBalances)(Sub(v)
                                                v.txtMaDT.Text = cust
                                                Ui.Click(v.btnLoc)
                                                shown = v.fps_Sheet1.RowCount
                                                v.Close()
                                            End Sub)
            Ui.Click(f.btnView)
            ' Four rows equals the two accounts times the two working days, filtered to this
            ' customer by txtMaDT.
            Assert.AreEqual(4, shown)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub ClosedMonthOrNoWorkingYear_IsRefused()
        Dim cust As String = Nothing, code As String = Part025.Sales(cust)
        Db.Query("UPDATE tblKT_InvMonth SET KhoaSo=1 WHERE AgentCode=@p0", code)
        Dim f As frmTongHop = Ui.Open(New frmTongHop("('" & code & "')"))
        Try
            f.dtTuNgay.Value = New Date(Today.Year, 3, 5) : f.dtDenNgay.Value = New Date(Today.Year, 3, 6)
            Ui.Clear()
            Ui.Click(f.btnTongHop)
            ' With March closed, the summary is refused before any balance is written.
            Assert.AreEqual("Tồn tại tháng đã khóa sổ. Không tổng hợp được!", Ui.LastMessage)
        Finally
            f.Dispose()
        End Try
        Ui.Clear()
        ' An agent with no open month gets the no-working-year message while the form opens, so
        ' the form is disposed at once.
        Ui.Open(New frmTongHop(Db.AgentList(Db.Unique("S")))).Dispose()
        Assert.AreEqual("Chưa tạo năm làm việc. Không thể tổng hợp!", Ui.LastMessage)
    End Sub
End Class
