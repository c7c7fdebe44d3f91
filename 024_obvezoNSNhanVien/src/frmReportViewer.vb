' Hosts a Crystal Reports viewer in a form that closes on Escape and sends the displayed report to
' the viewer's print routine on Ctrl+P.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Image
Public Class frmReportViewer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmReportViewer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' These two checks are independent, and Ctrl+P prints only through
        ' CrystalReportViewer1.PrintReport.
        If e.Control And e.KeyCode = Keys.P Then
            CrystalReportViewer1.PrintReport()
        End If
    End Sub

    Private Sub frmReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
