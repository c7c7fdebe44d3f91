' User groups (050) through frmUserGroup as DoProg opens it (menu 09.01.01).
Imports obvezo.UserGroup

<TestFixture>
Public Class Part050
    ''' <summary>
    ''' NewUser adds a user of the given agent, with TrangThai 0, IsSupervisor 1 and the password
    ''' abcde encrypted by clsAlgorithm, and returns its Ten. This file gives it no rights, and
    ''' Part053 relies on that to test a user who cannot save.
    ''' </summary>
    Friend Shared Function NewUser(ByVal agent As String) As String
        Dim u As String = Db.Unique("ND")
        Db.Query("INSERT INTO tblHT_NguoiDung (Ten, HoTen, MoTa, MatKhau, TrangThai, IsSupervisor, AgentCode) VALUES (@p0, N'Nguyễn Văn An', N'Bán vé', @p1, 0, 1, @p2)", u, New clsAlgorithm().EncryptString("abcde"), agent)
        Return u
    End Function

    <Test>
    Public Sub GroupGrantsRightsUsersAndReports()
        Dim agents As String = Db.AgentList("T50"), u As String = NewUser("T50"), rpt As String = Db.Unique("BC"), ma As String = Db.Unique("NH")
        Db.Query("INSERT INTO tblHT_BaoCao (MaBaoCao, TenBaoCao) VALUES (@p0, N'Báo cáo thử')", rpt)
        Ui.Clear()
        Dim f As frmUserGroup = Ui.Open(New frmUserGroup(agents))
        Try
            ' btnMoi has to come before the fields are filled, because it starts a blank group.
            Ui.Click(f.btnMoi)
            f.txtMa.Text = ma : f.txtTen.Text = "Nhóm bán vé" : f.txtMoTa.Text = "Phòng vé"
            ' Each right is found by its code in the ungranted sheet and then moved with
            ' btnAddRight, first 09.07 and then 09.06.
            For Each code As String In {"09.07", "09.06"}
                Part030.Pick(f.fpsRightNo_Sheet1, 0, code)
                Ui.Click(f.btnAddRight)
            Next
            ' After saving, u has 09.07 without the delete right and 09.06 with it. The click in
            ' column 4 of the 09.07 row is the only step that treats the two rights differently.
            Ui.ClickCell(f.fpsRightYes, Part030.Pick(f.fpsRightYes_Sheet1, 0, "09.07"), 4)
            ' Tab 1 holds the users and tab 2 the reports. Ui.Pump lets the tab change finish
            ' before its sheets are used.
            f.TabControl1.SelectedIndex = 1 : Ui.Pump()
            ' A double-click on u in the outside list puts u into the group.
            Ui.ClickCell(f.fpsUserOut, Part030.Pick(f.fpsUserOut_Sheet1, 0, u), 0, twice:=True)
            f.TabControl1.SelectedIndex = 2 : Ui.Pump()
            Part030.Pick(f.fpsReportNo_Sheet1, 0, rpt)
            Ui.Click(f.btnAddReport)
            Ui.Click(f.btnGhi)
            ' A save with no message at all counts as success here.
            Assert.IsEmpty(Ui.Messages)

            ' The group must be stored under agent T50 with the description that was typed.
            Dim id As Object = Db.Scalar("SELECT ID FROM tblHT_NhomQuyen WHERE Ma=@p0 AND AgentCode='T50' AND MoTa=N'Phòng vé'", ma)
            Assert.IsNotNull(id)
            Assert.AreEqual(ma, f.txtMa.Text)
            Assert.AreEqual(2, f.fpsRightYes_Sheet1.RowCount)
            Assert.IsTrue(clsRight.fcnQuyenThem(u, "09.07"))
            Assert.IsFalse(clsRight.fcnQuyenXoa(u, "09.07"))
            Assert.IsTrue(clsRight.fcnQuyenXoa(u, "09.06"))
            ' The group's report link is stored as exactly one row.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblHT_Nhom_BaoCao WHERE NhomQuyenID=@p0", id))

            f.TabControl1.SelectedIndex = 1 : Ui.Pump()
            ' A double-click on the only member takes u out again. After the save, u loses the
            ' group's 09.07 add right, but the group still keeps both right rows.
            Ui.ClickCell(f.fpsUserIn, 0, 0, twice:=True)
            Ui.Click(f.btnGhi)
            Assert.IsFalse(clsRight.fcnQuyenThem(u, "09.07"))
            Assert.AreEqual(2, Db.Scalar("SELECT COUNT(*) FROM tblHT_Nhom_Quyen WHERE NhomQuyenID=@p0", id))

            ' Deleting shows only the confirmation message. Afterwards the group and its right
            ' rows are gone.
            Ui.Click(f.btnXoa)
            Assert.AreEqual({"Bạn có chắc chắn xóa nhóm Nhóm bán vé không ?"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblHT_NhomQuyen WHERE ID=@p0", id))
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblHT_Nhom_Quyen WHERE NhomQuyenID=@p0", id))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub GroupCodeMustBeGivenAndUnique()
        Dim a As String = Db.Unique("NA"), b As String = Db.Unique("NB")
        Ui.Clear()
        Dim f As frmUserGroup = Ui.Open(New frmUserGroup(Db.AgentList("T50")))
        Try
            Ui.Click(f.btnMoi)
            ' The first save of group a succeeds without a message.
            f.txtMa.Text = a : f.txtTen.Text = "Nhóm A" : Ui.Click(f.btnGhi)
            Ui.Click(f.btnMoi)
            ' With both boxes empty, the code message comes first.
            Ui.Click(f.btnGhi)
            ' The code is filled but the name is empty, so the name message follows.
            f.txtMa.Text = a : Ui.Click(f.btnGhi)
            ' Code a already exists, so the form gives the duplicate message.
            f.txtTen.Text = "Nhóm B" : Ui.Click(f.btnGhi)
            ' Code b is new, so this save succeeds silently.
            f.txtMa.Text = b : Ui.Click(f.btnGhi)
            ' Changing the saved b to code a is refused as a duplicate as well.
            f.txtMa.Text = a : Ui.Click(f.btnGhi)
            ' Saving b under a new name updates it, and a still has one row.
            f.txtMa.Text = b : f.txtTen.Text = "Nhóm B sửa" : Ui.Click(f.btnGhi)
            Assert.AreEqual({"Mã nhóm không được trống!", "Tên nhóm không được trống!", "Mã nhóm này đã có. Hãy nhập mã khác!", "Mã nhóm này đã có. Hãy nhập mã khác!"}, Ui.Messages.ToArray())
            Assert.AreEqual("Nhóm B sửa", Db.Scalar("SELECT Ten FROM tblHT_NhomQuyen WHERE Ma=@p0", b))
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblHT_NhomQuyen WHERE Ma=@p0", a))
        Finally
            f.Close()
        End Try
    End Sub
End Class
