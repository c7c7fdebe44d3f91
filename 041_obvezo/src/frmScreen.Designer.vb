Partial Class frmScreen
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents ctxIcon As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuxoabt As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuxoatat As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnBegin As PinkieControls.ButtonXP
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents stbMain As System.Windows.Forms.StatusBar
    Friend WithEvents stabUser As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stabDateImage As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stabTime As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stbAgentCode As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stabOffice As System.Windows.Forms.StatusBarPanel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmScreen))
        Me.ctxIcon = New System.Windows.Forms.ContextMenu
        Me.mnuxoabt = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuxoatat = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.stbMain = New System.Windows.Forms.StatusBar
        Me.stabUser = New System.Windows.Forms.StatusBarPanel
        Me.stabDateImage = New System.Windows.Forms.StatusBarPanel
        Me.stabTime = New System.Windows.Forms.StatusBarPanel
        Me.stbAgentCode = New System.Windows.Forms.StatusBarPanel
        Me.stabOffice = New System.Windows.Forms.StatusBarPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnBegin = New PinkieControls.ButtonXP
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.stabUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stabDateImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stabTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbAgentCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stabOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctxIcon
        '
        Me.ctxIcon.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuxoabt, Me.MenuItem3, Me.mnuxoatat})
        '
        'mnuxoabt
        '
        Me.mnuxoabt.Index = 0
        Me.mnuxoabt.Text = "Xoá bỏ biểu tượng này"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'mnuxoatat
        '
        Me.mnuxoatat.Index = 2
        Me.mnuxoatat.Text = "Xoá tất cả các biểu tượng"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 457)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 31)
        Me.Panel1.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.stbMain)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(90, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(710, 31)
        Me.Panel3.TabIndex = 1
        '
        'stbMain
        '
        Me.stbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stbMain.Location = New System.Drawing.Point(0, 0)
        Me.stbMain.Name = "stbMain"
        Me.stbMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stabUser, Me.stabDateImage, Me.stabTime, Me.stbAgentCode, Me.stabOffice})
        Me.stbMain.ShowPanels = True
        Me.stbMain.Size = New System.Drawing.Size(710, 31)
        Me.stbMain.TabIndex = 12
        '
        'stabUser
        '
        Me.stabUser.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stabUser.Icon = CType(resources.GetObject("stabUser.Icon"), System.Drawing.Icon)
        Me.stabUser.Text = "ObveZo (Integrated System)"
        Me.stabUser.Width = 180
        '
        'stabDateImage
        '
        Me.stabDateImage.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stabDateImage.Icon = CType(resources.GetObject("stabDateImage.Icon"), System.Drawing.Icon)
        Me.stabDateImage.MinWidth = 20
        Me.stabDateImage.Text = "Date: 20-09-2007"
        Me.stabDateImage.Width = 120
        '
        'stabTime
        '
        Me.stabTime.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.stabTime.Icon = CType(resources.GetObject("stabTime.Icon"), System.Drawing.Icon)
        Me.stabTime.Text = "Time: 09:03:03"
        Me.stabTime.Width = 120
        '
        'stbAgentCode
        '
        Me.stbAgentCode.Icon = CType(resources.GetObject("stbAgentCode.Icon"), System.Drawing.Icon)
        Me.stbAgentCode.Text = "Office: STA"
        '
        'stabOffice
        '
        Me.stabOffice.Text = "Công ty TNHH Example Tours"
        Me.stabOffice.Width = 400
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnBegin)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(90, 31)
        Me.Panel2.TabIndex = 0
        '
        'btnBegin
        '
        Me.btnBegin.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnBegin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBegin.DefaultScheme = True
        Me.btnBegin.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnBegin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBegin.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnBegin.ForeColor = System.Drawing.Color.DarkOrange
        Me.btnBegin.Hint = "Nhấn vào đây để hiện Menu"
        Me.btnBegin.Image = CType(resources.GetObject("btnBegin.Image"), System.Drawing.Image)
        Me.btnBegin.Location = New System.Drawing.Point(0, 0)
        Me.btnBegin.Name = "btnBegin"
        Me.btnBegin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBegin.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnBegin.Size = New System.Drawing.Size(90, 31)
        Me.btnBegin.TabIndex = 9
        Me.btnBegin.Text = "Start"
        Me.btnBegin.TextColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(800, 457)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'frmScreen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Desktop
        Me.ClientSize = New System.Drawing.Size(800, 488)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Airlines Business Computing System"
        Me.TransparencyKey = System.Drawing.Color.Navy
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.stabUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stabDateImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stabTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbAgentCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stabOffice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
