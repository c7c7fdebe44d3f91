Partial Class frmMain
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents txtMaKH As System.Windows.Forms.TextBox
    Friend WithEvents cboNhomKH As System.Windows.Forms.ComboBox
    Friend WithEvents cboDaili As System.Windows.Forms.ComboBox
    Friend WithEvents txtDienThoai As System.Windows.Forms.TextBox
    Friend WithEvents txtNhanVien As System.Windows.Forms.TextBox
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnTimKiem As PinkieControls.ButtonXP
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsChiTiet As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsChiTiet_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkCheckAll As System.Windows.Forms.CheckBox
    Friend WithEvents dtTu As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDen As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnChiTiet As PinkieControls.ButtonXP
    Friend WithEvents txtMathe As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnChiTiet = New PinkieControls.ButtonXP()
        Me.btnPrint = New PinkieControls.ButtonXP()
        Me.btnThoat = New PinkieControls.ButtonXP()
        Me.dtTu = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtDen = New System.Windows.Forms.DateTimePicker()
        Me.chkCheckAll = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtDiaChi = New System.Windows.Forms.TextBox()
        Me.txtMaKH = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cboNhomKH = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cboDaili = New System.Windows.Forms.ComboBox()
        Me.txtDienThoai = New System.Windows.Forms.TextBox()
        Me.txtNhanVien = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.btnTimKiem = New PinkieControls.ButtonXP()
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtMathe = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.fps = New FarPoint.Win.Spread.FpSpread()
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.fpsChiTiet = New FarPoint.Win.Spread.FpSpread()
        Me.fpsChiTiet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.fpsChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsChiTiet_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnChiTiet)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnThoat)
        Me.Panel1.Controls.Add(Me.dtTu)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.dtDen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 623)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 42)
        Me.Panel1.TabIndex = 0
        '
        'btnChiTiet
        '
        Me.btnChiTiet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnChiTiet.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnChiTiet.DefaultScheme = True
        Me.btnChiTiet.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnChiTiet.Hint = ""
        Me.btnChiTiet.Image = CType(resources.GetObject("btnChiTiet.Image"), System.Drawing.Image)
        Me.btnChiTiet.Location = New System.Drawing.Point(278, 6)
        Me.btnChiTiet.Name = "btnChiTiet"
        Me.btnChiTiet.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnChiTiet.Size = New System.Drawing.Size(90, 27)
        Me.btnChiTiet.TabIndex = 15
        Me.btnChiTiet.Text = "Thống kê"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnPrint.DefaultScheme = True
        Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPrint.Hint = ""
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(832, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnPrint.Size = New System.Drawing.Size(72, 27)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "&In"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(904, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 2
        Me.btnThoat.Text = "&Thoát"
        '
        'dtTu
        '
        Me.dtTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtTu.CustomFormat = "dd/MM/yyyy"
        Me.dtTu.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTu.Location = New System.Drawing.Point(64, 10)
        Me.dtTu.Name = "dtTu"
        Me.dtTu.Size = New System.Drawing.Size(92, 20)
        Me.dtTu.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Từ ngày"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(158, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "đến"
        '
        'dtDen
        '
        Me.dtDen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtDen.CustomFormat = "dd/MM/yyyy"
        Me.dtDen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDen.Location = New System.Drawing.Point(184, 10)
        Me.dtDen.Name = "dtDen"
        Me.dtDen.Size = New System.Drawing.Size(92, 20)
        Me.dtDen.TabIndex = 12
        '
        'chkCheckAll
        '
        Me.chkCheckAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCheckAll.Checked = True
        Me.chkCheckAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheckAll.Location = New System.Drawing.Point(156, 9)
        Me.chkCheckAll.Name = "chkCheckAll"
        Me.chkCheckAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkCheckAll.Size = New System.Drawing.Size(86, 24)
        Me.chkCheckAll.TabIndex = 14
        Me.chkCheckAll.Text = "Chọn tất cả "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtTuNgay)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.txtDiaChi)
        Me.GroupBox1.Controls.Add(Me.txtMaKH)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.cboNhomKH)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.cboDaili)
        Me.GroupBox1.Controls.Add(Me.txtDienThoai)
        Me.GroupBox1.Controls.Add(Me.txtNhanVien)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.btnTimKiem)
        Me.GroupBox1.Controls.Add(Me.dtDenNgay)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.txtMathe)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(994, 72)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CustomFormat = "dd/MM"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(818, 18)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Size = New System.Drawing.Size(68, 20)
        Me.dtTuNgay.TabIndex = 7
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(32, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 16)
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "Đại lí"
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiaChi.Location = New System.Drawing.Point(326, 42)
        Me.txtDiaChi.MaxLength = 300
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(230, 20)
        Me.txtDiaChi.TabIndex = 4
        Me.txtDiaChi.Text = ""
        '
        'txtMaKH
        '
        Me.txtMaKH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaKH.Location = New System.Drawing.Point(326, 18)
        Me.txtMaKH.MaxLength = 200
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Size = New System.Drawing.Size(54, 20)
        Me.txtMaKH.TabIndex = 2
        Me.txtMaKH.Text = ""
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(780, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(36, 16)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "SN Từ"
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(790, 46)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(25, 16)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Đến"
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(284, 44)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(39, 16)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Địa chỉ"
        '
        'cboNhomKH
        '
        Me.cboNhomKH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNhomKH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNhomKH.Location = New System.Drawing.Point(64, 42)
        Me.cboNhomKH.Name = "cboNhomKH"
        Me.cboNhomKH.Size = New System.Drawing.Size(194, 21)
        Me.cboNhomKH.TabIndex = 1
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 44)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 16)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "Nhóm KH"
        '
        'cboDaili
        '
        Me.cboDaili.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaili.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaili.Location = New System.Drawing.Point(64, 18)
        Me.cboDaili.Name = "cboDaili"
        Me.cboDaili.Size = New System.Drawing.Size(194, 21)
        Me.cboDaili.TabIndex = 0
        '
        'txtDienThoai
        '
        Me.txtDienThoai.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDienThoai.Location = New System.Drawing.Point(636, 42)
        Me.txtDienThoai.MaxLength = 15
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Size = New System.Drawing.Size(130, 20)
        Me.txtDienThoai.TabIndex = 6
        Me.txtDienThoai.Text = ""
        '
        'txtNhanVien
        '
        Me.txtNhanVien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNhanVien.Location = New System.Drawing.Point(636, 18)
        Me.txtNhanVien.MaxLength = 200
        Me.txtNhanVien.Name = "txtNhanVien"
        Me.txtNhanVien.Size = New System.Drawing.Size(130, 20)
        Me.txtNhanVien.TabIndex = 5
        Me.txtNhanVien.Text = ""
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(568, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(68, 16)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "Mã NVC.sóc"
        '
        'btnTimKiem
        '
        Me.btnTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTimKiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTimKiem.DefaultScheme = True
        Me.btnTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimKiem.Hint = ""
        Me.btnTimKiem.Image = CType(resources.GetObject("btnTimKiem.Image"), System.Drawing.Image)
        Me.btnTimKiem.Location = New System.Drawing.Point(896, 38)
        Me.btnTimKiem.Name = "btnTimKiem"
        Me.btnTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTimKiem.Size = New System.Drawing.Size(80, 26)
        Me.btnTimKiem.TabIndex = 9
        Me.btnTimKiem.Text = "Tìm &kiếm"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CustomFormat = "dd/MM"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(818, 42)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Size = New System.Drawing.Size(68, 20)
        Me.dtDenNgay.TabIndex = 8
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(286, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(39, 16)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "Mã KH"
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(578, 44)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(55, 16)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Điện thoại"
        '
        'txtMathe
        '
        Me.txtMathe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMathe.Location = New System.Drawing.Point(426, 20)
        Me.txtMathe.MaxLength = 200
        Me.txtMathe.Name = "txtMathe"
        Me.txtMathe.Size = New System.Drawing.Size(130, 20)
        Me.txtMathe.TabIndex = 3
        Me.txtMathe.Text = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(382, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Mã thẻ"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fps)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(280, 551)
        Me.Panel2.TabIndex = 4
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(280, 512)
        Me.fps.TabIndex = 1
        '
        'fps_Sheet1
        '
        Me.fps_Sheet1.ActiveSkin = CType(resources.GetObject("fps_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps_Sheet1.DataAutoCellTypes = False
        Me.fps_Sheet1.DataAutoHeadings = False
        Me.fps_Sheet1.DataAutoSizeColumns = False
        Me.fps_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkCheckAll)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 512)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 39)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'fpsChiTiet
        '
        Me.fpsChiTiet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsChiTiet.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpsChiTiet.Location = New System.Drawing.Point(280, 72)
        Me.fpsChiTiet.Name = "fpsChiTiet"
        Me.fpsChiTiet.Sheets.Add(Me.fpsChiTiet_Sheet1)
        Me.fpsChiTiet.Size = New System.Drawing.Size(714, 551)
        Me.fpsChiTiet.TabIndex = 5
        '
        'fpsChiTiet_Sheet1
        '
        Me.fpsChiTiet_Sheet1.ActiveSkin = CType(resources.GetObject("fpsChiTiet_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsChiTiet_Sheet1.ColumnHeader.HorizontalGridLine = CType(resources.GetObject("fpsChiTiet_Sheet1.ColumnHeader.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsChiTiet_Sheet1.ColumnHeader.VerticalGridLine = CType(resources.GetObject("fpsChiTiet_Sheet1.ColumnHeader.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsChiTiet_Sheet1.DataAutoCellTypes = False
        Me.fpsChiTiet_Sheet1.DataAutoHeadings = False
        Me.fpsChiTiet_Sheet1.DataAutoSizeColumns = False
        Me.fpsChiTiet_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsChiTiet_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsChiTiet_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsChiTiet_Sheet1.Models = CType(resources.GetObject("fpsChiTiet_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsChiTiet_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsChiTiet_Sheet1.RowHeader.HorizontalGridLine = CType(resources.GetObject("fpsChiTiet_Sheet1.RowHeader.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsChiTiet_Sheet1.RowHeader.VerticalGridLine = CType(resources.GetObject("fpsChiTiet_Sheet1.RowHeader.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsChiTiet_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.fpsChiTiet_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsChiTiet_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsChiTiet_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsChiTiet_Sheet1.SheetCornerHorizontalGridLine = CType(resources.GetObject("fpsChiTiet_Sheet1.SheetCornerHorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsChiTiet_Sheet1.SheetCornerVerticalGridLine = CType(resources.GetObject("fpsChiTiet_Sheet1.SheetCornerVerticalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsChiTiet_Sheet1.SheetName = "Sheet1"
        Me.fpsChiTiet_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsChiTiet_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(994, 665)
        Me.Controls.Add(Me.fpsChiTiet)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thống kê doanh số "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.fpsChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsChiTiet_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
