Partial Public Class frmMainAgentConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlDanToc As System.Windows.Forms.Panel
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnConfig As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFree As System.Windows.Forms.Label
    Friend WithEvents txtMaDLCha As System.Windows.Forms.TextBox
    Friend WithEvents txtTenDL As System.Windows.Forms.TextBox
    Friend WithEvents txtMaDL As System.Windows.Forms.TextBox
    Friend WithEvents txtKieuDL As System.Windows.Forms.TextBox
    Friend WithEvents txtMaIATA As System.Windows.Forms.TextBox
    Friend WithEvents txtMaTP As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainAgentConfig))
        Me.pnlDanToc = New System.Windows.Forms.Panel()
        Me.btnThoat = New PinkieControls.ButtonXP()
        Me.btnXoa = New PinkieControls.ButtonXP()
        Me.btnSua = New PinkieControls.ButtonXP()
        Me.btnThem = New PinkieControls.ButtonXP()
        Me.btnConfig = New PinkieControls.ButtonXP()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtMaTP = New System.Windows.Forms.TextBox()
        Me.txtMaIATA = New System.Windows.Forms.TextBox()
        Me.txtKieuDL = New System.Windows.Forms.TextBox()
        Me.txtMaDLCha = New System.Windows.Forms.TextBox()
        Me.txtTenDL = New System.Windows.Forms.TextBox()
        Me.txtMaDL = New System.Windows.Forms.TextBox()
        Me.lblFree = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.fps = New FarPoint.Win.Spread.FpSpread()
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlDanToc.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDanToc
        '
        Me.pnlDanToc.Controls.Add(Me.btnThoat)
        Me.pnlDanToc.Controls.Add(Me.btnXoa)
        Me.pnlDanToc.Controls.Add(Me.btnSua)
        Me.pnlDanToc.Controls.Add(Me.btnThem)
        Me.pnlDanToc.Controls.Add(Me.btnConfig)
        Me.pnlDanToc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDanToc.Location = New System.Drawing.Point(0, 533)
        Me.pnlDanToc.Name = "pnlDanToc"
        Me.pnlDanToc.Size = New System.Drawing.Size(776, 40)
        Me.pnlDanToc.TabIndex = 0
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(688, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 0
        Me.btnThoat.Text = "&Thoát"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(544, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 0
        Me.btnXoa.Text = "&Xoá"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(616, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 0
        Me.btnSua.Text = "&Sửa"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(472, 8)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 0
        Me.btnThem.Text = "Thê&m"
        '
        'btnConfig
        '
        Me.btnConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnConfig.DefaultScheme = True
        Me.btnConfig.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnConfig.Hint = ""
        Me.btnConfig.Image = CType(resources.GetObject("btnConfig.Image"), System.Drawing.Image)
        Me.btnConfig.Location = New System.Drawing.Point(16, 8)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnConfig.Size = New System.Drawing.Size(84, 27)
        Me.btnConfig.TabIndex = 0
        Me.btnConfig.Text = "Thiết &Lập"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(776, 48)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtMaTP)
        Me.GroupBox1.Controls.Add(Me.txtMaIATA)
        Me.GroupBox1.Controls.Add(Me.txtKieuDL)
        Me.GroupBox1.Controls.Add(Me.txtMaDLCha)
        Me.GroupBox1.Controls.Add(Me.txtTenDL)
        Me.GroupBox1.Controls.Add(Me.txtMaDL)
        Me.GroupBox1.Controls.Add(Me.lblFree)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(776, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtMaTP
        '
        Me.txtMaTP.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtMaTP.Location = New System.Drawing.Point(596, 16)
        Me.txtMaTP.Name = "txtMaTP"
        Me.txtMaTP.Size = New System.Drawing.Size(80, 20)
        Me.txtMaTP.TabIndex = 11
        Me.txtMaTP.Text = ""
        '
        'txtMaIATA
        '
        Me.txtMaIATA.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtMaIATA.Location = New System.Drawing.Point(520, 16)
        Me.txtMaIATA.Name = "txtMaIATA"
        Me.txtMaIATA.Size = New System.Drawing.Size(76, 20)
        Me.txtMaIATA.TabIndex = 10
        Me.txtMaIATA.Text = ""
        '
        'txtKieuDL
        '
        Me.txtKieuDL.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtKieuDL.Location = New System.Drawing.Point(440, 16)
        Me.txtKieuDL.Name = "txtKieuDL"
        Me.txtKieuDL.Size = New System.Drawing.Size(80, 20)
        Me.txtKieuDL.TabIndex = 9
        Me.txtKieuDL.Text = ""
        '
        'txtMaDLCha
        '
        Me.txtMaDLCha.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtMaDLCha.Location = New System.Drawing.Point(354, 16)
        Me.txtMaDLCha.Name = "txtMaDLCha"
        Me.txtMaDLCha.Size = New System.Drawing.Size(86, 20)
        Me.txtMaDLCha.TabIndex = 8
        Me.txtMaDLCha.Text = ""
        '
        'txtTenDL
        '
        Me.txtTenDL.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtTenDL.Location = New System.Drawing.Point(116, 16)
        Me.txtTenDL.Name = "txtTenDL"
        Me.txtTenDL.Size = New System.Drawing.Size(238, 20)
        Me.txtTenDL.TabIndex = 7
        Me.txtTenDL.Text = ""
        '
        'txtMaDL
        '
        Me.txtMaDL.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtMaDL.Location = New System.Drawing.Point(38, 16)
        Me.txtMaDL.Name = "txtMaDL"
        Me.txtMaDL.Size = New System.Drawing.Size(78, 20)
        Me.txtMaDL.TabIndex = 6
        Me.txtMaDL.Text = ""
        '
        'lblFree
        '
        Me.lblFree.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblFree.Location = New System.Drawing.Point(3, 16)
        Me.lblFree.Name = "lblFree"
        Me.lblFree.Size = New System.Drawing.Size(35, 29)
        Me.lblFree.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fps)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(776, 485)
        Me.Panel2.TabIndex = 3
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(776, 485)
        Me.fps.TabIndex = 2
        '
        'fps_Sheet1
        '
        Me.fps_Sheet1.DataAutoCellTypes = False
        Me.fps_Sheet1.DataAutoHeadings = False
        Me.fps_Sheet1.DataAutoSizeColumns = False
        Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps_Sheet1.SheetName = "Sheet1"
        '
        'frmMainAgentConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(776, 573)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlDanToc)
        Me.KeyPreview = True
        Me.Name = "frmMainAgentConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thiết lập Đại lý sử dụng"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlDanToc.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
