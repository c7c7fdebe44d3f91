' Customer commission ratios (060) through frmMain as DoProg opens it (menu 06.08).
Imports obvezo.KH_TLHoaHong

<TestFixture>
Public Class Part060
    <Test>
    Public Sub AddSearchEditAndDeleteRatios()
        ' Both agents are registered, and the form receives them as a quoted, parenthesised list.
        ' The customers below belong to B60 only.
        Db.AgentList("A60") : Db.AgentList("B60")
        Dim k As String = Db.Unique("R"), day As New Date(2026, 4, 1)
        ' The second customer's code is the first one's code with "B" appended. A LIKE on k
        ' followed by "%" therefore counts both customers, and a search by k returns both.
        Db.Query("INSERT INTO tblKH_KhachHang (MaKhachHang, TenKhachHang, Agent_Code) VALUES (@p0, N'Khách ' + @p0, 'B60'), (@p0 + 'B', N'Khách ' + @p0 + 'B', 'B60')", k)
        ' stays is set inside the dialog handler on every pass, so after the loop it holds only
        ' the outcome of the last pass.
        Dim stays As Boolean
        Ui.Clear()
        Dim f As frmMain = Ui.Open(New frmMain(Db.UserWithRights("06.08"), "06.08", "('A60','B60')"))
        Try
            ' The first customer through the picker, the second by its exact code; then the same day again.
            For Each code As String In {k, k & "B", k}
                ' Each pass first saves "5%", which is refused because it is not a number. It then
                ' saves again with the domestic company ratio set to 5 for k, or left blank for
                ' the "B" customer, and the international ratio set to 2. That save is refused
                ' because no customer code is entered yet. On the first pass these are the first
                ' two messages.
                Ui.OnDialog(Of frmUpdate)(Sub(d)
                                              d.cboDaily.SelectedValue = "B60" : d.dtDate.Value = day
                                              d.txtTLHHQNCT.Text = "5%" : Ui.Click(d.btnGhi)
                                              d.txtTLHHQNCT.Text = If(code = k, "5", "") : d.txtTLHHQTCT.Text = "2" : Ui.Click(d.btnGhi)
                                              If code = k Then
                                                  ' Only the first six characters of the code are
                                                  ' typed, so the customer must be chosen through the
                                                  ' picker. The nested handler types the full code
                                                  ' into the picker and selects it.
                                                  d.txtMaKH.Text = k.Substring(0, 6)
                                                  Ui.OnDialog(Of obvezo.CustomerViewer.frmCustomerViewer)(Sub(v)
                                                                                                            v.txtMaKhachHang.Text = k
                                                                                                            Ui.Click(v.btnSelect)
                                                                                                        End Sub)
                                                  Ui.Click(d.btnKH)
                                              Else
                                                  d.txtMaKH.Text = code
                                                  ' For the "B" customer, pressing Enter in the code
                                                  ' box looks the customer up by its exact code,
                                                  ' without the picker. Part058.Raise is used to raise
                                                  ' the key event.
                                                  Part058.Raise(d.txtMaKH, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                              End If
                                              Ui.Click(d.btnGhi)
                                              ' A dialog that is still visible with DialogResult
                                              ' None means the save was refused, so the handler
                                              ' closes the dialog itself to let the loop go on.
                                              ' The third pass repeats k for the same day, so it
                                              ' ends on the duplicate message with stays True.
                                              stays = d.Visible AndAlso d.DialogResult = DialogResult.None
                                              If stays Then d.Close()
                                          End Sub)
                Ui.Click(f.btnThem)
            Next
            Assert.AreEqual({"Tỷ lệ hoa hồng vé quốc nội cho công ty phải là số", "Bạn chưa nhập mã khách hàng", "Thêm mới thành công "}, Ui.Messages.Take(3).ToArray())
            Assert.AreEqual("Khách hàng này trong ngày 01/04/2026 đã được nhập ", Ui.LastMessage)
            Assert.IsTrue(stays, "a duplicate keeps the dialog open")

            f.txtMaTKKH.Text = k
            f.cboTKDaily.SelectedValue = "B60"
            Ui.Click(f.btnTimKiem)
            ' The search by code k and agent B60 is expected to list k first and then k followed
            ' by "B".
            Assert.AreEqual({2, k, k & "B"}, {f.fps_Sheet1.RowCount, f.fps_Sheet1.GetText(0, 0), f.fps_Sheet1.GetText(1, 0)})

            ' Editing the second ratio, with blank boxes, keeps its agent.
            Ui.OnDialog(Of frmUpdate)(Sub(d)
                                          ' Only the international buyer ratio is set in the edit
                                          ' dialog. The stored row keeps agent B60 and the company
                                          ' ratio 2 from the add. The domestic company ratio,
                                          ' which was left blank, reads 0.
                                          d.txtTLHHQTNM.Text = "3" : Ui.Click(d.btnGhi)
                                      End Sub)
            Ui.ClickCell(f.fps, 1, 0, twice:=True)
            Assert.AreEqual("Sửa thành công ", Ui.LastMessage)
            Assert.AreEqual({"B60", 3D, 2D, 0D}, Db.Query("SELECT Agent_Code, TLQT_NguoiMua, TLQT_CongTy, TLQN_CongTy FROM tblKH_TLHoaHong WHERE MaKhachHang=@p0", k & "B").Rows(0).ItemArray)

            ' Deleting row 0 removes k. The LIKE count of 1 then shows that only the "B"
            ' customer's ratio is left.
            Ui.ClickCell(f.fps, 0, 0)
            Ui.Click(f.btnXoa)
            Assert.AreEqual("Xóa dữ liệu thành công", Ui.LastMessage)
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblKH_TLHoaHong WHERE MaKhachHang LIKE @p0", k & "%"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
