' The connection settings (071, obvezo.CauHinh.frmMain) as Sub Main and menu 09.04 open it.
<TestFixture>
Public Class Part071
    <Test>
    Public Sub Settings_ShowTheStoredValues_AndGhiWritesThemEncrypted()
        ' The settings file is read whole here and written back in Finally, so the changed
        ' database name does not outlive the test.
        Dim file As String = AppDomain.CurrentDomain.BaseDirectory & "DatabaseInfo.xml", saved As Byte() = IO.File.ReadAllBytes(file)
        Try
            Dim f As obvezo.CauHinh.frmMain = Ui.Open(New obvezo.CauHinh.frmMain())
            Assert.AreEqual("127.0.0.1,14330", f.txtServer.Text)
            f.txtDatabase.Text = "khongco"
            Ui.Click(f.btnGhi)
            Assert.AreEqual(DialogResult.OK, f.DialogResult)
            ' IsCorrectConfiguration follows the saved settings, so it is false until the name is
            ' set back to obvezo.
            Assert.IsFalse(clsDAL.IsCorrectConfiguration(), "a database that is not there does not connect")
            StringAssert.DoesNotContain("khongco", IO.File.ReadAllText(file))
            f.Dispose()
            ' A new form reads the file again. The stored name comes back even though the file's
            ' text does not contain it.
            f = Ui.Open(New obvezo.CauHinh.frmMain())
            Assert.AreEqual("khongco", f.txtDatabase.Text)
            f.txtDatabase.Text = "obvezo"
            Ui.Click(f.btnGhi)
            Assert.IsTrue(clsDAL.IsCorrectConfiguration())
            f.Dispose()
        Finally
            IO.File.WriteAllBytes(file, saved)
        End Try
    End Sub
End Class
