' Report list (001) through frmDM_HTBaoCao as DoProg opens it (menu 09.02).
Imports obvezo.DM_HTBaoCao

<TestFixture>
Public Class Part001
    ' Picks this file in the next open-file dialog, as a user types its name and clicks Open.
    Private Shared Sub PickFile(ByVal path As String)
        ' PickFile has to be called before the click that opens the dialog. That click blocks
        ' until the dialog closes, so only this timer's Tick, raised from the dialog's message
        ' loop every 100 ms, can reach the dialog.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' all is declared as Nothing first so the lambda can call itself.
                               ' It yields every descendant of a control, each one before its own
                               ' children.
                               Dim all As Func(Of Control, IEnumerable(Of Control)) = Nothing
                               all = Function(c) c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(all(x)))
                               ' Only visible forms are checked. If no DialogForm is open yet, the
                               ' timer keeps running and tries again on the next tick.
                               For Each d As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
                                   If d.GetType().Name <> "DialogForm" Then Continue For
                                   ' The last control whose type is exactly ComboBox, not a
                                   ' subclass, is taken as the file-name box. Last throws if the
                                   ' dialog has none.
                                   Dim box As ComboBox = all(d).OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox))
                                   ' The timer is stopped before the text is set and Open is
                                   ' clicked, so a later tick cannot act on this dialog or another
                                   ' one.
                                   t.Stop()
                                   box.Text = path
                                   ' First throws unless some button's text is exactly "Open".
                                   all(d).OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                   Return
                               Next
                           End Sub
        t.Start()
    End Sub

    <Test>
    Public Sub AddFindEditAndDeleteReport()
        ' src is a temp file with a lower-case .dll extension. target is the same name with .DLL
        ' in the test's base directory, where the assertions expect the report's copy to appear.
        Dim ma As String = Db.Unique("BC"), dll As String = Db.Unique("rpt"), src As String = IO.Path.Combine(IO.Path.GetTempPath(), dll & ".dll")
        ' Only the file's presence and name matter to the assertions; its two bytes are never
        ' checked.
        IO.File.WriteAllBytes(src, {77, 90})
        Dim target As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, dll & ".DLL")
        Ui.Clear()
        Dim f As frmDM_HTBaoCao = Ui.Open(New frmDM_HTBaoCao(Db.UserWithRights("09.02"), "09.02", Db.AgentList()))
        Try
            ' The handler is set before btnThem is clicked. It presses btnGhi three times: with
            ' empty fields, with code and name but no file, and after a file is picked. Each press
            ' yields one expected message, in that order.
            Ui.OnDialog(Of frmAddNew)(Sub(d)
                                          Ui.Click(d.btnGhi)
                                          d.txtMaBaoCao.Text = ma : d.txtTenBaoCao.Text = "Báo cáo " & ma
                                          PickFile(src)
                                          Ui.Click(d.btnOpenFile)
                                          Ui.Click(d.btnGhi)
                                          d.Close()
                                      End Sub)
            Ui.Click(f.btnThem)
            ' The three messages pair with the three btnGhi presses: the empty-code refusal, the
            ' refusal while no file is chosen, then success.
            Assert.AreEqual({"Mã báo cáo không được trống! ", " Trùng tên mã, tên báo cáo hoặc tên file ", "Thêm mới thành công ! "}, Ui.Messages.ToArray())
            Assert.IsTrue(IO.File.Exists(target))

            f.txtTKMaBaoCao.Text = ma : Ui.Click(f.btnTimKiem)
            ' A search by the unique code must leave exactly one row, and column 2 shows the file
            ' name without its extension.
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(dll, f.fps_Sheet1.GetText(0, 2))
            ' The expected messages below start with the edit's success, so the add step's
            ' messages must not remain.
            Ui.Clear()
            Part030.Pick(f.fps_Sheet1, 0, ma)
            Ui.OnDialog(Of frmAddNew)(Sub(d)
                                          d.txtTenBaoCao.Text = "Báo cáo sửa " & ma : Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.Click(f.btnSua)
            Assert.AreEqual("Báo cáo sửa " & ma, Db.Scalar("SELECT TENBAOCAO FROM tblHT_BaoCao WHERE MABAOCAO=@p0", ma))

            ' The grid is searched again after the edit, before row 0 is picked for deletion.
            f.txtTKMaBaoCao.Text = ma : Ui.Click(f.btnTimKiem)
            Part030.Pick(f.fps_Sheet1, 0, ma)
            Ui.Click(f.btnXoa)
            ' The delete confirmation names the report by its edited name.
            Assert.AreEqual({"Sửa thông tin thành công ", "Bạn có muốn xóa báo cáo [Báo cáo sửa " & ma & "] không ", "Xóa thành công ! "}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblHT_BaoCao WHERE MABAOCAO=@p0", ma))
            ' Deleting the report also removes its copy from the base directory.
            Assert.IsFalse(IO.File.Exists(target))
        Finally
            f.Close()
            ' Only src is removed here.
            IO.File.Delete(src)
        End Try
    End Sub
End Class
