' 057: customer groups (menu 06.01).
Imports obvezo.KH_NhomKH

<TestFixture>
Public Class Part057
    ''' <summary>
    ''' Open clears the messages and opens the groups of the given agent list as a user who has
    ''' right 06.01.
    ''' </summary>
    Private Function Open(ByVal agent As String) As frmMainKHNhomKH
        Ui.Clear()
        Return Ui.Open(New frmMainKHNhomKH(Db.UserWithRights("06.01"), "06.01", agent))
    End Function

    <Test>
    Public Sub Groups_AddSearchEditDelete_ListOnlyTheAgentsGroups()
        Dim agent As String = Db.AgentList("G57")
        Dim other As String = Db.Unique("N")
        ' A group of another agent, G58, shows whether the list keeps to the agent.
        Db.Query("INSERT INTO tblKH_NhomKH (MaNhom, TenNhom, Agent_Code) VALUES (@p0, @p0, 'G58')", other)
        Dim f As frmMainKHNhomKH = Open(agent)
        Try
            Dim a As String = Db.Unique("N"), b As String = Db.Unique("N")
            For Each ma As String In {a, b}
                ' Grid.ViaDialog clicks btnThem, fills the named boxes of frmUpdate in pairs and
                ' clicks btnGhi.
                Grid.ViaDialog(Of frmUpdate)(f, "btnThem", "btnGhi", "txtMaNhomKH", ma, "txtTenNhomKH", "Nhóm " & ma)
                Assert.AreEqual("Ghi dữ liệu thành công", Ui.LastMessage)
            Next
            Assert.AreEqual("G57", Db.Scalar("SELECT Agent_Code FROM tblKH_NhomKH WHERE MaNhom = @p0", a))
            ' Grid.Row looks for the code in column 1 and returns -1 when it is absent.
            Assert.AreNotEqual(-1, Grid.Row(f, 1, b))
            Assert.AreEqual(-1, Grid.Row(f, 1, other), "another agent's group")
            ' Searching by b's name narrows the list to b alone.
            Ui.OnDialog(Of frmTimKiem)(Sub(d)
                                           Grid.Ctl(Of TextBox)(d, "txtTuKhoa").Text = "Nhóm " & b
                                           Ui.Click(Grid.Ctl(Of Button)(d, "btnTim"))
                                       End Sub)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnTimkiem"))
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            Assert.AreEqual(b, Grid.Sheet(f).GetText(0, 1))
            Grid.Select(f, 0)
            ' Row 0, which holds b after the search, is renamed through btnSua.
            Grid.ViaDialog(Of frmUpdate)(f, "btnSua", "btnGhi", "txtTenNhomKH", "Nhóm sửa " & b)
            Assert.AreEqual("Nhóm sửa " & b, Db.Scalar("SELECT TenNhom FROM tblKH_NhomKH WHERE MaNhom = @p0", b))
            Grid.Select(f, Grid.Row(f, 1, a))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            ' The delete removes a from the table and from the list. No message is checked.
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_NhomKH WHERE MaNhom = @p0", a)))
            Assert.AreEqual(-1, Grid.Row(f, 1, a))
            ' The other agent's group is still not listed after the changes.
            Assert.AreEqual(-1, Grid.Row(f, 1, other))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub Groups_RefuseEmptyAndDuplicateCodes_AndTheDeleteOfAGroupInUse()
        Dim agent As String = Db.AgentList("G57")
        Dim used As String = Db.Unique("N")
        Db.Query("INSERT INTO tblKH_NhomKH (MaNhom, TenNhom, Agent_Code) VALUES (@p0, @p0, 'G57')", used)
        ' A customer refers to the used group through MaNhomKH, and that reference blocks the
        ' group's delete.
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, MaNhomKH, Agent_Code) VALUES (@p0, @p0, @p0, 'G57')", used)
        Dim f As frmMainKHNhomKH = Open(agent)
        Try
            ' A code made of one space is refused as empty.
            Grid.ViaDialog(Of frmUpdate)(f, "btnThem", "btnGhi", "txtMaNhomKH", " ", "txtTenNhomKH", "Nhóm")
            Assert.AreEqual("Mã nhóm hoặc tên nhóm không được trống", Ui.LastMessage)
            ' A taken code is refused even with a new name.
            Grid.ViaDialog(Of frmUpdate)(f, "btnThem", "btnGhi", "txtMaNhomKH", used, "txtTenNhomKH", Db.Unique("Nhóm "))
            Assert.AreEqual("Trùng Mã nhóm, hãy nhập lại", Ui.LastMessage)
            Grid.Select(f, Grid.Row(f, 1, used))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual(" Có dữ liệu liên quan. Không thể xóa!", Ui.LastMessage)
            ' The refused delete leaves the group in place.
            Assert.AreEqual(1, CInt(Db.Scalar("SELECT COUNT(*) FROM tblKH_NhomKH WHERE MaNhom = @p0", used)))
        Finally
            f.Close()
        End Try
    End Sub
End Class
