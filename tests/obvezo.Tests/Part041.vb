' 041 the program: start, login, start menu, desktop icons, DoProg. obvezoMain.exe is reached by reflection, so this
' file compiles before the program does. Tests begin behind the licence check, set up as a licensed Sub Main leaves it.
Imports System.Reflection

<TestFixture>
Public Class Part041
    ''' <summary>
    ''' Reaches public and non-public, shared and instance members alike.
    ''' </summary>
    Private Const Anyone As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance

    Private Shared ReadOnly Property StartUp As System.Type
        Get
            ' True makes GetType throw when the type cannot be loaded, rather than return Nothing.
            Return System.Type.GetType("obvezo.StartUp, obvezoMain", True)
        End Get
    End Property

    Private Shared Function G(ByVal name As String) As Object
        ' G and S read and write public shared fields of StartUp. Run calls a method of any
        ' visibility with Nothing as target, so it works only for shared methods.
        Return StartUp.GetField(name).GetValue(Nothing)
    End Function

    Private Shared Sub S(ByVal name As String, ByVal value As Object)
        StartUp.GetField(name).SetValue(Nothing, value)
    End Sub

    Private Shared Function Run(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return StartUp.GetMethod(name, Anyone).Invoke(Nothing, args)
    End Function

    ''' <summary>A Friend member (WithEvents control) of a form.</summary>
    Private Shared Function M(ByVal o As Object, ByVal name As String) As Object
        ' Read as a property because a WithEvents member is exposed as a property.
        Return o.GetType().GetProperty(name, Anyone).GetValue(o)
    End Function

    Private Shared Function C(ByVal f As Control, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Mouse(ByVal c As Control, ByVal button As MouseButtons, Optional ByVal what As String = "OnMouseDown")
        ' Calls the protected handler directly. OnMouseDown gets a single press at (1, 1) with the
        ' given button, and any other handler, such as OnMouseHover, gets empty args; Ui.Pump then
        ' runs what the handler queued.
        GetType(Control).GetMethod(what, Anyone).Invoke(c, {If(what = "OnMouseDown", New MouseEventArgs(button, 1, 1, 1, 0), EventArgs.Empty)})
        Ui.Pump()
    End Sub

    Private Shared ReadOnly Property Panels As Form()
        Get
            ' MNU_FORM holds the menu panels. Row searches the labels of every panel and throws
            ' when no label has the text.
            Return CType(G("MNU_FORM"), Array).Cast(Of Form)().ToArray()
        End Get
    End Property

    Private Shared Function Row(ByVal text As String) As Label
        Return Panels.SelectMany(Function(p) p.Controls.OfType(Of Label)()).First(Function(l) l.Text = text)
    End Function

    Private Shared Function Screen() As Form
        Return CType(G("fSCREEN"), Form)
    End Function

    <SetUp>
    Public Sub LicensedStart()
        ' Sets the shared state a licensed start would leave: the agent list, agent code and name,
        ' a usage-log object, and the admin rights from Update_ADMIN_Rights.
        Ui.Clear()
        S("gAgentCode", Db.AgentList())
        S("stb_AgentCode", "T01")
        S("stb_AgentName", "Đại lý T01")
        S("objNhatKy", New clsHT_ND_QTSD())
        Run("Update_ADMIN_Rights")
        ' user T041 of agent T01, whose only group grants 08.04
        Db.Query("IF NOT EXISTS (SELECT * FROM tblHT_NguoiDung WHERE Ten='T041') INSERT INTO tblHT_NguoiDung (Ten, HoTen, MatKhau, AgentCode) VALUES ('T041', 'Test 041', @p0, 'T01')", New clsAlgorithm().EncryptString("t041"))
        Db.Query("IF NOT EXISTS (SELECT * FROM tblHT_NhomQuyen WHERE Ma='T041') INSERT INTO tblHT_NhomQuyen (Ma, Ten) VALUES ('T041', 'T041')")
        Db.Query("IF NOT EXISTS (SELECT * FROM tblHT_ND_Quyen WHERE NguoiDungID=(SELECT ID FROM tblHT_NguoiDung WHERE Ten='T041')) INSERT INTO tblHT_ND_Quyen (NguoiDungID, NhomQuyenID) SELECT u.ID, g.ID FROM tblHT_NguoiDung u, tblHT_NhomQuyen g WHERE u.Ten='T041' AND g.Ma='T041'")
        Db.Query("IF NOT EXISTS (SELECT * FROM tblHT_Nhom_Quyen WHERE NhomQuyenID=(SELECT ID FROM tblHT_NhomQuyen WHERE Ma='T041')) INSERT INTO tblHT_Nhom_Quyen (NhomQuyenID, QuyenID, Xem, Them, Sua, Xoa, InAn) SELECT g.ID, q.ID, 1, 1, 1, 1, 1 FROM tblHT_NhomQuyen g, tblHT_Quyen q WHERE g.Ma='T041' AND q.Ma='08.04'")
        ' Clearing T041's desktop icons lets the icon test count from zero.
        Db.Query("DELETE FROM tblHT_Icon WHERE user_name='T041'")
    End Sub

    <TearDown>
    Public Sub HideMenu()
        ' The panels outlive each test, so they are hidden rather than left showing.
        If G("MNU_FORM") IsNot Nothing Then Array.ForEach(Panels, Sub(p) p.Hide())
    End Sub

    ''' <summary>Logs in through frmLogin as a user would; returns the dialog (closed on success).</summary>
    Private Shared Function Login(ByVal user As String, ByVal password As String) As Form
        ' sUsername is emptied so that a successful login shows up as a change of it. Ui.Clear
        ' runs just before the click, so LastMessage can only come from the login itself.
        S("sUsername", "")
        S("Login", 0)
        Dim f As Form = Ui.Open(CType(Activator.CreateInstance(StartUp.Assembly.GetType("obvezo.frmLogin")), Form))
        C(f, "txtten").Text = user
        C(f, "txtmatkhau").Text = password
        Ui.Clear()
        Ui.Click(CType(C(f, "btnChapnhan"), Button))
        Return f
    End Function

    <Test>
    Public Sub Start_Unlicensed_EndsAtTheLicenceMessage()
        ' objNhatKy is emptied so that, when the licence check stops the start, Main can be shown
        ' to leave it empty.
        S("objNhatKy", Nothing)
        ' were the start to go on, close the desktop and its login rather than wait on them
        Dim guard As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
        ' Ticks every 200 ms on the UI thread while Main runs, closing any visible login or
        ' desktop form so Main can return.
        AddHandler guard.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso (f.Name = "frmLogin" OrElse f.Name = "frmScreen")).ToList().ForEach(Sub(f) f.Close())
        Try
            Run("Main")
        Finally
            guard.Dispose()
        End Try
        StringAssert.StartsWith("Chương trình chưa có bản quyền!", Ui.LastMessage)
        Assert.IsNull(G("objNhatKy"))
    End Sub

    <Test>
    Public Sub AdminBootstrap_CreatesAdminWithEveryMenuRight()
        ' ADMIN is removed and then rebuilt. Its password must decrypt to "admin", and no
        ' tblHT_Quyen right may be missing from the ADMIN group.
        Db.Query("DELETE FROM tblHT_NguoiDung WHERE Ten='ADMIN'")
        Run("Update_ADMIN_Rights")
        Assert.AreEqual("admin", New clsAlgorithm().DecryptString(CStr(Db.Scalar("SELECT MatKhau FROM tblHT_NguoiDung WHERE Ten='ADMIN'"))))
        Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblHT_Quyen WHERE ID NOT IN (SELECT r.QuyenID FROM tblHT_Nhom_Quyen r, tblHT_NhomQuyen g WHERE r.NhomQuyenID=g.ID AND g.Ma='ADMIN')")))
    End Sub

    <TestCase("", "", "Hãy nhập tên người sử dụng !")>
    <TestCase("NOBODY041", "x", "Tên bạn không có trong hệ thống. Hãy đăng ký với quản trị hệ thống")>
    <TestCase("admin", "wrong", "Mật khẩu không đúng. Hãy xem lại phím CapsLock")>
    Public Sub Login_Refused(ByVal user As String, ByVal password As String, ByVal message As String)
        Dim f As Form = Login(user, password)
        Try
            Assert.AreEqual(message, Ui.LastMessage)
            ' A refused login leaves the dialog showing and sUsername empty.
            Assert.IsTrue(f.Visible)
            Assert.AreEqual("", G("sUsername"))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Login_PasswordWhoseCipherHoldsNul()
        ' EncryptString("gF2pass") holds U+0000; 09.01.02 sets it (its new-user form keeps passwords lower case)
        Dim u As String = Part050.NewUser("T01")
        ' The password is changed through the users form, and the login that follows must hide the
        ' dialog and set sUsername.
        Dim users As obvezo.Users.frmUsers = Ui.Open(New obvezo.Users.frmUsers(Db.AgentList(), "TEST"))
        Try
            Part030.Pick(users.fps_Sheet1, 0, u)
            Part018.Type("gF2pass", "gF2pass")
            Ui.Click(users.btnChangePass)
        Finally
            users.Close()
        End Try
        Assert.IsFalse(Login(u, "gF2pass").Visible)
        Assert.AreEqual(u, G("sUsername"))
    End Sub

    <Test>
    Public Sub Login_Admin_BuildsTheWholeMenu()
        Dim f As Form = Login("admin", "admin")
        Try
            Assert.IsFalse(f.Visible)
            Assert.AreEqual("admin", G("sUsername"))
            Assert.AreEqual("Danh mục Quận/Huyện/Thị xã", Row("Danh mục Quận/Huyện/Thị xã").Text)
            ' admin's menu includes even the district catalogue, and NOF equals the number of
            ' rights that have a submenu name.
            Assert.AreEqual(CInt(Db.Scalar("SELECT COUNT(*) FROM tblHT_Quyen WHERE submn_name <> ''")), CInt(G("NOF")))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Menu_ShowsWhatTheGroupsGrant_SubMenuOpensOnHover_ClickRunsDoProg()
        ' T041's group grants only 08.04, so the province catalogue and "Đăng nhập" show and the
        ' district catalogue does not.
        Login("T041", "t041")
        Dim texts As List(Of String) = Panels.SelectMany(Function(p) p.Controls.OfType(Of Label)()).Select(Function(l) l.Text).ToList()
        CollectionAssert.Contains(texts, "Danh mục Tỉnh/Thành phố")
        CollectionAssert.Contains(texts, "Đăng nhập")
        CollectionAssert.DoesNotContain(texts, "Danh mục Quận/Huyện/Thị xã")

        Panels(0).Show()
        ' Hovering over "Danh mục" opens the panel tagged 08, placed with Left equal to its own
        ' Width plus 32.
        Mouse(Row("Danh mục"), MouseButtons.None, "OnMouseHover")
        Dim sub08 As Form = Panels.First(Function(p) CStr(p.Tag) = "08")
        Assert.IsTrue(sub08.Visible)
        Assert.AreEqual(sub08.Width + 32, sub08.Left)

        Dim opened As String = Nothing
        ' Records the type of whatever form opens next and closes it, so the click below can be
        ' checked without a modal form staying up.
        Ui.OnDialog(Of Form)(Sub(d)
                                 opened = d.GetType().FullName
                                 d.Close()
                             End Sub)
        ' A left click runs the row's program: frmMainDMTinh opens, the submenu hides, and
        ' strNoiDung ends with the row text.
        Mouse(Row("Danh mục Tỉnh/Thành phố"), MouseButtons.Left)
        Assert.AreEqual("obvezo.DMTinh.frmMainDMTinh", opened)
        Assert.IsFalse(sub08.Visible)
        StringAssert.EndsWith("Danh mục Tỉnh/Thành phố", CStr(G("strNoiDung")))
    End Sub

    <Test>
    Public Sub DesktopIcon_AddFromMenuRow_RemoveOne_RemoveAll()
        Login("T041", "t041")
        ' icons counts T041's rows in tblHT_Icon. addIcon right-clicks a menu row and runs the
        ' first item of that panel's context menu.
        Dim icons As Func(Of Integer) = Function() CInt(Db.Scalar("SELECT COUNT(*) FROM tblHT_Icon WHERE user_name='T041'"))
        Dim addIcon As Action(Of String) = Sub(text)
                                               Dim r As Label = Row(text)
                                               Mouse(r, MouseButtons.Right)
                                               r.FindForm().ContextMenu.MenuItems(0).PerformClick()
                                           End Sub
        addIcon("Danh mục Tỉnh/Thành phố")
        Assert.AreEqual("item.gif", Db.Scalar("SELECT Anh FROM tblHT_Icon WHERE user_name='T041' AND menu_id='08.04'"))
        Dim desk As Control = CType(M(Screen(), "PictureBox1"), Control)
        Assert.IsTrue(desk.Controls.OfType(Of Label)().Any(Function(l) l.Text = "Danh mục Tỉnh/Thành phố"))
        ' Adding the same row again is refused, so after "Thoát" the count is 2.
        addIcon("Danh mục Tỉnh/Thành phố")
        Assert.AreEqual("Biểu tượng này đã có ngoài màn hình!", Ui.LastMessage)
        addIcon("Thoát")
        Assert.AreEqual(2, icons())

        ' idmenu names the icon that mnuxoabt removes. mnuxoatat then removes the rest and clears
        ' the desktop labels.
        S("idmenu", "08.04")
        CType(M(Screen(), "mnuxoabt"), MenuItem).PerformClick()
        Assert.AreEqual(1, icons())
        CType(M(Screen(), "mnuxoatat"), MenuItem).PerformClick()
        Assert.AreEqual(0, icons())
        Assert.IsFalse(desk.Controls.OfType(Of Label)().Any())
    End Sub

    <Test>
    Public Sub AboutAndHelp_Open()
        Login("T041", "t041")
        Dim opened As String = Nothing
        Ui.OnDialog(Of Form)(Sub(d)
                                 opened = d.GetType().FullName
                                 d.Close()
                             End Sub)
        ' 01.01 opens frmIntro, and 01.02, with the viewer variable set, must raise no message.
        Run("DoProg", "01.01")
        Assert.AreEqual("obvezo.frmIntro", opened)
        ' Mono hands the help file to the viewer MONO_HELP_VIEWER names
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "true")
        Ui.Clear()
        Run("DoProg", "01.02")
        Assert.IsEmpty(Ui.Messages)
    End Sub

    <Test>
    Public Sub SwitchUser_ThenExit_WritesTheUsageLog()
        Login("T041", "t041")
        ' The login dialog that DoProg "C" opens is filled in as admin and accepted, so the user
        ' switches to admin.
        Ui.OnDialog(Of Form)(Sub(d)
                                 C(d, "txtten").Text = "admin"
                                 C(d, "txtmatkhau").Text = "admin"
                                 CType(C(d, "btnChapnhan"), Button).PerformClick()
                             End Sub)
        Run("DoProg", "C")
        Assert.AreEqual("admin", G("sUsername"))

        ' The unique mark in strNoiDung lets the log row written on exit be found. DoProg "D" asks
        ' to confirm before exiting, and the row must belong to ADMIN, the user logged in at the
        ' time.
        Dim mark As String = Db.Unique("log")
        S("strNoiDung", mark)
        Run("DoProg", "D")
        Ui.Pump()
        StringAssert.StartsWith("Bạn có thực sự muốn thoát chương trình không ?", Ui.Messages(0))
        Assert.AreEqual(Db.Scalar("SELECT ID FROM tblHT_NguoiDung WHERE Ten='ADMIN'"), Db.Scalar("SELECT NguoiDungID FROM tblHT_ND_QTSD WHERE NoiDung LIKE @p0", mark & "%"))
    End Sub
End Class
