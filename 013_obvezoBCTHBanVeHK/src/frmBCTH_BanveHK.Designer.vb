Partial Class frmBCTH_BanveHK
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnHienThi As PinkieControls.ButtonXP
    Friend WithEvents btnExit As PinkieControls.ButtonXP
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnHien As PinkieControls.ButtonXP
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTimKiem As PinkieControls.ButtonXP
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkS As System.Windows.Forms.CheckBox
    Friend WithEvents chkV As System.Windows.Forms.CheckBox
    Friend WithEvents chkR As System.Windows.Forms.CheckBox
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMaKH As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents txtTKT_NO As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBCTH_BanveHK))
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnExit = New PinkieControls.ButtonXP
        Me.btnHien = New PinkieControls.ButtonXP
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkS = New System.Windows.Forms.CheckBox
        Me.chkR = New System.Windows.Forms.CheckBox
        Me.chkV = New System.Windows.Forms.CheckBox
        Me.txtMaKH = New System.Windows.Forms.TextBox
        Me.btnTimKiem = New PinkieControls.ButtonXP
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTKT_NO = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboDaiLy
        '
        Me.cboDaiLy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(42, 18)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(212, 21)
        Me.cboDaiLy.TabIndex = 29
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(726, 18)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Size = New System.Drawing.Size(84, 20)
        Me.dtDenNgay.TabIndex = 28
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(614, 18)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Size = New System.Drawing.Size(84, 20)
        Me.dtTuNgay.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(700, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "đến"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(594, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Từ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Đại lý"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnExit.DefaultScheme = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnExit.Hint = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(816, 8)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnExit.Size = New System.Drawing.Size(72, 27)
        Me.btnExit.TabIndex = 30
        Me.btnExit.Text = "&Thoát"
        '
        'btnHien
        '
        Me.btnHien.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHien.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnHien.DefaultScheme = True
        Me.btnHien.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHien.Hint = ""
        Me.btnHien.Image = CType(resources.GetObject("btnHien.Image"), System.Drawing.Image)
        Me.btnHien.Location = New System.Drawing.Point(742, 8)
        Me.btnHien.Name = "btnHien"
        Me.btnHien.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHien.Size = New System.Drawing.Size(74, 27)
        Me.btnHien.TabIndex = 31
        Me.btnHien.Text = "&In ấn"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnHien)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 580)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(904, 41)
        Me.Panel1.TabIndex = 33
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(904, 52)
        Me.Panel2.TabIndex = 34
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.txtMaKH)
        Me.GroupBox1.Controls.Add(Me.btnTimKiem)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtDenNgay)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboDaiLy)
        Me.GroupBox1.Controls.Add(Me.dtTuNgay)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtTKT_NO)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(904, 52)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkS)
        Me.GroupBox2.Controls.Add(Me.chkR)
        Me.GroupBox2.Controls.Add(Me.chkV)
        Me.GroupBox2.Location = New System.Drawing.Point(470, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(122, 50)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kiểu vé"
        '
        'chkS
        '
        Me.chkS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkS.ForeColor = System.Drawing.Color.Red
        Me.chkS.Location = New System.Drawing.Point(10, 16)
        Me.chkS.Name = "chkS"
        Me.chkS.Size = New System.Drawing.Size(30, 24)
        Me.chkS.TabIndex = 34
        Me.chkS.Text = "S"
        '
        'chkR
        '
        Me.chkR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkR.ForeColor = System.Drawing.Color.Red
        Me.chkR.Location = New System.Drawing.Point(88, 16)
        Me.chkR.Name = "chkR"
        Me.chkR.Size = New System.Drawing.Size(30, 24)
        Me.chkR.TabIndex = 34
        Me.chkR.Text = "R"
        '
        'chkV
        '
        Me.chkV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkV.ForeColor = System.Drawing.Color.Red
        Me.chkV.Location = New System.Drawing.Point(49, 16)
        Me.chkV.Name = "chkV"
        Me.chkV.Size = New System.Drawing.Size(30, 24)
        Me.chkV.TabIndex = 34
        Me.chkV.Text = "V"
        '
        'txtMaKH
        '
        Me.txtMaKH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaKH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaKH.Location = New System.Drawing.Point(410, 18)
        Me.txtMaKH.MaxLength = 5
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Size = New System.Drawing.Size(54, 20)
        Me.txtMaKH.TabIndex = 35
        Me.txtMaKH.Text = ""
        '
        'btnTimKiem
        '
        Me.btnTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTimKiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnTimKiem.DefaultScheme = True
        Me.btnTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimKiem.Hint = ""
        Me.btnTimKiem.Image = CType(resources.GetObject("btnTimKiem.Image"), System.Drawing.Image)
        Me.btnTimKiem.Location = New System.Drawing.Point(814, 14)
        Me.btnTimKiem.Name = "btnTimKiem"
        Me.btnTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTimKiem.Size = New System.Drawing.Size(84, 27)
        Me.btnTimKiem.TabIndex = 33
        Me.btnTimKiem.Text = "Tìm &kiếm"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(368, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 16)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Mã KH"
        '
        'txtTKT_NO
        '
        Me.txtTKT_NO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKT_NO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTKT_NO.Location = New System.Drawing.Point(302, 18)
        Me.txtTKT_NO.MaxLength = 15
        Me.txtTKT_NO.Name = "txtTKT_NO"
        Me.txtTKT_NO.Size = New System.Drawing.Size(62, 20)
        Me.txtTKT_NO.TabIndex = 35
        Me.txtTKT_NO.Text = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(260, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Đầu vé"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.fps)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 52)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(904, 528)
        Me.Panel3.TabIndex = 36
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(904, 528)
        Me.fps.TabIndex = 36
        '
        'fps_Sheet1
        '
        Me.fps_Sheet1.DataAutoCellTypes = False
        Me.fps_Sheet1.DataAutoHeadings = False
        Me.fps_Sheet1.DataAutoSizeColumns = False
        Me.fps_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'frmBCTH_BanveHK
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(904, 621)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmBCTH_BanveHK"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Báo cáo tổng hợp bán vé hàng không"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
