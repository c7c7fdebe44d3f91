' The currency picker (051) as its callers open it: New frmCurrenciesView(code), ShowDialog, MATIEN/TENTIEN.
Imports obvezo.CurrenciesView

<TestFixture>
Public Class Part051
    <Test>
    Public Sub PicksTheRowTheUserFindsAmongThoseMatchingTheCode()
        Dim p As String = Db.Unique("P")
        ' Two currencies share the prefix p and a third has a different code, so the code filter
        ' lists only the two.
        Db.Query("INSERT INTO tblRC_Currencies (CODE, MEANING) VALUES (@p0, @p1), (@p2, @p3), (@p4, @p5)", p & "A", "Tiền " & p & "A", p & "B", "Tiền " & p & "B", Db.Unique("Z"), "Khác")
        Ui.Clear()
        ' The form gets the prefix. The OnDialog handler runs against it while ShowDialog keeps it
        ' open.
        Dim f As New frmCurrenciesView(p)
        Ui.OnDialog(Of frmCurrenciesView)(Sub(d)
                                              Assert.AreEqual(2, d.fps_Sheet1.RowCount)
                                              ' The focus goes to txtTen before the typing, and
                                              ' typing B's meaning there locates B's row. btnChon
                                              ' then returns that row through MATIEN and TENTIEN.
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
        ' This counts every currency that has a code, so it can be compared with the unfiltered
        ' list.
        Dim all As Integer = CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_Currencies WHERE CODE IS NOT NULL"))
        Dim f As New frmCurrenciesView(p)
        Ui.OnDialog(Of frmCurrenciesView)(Sub(d)
                                              Assert.AreEqual(1, d.fps_Sheet1.RowCount)
                                              ' Ticking chkShowAll drops the code filter, and
                                              ' every currency with a code is listed.
                                              d.chkShowAll.Checked = True
                                              Assert.AreEqual(all, d.fps_Sheet1.RowCount)
                                              ' btnThoat closes the form without a choice, so
                                              ' MATIEN stays Nothing.
                                              Ui.Click(d.btnThoat)
                                          End Sub)
        f.ShowDialog()
        Assert.IsNull(f.MATIEN)
    End Sub

    <Test>
    Public Sub ReturnsCodeAndMeaningToItsCallers059And005()
        Dim p As String = Db.Unique("K")
        Db.Query("INSERT INTO tblRC_Currencies (CODE, MEANING) VALUES (@p0, @p1)", p & "X", "Tiền " & p)
        ' Each caller is built by a factory so that it is fresh. Both callers hold a txtMaTien box
        ' that is sent to the picker.
        Dim callers As Func(Of Form)() = {Function() New obvezo.DM_Tygia.frmUpdate(-1, "TEST"), Function() New obvezo.DM_BangGia.frmThemSuaCha(-1, Db.AgentList())}
        For Each make As Func(Of Form) In callers
            Dim c As Form = make(), code As TextBox = CType(c.Controls.Find("txtMaTien", True)(0), TextBox)
            Try
                Ui.Open(c)
                code.Text = p
                ' The handler accepts the picker's current row. p & "X" is the only currency
                ' inserted here under p.
                Ui.OnDialog(Of frmCurrenciesView)(Sub(d) Ui.Click(d.btnChon))
                ' The callers name their controls differently: frmUpdate uses btnTenTien and
                ' txtTenTien, the other uses btnTien and txtLoaiTien.
                Ui.Click(CType(c.Controls.Find(If(TypeOf c Is obvezo.DM_Tygia.frmUpdate, "btnTenTien", "btnTien"), True)(0), Button))
                ' The partial code p typed into the box is replaced by the full code that was
                ' picked.
                Assert.AreEqual(p & "X", code.Text)
                Assert.AreEqual("Tiền " & p, c.Controls.Find(If(TypeOf c Is obvezo.DM_Tygia.frmUpdate, "txtTenTien", "txtLoaiTien"), True)(0).Text)
            Finally
                c.Close()
            End Try
        Next
    End Sub
End Class
