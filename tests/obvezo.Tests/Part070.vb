' 070 AgentRegistry: a licence file's text is copied into the registry value that 041's licence check reads.
Imports Microsoft.Win32

<TestFixture>
Public Class Part070
    ' The path as the code writes it (VB does not escape backslashes).
    Private Const AppKey As String = "SOFTWARE\\MICROSOFT\\Windows NT\\CurrentVersion\\ABCsys"

    <SetUp>
    Public Sub Answering()
        Ui.Clear()
    End Sub

    ''' <summary>
    ''' Opens the registry form and then clears the messages shown while it opened. It types the
    ''' file name, clicks btnRegistry and returns the form for the caller to check and dispose.
    ''' </summary>
    Private Shared Function Register(ByVal fileName As String) As Form
        Dim f As Form = Ui.Open(New AgentRegistry.frmAgentRegistry())
        Ui.Clear()
        f.Controls.Find("txtFileNameID", True)(0).Text = fileName
        Ui.Click(CType(f.Controls.Find("btnRegistry", True)(0), Button))
        Return f
    End Function

    <Test>
    Public Sub Registry_TakesTheFileText_AndANonLicenceStaysUnlicensed()
        ' Every Windows has this key; Mono's registry starts empty.
        Registry.LocalMachine.CreateSubKey("SOFTWARE\MICROSOFT\Windows NT\CurrentVersion").Close()
        ' The file's text is not a licence, so the copy still succeeds but the licence check must
        ' stay false.
        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "no licence")
        Dim f As Form = Register(file)
        Try
            Assert.AreEqual("Registry Agent Code succesfully!", Ui.LastMessage)
            ' A successful registration hides the form, while a refused one leaves it shown.
            Assert.IsFalse(f.Visible)
            Assert.AreEqual("no licence", New clsCommon().RegisterReader(AppKey, "AGENT_CODE", ""))
            ' fcnCheckAgentCode is found by reflection on obvezo.StartUp in the obvezoMain
            ' assembly and invoked as a shared method with no arguments.
            Dim check As Reflection.MethodInfo = System.Type.GetType("obvezo.StartUp, obvezoMain", True).GetMethod("fcnCheckAgentCode")
            Assert.IsFalse(CBool(check.Invoke(Nothing, Nothing)))
        Finally
            f.Dispose()
            ' Deletes the key the form wrote. False means there is no error if the key is absent.
            Registry.LocalMachine.DeleteSubKeyTree(AppKey, False)
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' Both an empty name and a path that does not exist give File not found.
    ''' </summary>
    <TestCase("")>
    <TestCase("/nonexistent/agent.id")>
    Public Sub Registry_RefusesAMissingFile(ByVal fileName As String)
        Dim f As Form = Register(fileName)
        Try
            Assert.AreEqual("File not found!", Ui.LastMessage)
            Assert.IsTrue(f.Visible)
        Finally
            f.Close()
        End Try
    End Sub
End Class

