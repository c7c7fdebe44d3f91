' Test helpers: the SQL Server stand-in started once, a user with rights on a menu code, forms opened
' as DoProg opens them, and modal message boxes and dialogs answered while their text is recorded.
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading

<SetUpFixture>
Public Class TestSetup
    <OneTimeSetUp>
    Public Sub StartDatabase()
        Dim root As String = IO.Path.GetFullPath(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", ".."))
        Dim p As Process = Process.Start(New ProcessStartInfo("bash", "stubs/SqlServer/start.sh") With {.WorkingDirectory = root, .UseShellExecute = False})
        p.WaitForExit()
        Assert.AreEqual(0, p.ExitCode, "stubs/SqlServer/start.sh failed")
        IO.Directory.SetCurrentDirectory(IO.Path.Combine(root, "bin"))
    End Sub
End Class

Public Module Db
    ''' <summary>Runs a statement with @p0, @p1 ... bound to the values; returns the first table (or Nothing).</summary>
    Public Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using cn As New SqlConnection(New clsDAL().sConn), cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Dim ds As New DataSet
            Call New SqlDataAdapter(cmd).Fill(ds)
            Return If(ds.Tables.Count > 0, ds.Tables(0), Nothing)
        End Using
    End Function

    Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim t As DataTable = Query(sql, values)
        Return If(t Is Nothing OrElse t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    ''' <summary>A text unique to this run, for codes and names a test inserts.</summary>
    Public Function Unique(ByVal prefix As String) As String
        Return prefix & (DateTime.Now.Ticks Mod 100000000).ToString()
    End Function

    ''' <summary>An agent row of the test's own, and the agent list a licensed start hands to each part.</summary>
    Public Function AgentList(Optional ByVal code As String = "T01") As String
        Query("IF NOT EXISTS (SELECT * FROM tblRC_Agents WHERE CODE=@p0) INSERT INTO tblRC_Agents (CODE, NAME) VALUES (@p0, @p1)", code, "Đại lý " & code)
        Return "('" & code & "')"
    End Function

    ''' <summary>User TEST (password test) in a group granted every right on the menu codes.</summary>
    Public Function UserWithRights(ByVal ParamArray codes() As String) As String
        Query("IF NOT EXISTS (SELECT * FROM tblHT_NguoiDung WHERE Ten='TEST') INSERT INTO tblHT_NguoiDung (Ten, HoTen, MatKhau, TrangThai) VALUES ('TEST', 'Test', @p0, 1)", New clsAlgorithm().EncryptString("test"))
        Query("IF NOT EXISTS (SELECT * FROM tblHT_NhomQuyen WHERE Ma='TESTS') INSERT INTO tblHT_NhomQuyen (Ma, Ten) VALUES ('TESTS', 'Tests')")
        Query("IF NOT EXISTS (SELECT * FROM tblHT_ND_Quyen q, tblHT_NguoiDung u, tblHT_NhomQuyen g WHERE q.NguoiDungID=u.ID AND q.NhomQuyenID=g.ID AND u.Ten='TEST' AND g.Ma='TESTS') " &
              "INSERT INTO tblHT_ND_Quyen (NguoiDungID, NhomQuyenID) SELECT u.ID, g.ID FROM tblHT_NguoiDung u, tblHT_NhomQuyen g WHERE u.Ten='TEST' AND g.Ma='TESTS'")
        For Each code As String In codes
            Query("IF NOT EXISTS (SELECT * FROM tblHT_Nhom_Quyen r, tblHT_NhomQuyen g, tblHT_Quyen q WHERE r.NhomQuyenID=g.ID AND r.QuyenID=q.ID AND g.Ma='TESTS' AND q.Ma=@p0) " &
                  "INSERT INTO tblHT_Nhom_Quyen (NhomQuyenID, QuyenID, Xem, Them, Sua, Xoa, InAn) SELECT g.ID, q.ID, 1, 1, 1, 1, 1 FROM tblHT_NhomQuyen g, tblHT_Quyen q WHERE g.Ma='TESTS' AND q.Ma=@p0", code)
        Next
        Return "TEST"
    End Function

    ''' <summary>Puts the user in a group of its own that holds only the given rights (1 or 0) on the menu code.</summary>
    Public Sub Rights(ByVal user As String, ByVal code As String, ByVal them As Integer, ByVal sua As Integer, ByVal xoa As Integer, ByVal inAn As Integer)
        Query("INSERT INTO tblHT_NhomQuyen (Ma, Ten) VALUES (@p0, @p0)", user)
        Query("INSERT INTO tblHT_Nhom_Quyen (NhomQuyenID, QuyenID, Xem, Them, Sua, Xoa, InAn) SELECT g.ID, q.ID, 1, @p2, @p3, @p4, @p5 FROM tblHT_NhomQuyen g, tblHT_Quyen q WHERE g.Ma=@p0 AND q.Ma=@p1", user, code, them, sua, xoa, inAn)
        Query("UPDATE tblHT_ND_Quyen SET NhomQuyenID=(SELECT ID FROM tblHT_NhomQuyen WHERE Ma=@p0) WHERE NguoiDungID=(SELECT ID FROM tblHT_NguoiDung WHERE Ten=@p0)", user)
    End Sub
End Module

Public Module Ui
    ''' <summary>Texts of the message boxes shown since the last Clear, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button a Yes/No (or OK/Cancel) message box is answered with.</summary>
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly Pending As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private WithEvents Ticker As Windows.Forms.Timer
    Private ReadOnly Answered As New HashSet(Of Form)
    Private ReadOnly Shown As New Dictionary(Of Form, Date)

    Private Sub Watch()
        If Ticker IsNot Nothing Then Return
        Ticker = New Windows.Forms.Timer With {.Interval = 50}
        Ticker.Start()
    End Sub

    ''' <summary>Forgets the recorded messages and sets the answer back to Yes.</summary>
    Public Sub Clear()
        Watch()
        Messages.Clear()
        Answer = DialogResult.Yes
    End Sub

    ''' <summary>When a form of type T is next shown (modal or not), runs the action on it.</summary>
    Public Sub OnDialog(Of T As Form)(ByVal action As Action(Of T))
        Watch()
        Pending.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) action(CType(f, T))))
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            Dim kind As FieldInfo = f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
            If f.GetType().Name = "MessageBoxForm" AndAlso kind IsNot Nothing Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim yes As Boolean = Answer = DialogResult.Yes OrElse Answer = DialogResult.OK
                Select Case CType(kind.GetValue(f), MessageBoxButtons)
                    Case MessageBoxButtons.OK : f.DialogResult = DialogResult.OK
                    Case MessageBoxButtons.OKCancel : f.DialogResult = If(yes, DialogResult.OK, DialogResult.Cancel)
                    Case MessageBoxButtons.YesNo : f.DialogResult = If(yes, DialogResult.Yes, DialogResult.No)
                    Case Else : f.DialogResult = Answer
                End Select
                Continue For
            End If
            For Each p As KeyValuePair(Of Type, Action(Of Form)) In Pending.ToList()
                If p.Key.IsInstanceOfType(f) Then
                    Pending.Remove(p)
                    Answered.Add(f)
                    ' Posted, not run inside Tick: the timer does not tick again until Tick returns,
                    ' and the action may open message boxes that need it.
                    f.BeginInvoke(New Action(Sub()
                                                 Try
                                                     p.Value.Invoke(f)
                                                 Catch ex As Exception ' a failed action closes its dialog, so the test goes on to fail
                                                     Messages.Add("!! " & ex.Message)
                                                     f.Close()
                                                 End Try
                                                 Answered.Remove(f) : Shown(f) = Date.Now
                                             End Sub))
                    Exit For
                End If
            Next
            ' A modal form that no action answers would hang the run: after 30 s it is closed and named.
            If f.Modal AndAlso Not Answered.Contains(f) Then
                If Not Shown.ContainsKey(f) Then Shown(f) = Date.Now
                If (Date.Now - Shown(f)).TotalSeconds > 30 Then Messages.Add("!! unanswered " & f.GetType().Name) : Answered.Add(f) : f.Close()
            End If
        Next
    End Sub

    ''' <summary>Clicks a grid cell with the mouse as a user does (twice: a double-click); row -1 is the column header, col -1 the row header.</summary>
    Public Sub ClickCell(ByVal fps As FarPoint.Win.Spread.FpSpread, ByVal row As Integer, ByVal col As Integer, Optional ByVal twice As Boolean = False, Optional ByVal sheet As FarPoint.Win.Spread.SheetView = Nothing)
        Watch()
        sheet = If(sheet, fps.ActiveSheet)
        Dim p As Point = CellPoint(fps, sheet, row, col)
        If p.X < 0 AndAlso row >= 0 Then
            sheet.SetActiveCell(row, Math.Max(col, 0))
            fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
            p = CellPoint(fps, sheet, row, col)
        End If
        Assert.GreaterOrEqual(p.X, 0, "cell " & row & "," & col & " is not on screen")
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Control).GetMethod("OnMouseDown", flags).Invoke(fps, {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
        If twice Then GetType(Control).GetMethod("OnMouseDoubleClick", flags).Invoke(fps, {New MouseEventArgs(MouseButtons.Left, 2, p.X, p.Y, 0)})
        Pump()
    End Sub

    Private Function CellPoint(ByVal fps As FarPoint.Win.Spread.FpSpread, ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal col As Integer) As Point
        Dim hit As MethodInfo = fps.GetType().GetMethod("HitTest", BindingFlags.NonPublic Or BindingFlags.Instance)
        For y As Integer = 2 To fps.ClientSize.Height - 2 Step 5
            For x As Integer = 2 To fps.ClientSize.Width - 2 Step 3
                Dim args As Object() = {New Point(x, y), Nothing, 0, 0}
                ' A hidden (zero-width) column is clicked where a user would: on another cell of its row.
                If CBool(hit.Invoke(fps, args)) AndAlso args(1) Is sheet AndAlso CInt(args(2)) = row AndAlso
                    (CInt(args(3)) = col OrElse (col >= 0 AndAlso CInt(args(3)) >= 0 AndAlso sheet.Columns(col).Width = 0)) Then Return New Point(x, y)
            Next
        Next
        Return New Point(-1, -1)
    End Function

    ''' <summary>Lets the form's events run.</summary>
    Public Sub Pump(Optional ByVal times As Integer = 5)
        Watch()
        For i As Integer = 1 To times
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>Shows a part's form as DoProg builds it (DoProg shows it modally; a test shows it to drive it).</summary>
    Public Function Open(Of T As Form)(ByVal f As T) As T
        f.Show()
        Pump()
        Return f
    End Function

    ''' <summary>Clicks a button as a user would and lets the form answer.</summary>
    Public Sub Click(ByVal b As Button)
        Watch()
        b.PerformClick()
        Pump()
    End Sub

    Public ReadOnly Property LastMessage As String
        Get
            Return If(Messages.Count = 0, Nothing, Messages(Messages.Count - 1))
        End Get
    End Property
End Module
