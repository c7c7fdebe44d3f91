' Closes the form on Escape and opens a help file from the application folder on F1. It also makes
' part of the second link label clickable, and swaps that label's font while the mouse is over it.
Partial Class frmIntro

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmIntro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' The base directory keeps the help path independent of the current working directory.
        If e.KeyCode = Keys.F1 Then System.Windows.Forms.Help.ShowHelp(Me, System.AppDomain.CurrentDomain.BaseDirectory & "QLDUAN.chm")
    End Sub

    Private Sub frmIntro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The link covers characters 0 through 23 of the label text, and its LinkData is what the
        ' click handler opens.
        Me.LinkLabel2.Links.Add(0, 24, "www.company.example")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' A string passed to Process.Start is opened by the shell with its registered handler.
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub LinkLabel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LinkLabel2.MouseMove
        ' MouseMove fires repeatedly, so a new 10-point italic font is created on every move.
        Me.LinkLabel2.Font = New Font("Microsof San cerif", 10, FontStyle.Italic)
    End Sub

    Private Sub LinkLabel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel2.MouseLeave
        ' Restores a smaller 9-point bold font.
        Me.LinkLabel2.Font = New Font("Microsof San cerif", 9, FontStyle.Bold)
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
