' Users (018) through frmUsers as DoProg opens it (menu 09.01.02).
Imports obvezo.Users

<TestFixture>
Public Class Part018
    ' Answers the InputBoxes the form asks next (plain Forms) with these texts, one each.
    Friend Shared Sub Type(ByVal ParamArray texts() As String)
        Dim q As New Queue(Of String)(texts), t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType() Is GetType(Form) AndAlso x.Visible)
                               If d Is Nothing Then Return
                               d.Controls.OfType(Of TextBox)().First().Text = q.Dequeue()
                               CType(d.AcceptButton, Button).PerformClick()
                               If q.Count = 0 Then t.Stop()
                           End Sub
        t.Start()
    End Sub

    <Test>
    Public Sub AddFindEditGroupPasswordAndDelete()
        Dim agents As String = Db.AgentList("T18"), u As String = Db.Unique("nv"), nv As String = Db.Unique("NV"), g As String = Db.Unique("Nhóm ")
        Db.Query("INSERT INTO tblNS_ChucVu (TenChucVu) VALUES (N'Nhân viên')")
        Db.Query("INSERT INTO tblNS_PhongBan (TenPhong) VALUES (N'Phòng vé')")
        ' The cross join with MAX takes the highest ID from each catalogue, so the employee points
        ' at the position and department just inserted when IDs grow.
        Db.Query("INSERT INTO tblNS_NhanVien (MaNhanVien, TenNhanVien, Agent_Code, ChucVuID, PhongBanID) SELECT @p0, @p1, 'T18', MAX(c.ID), MAX(p.ID) FROM tblNS_ChucVu c, tblNS_PhongBan p", nv, "Trần Thị " & nv)
        Db.Query("INSERT INTO tblHT_NhomQuyen (Ma, Ten, AgentCode) VALUES (@p0, @p0, 'T18')", g)
        Ui.Clear()
        Dim f As frmUsers = Ui.Open(New frmUsers(agents, "TEST"))
        Try
            ' These handlers are set up before btnMoi is clicked. The employee list comes first:
            ' its handler prepares the handler for the new-user dialog, then picks the employee by
            ' code in column 3 and selects it.
            Ui.OnDialog(Of frmView)(Sub(v)
                                        Ui.OnDialog(Of frmUserNew)(Sub(d)
                                                                       ' The first save has passwords differing in their
                                                                       ' last letter and is refused. The second save, with
                                                                       ' equal passwords, creates the user.
                                                                       d.txtTen.Text = u : d.txtMoTa.Text = "Bán vé" : d.txtPass1.Text = "abcde" : d.txtPass2.Text = "abcdf"
                                                                       Ui.Click(d.btnSave)
                                                                       d.txtPass2.Text = "abcde" : Ui.Click(d.btnSave)
                                                                   End Sub)
                                        Part030.Pick(v.fps_Sheet1, 3, nv)
                                        v.btnSelect.PerformClick()
                                    End Sub)
            Ui.Click(f.btnMoi)
            ' The mismatch is the only message. The stored user carries the chosen employee's code
            ' and full name.
            Assert.AreEqual({"Mật khẩu nhập lại không khớp!"}, Ui.Messages.ToArray())
            Assert.AreEqual(nv, Db.Scalar("SELECT MaNhanVien FROM tblHT_NguoiDung WHERE Ten=@p0 AND AgentCode='T18' AND HoTen=@p1", u, "Trần Thị " & nv))

            ' Focus goes to the name box before typing, and the pump lets the typing move the
            ' grid's active row onto the user.
            f.txtTen.Focus() : f.txtTen.Text = u : Ui.Pump()
            Assert.AreEqual(u, f.fps_Sheet1.GetText(f.fps_Sheet1.ActiveRowIndex, 0))
            Ui.OnDialog(Of frmUserEdit)(Sub(d)
                                            ' On the second tab the group is added to the user.
                                            ' The first save, with an empty full name, is refused;
                                            ' the second sets a new name and the supervisor flag.
                                            d.TabControl1.SelectedIndex = 1 : Ui.Pump()
                                            Part030.Pick(d.fpsOUT_Sheet1, 0, g)
                                            Ui.Click(d.btnAddUser)
                                            d.txtHoTen.Text = "" : Ui.Click(d.btnSave)
                                            d.txtHoTen.Text = "Trần Thị Bình" : d.chkIsSupervisor.Checked = True : Ui.Click(d.btnSave)
                                        End Sub)
            Ui.Click(f.btnSua)
            Assert.AreEqual("Họ tên không được trống!", Ui.LastMessage)
            ' Selecting the group node lists only its members, so the single row shows the user
            ' under the new full name.
            f.tvwUserGroup.SelectedNode = f.tvwUserGroup.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = g) : Ui.Pump()
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual("Trần Thị Bình", f.fps_Sheet1.GetText(0, 1))

            Ui.Clear()
            Part030.Pick(f.fps_Sheet1, 0, u)
            ' Answers are queued before each click. The first pair differs and is refused; the
            ' second matches and is saved.
            Type("xyz12", "xyz13")
            Ui.Click(f.btnChangePass)
            Type("xyz12", "xyz12")
            Ui.Click(f.btnChangePass)
            Assert.AreEqual("Mật khẩu nhập lại không khớp với mật khẩu ban đầu!", Ui.Messages(1))
            Assert.AreEqual("Thay đổi mật khẩu thành công!", Ui.LastMessage)
            Dim row As DataRow = Db.Query("SELECT MatKhau, IsSupervisor FROM tblHT_NguoiDung WHERE Ten=@p0", u).Rows(0)
            ' The stored password must equal clsAlgorithm's EncryptString of the new password. The
            ' supervisor flag set in the edit dialog is stored as 1.
            Assert.AreEqual(New clsAlgorithm().EncryptString("xyz12"), row(0))
            Assert.AreEqual(1, row(1))

            Ui.Clear()
            Ui.Click(f.btnXoa)
            ' The confirmation names the user by the full name set in the edit. After it, no row
            ' of that login remains.
            Assert.AreEqual({"Bạn có chắc chắn xóa người dùng Trần Thị Bình không ?"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblHT_NguoiDung WHERE Ten=@p0", u))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub UserCannotDeleteHimself()
        Dim u As String = Part050.NewUser("T18")
        Ui.Clear()
        ' The second argument is the login of the user opening the form, the same user then picked
        ' for deletion.
        Dim f As frmUsers = Ui.Open(New frmUsers(Db.AgentList("T18"), u))
        Try
            Part030.Pick(f.fps_Sheet1, 0, u)
            Ui.Click(f.btnXoa)
            ' Deleting the current user is refused with a message naming that user, and the row
            ' stays.
            Assert.AreEqual({"Người dùng Nguyễn Văn An đang sử dụng. Không thể xóa được!"}, Ui.Messages.ToArray())
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblHT_NguoiDung WHERE Ten=@p0", u))
        Finally
            f.Close()
        End Try
    End Sub
End Class
