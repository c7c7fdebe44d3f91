' 016 TicketFaceInput: ticket faces pasted, saved to tblRC_AutoGab and the day file Data\yyyyMMdd, listed per day.
<TestFixture>
Public Class Part016
    Private f As TicketFaceInput.frmTicketFaceInput

    <SetUp>
    Public Sub OpenForm()
        Ui.Clear()
        f = Ui.Open(New TicketFaceInput.frmTicketFaceInput())
    End Sub

    <TearDown>
    Public Sub CloseForm()
        f.Close()
    End Sub

    ''' <summary>
    ''' Finds a control by name anywhere in the form's control tree, searching nested containers
    ''' too. Index 0 throws when no control has that name, so a renamed control fails the test here
    ''' rather than at an assertion.
    ''' </summary>
    Private Function C(ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' The first sheet of the spread control named "fps", where the form lists the saved tickets.
    ''' </summary>
    Private ReadOnly Property Sheet As FarPoint.Win.Spread.SheetView
        Get
            Return CType(C("fps"), FarPoint.Win.Spread.FpSpread).Sheets(0)
        End Get
    End Property

    <Test>
    Public Sub Paste_DetectsNumberAndType()
        ' Setting Text on the face box alone fills the number. A domestic face starting with "DMB"
        ' gives the ten digits after it and leaves the international box clear.
        C("txtTicketFace").Text = "DMB1234567890 HAN SGN" & vbCrLf & "second line"
        Assert.AreEqual("1234567890", C("txtTicketNo").Text)
        Assert.IsFalse(CType(C("chkVeQT"), CheckBox).Checked)
        ' This face holds thirteen digits, yet only the first ten, 7381234567, are expected as the
        ' number, and the face ticks the international box.
        C("txtTicketFace").Text = "*TKT«7381234567890 INTL"
        Assert.AreEqual("7381234567", C("txtTicketNo").Text)
        Assert.IsTrue(CType(C("chkVeQT"), CheckBox).Checked)
    End Sub

    <Test>
    Public Sub Save_WritesTableAndDayFile_ListsAndShowsTheFace_UpdateAsks()
        ' PadLeft adds leading 9s up to ten characters, so "12" would give DMB9999999912. The
        ' number read back from txtTicketNo, not this string, is used for every later check.
        Dim no As String = "DMB" & Db.Unique("").PadLeft(10, "9"c)
        C("txtTicketFace").Text = no & " FACE ONE"
        Dim ticket As String = C("txtTicketNo").Text
        Ui.Click(CType(C("btnGhi"), Button))
        Assert.AreEqual(no & " FACE ONE", Db.Scalar("SELECT FACE FROM tblRC_AutoGab WHERE TICKETNO=@p0 AND STATUS=1", ticket))
        ' The day file is named by today's date as yyyyMMdd, in Data under the application folder.
        ' The saved ticket must appear in it as "number,S" followed by a carriage return.
        Dim dayFile As String = AppDomain.CurrentDomain.BaseDirectory & "Data/" & Now.ToString("yyyyMMdd")
        StringAssert.Contains(ticket & ",S" & vbCr, IO.File.ReadAllText(dayFile))

        ' listed for today; a listed face is shown again after a new entry
        Ui.Click(CType(C("btnMoi"), Button))
        Assert.AreEqual("", C("txtTicketFace").Text)
        Ui.Click(CType(C("btnTim"), Button))
        ' The face box is emptied first, so the face seen afterwards must have been reloaded from
        ' the list.
        C("txtTicketFace").Text = ""
        Dim row As Integer = Enumerable.Range(0, Sheet.RowCount).First(Function(r) Sheet.GetText(r, 0) = ticket)
        ' The active cell starts one row below the ticket and the Up key moves it onto the
        ' ticket's row. OnKeyDown is protected, so it is reached through reflection, and the
        ' invoke runs the spread's own override.
        Sheet.SetActiveCell(row + 1, 0)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C("fps"), {New KeyEventArgs(Keys.Up)})
        Assert.AreEqual(no & " FACE ONE", C("txtTicketFace").Text)
        Assert.AreEqual(ticket, C("txtTicketNo").Text)

        ' the same number again: asked, then the face is updated
        C("txtTicketFace").Text = no & " FACE TWO"
        Ui.Click(CType(C("btnGhi"), Button))
        ' Only the start of the message is checked. FACE TWO then replaces FACE ONE on the same
        ' single row instead of adding a second row.
        StringAssert.StartsWith("Số vé [" & ticket & "] đã có!", Ui.LastMessage)
        Assert.AreEqual(no & " FACE TWO", Db.Scalar("SELECT FACE FROM tblRC_AutoGab WHERE TICKETNO=@p0", ticket))
        Assert.AreEqual(1, CInt(Db.Scalar("SELECT COUNT(*) FROM tblRC_AutoGab WHERE TICKETNO=@p0", ticket)))
    End Sub

    <Test>
    Public Sub Save_RefusesEmptyNumber_AndInternationalWithoutFace()
        Ui.Click(CType(C("btnMoi"), Button))
        ' Saving straight after a new entry, with nothing typed, is refused for the missing
        ' number. With a number and the international box ticked, an empty face is refused next.
        Ui.Click(CType(C("btnGhi"), Button))
        Assert.AreEqual("Bạn chưa nhập số vé!", Ui.LastMessage)
        C("txtTicketNo").Text = "1234567890"
        CType(C("chkVeQT"), CheckBox).Checked = True
        Ui.Click(CType(C("btnGhi"), Button))
        Assert.AreEqual("Bạn chưa nhập mặt vé!", Ui.LastMessage)
    End Sub
End Class
