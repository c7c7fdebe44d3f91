Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ctxIcon As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuthemicon As System.Windows.Forms.MenuItem

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMenu))
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.ctxIcon = New System.Windows.Forms.ContextMenu
        Me.mnuthemicon = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.White
        Me.picLogo.Dock = System.Windows.Forms.DockStyle.Left
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(0, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(24, 266)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 0
        Me.picLogo.TabStop = False
        '
        'ctxIcon
        '
        Me.ctxIcon.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuthemicon})
        '
        'mnuthemicon
        '
        Me.mnuthemicon.Index = 0
        Me.mnuthemicon.Text = "Tạo biểu tượng ngoài màn hình"
        '
        'frmMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(254, 266)
        Me.ContextMenu = Me.ctxIcon
        Me.ControlBox = False
        Me.Controls.Add(Me.picLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-2000, -2000)
        Me.Name = "frmMenu"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub

End Class
