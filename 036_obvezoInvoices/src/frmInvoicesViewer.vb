''' <summary>
''' Modal window whose CrystalReportViewer1 shows reports prepared by frmInvoices.
''' </summary>
Public Class frmInvoicesViewer

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
