<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainBaogiaBH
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

    Friend WithEvents pnlTop1 As System.Windows.Forms.Panel
    Friend WithEvents pnlTop1Left As System.Windows.Forms.Panel
    Friend WithEvents pnlTop1Bottom As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SpreadQuotes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlFill As System.Windows.Forms.Panel
    Friend WithEvents pnlFillTop1 As System.Windows.Forms.Panel
    Friend WithEvents pnlFillTop2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SpreadDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnIn As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnHien As PinkieControls.ButtonXP
    Friend WithEvents txtTenCTDuLich As System.Windows.Forms.TextBox
    Friend WithEvents txtTenLoaiBH As System.Windows.Forms.TextBox
    Friend WithEvents txtTenCTBH As System.Windows.Forms.TextBox
    Friend WithEvents txtMucBH As System.Windows.Forms.TextBox
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PanelPicture As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAnh As PinkieControls.ButtonXP
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnXoaAnh As PinkieControls.ButtonXP
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTKSoBGBH As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTKNguoiNhan As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTKSoCMND As System.Windows.Forms.TextBox
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnFind As PinkieControls.ButtonXP
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonDeleteQuote As PinkieControls.ButtonXP
    Friend WithEvents btnSua1 As PinkieControls.ButtonXP
    Friend WithEvents ButtonCancelQuote As PinkieControls.ButtonXP
    Friend WithEvents btnGhi1 As PinkieControls.ButtonXP
    Friend WithEvents btnThem1 As PinkieControls.ButtonXP
    Friend WithEvents ButtonDeleteDetail As PinkieControls.ButtonXP
    Friend WithEvents btnSua2 As PinkieControls.ButtonXP
    Friend WithEvents btnThem2 As PinkieControls.ButtonXP
    Friend WithEvents txtTenTieuDeBC As System.Windows.Forms.TextBox
    Friend WithEvents txtTel As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainBaogiaBH))
        Me.pnlTop1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTenTieuDeBC = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboDaiLy = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnXoaAnh = New PinkieControls.ButtonXP()
        Me.btnAnh = New PinkieControls.ButtonXP()
        Me.PanelPicture = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.txtMucBH = New System.Windows.Forms.TextBox()
        Me.txtTenCTBH = New System.Windows.Forms.TextBox()
        Me.txtTenLoaiBH = New System.Windows.Forms.TextBox()
        Me.txtTenCTDuLich = New System.Windows.Forms.TextBox()
        Me.pnlTop1Bottom = New System.Windows.Forms.Panel()
        Me.ButtonDeleteQuote = New PinkieControls.ButtonXP()
        Me.btnSua1 = New PinkieControls.ButtonXP()
        Me.ButtonCancelQuote = New PinkieControls.ButtonXP()
        Me.btnGhi1 = New PinkieControls.ButtonXP()
        Me.btnThem1 = New PinkieControls.ButtonXP()
        Me.pnlTop1Left = New System.Windows.Forms.Panel()
        Me.SpreadQuotes = New FarPoint.Win.Spread.FpSpread()
        Me.fps1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ButtonDeleteDetail = New PinkieControls.ButtonXP()
        Me.btnSua2 = New PinkieControls.ButtonXP()
        Me.btnThoat = New PinkieControls.ButtonXP()
        Me.btnThem2 = New PinkieControls.ButtonXP()
        Me.btnIn = New PinkieControls.ButtonXP()
        Me.pnlFill = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SpreadDetails = New FarPoint.Win.Spread.FpSpread()
        Me.fps2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlFillTop2 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnFind = New PinkieControls.ButtonXP()
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTKSoCMND = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTKNguoiNhan = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTKSoBGBH = New System.Windows.Forms.TextBox()
        Me.pnlFillTop1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnHien = New PinkieControls.ButtonXP()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.pnlTop1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelPicture.SuspendLayout()
        Me.pnlTop1Bottom.SuspendLayout()
        Me.pnlTop1Left.SuspendLayout()
        CType(Me.SpreadQuotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlFill.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SpreadDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFillTop2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnlFillTop1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop1
        '
        Me.pnlTop1.Controls.Add(Me.GroupBox1)
        Me.pnlTop1.Controls.Add(Me.pnlTop1Bottom)
        Me.pnlTop1.Controls.Add(Me.pnlTop1Left)
        Me.pnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop1.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop1.Name = "pnlTop1"
        Me.pnlTop1.Size = New System.Drawing.Size(1016, 234)
        Me.pnlTop1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTenTieuDeBC)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cboDaiLy)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.btnXoaAnh)
        Me.GroupBox1.Controls.Add(Me.btnAnh)
        Me.GroupBox1.Controls.Add(Me.PanelPicture)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtMail)
        Me.GroupBox1.Controls.Add(Me.txtTel)
        Me.GroupBox1.Controls.Add(Me.txtMucBH)
        Me.GroupBox1.Controls.Add(Me.txtTenCTBH)
        Me.GroupBox1.Controls.Add(Me.txtTenLoaiBH)
        Me.GroupBox1.Controls.Add(Me.txtTenCTDuLich)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(276, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(740, 200)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Loại báo cáo bảo hiểm"
        '
        'txtTenTieuDeBC
        '
        Me.txtTenTieuDeBC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTenTieuDeBC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTenTieuDeBC.Location = New System.Drawing.Point(90, 44)
        Me.txtTenTieuDeBC.MaxLength = 3000
        Me.txtTenTieuDeBC.Multiline = True
        Me.txtTenTieuDeBC.Name = "txtTenTieuDeBC"
        Me.txtTenTieuDeBC.Size = New System.Drawing.Size(476, 34)
        Me.txtTenTieuDeBC.TabIndex = 24
        Me.txtTenTieuDeBC.Text = ""
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(600, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 16)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Logo CT bảo hiểm"
        '
        'cboDaiLy
        '
        Me.cboDaiLy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(90, 14)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(248, 21)
        Me.cboDaiLy.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(55, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 16)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "Đại lý"
        '
        'btnXoaAnh
        '
        Me.btnXoaAnh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoaAnh.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoaAnh.DefaultScheme = True
        Me.btnXoaAnh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoaAnh.Hint = ""
        Me.btnXoaAnh.Location = New System.Drawing.Point(652, 163)
        Me.btnXoaAnh.Name = "btnXoaAnh"
        Me.btnXoaAnh.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnXoaAnh.Size = New System.Drawing.Size(55, 27)
        Me.btnXoaAnh.TabIndex = 18
        Me.btnXoaAnh.Text = "Xoá &ảnh"
        '
        'btnAnh
        '
        Me.btnAnh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnh.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnAnh.DefaultScheme = True
        Me.btnAnh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAnh.Hint = ""
        Me.btnAnh.Location = New System.Drawing.Point(594, 163)
        Me.btnAnh.Name = "btnAnh"
        Me.btnAnh.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnAnh.Size = New System.Drawing.Size(55, 27)
        Me.btnAnh.TabIndex = 17
        Me.btnAnh.Text = "&Chèn ảnh"
        '
        'PanelPicture
        '
        Me.PanelPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPicture.Controls.Add(Me.PictureBox1)
        Me.PanelPicture.Location = New System.Drawing.Point(588, 42)
        Me.PanelPicture.Name = "PanelPicture"
        Me.PanelPicture.Size = New System.Drawing.Size(126, 114)
        Me.PanelPicture.TabIndex = 8
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(126, 166)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(54, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Email"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(354, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Điện thoại"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(346, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Mức giá BH"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Tên CT BH"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Tên loại BH"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Tên CT du lich"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Tên loại BCBH"
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(90, 142)
        Me.txtMail.MaxLength = 50
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(248, 20)
        Me.txtMail.TabIndex = 5
        Me.txtMail.Text = ""
        '
        'txtTel
        '
        Me.txtTel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTel.Location = New System.Drawing.Point(412, 142)
        Me.txtTel.MaxLength = 50
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(154, 20)
        Me.txtTel.TabIndex = 6
        Me.txtTel.Text = ""
        '
        'txtMucBH
        '
        Me.txtMucBH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMucBH.Location = New System.Drawing.Point(412, 114)
        Me.txtMucBH.MaxLength = 200
        Me.txtMucBH.Name = "txtMucBH"
        Me.txtMucBH.Size = New System.Drawing.Size(154, 20)
        Me.txtMucBH.TabIndex = 4
        Me.txtMucBH.Text = ""
        '
        'txtTenCTBH
        '
        Me.txtTenCTBH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTenCTBH.Location = New System.Drawing.Point(90, 170)
        Me.txtTenCTBH.MaxLength = 200
        Me.txtTenCTBH.Name = "txtTenCTBH"
        Me.txtTenCTBH.Size = New System.Drawing.Size(476, 20)
        Me.txtTenCTBH.TabIndex = 7
        Me.txtTenCTBH.Text = ""
        '
        'txtTenLoaiBH
        '
        Me.txtTenLoaiBH.Location = New System.Drawing.Point(90, 114)
        Me.txtTenLoaiBH.MaxLength = 100
        Me.txtTenLoaiBH.Name = "txtTenLoaiBH"
        Me.txtTenLoaiBH.Size = New System.Drawing.Size(248, 20)
        Me.txtTenLoaiBH.TabIndex = 3
        Me.txtTenLoaiBH.Text = ""
        '
        'txtTenCTDuLich
        '
        Me.txtTenCTDuLich.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTenCTDuLich.Location = New System.Drawing.Point(90, 86)
        Me.txtTenCTDuLich.MaxLength = 200
        Me.txtTenCTDuLich.Name = "txtTenCTDuLich"
        Me.txtTenCTDuLich.Size = New System.Drawing.Size(476, 20)
        Me.txtTenCTDuLich.TabIndex = 2
        Me.txtTenCTDuLich.Text = ""
        '
        'pnlTop1Bottom
        '
        Me.pnlTop1Bottom.Controls.Add(Me.ButtonDeleteQuote)
        Me.pnlTop1Bottom.Controls.Add(Me.btnSua1)
        Me.pnlTop1Bottom.Controls.Add(Me.ButtonCancelQuote)
        Me.pnlTop1Bottom.Controls.Add(Me.btnGhi1)
        Me.pnlTop1Bottom.Controls.Add(Me.btnThem1)
        Me.pnlTop1Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTop1Bottom.Location = New System.Drawing.Point(276, 200)
        Me.pnlTop1Bottom.Name = "pnlTop1Bottom"
        Me.pnlTop1Bottom.Size = New System.Drawing.Size(740, 34)
        Me.pnlTop1Bottom.TabIndex = 1
        '
        'ButtonDeleteQuote
        '
        Me.ButtonDeleteQuote.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ButtonDeleteQuote.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ButtonDeleteQuote.DefaultScheme = True
        Me.ButtonDeleteQuote.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonDeleteQuote.Hint = ""
        Me.ButtonDeleteQuote.Image = CType(resources.GetObject("btnXoa1.Image"), System.Drawing.Image)
        Me.ButtonDeleteQuote.Location = New System.Drawing.Point(660, 6)
        Me.ButtonDeleteQuote.Name = "ButtonDeleteQuote"
        Me.ButtonDeleteQuote.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.ButtonDeleteQuote.Size = New System.Drawing.Size(72, 27)
        Me.ButtonDeleteQuote.TabIndex = 11
        Me.ButtonDeleteQuote.Text = "&Xoá"
        '
        'btnSua1
        '
        Me.btnSua1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSua1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua1.DefaultScheme = True
        Me.btnSua1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua1.Hint = ""
        Me.btnSua1.Image = CType(resources.GetObject("btnSua1.Image"), System.Drawing.Image)
        Me.btnSua1.Location = New System.Drawing.Point(588, 6)
        Me.btnSua1.Name = "btnSua1"
        Me.btnSua1.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnSua1.Size = New System.Drawing.Size(72, 27)
        Me.btnSua1.TabIndex = 10
        Me.btnSua1.Text = "&Sửa"
        '
        'ButtonCancelQuote
        '
        Me.ButtonCancelQuote.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ButtonCancelQuote.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ButtonCancelQuote.DefaultScheme = True
        Me.ButtonCancelQuote.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonCancelQuote.Hint = ""
        Me.ButtonCancelQuote.Image = CType(resources.GetObject("btnHuy1.Image"), System.Drawing.Image)
        Me.ButtonCancelQuote.Location = New System.Drawing.Point(516, 6)
        Me.ButtonCancelQuote.Name = "ButtonCancelQuote"
        Me.ButtonCancelQuote.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.ButtonCancelQuote.Size = New System.Drawing.Size(72, 27)
        Me.ButtonCancelQuote.TabIndex = 9
        Me.ButtonCancelQuote.Text = "&Huỷ"
        '
        'btnGhi1
        '
        Me.btnGhi1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnGhi1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnGhi1.DefaultScheme = True
        Me.btnGhi1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi1.Hint = ""
        Me.btnGhi1.Image = CType(resources.GetObject("btnGhi1.Image"), System.Drawing.Image)
        Me.btnGhi1.Location = New System.Drawing.Point(444, 6)
        Me.btnGhi1.Name = "btnGhi1"
        Me.btnGhi1.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnGhi1.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi1.TabIndex = 8
        Me.btnGhi1.Text = "&Ghi"
        '
        'btnThem1
        '
        Me.btnThem1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnThem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem1.DefaultScheme = True
        Me.btnThem1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem1.Hint = ""
        Me.btnThem1.Image = CType(resources.GetObject("btnThem1.Image"), System.Drawing.Image)
        Me.btnThem1.Location = New System.Drawing.Point(372, 6)
        Me.btnThem1.Name = "btnThem1"
        Me.btnThem1.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThem1.Size = New System.Drawing.Size(72, 27)
        Me.btnThem1.TabIndex = 7
        Me.btnThem1.Text = "Thê&m"
        '
        'pnlTop1Left
        '
        Me.pnlTop1Left.Controls.Add(Me.SpreadQuotes)
        Me.pnlTop1Left.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTop1Left.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop1Left.Name = "pnlTop1Left"
        Me.pnlTop1Left.Size = New System.Drawing.Size(276, 234)
        Me.pnlTop1Left.TabIndex = 0
        '
        'SpreadQuotes
        '
        Me.SpreadQuotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpreadQuotes.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SpreadQuotes.Location = New System.Drawing.Point(0, 0)
        Me.SpreadQuotes.Name = "SpreadQuotes"
        Me.SpreadQuotes.Sheets.Add(Me.fps1_Sheet1)
        Me.SpreadQuotes.Size = New System.Drawing.Size(276, 234)
        Me.SpreadQuotes.TabIndex = 0
        '
        'fps1_Sheet1
        '
        Me.fps1_Sheet1.ActiveSkin = CType(resources.GetObject("fps1_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps1_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps1_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps1_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps1_Sheet1.Models = CType(resources.GetObject("fps1_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps1_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps1_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps1_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps1_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps1_Sheet1.SheetName = "Sheet1"
        Me.fps1_Sheet1.VerticalGridLine = CType(resources.GetObject("fps1_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.GroupBox3)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 628)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1016, 45)
        Me.pnlBottom.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ButtonDeleteDetail)
        Me.GroupBox3.Controls.Add(Me.btnSua2)
        Me.GroupBox3.Controls.Add(Me.btnThoat)
        Me.GroupBox3.Controls.Add(Me.btnThem2)
        Me.GroupBox3.Controls.Add(Me.btnIn)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1016, 45)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'ButtonDeleteDetail
        '
        Me.ButtonDeleteDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDeleteDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ButtonDeleteDetail.DefaultScheme = True
        Me.ButtonDeleteDetail.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButtonDeleteDetail.Hint = ""
        Me.ButtonDeleteDetail.Image = CType(resources.GetObject("btnXoa2.Image"), System.Drawing.Image)
        Me.ButtonDeleteDetail.Location = New System.Drawing.Point(862, 12)
        Me.ButtonDeleteDetail.Name = "ButtonDeleteDetail"
        Me.ButtonDeleteDetail.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.ButtonDeleteDetail.Size = New System.Drawing.Size(72, 27)
        Me.ButtonDeleteDetail.TabIndex = 10
        Me.ButtonDeleteDetail.Text = "&Xoá"
        '
        'btnSua2
        '
        Me.btnSua2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua2.DefaultScheme = True
        Me.btnSua2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua2.Hint = ""
        Me.btnSua2.Image = CType(resources.GetObject("btnSua2.Image"), System.Drawing.Image)
        Me.btnSua2.Location = New System.Drawing.Point(790, 12)
        Me.btnSua2.Name = "btnSua2"
        Me.btnSua2.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnSua2.Size = New System.Drawing.Size(72, 27)
        Me.btnSua2.TabIndex = 9
        Me.btnSua2.Text = "&Sửa"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(934, 12)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 11
        Me.btnThoat.Text = "&Thoát"
        '
        'btnThem2
        '
        Me.btnThem2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem2.DefaultScheme = True
        Me.btnThem2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem2.Hint = ""
        Me.btnThem2.Image = CType(resources.GetObject("btnThem2.Image"), System.Drawing.Image)
        Me.btnThem2.Location = New System.Drawing.Point(718, 12)
        Me.btnThem2.Name = "btnThem2"
        Me.btnThem2.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThem2.Size = New System.Drawing.Size(72, 27)
        Me.btnThem2.TabIndex = 8
        Me.btnThem2.Text = "Thê&m"
        '
        'btnIn
        '
        Me.btnIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnIn.DefaultScheme = True
        Me.btnIn.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIn.Hint = ""
        Me.btnIn.Image = CType(resources.GetObject("btnIn.Image"), System.Drawing.Image)
        Me.btnIn.Location = New System.Drawing.Point(12, 14)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnIn.Size = New System.Drawing.Size(72, 27)
        Me.btnIn.TabIndex = 7
        Me.btnIn.Text = "&In"
        '
        'pnlFill
        '
        Me.pnlFill.Controls.Add(Me.GroupBox2)
        Me.pnlFill.Controls.Add(Me.pnlFillTop2)
        Me.pnlFill.Controls.Add(Me.pnlFillTop1)
        Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFill.Location = New System.Drawing.Point(0, 234)
        Me.pnlFill.Name = "pnlFill"
        Me.pnlFill.Size = New System.Drawing.Size(1016, 394)
        Me.pnlFill.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SpreadDetails)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 86)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1016, 308)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Danh sách chi tiết  loại báo giá bảo hiểm"
        '
        'SpreadDetails
        '
        Me.SpreadDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpreadDetails.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SpreadDetails.Location = New System.Drawing.Point(3, 16)
        Me.SpreadDetails.Name = "SpreadDetails"
        Me.SpreadDetails.Sheets.Add(Me.fps2_Sheet1)
        Me.SpreadDetails.Size = New System.Drawing.Size(1010, 289)
        Me.SpreadDetails.TabIndex = 0
        '
        'fps2_Sheet1
        '
        Me.fps2_Sheet1.ActiveSkin = CType(resources.GetObject("fps2_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps2_Sheet1.DataAutoCellTypes = False
        Me.fps2_Sheet1.DataAutoHeadings = False
        Me.fps2_Sheet1.DataAutoSizeColumns = False
        Me.fps2_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps2_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps2_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps2_Sheet1.Models = CType(resources.GetObject("fps2_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps2_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps2_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps2_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps2_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps2_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps2_Sheet1.SheetName = "Sheet1"
        Me.fps2_Sheet1.VerticalGridLine = CType(resources.GetObject("fps2_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'pnlFillTop2
        '
        Me.pnlFillTop2.Controls.Add(Me.GroupBox5)
        Me.pnlFillTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFillTop2.Location = New System.Drawing.Point(0, 42)
        Me.pnlFillTop2.Name = "pnlFillTop2"
        Me.pnlFillTop2.Size = New System.Drawing.Size(1016, 44)
        Me.pnlFillTop2.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnFind)
        Me.GroupBox5.Controls.Add(Me.dtTuNgay)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.dtDenNgay)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.txtTKSoCMND)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.txtTKNguoiNhan)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.txtTKSoBGBH)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1016, 44)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Thông tin tìm kiếm"
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(926, 12)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnFind.Size = New System.Drawing.Size(81, 27)
        Me.btnFind.TabIndex = 5
        Me.btnFind.Text = "Tìm &kiếm"
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(702, 16)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.ShowCheckBox = True
        Me.dtTuNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtTuNgay.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(654, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 16)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Từ ngày"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(800, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(23, 16)
        Me.Label27.TabIndex = 45
        Me.Label27.Text = "đến"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(826, 16)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.ShowCheckBox = True
        Me.dtDenNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtDenNgay.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(206, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 16)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Số CMND"
        '
        'txtTKSoCMND
        '
        Me.txtTKSoCMND.Location = New System.Drawing.Point(264, 16)
        Me.txtTKSoCMND.MaxLength = 20
        Me.txtTKSoCMND.Name = "txtTKSoCMND"
        Me.txtTKSoCMND.Size = New System.Drawing.Size(108, 20)
        Me.txtTKSoCMND.TabIndex = 1
        Me.txtTKSoCMND.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(378, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Tên người nhận"
        '
        'txtTKNguoiNhan
        '
        Me.txtTKNguoiNhan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKNguoiNhan.Location = New System.Drawing.Point(464, 16)
        Me.txtTKNguoiNhan.MaxLength = 50
        Me.txtTKNguoiNhan.Name = "txtTKNguoiNhan"
        Me.txtTKNguoiNhan.Size = New System.Drawing.Size(184, 20)
        Me.txtTKNguoiNhan.TabIndex = 2
        Me.txtTKNguoiNhan.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Số Báo giá BH"
        '
        'txtTKSoBGBH
        '
        Me.txtTKSoBGBH.Location = New System.Drawing.Point(92, 16)
        Me.txtTKSoBGBH.MaxLength = 20
        Me.txtTKSoBGBH.Name = "txtTKSoBGBH"
        Me.txtTKSoBGBH.Size = New System.Drawing.Size(108, 20)
        Me.txtTKSoBGBH.TabIndex = 0
        Me.txtTKSoBGBH.Text = ""
        '
        'pnlFillTop1
        '
        Me.pnlFillTop1.Controls.Add(Me.GroupBox4)
        Me.pnlFillTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFillTop1.Location = New System.Drawing.Point(0, 0)
        Me.pnlFillTop1.Name = "pnlFillTop1"
        Me.pnlFillTop1.Size = New System.Drawing.Size(1016, 42)
        Me.pnlFillTop1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.btnHien)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1016, 42)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(348, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(334, 23)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "DANH SÁCH BÁO GIÁ BẢO HIỂM"
        '
        'btnHien
        '
        Me.btnHien.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnHien.DefaultScheme = True
        Me.btnHien.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHien.Hint = ""
        Me.btnHien.Location = New System.Drawing.Point(12, 10)
        Me.btnHien.Name = "btnHien"
        Me.btnHien.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnHien.Size = New System.Drawing.Size(58, 27)
        Me.btnHien.TabIndex = 13
        Me.btnHien.Text = "<< Ẩn"
        '
        'OpenFileDialog1
        '
        '
        'frmMainBaogiaBH
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.Controls.Add(Me.pnlFill)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop1)
        Me.Name = "frmMainBaogiaBH"
        Me.Text = "Báo giá bảo hiểm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlTop1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.PanelPicture.ResumeLayout(False)
        Me.pnlTop1Bottom.ResumeLayout(False)
        Me.pnlTop1Left.ResumeLayout(False)
        CType(Me.SpreadQuotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.pnlFill.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.SpreadDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFillTop2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.pnlFillTop1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
