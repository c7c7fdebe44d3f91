' Countries (012) through frmMainCountries as DoProg opens it (menu 07.01).
Imports obvezo.RCCountries

<TestFixture>
Public Class Part012
    Private Function Open() As frmMainCountries
        Ui.Clear()
        Return Ui.Open(New frmMainCountries(Db.UserWithRights("07.01"), "07.01"))
    End Function

    ''' <summary>
    ''' The row is inserted directly, and the highest ID is returned as the new row's ID. This holds
    ''' only while IDs grow and nothing else inserts between the two statements.
    ''' </summary>
    Private Function Add(ByVal code As String, ByVal name As String) As Integer
        Return CInt(Db.Scalar("INSERT INTO tblRC_Countries (CODE, COUNTRY_NAME) VALUES (@p0, @p1); SELECT MAX(ID) FROM tblRC_Countries", code, name))
    End Function

    <Test>
    Public Sub ListAndFindByName()
        Dim a As String = Db.Unique("Nước A"), b As String = Db.Unique("Nước B")
        Add(Db.Unique("A"), a) : Add(Db.Unique("B"), b)
        Dim f As frmMainCountries = Open()
        Try
            ' Both countries appear in column 1 as soon as the form opens, before any search.
            Assert.That(Part030.Pick(f.fps_Sheet1, 1, a), [Is].GreaterThanOrEqualTo(0))
            Assert.That(Part030.Pick(f.fps_Sheet1, 1, b), [Is].GreaterThanOrEqualTo(0))
            ' The find dialog clicks its own OK button. The form should then show only country b.
            Ui.OnDialog(Of frmFind)(Sub(d)
                                        d.txtCountryName.Text = b
                                        d.btnDongY.PerformClick()
                                    End Sub)
            Ui.Click(f.btnFind)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(b, f.fps_Sheet1.GetText(0, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AddChecksCodeAndName()
        Dim c As String = Db.Unique("C"), n As String = Db.Unique("Nước mới")
        Dim f As frmMainCountries = Open()
        Try
            ' The saves in order are: no code, a code without a name, a code with a name that
            ' succeeds, the same code with another name, and a new code with the name already
            ' used. The messages show that the code is checked before the name.
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           Ui.Click(d.btnGhi)
                                           d.txtCode.Text = c : Ui.Click(d.btnGhi)
                                           d.txtCountryName.Text = n : Ui.Click(d.btnGhi)
                                           d.txtCode.Text = c : d.txtCountryName.Text = "x" : Ui.Click(d.btnGhi)
                                           d.txtCode.Text = c & "2" : d.txtCountryName.Text = n : Ui.Click(d.btnGhi)
                                           d.Close()
                                       End Sub)
            Ui.Click(f.btnThem)
            ' The add form's missing-name message has a double space, unlike the edit form's
            ' message, and the comparison is exact.
            Assert.AreEqual({"Bạn chưa nhập mã quốc gia!", "Bạn chưa nhập tên  quốc gia!", "Ghi dữ liệu thành công !", "Mã Quốc gia này đã có!", "Tên Quốc gia này đã có!"}, Ui.Messages.ToArray())
            ' The saved row records TEST as CREATED_USER, and only the accepted code and name pair
            ' exists.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Countries WHERE CODE=@p0 AND COUNTRY_NAME=@p1 AND CREATED_USER='TEST'", c, n))
            Assert.That(Part030.Pick(f.fps_Sheet1, 0, c), [Is].GreaterThanOrEqualTo(0))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub EditChangesOnlyTheName()
        Dim c As String = Db.Unique("E"), n As String = Db.Unique("Nước sửa"), other As String = Db.Unique("Nước khác")
        Dim id As Integer = Add(c, n)
        Add(Db.Unique("O"), other)
        Dim f As frmMainCountries = Open()
        Try
            Part030.Pick(f.fps_Sheet1, 0, c)
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           ' The code box is disabled in edit mode, so an edit can
                                           ' only change the name.
                                           Assert.IsFalse(d.txtCode.Enabled)
                                           ' Renaming to another country's name is refused, an
                                           ' empty name is refused, and the third name is
                                           ' accepted.
                                           d.txtCountryName.Text = other : Ui.Click(d.btnGhi)
                                           d.txtCountryName.Text = "" : Ui.Click(d.btnGhi)
                                           d.txtCountryName.Text = n & "2" : Ui.Click(d.btnGhi)
                                       End Sub)
            Ui.Click(f.btnSua)
            Assert.AreEqual({"Tên Quốc gia này đã có!", "Bạn chưa nhập tên quốc gia!", "Dữ liệu đã được thay đổi!"}, Ui.Messages.ToArray())
            ' The same ID keeps its code and now has the new name, with TEST as LATEST_USER.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Countries WHERE ID=@p0 AND CODE=@p1 AND COUNTRY_NAME=@p2 AND LATEST_USER='TEST'", id, c, n & "2"))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub DeleteRefusesACountryWithCities()
        Dim c As String = Db.Unique("D"), n As String = Db.Unique("Nước xoá"), used As String = Db.Unique("U")
        Dim id As Integer = Add(c, n)
        ' The country "used" gets a city whose COUNTRY_CODE points to it, which makes that country
        ' undeletable.
        Add(used, used & " có TP")
        Db.Query("INSERT INTO tblRC_Cities (CODE, CITY_NAME, COUNTRY_CODE) VALUES (@p0, @p0, @p1)", Db.Unique("T"), used)
        Dim f As frmMainCountries = Open()
        Try
            ' The first delete is refused at once without a confirmation question. The second asks
            ' for confirmation and then succeeds, as the three messages show in order.
            Part030.Pick(f.fps_Sheet1, 0, used)
            Ui.Click(f.btnXoa)
            Part030.Pick(f.fps_Sheet1, 0, c)
            Ui.Click(f.btnXoa)
            Assert.AreEqual({"Tên quốc gia [" & used & " có TP] có dữ liệu liên quan không thể xoá đựơc!", "Bạn có muốn xoá quốc gia [" & n & "] không?", "Xoá dữ liệu thành công!"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblRC_Countries WHERE ID=@p0", id))
            ' The country with a city is still there after its refused delete.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Countries WHERE CODE=@p0", used))
        Finally
            f.Close()
        End Try
    End Sub
End Class
