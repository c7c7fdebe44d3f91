' 047: my work reports (menu 04.05).
Imports obvezo.BCCongViec
Imports obvezo.EmployViewer

<TestFixture>
Public Class Part047
    ''' <summary>
    ''' Opens the work-report form for the user that Db.UserWithRights returns for "04.05", with the
    ''' given agent string.
    ''' </summary>
    Private Function Open(ByVal agent As String) As frmMainBCCongViec
        Ui.Clear()
        Return Ui.Open(New frmMainBCCongViec(Db.UserWithRights("04.05"), "04.05", agent))
    End Function

    <Test>
    Public Sub WorkReports_AddWithPickedReceiver_EditDeleteAndSend()
        Dim agent As String = Db.AgentList("E47")
        Dim boss As Staff = Staff.Add(agent)
        Dim f As frmMainBCCongViec = Open(agent)
        Try
            Dim a As String = Db.Unique("Việc "), b As String = Db.Unique("Việc "), picked As String = ""
            ' The employee-picker handler is registered first, because the picker opens from
            ' inside the add dialog handled below.
            Ui.OnDialog(Of frmEmloyViewer)(Sub(v)
                                                Grid.Select(v, Grid.Row(v, 0, boss.Ma))
                                                Ui.Click(Grid.Ctl(Of Button)(v, "btnSelect"))
                                            End Sub)
            Ui.OnDialog(Of frmThemSua)(Sub(d)
                                           Grid.Ctl(Of TextBox)(d, "txtMaNguoiNhan1").Text = boss.Ma.Substring(0, 3)
                                           Ui.Click(Grid.Ctl(Of Button)(d, "btnDSNhanVienNhan1"))
                                           picked = Grid.Ctl(Of TextBox)(d, "txtTenNguoiNhan1").Text
                                           ' Two tasks are saved from the same dialog, so a can
                                           ' later be edited and sent while b is deleted.
                                           For Each t As String In {a, b}
                                               Grid.Ctl(Of TextBox)(d, "txtCongViec").Text = t
                                               Ui.Click(Grid.Ctl(Of Button)(d, "btnGhi"))
                                           Next
                                           d.Close()
                                       End Sub)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnThem"))
            Assert.AreEqual(boss.Ten, picked)
            Assert.AreEqual("Thêm mới dữ liệu thành công", Ui.LastMessage)
            Assert.AreEqual(boss.Ma, Db.Scalar("SELECT NguoNhan1 FROM tblNS_BCCongViec WHERE CongViec = @p0", a))
            Grid.Select(f, Grid.Row(f, 1, a))
            Grid.ViaDialog(Of frmThemSua)(f, "btnSua", "btnGhi", "txtKetQua", "Xong")
            Assert.AreEqual("Sửa thông tin báo cáo công việc thành công", Ui.LastMessage)
            Grid.Select(f, Grid.Row(f, 1, b))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnXoa"))
            Assert.AreEqual(0, CInt(Db.Scalar("SELECT COUNT(*) FROM tblNS_BCCongViec WHERE CongViec = @p0", b)))
            Grid.Select(f, Grid.Row(f, 1, a))
            Ui.Click(Grid.Ctl(Of Button)(f, "btnGui"))
            Assert.AreEqual("01", Db.Scalar("SELECT Status_Post FROM tblNS_BCCongViec WHERE CongViec = @p0 AND KetQua = N'Xong'", a))
            ' Re-selects the sent report, since btnSua's state follows the selected row.
            Grid.Select(f, Grid.Row(f, 1, a))
            Assert.IsFalse(Grid.Ctl(Of Button)(f, "btnSua").Enabled, "a sent report is locked")
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub WorkReports_RefuseEmptyAndSameDayDuplicate()
        Dim f As frmMainBCCongViec = Open(Db.AgentList("E47"))
        Try
            Dim a As String = Db.Unique("Việc ")
            ' A single space counts as empty content.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtCongViec", " ")
            Assert.AreEqual("Bạn chưa nhập nội dung công việc, Xin nhập lại!", Ui.LastMessage)
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtCongViec", a)
            ' The same text twice on the same day must be refused the second time.
            Grid.ViaDialog(Of frmThemSua)(f, "btnThem", "btnGhi", "txtCongViec", a)
            Assert.AreEqual("Dữ liệu đã có! Hãy nhập lại", Ui.LastMessage)
        Finally
            f.Close()
        End Try
    End Sub
End Class
