Partial Class frmAgentRegistry
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnRegistry As PinkieControls.ButtonXP
    Friend WithEvents txtFileNameID As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As PinkieControls.ButtonXP
    Friend WithEvents btnPath As PinkieControls.ButtonXP

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAgentRegistry))
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnRegistry = New PinkieControls.ButtonXP
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFileNameID = New System.Windows.Forms.TextBox
        Me.btnExit = New PinkieControls.ButtonXP
        Me.btnPath = New PinkieControls.ButtonXP
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(30, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(504, 2)
        Me.Label5.TabIndex = 16
        '
        'btnRegistry
        '
        Me.btnRegistry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRegistry.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnRegistry.DefaultScheme = True
        Me.btnRegistry.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRegistry.Hint = ""
        Me.btnRegistry.Image = CType(resources.GetObject("btnRegistry.Image"), System.Drawing.Image)
        Me.btnRegistry.Location = New System.Drawing.Point(366, 104)
        Me.btnRegistry.Name = "btnRegistry"
        Me.btnRegistry.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnRegistry.Size = New System.Drawing.Size(84, 27)
        Me.btnRegistry.TabIndex = 17
        Me.btnRegistry.Text = "&Registry"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Registry filename"
        '
        'txtFileNameID
        '
        Me.txtFileNameID.Location = New System.Drawing.Point(128, 36)
        Me.txtFileNameID.Name = "txtFileNameID"
        Me.txtFileNameID.Size = New System.Drawing.Size(378, 20)
        Me.txtFileNameID.TabIndex = 14
        Me.txtFileNameID.Text = ""
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnExit.DefaultScheme = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Hint = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(451, 104)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnExit.Size = New System.Drawing.Size(84, 27)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "&Cancel"
        '
        'btnPath
        '
        Me.btnPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnPath.DefaultScheme = True
        Me.btnPath.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPath.Hint = ""
        Me.btnPath.Location = New System.Drawing.Point(508, 34)
        Me.btnPath.Name = "btnPath"
        Me.btnPath.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnPath.Size = New System.Drawing.Size(27, 24)
        Me.btnPath.TabIndex = 19
        Me.btnPath.Text = "..."
        '
        'frmAgentRegistry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(562, 147)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnRegistry)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtFileNameID)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPath)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgentRegistry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Airlines Business Computing System - Agent Registry"
        Me.ResumeLayout(False)

    End Sub

End Class
