' Lets the user pick a registry file, reads it through clsAlgorithm.FileReader and stores the
' result as AGENT_CODE under an ABCsys subkey. The file path is passed between the two handlers
' only through txtFileNameID.
Imports obvezo
Public Class frmAgentRegistry

    <STAThread()>
    Public Shared Sub Main()
        Application.Run(New frmAgentRegistry)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Application.Exit()
    End Sub

    Private Sub btnPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPath.Click
        Try
            Dim dll As New OpenFileDialog
            dll.InitialDirectory = "C:\"
            dll.Filter = "Registry files (*.id)|*.id|All files (*.*)|*.*"
            ' On Cancel, FileName is empty, which blanks the text box so btnRegistry rejects it.
            dll.ShowDialog()
            txtFileNameID.Text = dll.FileName
            dll = Nothing
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try

    End Sub

    Private Sub btnRegistry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistry.Click
        Dim objAlgorithm As New clsAlgorithm
        Dim objCommon As New clsCommon
        Try
            ' A blank path, or one that fcnCheckFile rejects, stops before any file is read.
            If txtFileNameID.Text.Trim = "" Or Not clsCommon.fcnCheckFile(txtFileNameID.Text) Then
                clsCommon.uError("File not found!")
                Exit Sub
            End If
            Dim strSecure As String = objAlgorithm.FileReader(txtFileNameID.Text)
            ' The value is written only after the subkey call returns True, and the form closes
            ' only if both calls succeed; otherwise it stays open without a message.
            If objCommon.RegisterCreateSubKey("SOFTWARE\\MICROSOFT\\Windows NT\\CurrentVersion", "ABCsys") Then
                If objCommon.RegisterWriter("SOFTWARE\\MICROSOFT\\Windows NT\\CurrentVersion\\ABCsys", "AGENT_CODE", strSecure) Then
                    clsCommon.uMsgboxInfo("Registry Agent Code succesfully!")
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

End Class
