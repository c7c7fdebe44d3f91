Option Explicit On 
Partial Class frmReportView
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CRVDoanhSoBanVe As CrystalDecisions.Windows.Forms.CrystalReportViewer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents CRVDSBanVe As CrystalDecisions.Windows.Forms.CrystalReportViewer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CRVDSBanVe = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SuspendLayout()
        '
        'CRVDSBanVe
        '
        Me.CRVDSBanVe.ActiveViewIndex = -1
        Me.CRVDSBanVe.DisplayBackgroundEdge = False
        Me.CRVDSBanVe.DisplayGroupTree = False
        Me.CRVDSBanVe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRVDSBanVe.Location = New System.Drawing.Point(0, 0)
        Me.CRVDSBanVe.Name = "CRVDSBanVe"
        Me.CRVDSBanVe.ReportSource = Nothing
        Me.CRVDSBanVe.Size = New System.Drawing.Size(754, 451)
        Me.CRVDSBanVe.TabIndex = 0
        '
        'frmReportView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(754, 451)
        Me.Controls.Add(Me.CRVDSBanVe)
        Me.Name = "frmReportView"
        Me.ShowInTaskbar = False
        Me.Text = "Báo cáo tổng hợp bán vé hàng không"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
