' Airports (034) through frmMainAirports as DoProg opens it (menu 07.03).
Imports obvezo.RCAirports

<TestFixture>
Public Class Part034
    Private Function Open() As frmMainAirports
        Ui.Clear()
        Return Ui.Open(New frmMainAirports(Db.UserWithRights("07.03"), "07.03"))
    End Function

    ''' <summary>
    ''' Creates a city with a unique code and the name "Phố " plus that code, so tests can tell the
    ''' shown city name apart from the stored code.
    ''' </summary>
    Private Function City() As String
        Dim c As String = Db.Unique("T")
        Db.Query("INSERT INTO tblRC_Cities (CODE, CITY_NAME) VALUES (@p0, @p1)", c, "Phố " & c)
        Return c
    End Function

    ''' <summary>
    ''' Inserts an airport marked 'QT' and returns the largest ID in the table, taken as the new
    ''' row's ID.
    ''' </summary>
    Private Function Add(ByVal code As String, ByVal name As String, ByVal city As String) As Integer
        Return CInt(Db.Scalar("INSERT INTO tblRC_Airports (CODE, AIRPORT_NAME, CITY_CODE, QTQN) VALUES (@p0, @p1, @p2, 'QT'); SELECT MAX(ID) FROM tblRC_Airports", code, name, city))
    End Function

    <Test>
    Public Sub ListAndFindByNameAndCity()
        Dim t As String = City(), n As String = Db.Unique("Sân bay")
        ' The second airport's name starts with n and lies in another city, so the name filter
        ' alone would match both; the city filter leaves one row.
        Add(Db.Unique("A"), n, t) : Add(Db.Unique("B"), n & " khác", City())
        Dim f As frmMainAirports = Open()
        Try
            ' The grid shows the city's name in column 3, not its code.
            Assert.AreEqual("Phố " & t, f.fps_Sheet1.GetText(Part030.Pick(f.fps_Sheet1, 1, n), 3))
            Ui.OnDialog(Of frmFind)(Sub(d)
                                        d.txtTenTP.Text = n
                                        d.cboTenTP.SelectedValue = t
                                        d.btnDongY.PerformClick()
                                    End Sub)
            Ui.Click(f.btnFind)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(n, f.fps_Sheet1.GetText(0, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AddChecksCodeAndName()
        Dim t As String = City(), c As String = Db.Unique("C"), n As String = Db.Unique("Sân bay mới")
        Dim f As frmMainAirports = Open()
        Try
            ' The five saves produce the messages in order: no code, no name, a full record saved,
            ' the same code refused, and a new code with the same name refused. The second message
            ' is compared exactly, including its double space.
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           Ui.Click(d.btnGhi)
                                           d.txtCode.Text = c : Ui.Click(d.btnGhi)
                                           d.txtTenSanBay.Text = n : d.cboTenTP.SelectedValue = t : d.txtKVVN.Text = "Bắc" : Ui.Click(d.btnGhi)
                                           d.txtCode.Text = c : d.txtTenSanBay.Text = "x" : Ui.Click(d.btnGhi)
                                           d.txtCode.Text = c & "2" : d.txtTenSanBay.Text = n : Ui.Click(d.btnGhi)
                                           d.Close()
                                       End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Bạn chưa nhập mã sân bay!", "Bạn chưa nhập tên  sân bay!", "Ghi dữ liệu thành công !", "Mã sân bay này đã có!", "Tên sân bay này đã có!"}, Ui.Messages.ToArray())
            ' The saved row must keep the region text, the chosen city and "TEST" as CREATED_USER.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Airports WHERE CODE=@p0 AND AIRPORT_NAME=@p1 AND CITY_CODE=@p2 AND KHU_VUC_VN=N'Bắc' AND CREATED_USER='TEST'", c, n, t))
            Assert.That(Part030.Pick(f.fps_Sheet1, 0, c), [Is].GreaterThanOrEqualTo(0))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub EditLoadsTheAirportAndRefusesAnotherName()
        Dim t As String = City(), t2 As String = City(), c As String = Db.Unique("E"), n As String = Db.Unique("Sân bay sửa"), other As String = Db.Unique("Sân bay khác")
        Dim id As Integer = Add(c, n, t)
        Add(Db.Unique("O"), other, t)
        Dim f As frmMainAirports = Open()
        Try
            ' The returned index is not used; the edit below relies on the airport c being the
            ' current row, which the dialog check confirms.
            Part030.Pick(f.fps_Sheet1, 0, c)
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           ' The dialog must load the stored name, the 'QT' flag
                                           ' and the city code.
                                           Assert.AreEqual({n, "QT", t}, {d.txtTenSanBay.Text, d.txtQTQN.Text, CStr(d.cboTenTP.SelectedValue)})
                                           ' Renaming to the other airport's name is refused. A
                                           ' new name together with a new city is then saved on
                                           ' the same ID with the code unchanged.
                                           d.txtTenSanBay.Text = other : Ui.Click(d.btnGhi)
                                           d.txtTenSanBay.Text = n & "2" : d.cboTenTP.SelectedValue = t2 : Ui.Click(d.btnGhi)
                                       End Sub)
            Ui.Click(f.btnSua)
            Assert.AreEqual({"Tên sân bay này đã có!", "Dữ liệu đã được thay đổi!"}, Ui.Messages.ToArray())
            ' LATEST_USER records who edited the row, separate from CREATED_USER.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Airports WHERE ID=@p0 AND CODE=@p1 AND AIRPORT_NAME=@p2 AND CITY_CODE=@p3 AND LATEST_USER='TEST'", id, c, n & "2", t2))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub DeleteAsksWithTheCityName()
        Dim t As String = City(), c As String = Db.Unique("D"), n As String = Db.Unique("Sân bay xoá")
        Dim id As Integer = Add(c, n, t)
        Dim f As frmMainAirports = Open()
        Try
            Part030.Pick(f.fps_Sheet1, 0, c)
            Ui.Click(f.btnXoa)
            ' The confirmation names both the airport and its city's name, followed by the success
            ' message; the text is compared exactly, including the double space before "không".
            Assert.AreEqual({"Bạn có muốn xoá sân bay [" & n & "] của thành phố [Phố " & t & "]  không?", "Xoá dữ liệu thành công!"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblRC_Airports WHERE ID=@p0", id))
            ' -1 shows the grid was reloaded without the deleted airport.
            Assert.AreEqual(-1, Part030.Pick(f.fps_Sheet1, 0, c))
        Finally
            f.Close()
        End Try
    End Sub
End Class
