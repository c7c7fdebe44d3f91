' Agent details (007) through frmMainAgentConfig as DoProg opens it (menu 09.06, "client").
Imports obvezo.AgentConfig

<TestFixture>
Public Class Part007
    <Test>
    Public Sub FindAndEditAgentWithLogo()
        ' The logo path is a temporary file name with ".png" appended, and the image is written to
        ' that path below. Both T07 and T08 are prepared as agents, and the form lists them both.
        Dim agents As String = Db.AgentList("T07"), logo As String = IO.Path.GetTempFileName() & ".png"
        Db.AgentList("T08")
        ' A 4×4 bitmap saved as PNG gives a small real image file, so the LOGO column gets
        ' non-empty bytes.
        Using b As New Bitmap(4, 4)
            b.Save(logo, Imaging.ImageFormat.Png)
        End Using
        Ui.Clear()
        ' The agents are passed as a quoted, parenthesised list and the mode is "client". In this
        ' mode the add, delete and config buttons are expected to be hidden.
        Dim f As frmMainAgentConfig = Ui.Open(New frmMainAgentConfig(Db.UserWithRights("09.06"), "09.06", "('T07','T08')", "client"))
        Try
            Assert.IsFalse(f.btnThem.Visible Or f.btnXoa.Visible Or f.btnConfig.Visible)
            ' Focusing txtMaDL and typing T08, then pumping, should move the active row to the
            ' matching agent.
            f.txtMaDL.Focus() : f.txtMaDL.Text = "T08" : Ui.Pump()
            Assert.AreEqual("T08", f.fps_Sheet1.GetText(f.fps_Sheet1.ActiveRowIndex, 0))
            ' T07 is picked before btnSua so that the edit applies to T07 rather than to T08.
            Part030.Pick(f.fps_Sheet1, 0, "T07")
            Ui.OnDialog(Of frmAddNew)(Sub(d)
                                          ' An empty name is refused first. Then the name, the
                                          ' superior details, the function, the type and the logo
                                          ' are all filled before saving again.
                                          d.txtName.Text = "" : Ui.Click(d.btnGhi)
                                          d.txtName.Text = "Đại lý Hà Nội" : d.txtSuperiorName.Text = "Công ty mẹ" : d.txtSuperiorVATCode.Text = "0101"
                                          d.txtFunction.Text = "BSP" : d.txtAGEType.Text = "A" : d.picLogo.Image = Image.FromFile(logo)
                                          Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.Click(f.btnSua)
            Assert.AreEqual({"Name không được trống ", "Cập nhật thông tin Đại lý thành công!"}, Ui.Messages.ToArray())
            Dim row As DataRow = Db.Query("SELECT NAME, LOGO FROM tblRC_Agents WHERE CODE='T07'").Rows(0)
            Assert.AreEqual("Đại lý Hà Nội", row(0))
            ' A non-empty byte array shows that the picture set in the dialog was stored as the
            ' logo.
            Assert.IsNotEmpty(CType(row(1), Byte()))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AddedAgentShowsInTheList()
        Dim code As String = Db.Unique("A")
        Ui.Clear()
        ' In "server" mode btnThem is usable, and a new agent is added with a unique code.
        Dim f As frmMainAgentConfig = Ui.Open(New frmMainAgentConfig(Db.UserWithRights("09.06"), "09.06", Db.AgentList(), "server"))
        Try
            Ui.OnDialog(Of frmAddNew)(Sub(d)
                                          d.txtCode.Text = code : d.txtName.Text = "Đại lý " & code : d.txtSuperiorName.Text = "Công ty mẹ" : d.txtSuperiorVATCode.Text = "0101"
                                          d.txtFunction.Text = "BSP" : d.txtAGEType.Text = "A"
                                          Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Thêm mới Đại lý thành công!"}, Ui.Messages.ToArray())
            Assert.That(Part030.Pick(f.fps_Sheet1, 0, code), [Is].GreaterThanOrEqualTo(0))
        Finally
            f.Close()
            ' The agent is deleted in Finally, so it is removed even when an assertion fails.
            Db.Query("DELETE FROM tblRC_Agents WHERE CODE=@p0", code)
        End Try
    End Sub
End Class
