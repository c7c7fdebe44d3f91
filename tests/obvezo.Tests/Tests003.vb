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
        Assert.AreEqual("Một trăm linh tư USD chẵn", clsCommon.DocSo("104", "USD"))
        Assert.AreEqual("Mười lăm USD chẵn", clsCommon.DocSo("15", "USD"))
    End Sub

    <Test>
    Public Sub sFilterSQL_DoublesQuotes()
        Assert.AreEqual("O''Brien", clsCommon.sFilterSQL("O'Brien"))
    End Sub
End Class
