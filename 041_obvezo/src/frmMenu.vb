Public Class frmMenu

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private form As Integer

#Region " Public Method "
    ' Press ESC to hide all forms
    Private Sub frmMenu_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            For form As Integer = NOF To 0 Step -1
                MNU_FORM(form).Hide()
            Next
        End If
    End Sub


    Private Sub mnuthemicon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuthemicon.Click
        AddIcon()
    End Sub
#End Region
End Class
