<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCRVReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CRView As CrystalDecisions.Windows.Forms.CrystalReportViewer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CRView = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.SuspendLayout()
        '
        'CRView
        '
        Me.CRView.ActiveViewIndex = -1
        Me.CRView.DisplayBackgroundEdge = False
        Me.CRView.DisplayGroupTree = False
        Me.CRView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRView.Location = New System.Drawing.Point(0, 0)
        Me.CRView.Name = "CRView"
        Me.CRView.ReportSource = Nothing
        Me.CRView.ShowExportButton = False
        Me.CRView.ShowGroupTreeButton = False
        Me.CRView.ShowRefreshButton = False
        Me.CRView.Size = New System.Drawing.Size(640, 437)
        Me.CRView.TabIndex = 0
        '
        'frmCRVReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 437)
        Me.Controls.Add(Me.CRView)
        Me.Name = "frmCRVReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bảng kê chi tiết công nợ bán vé"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
