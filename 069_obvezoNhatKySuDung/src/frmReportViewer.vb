Imports CrystalDecisions.ReportSource

Public Class frmReportViewer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fires only because the form sets KeyPreview to True, so keys reach it before the viewer
    ''' control.
    ''' </summary>
    Private Sub frmReportViewer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.Control And e.KeyCode = Keys.P Then
            Me.CrystalReportViewer1.PrintReport()
        End If
    End Sub
End Class
