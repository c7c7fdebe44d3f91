' 072: the customer picker. Also holds Customer, the customer rows the fixtures 015 042 061 insert.
Imports obvezo.CustomerViewer

<TestFixture>
Public Class Part072
    <Test>
    Public Sub Picker_ListsTheFilteredCustomersOfTheAgents_TypeAheadFindsAndSelectReturnsTheID()
        Dim agent As String = Db.AgentList("C72")
        ' a and other are plain customers of agents C72 and C73. b has NhaCC 1, which makes it a
        ' provider.
        Dim a As Customer = Customer.Add("C72"), b As Customer = Customer.Add("C72", 1), other As Customer = Customer.Add("C73")
        ' The first argument filters customer rows and the second limits them to the agent list,
        ' which is why the customer of C73 is not shown.
        Dim f As frmCustomerViewer = Ui.Open(New frmCustomerViewer("MaKhachHang LIKE 'KH%'", agent))
        Try
            Assert.AreNotEqual(-1, Grid.Row(f, 0, a.Ma))
            Assert.AreEqual(-1, Grid.Row(f, 0, other.Ma), "another agent's customer")
            ' Grid.Type types into a search box and returns the row the grid moved to. Column 1
            ' holds the name and column 0 the code.
            Assert.AreEqual(b.Ten, Grid.Sheet(f).GetText(Grid.Type(f, "txtTenKhachHang", b.Ten), 1))
            Assert.AreEqual(a.Ma, Grid.Sheet(f).GetText(Grid.Type(f, "txtMaKhachHang", a.Ma), 0))
            ' Select returns the ID of the current row, which is a's after the last type-ahead.
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSelect"))
            Assert.AreEqual(a.ID, f.KhachHangID)
        Finally
            f.Dispose()
        End Try
        ' The same agent with a filter that adds NhaCC=1 leaves a out, and Enter on b's row
        ' selects it just as the button does.
        f = Ui.Open(New frmCustomerViewer("MaKhachHang LIKE 'KH%' AND NhaCC=1", agent))
        Try
            Assert.AreEqual(-1, Grid.Row(f, 0, a.Ma), "the filter keeps providers only")
            Grid.Select(f, Grid.Row(f, 0, b.Ma))
            Grid.Key(f, Keys.Enter)
            Assert.AreEqual(b.ID, f.KhachHangID)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub GetKhachHangID_GivesTheIDOfACodeOfTheAgents_Else0()
        Dim agent As String = Db.AgentList("C72")
        Dim a As Customer = Customer.Add("C72")
        Dim f As New frmCustomerViewer("", agent)
        Try
            ' fcnGetKhachHangID gives 0 both for an unknown code and for a real code looked up
            ' under another agent's list.
            Assert.AreEqual(a.ID, f.fcnGetKhachHangID(a.Ma, agent))
            Assert.AreEqual(0, f.fcnGetKhachHangID(a.Ma & "X", agent))
            Assert.AreEqual(0, f.fcnGetKhachHangID(a.Ma, Db.AgentList("C73")))
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

''' <summary>A customer (or with nhaCC 1 a provider) of an agent.</summary>
Public Class Customer
    ''' <summary>
    ''' Ma and Ten are Strings. ID is the identity value read back after the insert.
    ''' </summary>
    Public ID As Integer, Ma, Ten As String

    ''' <summary>
    ''' Inserts one customer with a unique KH code and company name. When cha is Nothing, Db.Query
    ''' binds it as DBNull, so MaNhomCha is stored as NULL.
    ''' </summary>
    Public Shared Function Add(ByVal agent As String, Optional ByVal nhaCC As Integer = 0, Optional ByVal cha As String = Nothing) As Customer
        Dim c As New Customer With {.Ma = Db.Unique("KH"), .Ten = Db.Unique("Công ty ")}
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, DiaChi, NgaySinh, Agent_Code, MaNhomCha, NhaCC, TTSuDung, InHoaHong) VALUES (@p0, @p1, N'Hà Nội', '1990-06-15', @p2, @p3, @p4, 1, 0)", c.Ma, c.Ten, agent, cha, nhaCC)
        ' The ID is found by the code, which Db.Unique made distinct for this run.
        c.ID = CInt(Db.Scalar("SELECT ID FROM tblKH_KhachHang WHERE MaKhachHang = @p0", c.Ma))
        Return c
    End Function

    ''' <summary>What a customer form needs before an add: a province, a district and a customer group of the agent (its code is returned).</summary>
    Public Shared Function Setup(ByVal agent As String) As String
        Dim g As String = Db.Unique("N")
        Db.Query("INSERT INTO tblDM_Tinh (TenTinh, TTSuDung) VALUES (@p0, 1)", Db.Unique("Tỉnh "))
        ' MAX(ID) takes the province inserted just above as the district's parent.
        Db.Query("INSERT INTO tblDM_Huyen (TinhID, TenHuyen, TTSuDung) SELECT MAX(ID), @p0, 1 FROM tblDM_Tinh", Db.Unique("Huyện "))
        Db.Query("INSERT INTO tblKH_NhomKH (MaNhom, TenNhom, Agent_Code) VALUES (@p0, @p1, @p2)", g, "Nhóm " & g, agent)
        Return g
    End Function
End Class
