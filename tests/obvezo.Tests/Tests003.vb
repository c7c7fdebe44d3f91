' 003's rules that the jobs rest on.
<TestFixture>
Public Class Tests003
    <Test>
    Public Sub EncryptString_IsUndoneByDecryptString()
        Dim alg As New clsAlgorithm
        Dim secret As String = alg.EncryptString("Mật khẩu 123")
        Assert.AreNotEqual("Mật khẩu 123", secret)
        Assert.AreEqual("Mật khẩu 123", alg.DecryptString(secret))
    End Sub

    <Test>
    Public Sub DocSo_ReadsAmountsInVietnameseWords()
        Assert.AreEqual("Một triệu hai trăm năm mươi nghìn VND chẵn", clsCommon.DocSo("1250000", "VND"))
        ' For 104 the empty tens place reads "linh" and a final 4 reads "tư".
        Assert.AreEqual("Một trăm linh tư USD chẵn", clsCommon.DocSo("104", "USD"))
        ' For 15 a tens digit of one reads "Mười" and a following 5 reads "lăm".
        Assert.AreEqual("Mười lăm USD chẵn", clsCommon.DocSo("15", "USD"))
    End Sub

    <Test>
    Public Sub sFilterSQL_DoublesQuotes()
        Assert.AreEqual("O''Brien", clsCommon.sFilterSQL("O'Brien"))
    End Sub

    <Test>
    Public Sub Dal_RunsStatementsAndQueriesThroughTheStandIn()
        Assert.IsTrue(clsDAL.IsCorrectConfiguration())
        Dim dal As New clsDAL("SQLSERVER")
        ' Every later lookup finds the inserted row by this name, so the one-row count below needs
        ' no other row to share it.
        Dim name As String = Db.Unique("Tỉnh ")
        Assert.IsTrue(dal.fcnExecNonQuery("INSERT INTO tblDM_Tinh (TenTinh, TTSuDung) VALUES (N'" & name & "', 1)"))
        Dim batch(1) As String ' as the callers build it: one slot more than the statements
        batch(0) = "UPDATE tblDM_Tinh SET TTSuDung = 0 WHERE TenTinh = N'" & name & "'"
        ' Only slot 0 is filled, and the batch must still succeed while slot 1 is still Nothing.
        Assert.IsTrue(dal.fcnExecNonQueries(batch))
        ' Each query's result is named tbl0, tbl1 in query order, while fcnExecQuery below names
        ' its single table tbl.
        Dim ds As DataSet = dal.fcnExecQueries(New String() {"SELECT TTSuDung FROM tblDM_Tinh WHERE TenTinh = N'" & name & "'", "SELECT COUNT(*) FROM tblDM_Tinh"})
        Assert.AreEqual(0, CInt(ds.Tables("tbl0").Rows(0)(0)))
        Assert.GreaterOrEqual(CInt(ds.Tables("tbl1").Rows(0)(0)), 1)
        Assert.AreEqual(1, dal.fcnExecQuery("SELECT * FROM tblDM_Tinh WHERE TenTinh = N'" & name.ToUpper() & "'").Tables("tbl").Rows.Count, "text compares ignore case")
        ' Lowering the message makes the check pass however the column name is cased in it.
        Dim ex As Exception = Assert.Catch(Sub() dal.fcnExecQuery("SELECT NoSuchColumn FROM tblDM_Tinh"))
        StringAssert.Contains("nosuchcolumn", ex.Message.ToLower())
    End Sub

    <Test>
    Public Sub Entity_InsertsLoadsUpdatesAndDeletesARow()
        Ui.Clear()
        Dim name As String = Db.Unique("Tỉnh ")
        ' No ID is set, so Update must add a row, whose ID is then read back by name.
        Dim t As New clsDM_Tinh With {.sTenBang = "tblDM_Tinh", .TenTinh = name, .TTSuDung = 1, .NguoiNhap = "TEST", .NgayNhap = Date.Today}
        Assert.IsTrue(t.Update())
        Dim id As Integer = CInt(Db.Scalar("SELECT ID FROM tblDM_Tinh WHERE TenTinh = @p0", name))
        Dim loaded As New clsDM_Tinh(id, "tblDM_Tinh")
        Assert.AreEqual(name, loaded.TenTinh)
        Assert.AreEqual(Date.Today, loaded.NgayNhap)
        loaded.TTSuDung = 0
        Assert.IsTrue(loaded.Update())
        ' Update on a loaded object changes its own row rather than adding one.
        Assert.AreEqual(0, CInt(Db.Scalar("SELECT TTSuDung FROM tblDM_Tinh WHERE ID = @p0", id)))
        Assert.IsTrue(New clsDM_Tinh().CheckExist(id, "tblDM_Tinh"))
        Assert.IsTrue(loaded.Delete())
        Assert.IsFalse(New clsDM_Tinh().CheckExist(id, "tblDM_Tinh"))
        ' Ui.Clear at the start makes this check that no step above showed a message.
        CollectionAssert.IsEmpty(Ui.Messages)
    End Sub
End Class
