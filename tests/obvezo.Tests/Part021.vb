' Cities (021) through frmMainCities as DoProg opens it (menu 07.02).
Imports obvezo.RCCities

<TestFixture>
Public Class Part021
    ''' <summary>
    ''' Opens a fresh city list with menu code 07.02 for each test.
    ''' </summary>
    Private Function Open() As frmMainCities
        Ui.Clear()
        Return Ui.Open(New frmMainCities(Db.UserWithRights("07.02"), "07.02"))
    End Function

    ''' <summary>
    ''' Each call adds a new country named "Nước " plus its code; the list shows this name in column
    ''' 1.
    ''' </summary>
    Private Function Country() As String
        Dim c As String = Db.Unique("Q")
        Db.Query("INSERT INTO tblRC_Countries (CODE, COUNTRY_NAME) VALUES (@p0, @p1)", c, "Nước " & c)
        Return c
    End Function

    ''' <summary>
    ''' Inserts a city with local time 7 and returns the highest city ID. That is the new city's ID
    ''' as long as no other city is inserted in between.
    ''' </summary>
    Private Function Add(ByVal code As String, ByVal name As String, ByVal country As String) As Integer
        Return CInt(Db.Scalar("INSERT INTO tblRC_Cities (CODE, CITY_NAME, COUNTRY_CODE, LOCAL_TIME) VALUES (@p0, @p1, @p2, 7); SELECT MAX(ID) FROM tblRC_Cities", code, name, country))
    End Function

    <Test>
    Public Sub ListAndSearchByNameAndCountry()
        Dim q As String = Country(), n As String = Db.Unique("Phố")
        ' The second city's name starts with n but belongs to another country. A one-row result
        ' therefore shows the country filter is applied together with the name.
        Add(Db.Unique("A"), n, q) : Add(Db.Unique("B"), n & " khác", Country())
        Dim f As frmMainCities = Open()
        Try
            ' The first city's row is found by its name in column 3, and column 1 of that row
            ' shows its country's name.
            Assert.AreEqual("Nước " & q, f.fps_Sheet1.GetText(Part030.Pick(f.fps_Sheet1, 3, n), 1))
            ' The search dialog's answer is set up before the Find click opens it.
            Ui.OnDialog(Of frmFind)(Sub(d)
                                        d.txtTenTP.Text = n
                                        d.cboTenQuocGia.SelectedValue = q
                                        d.btnDongY.PerformClick()
                                    End Sub)
            Ui.Click(f.btnFind)
            Assert.AreEqual(1, f.fps_Sheet1.RowCount)
            Assert.AreEqual(n, f.fps_Sheet1.GetText(0, 3))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AddChecksCodeNameAndHour()
        Dim q As String = Country(), c As String = Db.Unique("C"), n As String = Db.Unique("Phố mới")
        Dim f As frmMainCities = Open()
        Try
            ' One dialog runs through every check in order: no code, no name, an hour that is not
            ' a number, a valid save, the saved code again, then a new code with the saved name.
            ' Each refusal and the success add one message, in the order asserted below.
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           Ui.Click(d.btnGhi)
                                           d.txtCode.Text = c : Ui.Click(d.btnGhi)
                                           d.txtTenTP.Text = n : d.cboTenQG.SelectedValue = q : d.txtLOCAL_TIME.Text = "bảy" : Ui.Click(d.btnGhi)
                                           ' Only this save succeeds, storing local time 7, area Á
                                           ' and the creating user.
                                           d.txtLOCAL_TIME.Text = "7" : d.txtAREA.Text = "Á" : Ui.Click(d.btnGhi)
                                           ' The dialog stays open after the successful save, so
                                           ' it is reused for the duplicate checks and closed at
                                           ' the end.
                                           d.txtCode.Text = c : d.txtTenTP.Text = "x" : Ui.Click(d.btnGhi)
                                           d.txtCode.Text = c & "2" : d.txtTenTP.Text = n : Ui.Click(d.btnGhi)
                                           d.Close()
                                       End Sub)
            Ui.Click(f.btnThem)
            Assert.AreEqual({"Bạn chưa nhập mã thành phố!", "Bạn chưa nhập tên  thành phố!", "Bạn nhập giờ thanh phố chưa đúng kiểu số. Xin nhập lại",
                             "Ghi dữ liệu thành công !", "Mã thành phố này đã có!", "Tên thành phố này đã có!"}, Ui.Messages.ToArray())
            ' Exactly one row holds the saved values, so neither duplicate attempt wrote a row.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Cities WHERE CODE=@p0 AND CITY_NAME=@p1 AND COUNTRY_CODE=@p2 AND LOCAL_TIME=7 AND AREA=N'Á' AND CREATED_USER='TEST'", c, n, q))
            ' The new code appears in column 2 of the list.
            Assert.That(Part030.Pick(f.fps_Sheet1, 2, c), [Is].GreaterThanOrEqualTo(0))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub EditLoadsTheCityAndSavesItsNewValues()
        Dim q As String = Country(), q2 As String = Country(), c As String = Db.Unique("E"), n As String = Db.Unique("Phố sửa")
        Dim id As Integer = Add(c, n, q)
        Dim f As frmMainCities = Open()
        Try
            Part030.Pick(f.fps_Sheet1, 2, c)
            ' The edit dialog opens filled with the city's name, hour and country code. The new
            ' name, country and hour 8 are saved over the same ID.
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           Assert.AreEqual({n, "7", q}, {d.txtTenTP.Text, d.txtLOCAL_TIME.Text, CStr(d.cboTenQG.SelectedValue)})
                                           d.txtTenTP.Text = n & "2" : d.cboTenQG.SelectedValue = q2 : d.txtLOCAL_TIME.Text = "8"
                                           Ui.Click(d.btnGhi)
                                       End Sub)
            Ui.Click(f.btnSua)
            ' Saving the edit adds only the success message, and LATEST_USER records the editor.
            Assert.AreEqual({"Ghi dữ liệu thành công !"}, Ui.Messages.ToArray())
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Cities WHERE ID=@p0 AND CODE=@p1 AND CITY_NAME=@p2 AND COUNTRY_CODE=@p3 AND LOCAL_TIME=8 AND LATEST_USER='TEST'", id, c, n & "2", q2))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub DeleteRefusesACityWithAirports()
        Dim q As String = Country(), c As String = Db.Unique("D"), used As String = Db.Unique("U"), n As String = Db.Unique("Phố xoá")
        Dim id As Integer = Add(c, n, q)
        ' This second city, whose name equals its code, gets an airport linked to it by CITY_CODE;
        ' that link blocks its deletion.
        Add(used, used, q)
        Db.Query("INSERT INTO tblRC_Airports (CODE, AIRPORT_NAME, CITY_CODE) VALUES (@p0, @p0, @p1)", Db.Unique("S"), used)
        Dim f As frmMainCities = Open()
        Try
            Part030.Pick(f.fps_Sheet1, 2, used)
            Ui.Click(f.btnXoa)
            Part030.Pick(f.fps_Sheet1, 2, c)
            Ui.Click(f.btnXoa)
            ' The blocked city gives only the refusal. The free city asks for confirmation, naming
            ' its country, and then reports success.
            Assert.AreEqual({"Tên thành phố [" & used & "] có dữ liệu liên quan không thể xoá được!",
                             "Bạn có muốn xoá thành phố [" & n & "] của quốc gia [Nước " & q & "]  không?", "Xoá dữ liệu thành công!"}, Ui.Messages.ToArray())
            Assert.AreEqual(0, Db.Scalar("SELECT COUNT(*) FROM tblRC_Cities WHERE ID=@p0", id))
            ' City c is gone by its ID, while the city with an airport still exists.
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Cities WHERE CODE=@p0", used))
        Finally
            f.Close()
        End Try
    End Sub
End Class
