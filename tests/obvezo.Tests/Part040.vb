' 040: the employee picker. Also holds Grid, the control helpers the staff and letter fixtures (011 024 028 033 044 047 067 068) share.
Imports System.Reflection
Imports FarPoint.Win.Spread
Imports obvezo.EmployViewer
Imports CrystalDecisions.CrystalReports.Engine

<TestFixture>
Public Class Part040
    <Test>
    Public Sub Picker_SearchBoxesFindTheirOwnColumn_AndSelectReturnsTheID()
        Dim agent As String = Db.AgentList("E40")
        Dim s As Staff = Staff.Add("E40")
        Dim f As frmEmloyViewer = Ui.Open(New frmEmloyViewer("", agent))
        Try
            Dim sh As SheetView = Grid.Sheet(f)
            Assert.AreEqual(s.Ma, sh.GetText(Grid.Type(f, "txtMaNhanVien", s.Ma), 0))
            Assert.AreEqual(s.Ten, sh.GetText(Grid.Type(f, "txtHoTen", s.Ten), 1))
            Assert.AreEqual(-1, Grid.Type(f, "txtHoTen", s.Ma), "the name box looks at names only")
            Assert.AreEqual(s.ChucVu, sh.GetText(Grid.Type(f, "txtChucVu", s.ChucVu), 2))
            Assert.AreEqual(s.Phong, sh.GetText(Grid.Type(f, "txtPhongban", s.Phong), 3))
            Grid.Type(f, "txtMaNhanVien", s.Ma)
            Ui.Click(Grid.Ctl(Of Button)(f, "btnSelect"))
            Assert.AreEqual(s.ID, f.NhanVienID)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub ShowAll_ListsOnlyActiveEmployeesOfTheAgents()
        Dim agent As String = Db.AgentList("E41")
        Dim a As Staff = Staff.Add("E41"), b As Staff = Staff.Add("E41")
        Db.Query("UPDATE tblNS_NhanVien SET TTSuDung = 0 WHERE ID = @p0", b.ID)
        Dim f As frmEmloyViewer = Ui.Open(New frmEmloyViewer("MaNhanVien = N'" & b.Ma & "'", agent))
        Try
            Assert.AreEqual(1, Grid.Sheet(f).RowCount)
            Grid.Ctl(Of CheckBox)(f, "chkShowAll").Checked = True
            Assert.AreNotEqual(-1, Grid.Row(f, 0, a.Ma))
            Assert.AreEqual(-1, Grid.Row(f, 0, b.Ma))
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

''' <summary>An employee of an agent (its code or list), with a department and a position of its own.</summary>
Public Class Staff
    Public ID As Integer, Ma, Ten, Phong, ChucVu As String

    Public Shared Function Add(ByVal agent As String, Optional ByVal ma As String = Nothing) As Staff
        Dim s As New Staff With {.Ma = If(ma, Db.Unique("NV")), .Ten = Db.Unique("Nguyễn Văn "), .Phong = Db.Unique("Phòng "), .ChucVu = Db.Unique("Chức vụ ")}
        Db.Query("INSERT INTO tblNS_PhongBan (TenPhong, TTSuDung) VALUES (@p0, 1)", s.Phong)
        Db.Query("INSERT INTO tblNS_ChucVu (TenChucVu, PhuCap, TTSuDung) VALUES (@p0, 0, 1)", s.ChucVu)
        Db.Query("INSERT INTO tblNS_NhanVien (MaNhanVien, TenNhanVien, SoCMND, Agent_Code, TTSuDung, PhongBanID, ChucVuID) " &
                 "SELECT @p0, @p1, @p0, @p2, 1, p.ID, c.ID FROM tblNS_PhongBan p, tblNS_ChucVu c WHERE p.TenPhong = @p3 AND c.TenChucVu = @p4", s.Ma, s.Ten, agent.Trim("("c, "'"c, ")"c), s.Phong, s.ChucVu)
        s.ID = CInt(Db.Scalar("SELECT ID FROM tblNS_NhanVien WHERE MaNhanVien = @p0", s.Ma))
        Return s
    End Function
End Class

Public Module Grid
    Public Function Ctl(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Public Function Sheet(ByVal f As Form, Optional ByVal name As String = "fps") As SheetView
        Return Ctl(Of FpSpread)(f, name).Sheets(0)
    End Function

    ''' <summary>Index of the first row whose column col reads text, or -1.</summary>
    Public Function Row(ByVal f As Form, ByVal col As Integer, ByVal text As String, Optional ByVal name As String = "fps") As Integer
        Dim s As SheetView = Sheet(f, name)
        For r As Integer = 0 To s.RowCount - 1
            If s.GetText(r, col) = text Then Return r
        Next
        Return -1
    End Function

    ''' <summary>Clicks a row of the grid as the user does.</summary>
    Public Sub [Select](ByVal f As Form, ByVal r As Integer, Optional ByVal name As String = "fps")
        Ui.ClickCell(Ctl(Of FpSpread)(f, name), r, 0)
    End Sub

    ''' <summary>Presses a key in a control as the user does.</summary>
    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        Ui.Pump()
    End Sub

    ''' <summary>Types into a box that has the focus; returns the grid's active row (-1 when the box's text was not found).</summary>
    Public Function Type(ByVal f As Form, ByVal box As String, ByVal text As String) As Integer
        Dim t As Control = Ctl(Of Control)(f, box)
        f.ActiveControl = t
        t.Text = ""
        Sheet(f).SetActiveCell(-1, 0)
        t.Text = text
        Ui.Pump()
        Return Sheet(f).ActiveRowIndex
    End Function

    ''' <summary>Clicks button btn of f, and in the dialog T it opens fills the boxes (name, text, ...), clicks ok and closes what stays open.</summary>
    Public Sub ViaDialog(Of T As Form)(ByVal f As Form, ByVal btn As String, ByVal ok As String, ByVal ParamArray fields() As String)
        Ui.OnDialog(Of T)(Sub(d)
                              For i As Integer = 0 To fields.Length - 1 Step 2
                                  Ctl(Of Control)(d, fields(i)).Text = fields(i + 1)
                              Next
                              Ui.Click(Ctl(Of Button)(d, ok))
                              If d.Visible AndAlso d.DialogResult = DialogResult.None Then d.Close()
                          End Sub)
        Ui.Click(Ctl(Of Button)(f, btn))
    End Sub

    ''' <summary>Clicks button btn of f and returns the report its viewer T shows (Nothing if none opens); the viewer is closed.</summary>
    Public Function Printed(Of T As Form)(ByVal f As Form, ByVal btn As String) As ReportDocument
        Dim r As ReportDocument = Nothing
        Ui.OnDialog(Of T)(Sub(d)
                              r = CType(d.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().First().ReportSource, ReportDocument)
                              d.Close()
                          End Sub)
        Ui.Click(Ctl(Of Button)(f, btn))
        Return r
    End Function

    Public Function Param(ByVal r As ReportDocument, ByVal name As String) As Object
        Return r.DataDefinition.ParameterFields.Item(name).CurrentValues.Last().Value
    End Function
End Module
