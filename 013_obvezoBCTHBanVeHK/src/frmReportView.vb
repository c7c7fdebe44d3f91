' A form that refreshes its CRVDSBanVe member when it loads, importing the Crystal Reports
' namespaces for reporting types.
#Region " Imports "
Option Explicit On 
Imports obvezo.CustomerViewer
Imports obvezo.EmployViewer
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
#End Region

Public Class frmReportView
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmReportView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on each Load event, which comes before the form is first shown.
        Me.CRVDSBanVe.Refresh()
    End Sub


End Class
