' Education levels (027) through frmMainTrinhDo as DoProg opens it (menu 08.08). Catalogue drives the
' shape 027 shares with 020, 055 and 064: a status combo, frmFind, frmThemSua and a delete check.
Imports FarPoint.Win.Spread
Imports obvezo.DMTrinhDo

Friend Class Catalogue(Of TMain As Form, TEdit As Form, TFind As Form)
    ''' <summary>
    ''' These hold one catalogue's factory, table, name column, display noun and in-use SQL, and
    ''' they drive every shared test.
    ''' </summary>
    Private ReadOnly Make As Func(Of TMain), Table, Col, Noun, Used As String

    ''' <param name="used">SQL that makes the row @p0 in use by other data.</param>
    Public Sub New(ByVal make As Func(Of TMain), ByVal table As String, ByVal col As String, ByVal noun As String, ByVal used As String)
        Me.Make = make : Me.Table = table : Me.Col = col : Me.Noun = noun : Me.Used = used
    End Sub

    Private Function Add(ByVal name As String, ByVal inUse As Integer) As Integer
        ' Both statements run in one batch, and the highest ID after the insert is taken as the
        ' new row's ID.
        Return CInt(Db.Scalar("INSERT INTO " & Table & " (" & Col & ", TTSuDung) VALUES (@p0, @p1); SELECT MAX(ID) FROM " & Table, name, inUse))
    End Function

    Private Shared Function C(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        ' Searches nested controls too and takes the first match. With no match, indexing the
        ' empty array throws.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Sheet(ByVal f As Control) As SheetView
        For Each c As Control In f.Controls
            ' A depth-first search returns the ActiveSheet of the first FpSpread found, or Nothing
            ' when a branch has no spread.
            Dim s As SheetView = If(TypeOf c Is FpSpread, CType(c, FpSpread).ActiveSheet, Sheet(c))
            If s IsNot Nothing Then Return s
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Clears recorded messages, builds a new form through Make, runs the body and always closes
    ''' the form, even when an assertion fails.
    ''' </summary>
    Private Function Run(ByVal body As Action(Of TMain)) As TMain
        Ui.Clear()
        Dim f As TMain = Ui.Open(Make())
        Try
            body(f)
        Finally
            f.Close()
        End Try
        Return f
    End Function

    Public Sub ListByStatus()
        Dim a As String = Db.Unique(Noun & " A"), b As String = Db.Unique(Noun & " B")
        Add(a, 1) : Add(b, 0)
        Run(Sub(f)
                Assert.That(Part030.Pick(Sheet(f), 0, a), [Is].GreaterThanOrEqualTo(0))
                Assert.That(Part030.Pick(Sheet(f), 0, b), [Is].GreaterThanOrEqualTo(0))
                ' Index 2 of the status combo hides the in-use row a and keeps b, whose column 5
                ' reads "Không".
                C(Of ComboBox)(f, "cboTTSuDung").SelectedIndex = 2
                Ui.Pump()
                Assert.AreEqual(-1, Part030.Pick(Sheet(f), 0, a))
                Assert.AreEqual("Không", Sheet(f).GetText(Part030.Pick(Sheet(f), 0, b), 5))
            End Sub)
    End Sub

    Public Sub FindByName()
        Dim a As String = Db.Unique(Noun & " tìm")
        Add(a, 1) : Add(Db.Unique(Noun & " khác"), 1)
        Run(Sub(f)
                Ui.OnDialog(Of TFind)(Sub(d)
                                          ' Col.Substring(3) drops the first three characters, so
                                          ' "TenTrinhDo" gives the text box "txtTenTrinhDo".
                                          C(Of TextBox)(d, "txtTen" & Col.Substring(3)).Text = a
                                          C(Of Button)(d, "btnDongY").PerformClick()
                                      End Sub)
                Ui.Click(C(Of Button)(f, "btnFind"))
                Assert.AreEqual(1, Sheet(f).RowCount)
                Assert.AreEqual(a, Sheet(f).GetText(0, 0))
            End Sub)
    End Sub

    Public Sub AddRefusesEmptyAndDuplicateNames()
        Dim a As String = Db.Unique(Noun & " mới")
        Run(Sub(f)
                Ui.OnDialog(Of TEdit)(Sub(d)
                                          Dim t As TextBox = C(Of TextBox)(d, "txtTen" & Col.Substring(3)), ghi As Button = C(Of Button)(d, "btnGhi")
                                          ' The first btnGhi with an empty name gives the
                                          ' empty-name message. The second saves a as not in use,
                                          ' and the third, with the same name, is refused as a
                                          ' duplicate.
                                          Ui.Click(ghi)
                                          t.Text = a : C(Of CheckBox)(d, "chkTTSuDung").Checked = False : Ui.Click(ghi)
                                          t.Text = a : Ui.Click(ghi)
                                          d.Close()
                                      End Sub)
                Ui.Click(C(Of Button)(f, "btnThem"))
                Assert.AreEqual({"Bạn chưa nhập tên " & Noun & "!", "Ghi dữ liệu thành công !", "Tên " & Noun & " này đã có!"}, Ui.Messages.ToArray())
                ' One row with TTSuDung 0 and NguoiNhap 'TEST' shows that the unchecked box and
                ' the test user were both saved.
                Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM " & Table & " WHERE " & Col & "=@p0 AND TTSuDung=0 AND NguoiNhap='TEST'", a))
                Assert.That(Part030.Pick(Sheet(f), 0, a), [Is].GreaterThanOrEqualTo(0))
            End Sub)
    End Sub

    Public Sub EditRenamesAndRefusesAnotherName()
        Dim a As String = Db.Unique(Noun & " sửa"), other As String = Db.Unique(Noun & " khác")
        Dim id As Integer = Add(a, 1)
        Add(other, 1)
        Run(Sub(f)
                ' Pick selects a's row so that btnSua opens the edit dialog loaded with it.
                Part030.Pick(Sheet(f), 0, a)
                Ui.OnDialog(Of TEdit)(Sub(d)
                                          Dim t As TextBox = C(Of TextBox)(d, "txtTen" & Col.Substring(3)), ghi As Button = C(Of Button)(d, "btnGhi")
                                          Assert.AreEqual(a, t.Text)
                                          t.Text = other : Ui.Click(ghi)
                                          ' Renaming to another row's name is refused first; a
                                          ' fresh name a & "2" then saves and sets NguoiSua.
                                          t.Text = a & "2" : Ui.Click(ghi)
                                      End Sub)
                Ui.Click(C(Of Button)(f, "btnSua"))
                Assert.AreEqual({"Tên " & Noun & " này đã có!", "Dữ liệu đã được thay đổi!"}, Ui.Messages.ToArray())
                Assert.AreEqual(a & "2", Db.Scalar("SELECT " & Col & " FROM " & Table & " WHERE ID=@p0 AND NguoiSua='TEST'", id))
                Assert.That(Part030.Pick(Sheet(f), 0, a & "2"), [Is].GreaterThanOrEqualTo(0))
            End Sub)
    End Sub

    Public Sub DeleteRefusesARowInUse()
        Dim a As String = Db.Unique(Noun & " xoá"), b As String = Db.Unique(Noun & " dùng")
        Dim id As Integer = Add(a, 1)
        ' The in-use SQL gets b's new ID as @p0. For 027 it adds an employee pointing at that
        ' level.
        Db.Query(Used, Add(b, 1))
        Run(Sub(f)
                Part030.Pick(Sheet(f), 0, b)
                Ui.Click(C(Of Button)(f, "btnXoa"))
                Part030.Pick(Sheet(f), 0, a)
                Ui.Click(C(Of Button)(f, "btnXoa"))
                ' The in-use row b is refused first. Deleting a then gives a confirmation message
                ' and a success message, in that order.
                Assert.That(Ui.Messages(0), Does.StartWith("Tên " & Noun & " [" & b & "] có dữ liệu liên quan không thể xoá"))
                Assert.AreEqual({"Bạn có muốn xoá " & Noun & " [" & a & "] không?", "Xoá dữ liệu thành công!"}, Ui.Messages.Skip(1).ToArray())
                Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM " & Table & " WHERE ID=@p0", id))
                Assert.AreEqual(-1, Part030.Pick(Sheet(f), 0, a))
            End Sub)
    End Sub
End Class

<TestFixture>
Public Class Part027
    ''' <summary>
    ''' The factory gives Run a new form for each test, built with a user holding rights to menu
    ''' 08.08.
    ''' </summary>
    Private ReadOnly Cat As New Catalogue(Of frmMainTrinhDo, frmThemSua, frmFind)(
        Function() New frmMainTrinhDo(Db.UserWithRights("08.08"), "08.08"), "tblDM_TrinhDo", "TenTrinhDo", "trình độ",
        "INSERT INTO tblNS_NhanVien (MaNhanVien, TrinhDoID) VALUES ('T027', @p0)")

    <Test> Public Sub ListByStatus()
        Cat.ListByStatus()
    End Sub
    <Test> Public Sub FindByName()
        Cat.FindByName()
    End Sub
    <Test> Public Sub AddRefusesEmptyAndDuplicateNames()
        Cat.AddRefusesEmptyAndDuplicateNames()
    End Sub
    <Test> Public Sub EditRenamesAndRefusesAnotherName()
        Cat.EditRenamesAndRefusesAnotherName()
    End Sub
    <Test> Public Sub DeleteRefusesALevelInUse()
        Cat.DeleteRefusesARowInUse()
    End Sub
End Class
