' Airline data files (066) through frmImportData as DoProg opens it (menu 02.01).
Imports System.Reflection
Imports obvezo.ImportFileTxtData

<TestFixture>
Public Class Part066
    ''' <summary>Answers the next file dialog of dlg with path, as a user typing the name and pressing Open.</summary>
    Public Shared Sub PickFile(ByVal dlg As FileDialog, ByVal path As String)
        ' Ui.OnDialog is generic on the form type, and the dialog's form is a non-public type
        ' nested in CommonDialog. It is therefore reached through reflection and bound with
        ' MakeGenericMethod.
        Dim fl As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Ui).GetMethod("OnDialog").MakeGenericMethod(GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic)).Invoke(Nothing, {
            New Action(Of Form)(Sub(d)
                                    ' The path goes into the dialog's own name box and its Open
                                    ' button is clicked, so ShowDialog returns as if a user had
                                    ' chosen the file.
                                    CType(GetType(FileDialog).GetField("fileNameComboBox", fl).GetValue(dlg), ComboBox).Text = path
                                    CType(GetType(FileDialog).GetField("openSaveButton", fl).GetValue(dlg), Button).PerformClick()
                                End Sub)})
    End Sub

    ''' <summary>
    ''' Builds one comma-separated data row from the ticket number, issue day and fare. Every other
    ''' field is fixed, including agent T01 and route HANSGN.
    ''' </summary>
    Private Shared Function Line(ByVal tkt As String, ByVal day As String, ByVal fare As String) As String
        Return tkt & ",S,T01," & day & ",05/03/2026,HANSGN,NGUYEN/AN,Y,ADT,1,,YOW,"  & fare & ",USD,20000,0,0,VND,1,10,USD,20000,0,VND,1,0,VND,1,T0100001"
    End Function

    <Test>
    Public Sub PreviewAndImportAFileTwice()
        Dim a As String = Db.AgentList(), t1 As String = Db.Unique("1"), t2 As String = Db.Unique("2")
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "air" & t1 & ".txt")
        ' The file is a header of 28 commas, three rows for agent T01 (t1, t1 & "9", t2) and one
        ' row whose agent is changed to X99. The second row writes its day without leading zeros.
        IO.File.WriteAllLines(path, {New String(","c, 28), Line(t1, "02/03/2026", "100"), Line(t1 & "9", "2/3/2026", "50"), Line(t2, "12/03/2026", "200"), Line("OTHER", "02/03/2026", "1").Replace(",T01,", ",X99,")})
        Ui.Clear()
        Dim f As frmImportData = Ui.Open(New frmImportData(Db.UserWithRights("02.01"), "02.01", a))
        Try
            ' Import with no file opened yet is refused with the Data not found message.
            Ui.Click(f.btnImport)
            Assert.AreEqual("Data not found! Are you sure that you have opened file? ", Ui.LastMessage)
            PickFile(f.OpenFileDialog1, path)
            Ui.Click(f.btnOpenFile)
            ' Four data lines give three preview rows here, and column 8 of the header is
            ' ISS_DATE.
            Assert.AreEqual(3, f.fps_Sheet1.RowCount)
            Assert.AreEqual("ISS_DATE", f.fps_Sheet1.ColumnHeader.Cells(0, 8).Text)
            Assert.AreEqual("HANSGN", f.fps_Sheet1.GetText(2, 10))
            Ui.Clear()
            Ui.Click(f.btnImport)
            Assert.AreEqual(2, Ui.Messages.Count)
            ' Import shows two messages: one starting with GetData, then the summary of total,
            ' success and failed rows.
            StringAssert.StartsWith("GetData", Ui.Messages(0))
            Assert.AreEqual(" Total record :3        Success record : 2         Failed Record : 1", Ui.LastMessage)
            ' LIKE t1 & "%" also matches t1 & "9", so the two rows found come from t1, t1 & "9"
            ' and t2. They are ordered by ticket number, so t1 comes first.
            Dim t As DataTable = Db.Query("SELECT TKT_NO, ISS_DATE, NET_VND FROM tblRC_Auditors_Provider WHERE TKT_NO LIKE @p0 OR TKT_NO=@p1 ORDER BY TKT_NO", t1 & "%", t2)
            Assert.AreEqual(2, t.Rows.Count)
            Assert.AreEqual(New Date(2026, 3, 2), t.Rows(0)("ISS_DATE"))
            ' NET_VND for fare 100 is 2200000, which equals 100 × 20000 plus 10 × 20000, taken
            ' from the 20000 after the fare and the 10 USD with its own 20000 further along in
            ' Line.
            Assert.AreEqual(2200000D, t.Rows(0)("NET_VND"))

            ' A checked (edited) ticket is kept, even beside an unchecked copy; an unchecked one is replaced by the file's row.
            Db.Query("UPDATE tblRC_Auditors_Provider SET STA_CHECK=1 WHERE TKT_NO=@p0", t1)
            Db.Query("INSERT INTO tblRC_Auditors_Provider (TKT_NO, TKT_TYPE, STA_CHECK) VALUES (@p0, 'S', 0)", t1)
            ' t2 is made unchecked with FARE 1, so a replaced row shows the file's fare of 200
            ' again.
            Db.Query("UPDATE tblRC_Auditors_Provider SET STA_CHECK=0, FARE=1 WHERE TKT_NO=@p0", t2)
            Ui.Clear()
            PickFile(f.OpenFileDialog1, path)
            Ui.Click(f.btnOpenFile)
            Ui.Click(f.btnImport)
            ' On the second import the summary drops to 1 success and 2 failures. t2 carries the
            ' file's fare, and exactly one checked t1 row is left.
            Assert.AreEqual(" Total record :3        Success record : 1         Failed Record : 2", Ui.LastMessage)
            Assert.AreEqual(200D, Db.Scalar("SELECT FARE FROM tblRC_Auditors_Provider WHERE TKT_NO=@p0", t2))
            Assert.AreEqual(1, Db.Scalar("SELECT COUNT(*) FROM tblRC_Auditors_Provider WHERE TKT_NO=@p0 AND STA_CHECK=1", t1))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub AFileWithAWrongHeaderIsRefused()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Db.Unique("bad") & ".txt")
        ' A header of only two names does not match the expected layout, so the file is refused
        ' and no rows are shown.
        IO.File.WriteAllLines(path, {"TKT_NO,TKT_TYPE", Line("1", "02/03/2026", "1")})
        Ui.Clear()
        Dim f As frmImportData = Ui.Open(New frmImportData(Db.UserWithRights("02.01"), "02.01", Db.AgentList()))
        Try
            PickFile(f.OpenFileDialog1, path)
            Ui.Click(f.btnOpenFile)
            Assert.AreEqual(" Incorrect file! Please check patch file again! ", Ui.LastMessage)
            Assert.AreEqual(0, f.fps_Sheet1.RowCount)
            ' The refused file is no longer held open.
            IO.File.Open(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Close()
        Finally
            f.Close()
        End Try
    End Sub
End Class
