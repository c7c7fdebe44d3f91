' The currency picker (051) as its callers open it: New frmCurrenciesView(code), ShowDialog, MATIEN/TENTIEN.
Imports obvezo.CurrenciesView

<TestFixture>
Public Class Part051
    <Test>
    Public Sub PicksTheRowTheUserFindsAmongThoseMatchingTheCode()
        Dim p As String = Db.Unique("P")
        Db.Query("INSERT INTO tblRC_Currencies (CODE, MEANING) VALUES (@p0, @p1), (@p2, @p3), (@p4, @p5)", p & "A", "Tiền " & p & "A", p & "B", "Tiền " & p & "B", Db.Unique("Z"), "Khác")
        Ui.Clear()
        Dim f As New frmCurrenciesView(p)
        Part030.OnDialog(Of frmCurrenciesView)(Sub(d)
                                              Assert.AreEqual(2, d.fps_Sheet1.RowCount)
                                              d.txtTen.Focus()
                                              d.txtTen.Text = "Tiền " & p & "B"
                                              Ui.Click(d.btnChon)
                                          End Sub)
        f.ShowDialog()
        Assert.AreEqual(p & "B", f.MATIEN)
        Assert.AreEqual("Tiền " & p & "B", f.TENTIEN)
        Assert.IsEmpty(Ui.Messages)
    End Sub

    <Test>
    Public Sub ShowAllDropsTheCodeFilterAndThoatReturnsNothing()
        Dim p As String = Db.Unique("S")
        Db.Query("INSERT INTO tblRC_Currencies (CODE, MEANING) VALUES (@p0, @p1)", p, "Tiền " & p)
        Dim all As Integer = CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_Currencies WHERE CODE IS NOT NULL"))
        Dim f As New frmCurrenciesView(p)
        Part030.OnDialog(Of frmCurrenciesView)(Sub(d)
                                              Assert.AreEqual(1, d.fps_Sheet1.RowCount)
                                              d.chkShowAll.Checked = True
                                              Assert.AreEqual(all, d.fps_Sheet1.RowCount)
                                              Ui.Click(d.btnThoat)
                                          End Sub)
        f.ShowDialog()
        Assert.IsNull(f.MATIEN)
    End Sub
End Class
