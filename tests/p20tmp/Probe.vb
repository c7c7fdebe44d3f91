<TestFixture>
Public Class Probe
    <Test>
    Public Sub Msg()
        Dim f As New Form
        Ui.Open(f)
        Ui.Clear()
        clsCommon.uMsgboxInfo("hello")
        Assert.AreEqual("hello", Ui.LastMessage)
        f.Dispose()
    End Sub
End Class
