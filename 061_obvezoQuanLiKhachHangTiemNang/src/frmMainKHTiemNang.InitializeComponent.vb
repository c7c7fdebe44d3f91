Partial Public Class frmMainKHTiemNang
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainKHTiemNang))
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.cboIn = New System.Windows.Forms.ComboBox
        Me.cboTTSuDung = New System.Windows.Forms.ComboBox
        Me.btnShow = New PinkieControls.ButtonXP
        Me.btnPrint = New PinkieControls.ButtonXP
        Me.btnThem = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.grbTop = New System.Windows.Forms.GroupBox
        Me.txtTKSNTu = New System.Windows.Forms.DateTimePicker
        Me.Label30 = New System.Windows.Forms.Label
        Me.cboTKDaili = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.cboTKNhomKH = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtTKTenKH = New System.Windows.Forms.TextBox
        Me.cboTKTinh = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.cboTKHuyen = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtTKDiaChi = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtTKDienThoai = New System.Windows.Forms.TextBox
        Me.txtTKNVChamSoc = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnTKTimKiem = New PinkieControls.ButtonXP
        Me.txtTKSNDen = New System.Windows.Forms.DateTimePicker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grb1 = New System.Windows.Forms.GroupBox
        Me.txtTenKH1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtMaKH1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboNhomKH = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboDaili1 = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtDiaChi1 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboTinh1 = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboHuyen1 = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.dtNgaySinh1 = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.grb2 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtTenGiaoDich1 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtNganHang1 = New System.Windows.Forms.TextBox
        Me.txtNguoiDaiDien = New System.Windows.Forms.TextBox
        Me.txtDienThoaiNDD = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtSoFax1 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtEmail1 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtWebsite1 = New System.Windows.Forms.TextBox
        Me.txtDienThoaiCQ1 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtDienThoaiNR1 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtMaSoThue1 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtSoTaiKhoan1 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.chkNhaCC = New System.Windows.Forms.CheckBox
        Me.chkTTSuDung = New System.Windows.Forms.CheckBox
        Me.chkHoaHong = New System.Windows.Forms.CheckBox
        Me.btnChuyen = New PinkieControls.ButtonXP
        Me.grb3 = New System.Windows.Forms.GroupBox
        Me.btnMaNhomCha = New PinkieControls.ButtonXP
        Me.txtMaNhomCha1 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtMaNVPhuTrach1 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtGhichu1 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtNVPhuTrach1 = New System.Windows.Forms.TextBox
        Me.txtMaCha1 = New System.Windows.Forms.TextBox
        Me.btnNVPhuTrach = New PinkieControls.ButtonXP
        Me.pnlBottom.SuspendLayout()
        Me.grbTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb1.SuspendLayout()
        Me.grb2.SuspendLayout()
        Me.grb3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cboIn)
        Me.pnlBottom.Controls.Add(Me.cboTTSuDung)
        Me.pnlBottom.Controls.Add(Me.btnShow)
        Me.pnlBottom.Controls.Add(Me.btnPrint)
        Me.pnlBottom.Controls.Add(Me.btnThem)
        Me.pnlBottom.Controls.Add(Me.btnGhi)
        Me.pnlBottom.Controls.Add(Me.btnHuy)
        Me.pnlBottom.Controls.Add(Me.btnSua)
        Me.pnlBottom.Controls.Add(Me.btnXoa)
        Me.pnlBottom.Controls.Add(Me.btnThoat)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 634)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(1018, 41)
        Me.pnlBottom.TabIndex = 0
        '
        'cboIn
        '
        Me.cboIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIn.Items.AddRange(New Object() {"In danh sách ", "In chi tiết một KH", "In chi tiết danh sách KH"})
        Me.cboIn.Location = New System.Drawing.Point(366, 10)
        Me.cboIn.Name = "cboIn"
        Me.cboIn.Size = New System.Drawing.Size(121, 21)
        Me.cboIn.TabIndex = 29
        '
        'cboTTSuDung
        '
        Me.cboTTSuDung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTTSuDung.Items.AddRange(New Object() {".Tất cả", "Đã chuyển thành KH chính thức", "Chưa chuyển thành KH chính thức"})
        Me.cboTTSuDung.Location = New System.Drawing.Point(90, 10)
        Me.cboTTSuDung.Name = "cboTTSuDung"
        Me.cboTTSuDung.Size = New System.Drawing.Size(178, 21)
        Me.cboTTSuDung.TabIndex = 8
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnShow.DefaultScheme = True
        Me.btnShow.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.Hint = ""
        Me.btnShow.Image = CType(resources.GetObject("btnShow.Image"), System.Drawing.Image)
        Me.btnShow.Location = New System.Drawing.Point(4, 6)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnShow.Size = New System.Drawing.Size(84, 27)
        Me.btnShow.TabIndex = 1
        Me.btnShow.Text = "Hiện >>"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnPrint.DefaultScheme = True
        Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPrint.Hint = ""
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(488, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnPrint.Size = New System.Drawing.Size(78, 27)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "H&iển thị"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(566, 8)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 1
        Me.btnThem.Text = "Thê&m"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(638, 8)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 2
        Me.btnGhi.Text = "&Ghi"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(710, 8)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 3
        Me.btnHuy.Text = "&Hủy"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(782, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 4
        Me.btnSua.Text = "&Sửa"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(854, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 5
        Me.btnXoa.Text = "&Xóa"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(926, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 6
        Me.btnThoat.Text = "&Thoát"
        '
        'grbTop
        '
        Me.grbTop.Controls.Add(Me.txtTKSNTu)
        Me.grbTop.Controls.Add(Me.Label30)
        Me.grbTop.Controls.Add(Me.cboTKDaili)
        Me.grbTop.Controls.Add(Me.Label39)
        Me.grbTop.Controls.Add(Me.cboTKNhomKH)
        Me.grbTop.Controls.Add(Me.Label48)
        Me.grbTop.Controls.Add(Me.txtTKTenKH)
        Me.grbTop.Controls.Add(Me.cboTKTinh)
        Me.grbTop.Controls.Add(Me.Label42)
        Me.grbTop.Controls.Add(Me.Label47)
        Me.grbTop.Controls.Add(Me.cboTKHuyen)
        Me.grbTop.Controls.Add(Me.Label44)
        Me.grbTop.Controls.Add(Me.txtTKDiaChi)
        Me.grbTop.Controls.Add(Me.Label37)
        Me.grbTop.Controls.Add(Me.Label49)
        Me.grbTop.Controls.Add(Me.Label50)
        Me.grbTop.Controls.Add(Me.txtTKDienThoai)
        Me.grbTop.Controls.Add(Me.txtTKNVChamSoc)
        Me.grbTop.Controls.Add(Me.Label45)
        Me.grbTop.Controls.Add(Me.btnTKTimKiem)
        Me.grbTop.Controls.Add(Me.txtTKSNDen)
        Me.grbTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbTop.Location = New System.Drawing.Point(0, 0)
        Me.grbTop.Name = "grbTop"
        Me.grbTop.Size = New System.Drawing.Size(1018, 76)
        Me.grbTop.TabIndex = 1
        Me.grbTop.TabStop = False
        '
        'txtTKSNTu
        '
        Me.txtTKSNTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKSNTu.CustomFormat = "dd/MM"
        Me.txtTKSNTu.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtTKSNTu.Location = New System.Drawing.Point(780, 42)
        Me.txtTKSNTu.Name = "txtTKSNTu"
        Me.txtTKSNTu.Size = New System.Drawing.Size(58, 20)
        Me.txtTKSNTu.TabIndex = 12
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(32, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 16)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Đại lí"
        '
        'cboTKDaili
        '
        Me.cboTKDaili.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKDaili.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaili.Location = New System.Drawing.Point(62, 18)
        Me.cboTKDaili.Name = "cboTKDaili"
        Me.cboTKDaili.Size = New System.Drawing.Size(220, 21)
        Me.cboTKDaili.TabIndex = 0
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 44)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 16)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Nhóm KH"
        '
        'cboTKNhomKH
        '
        Me.cboTKNhomKH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKNhomKH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKNhomKH.Location = New System.Drawing.Point(62, 42)
        Me.cboTKNhomKH.Name = "cboTKNhomKH"
        Me.cboTKNhomKH.Size = New System.Drawing.Size(220, 21)
        Me.cboTKNhomKH.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(474, 46)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(39, 16)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Địa chỉ"
        '
        'txtTKTenKH
        '
        Me.txtTKTenKH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKTenKH.Location = New System.Drawing.Point(342, 18)
        Me.txtTKTenKH.MaxLength = 200
        Me.txtTKTenKH.Name = "txtTKTenKH"
        Me.txtTKTenKH.Size = New System.Drawing.Size(130, 20)
        Me.txtTKTenKH.TabIndex = 2
        Me.txtTKTenKH.Text = ""
        '
        'cboTKTinh
        '
        Me.cboTKTinh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKTinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKTinh.Location = New System.Drawing.Point(516, 18)
        Me.cboTKTinh.Name = "cboTKTinh"
        Me.cboTKTinh.Size = New System.Drawing.Size(86, 21)
        Me.cboTKTinh.TabIndex = 4
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(298, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(42, 16)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "Tên KH"
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(604, 20)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(37, 16)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "Huyện"
        '
        'cboTKHuyen
        '
        Me.cboTKHuyen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKHuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKHuyen.Location = New System.Drawing.Point(642, 18)
        Me.cboTKHuyen.Name = "cboTKHuyen"
        Me.cboTKHuyen.Size = New System.Drawing.Size(86, 21)
        Me.cboTKHuyen.TabIndex = 5
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(284, 44)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(55, 16)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Điện thoại"
        '
        'txtTKDiaChi
        '
        Me.txtTKDiaChi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKDiaChi.Location = New System.Drawing.Point(516, 44)
        Me.txtTKDiaChi.MaxLength = 300
        Me.txtTKDiaChi.Name = "txtTKDiaChi"
        Me.txtTKDiaChi.Size = New System.Drawing.Size(212, 20)
        Me.txtTKDiaChi.TabIndex = 6
        Me.txtTKDiaChi.Text = ""
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(488, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(26, 16)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Tỉnh"
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(742, 44)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(36, 16)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "SN Từ"
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(838, 44)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(23, 16)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "đến"
        '
        'txtTKDienThoai
        '
        Me.txtTKDienThoai.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKDienThoai.Location = New System.Drawing.Point(342, 42)
        Me.txtTKDienThoai.MaxLength = 15
        Me.txtTKDienThoai.Name = "txtTKDienThoai"
        Me.txtTKDienThoai.Size = New System.Drawing.Size(130, 20)
        Me.txtTKDienThoai.TabIndex = 3
        Me.txtTKDienThoai.Text = ""
        '
        'txtTKNVChamSoc
        '
        Me.txtTKNVChamSoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKNVChamSoc.Location = New System.Drawing.Point(780, 18)
        Me.txtTKNVChamSoc.MaxLength = 200
        Me.txtTKNVChamSoc.Name = "txtTKNVChamSoc"
        Me.txtTKNVChamSoc.Size = New System.Drawing.Size(140, 20)
        Me.txtTKNVChamSoc.TabIndex = 7
        Me.txtTKNVChamSoc.Text = ""
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(732, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(49, 16)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "NVC.sóc"
        '
        'btnTKTimKiem
        '
        Me.btnTKTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTKTimKiem.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnTKTimKiem.DefaultScheme = True
        Me.btnTKTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTKTimKiem.Hint = ""
        Me.btnTKTimKiem.Image = CType(resources.GetObject("btnTKTimKiem.Image"), System.Drawing.Image)
        Me.btnTKTimKiem.Location = New System.Drawing.Point(922, 38)
        Me.btnTKTimKiem.Name = "btnTKTimKiem"
        Me.btnTKTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTKTimKiem.Size = New System.Drawing.Size(80, 25)
        Me.btnTKTimKiem.TabIndex = 11
        Me.btnTKTimKiem.Text = "Tìm &kiếm"
        '
        'txtTKSNDen
        '
        Me.txtTKSNDen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKSNDen.CustomFormat = "dd/MM"
        Me.txtTKSNDen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtTKSNDen.Location = New System.Drawing.Point(862, 42)
        Me.txtTKSNDen.Name = "txtTKSNDen"
        Me.txtTKSNDen.Size = New System.Drawing.Size(58, 20)
        Me.txtTKSNDen.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.fps)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(252, 558)
        Me.Panel1.TabIndex = 5
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(252, 558)
        Me.fps.TabIndex = 0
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
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(102, 153, 153)
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'grb1
        '
        Me.grb1.Controls.Add(Me.txtTenKH1)
        Me.grb1.Controls.Add(Me.Label20)
        Me.grb1.Controls.Add(Me.txtMaKH1)
        Me.grb1.Controls.Add(Me.Label19)
        Me.grb1.Controls.Add(Me.cboNhomKH)
        Me.grb1.Controls.Add(Me.Label18)
        Me.grb1.Controls.Add(Me.cboDaili1)
        Me.grb1.Controls.Add(Me.Label40)
        Me.grb1.Controls.Add(Me.txtDiaChi1)
        Me.grb1.Controls.Add(Me.Label28)
        Me.grb1.Controls.Add(Me.cboTinh1)
        Me.grb1.Controls.Add(Me.Label29)
        Me.grb1.Controls.Add(Me.cboHuyen1)
        Me.grb1.Controls.Add(Me.Label22)
        Me.grb1.Controls.Add(Me.dtNgaySinh1)
        Me.grb1.Controls.Add(Me.Label21)
        Me.grb1.Dock = System.Windows.Forms.DockStyle.Top
        Me.grb1.Location = New System.Drawing.Point(252, 76)
        Me.grb1.Name = "grb1"
        Me.grb1.Size = New System.Drawing.Size(766, 156)
        Me.grb1.TabIndex = 6
        Me.grb1.TabStop = False
        Me.grb1.Text = "Thông tin Khách hàng"
        '
        'txtTenKH1
        '
        Me.txtTenKH1.Location = New System.Drawing.Point(94, 56)
        Me.txtTenKH1.MaxLength = 200
        Me.txtTenKH1.Name = "txtTenKH1"
        Me.txtTenKH1.Size = New System.Drawing.Size(246, 20)
        Me.txtTenKH1.TabIndex = 1
        Me.txtTenKH1.Text = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(50, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 16)
        Me.Label20.TabIndex = 108
        Me.Label20.Text = "Tên KH"
        '
        'txtMaKH1
        '
        Me.txtMaKH1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaKH1.Location = New System.Drawing.Point(94, 24)
        Me.txtMaKH1.MaxLength = 5
        Me.txtMaKH1.Name = "txtMaKH1"
        Me.txtMaKH1.Size = New System.Drawing.Size(114, 20)
        Me.txtMaKH1.TabIndex = 0
        Me.txtMaKH1.Text = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(52, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 16)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Mã KH"
        '
        'cboNhomKH
        '
        Me.cboNhomKH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNhomKH.Location = New System.Drawing.Point(94, 88)
        Me.cboNhomKH.Name = "cboNhomKH"
        Me.cboNhomKH.Size = New System.Drawing.Size(246, 21)
        Me.cboNhomKH.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(40, 90)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 16)
        Me.Label18.TabIndex = 104
        Me.Label18.Text = "Nhóm KH"
        '
        'cboDaili1
        '
        Me.cboDaili1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaili1.Location = New System.Drawing.Point(94, 122)
        Me.cboDaili1.Name = "cboDaili1"
        Me.cboDaili1.Size = New System.Drawing.Size(246, 21)
        Me.cboDaili1.TabIndex = 3
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(62, 124)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 16)
        Me.Label40.TabIndex = 116
        Me.Label40.Text = "Đại lí"
        '
        'txtDiaChi1
        '
        Me.txtDiaChi1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiaChi1.Location = New System.Drawing.Point(440, 122)
        Me.txtDiaChi1.MaxLength = 300
        Me.txtDiaChi1.Name = "txtDiaChi1"
        Me.txtDiaChi1.Size = New System.Drawing.Size(304, 20)
        Me.txtDiaChi1.TabIndex = 7
        Me.txtDiaChi1.Text = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(410, 58)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(26, 16)
        Me.Label28.TabIndex = 101
        Me.Label28.Text = "Tỉnh"
        '
        'cboTinh1
        '
        Me.cboTinh1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTinh1.Location = New System.Drawing.Point(440, 56)
        Me.cboTinh1.Name = "cboTinh1"
        Me.cboTinh1.Size = New System.Drawing.Size(114, 21)
        Me.cboTinh1.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(400, 90)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 16)
        Me.Label29.TabIndex = 100
        Me.Label29.Text = "Huyện"
        '
        'cboHuyen1
        '
        Me.cboHuyen1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHuyen1.Location = New System.Drawing.Point(440, 88)
        Me.cboHuyen1.Name = "cboHuyen1"
        Me.cboHuyen1.Size = New System.Drawing.Size(114, 21)
        Me.cboHuyen1.TabIndex = 6
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(398, 124)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 16)
        Me.Label22.TabIndex = 103
        Me.Label22.Text = "Địa chỉ"
        '
        'dtNgaySinh1
        '
        Me.dtNgaySinh1.CustomFormat = "dd/MM/yyyy"
        Me.dtNgaySinh1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgaySinh1.Location = New System.Drawing.Point(440, 24)
        Me.dtNgaySinh1.Name = "dtNgaySinh1"
        Me.dtNgaySinh1.Size = New System.Drawing.Size(114, 20)
        Me.dtNgaySinh1.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(382, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 16)
        Me.Label21.TabIndex = 112
        Me.Label21.Text = "Ngày sinh"
        '
        'grb2
        '
        Me.grb2.Controls.Add(Me.Label31)
        Me.grb2.Controls.Add(Me.txtTenGiaoDich1)
        Me.grb2.Controls.Add(Me.Label24)
        Me.grb2.Controls.Add(Me.txtNganHang1)
        Me.grb2.Controls.Add(Me.txtNguoiDaiDien)
        Me.grb2.Controls.Add(Me.txtDienThoaiNDD)
        Me.grb2.Controls.Add(Me.Label52)
        Me.grb2.Controls.Add(Me.Label51)
        Me.grb2.Controls.Add(Me.txtSoFax1)
        Me.grb2.Controls.Add(Me.Label26)
        Me.grb2.Controls.Add(Me.txtEmail1)
        Me.grb2.Controls.Add(Me.Label27)
        Me.grb2.Controls.Add(Me.Label23)
        Me.grb2.Controls.Add(Me.txtWebsite1)
        Me.grb2.Controls.Add(Me.txtDienThoaiCQ1)
        Me.grb2.Controls.Add(Me.Label36)
        Me.grb2.Controls.Add(Me.txtDienThoaiNR1)
        Me.grb2.Controls.Add(Me.Label25)
        Me.grb2.Controls.Add(Me.txtMaSoThue1)
        Me.grb2.Controls.Add(Me.Label34)
        Me.grb2.Controls.Add(Me.txtSoTaiKhoan1)
        Me.grb2.Controls.Add(Me.Label35)
        Me.grb2.Controls.Add(Me.chkNhaCC)
        Me.grb2.Controls.Add(Me.chkTTSuDung)
        Me.grb2.Controls.Add(Me.chkHoaHong)
        Me.grb2.Controls.Add(Me.btnChuyen)
        Me.grb2.Dock = System.Windows.Forms.DockStyle.Top
        Me.grb2.Location = New System.Drawing.Point(252, 232)
        Me.grb2.Name = "grb2"
        Me.grb2.Size = New System.Drawing.Size(766, 254)
        Me.grb2.TabIndex = 7
        Me.grb2.TabStop = False
        Me.grb2.Text = "Thông tin giao dịch"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(22, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 16)
        Me.Label31.TabIndex = 120
        Me.Label31.Text = "Tên giao dich"
        '
        'txtTenGiaoDich1
        '
        Me.txtTenGiaoDich1.Location = New System.Drawing.Point(94, 30)
        Me.txtTenGiaoDich1.MaxLength = 200
        Me.txtTenGiaoDich1.Name = "txtTenGiaoDich1"
        Me.txtTenGiaoDich1.Size = New System.Drawing.Size(242, 20)
        Me.txtTenGiaoDich1.TabIndex = 0
        Me.txtTenGiaoDich1.Text = ""
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(362, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 16)
        Me.Label24.TabIndex = 126
        Me.Label24.Text = "Điện thoại NR"
        '
        'txtNganHang1
        '
        Me.txtNganHang1.Location = New System.Drawing.Point(94, 158)
        Me.txtNganHang1.MaxLength = 200
        Me.txtNganHang1.Name = "txtNganHang1"
        Me.txtNganHang1.Size = New System.Drawing.Size(242, 20)
        Me.txtNganHang1.TabIndex = 4
        Me.txtNganHang1.Text = ""
        '
        'txtNguoiDaiDien
        '
        Me.txtNguoiDaiDien.Location = New System.Drawing.Point(94, 62)
        Me.txtNguoiDaiDien.MaxLength = 150
        Me.txtNguoiDaiDien.Name = "txtNguoiDaiDien"
        Me.txtNguoiDaiDien.Size = New System.Drawing.Size(242, 20)
        Me.txtNguoiDaiDien.TabIndex = 1
        Me.txtNguoiDaiDien.Text = ""
        '
        'txtDienThoaiNDD
        '
        Me.txtDienThoaiNDD.Location = New System.Drawing.Point(94, 94)
        Me.txtDienThoaiNDD.MaxLength = 20
        Me.txtDienThoaiNDD.Name = "txtDienThoaiNDD"
        Me.txtDienThoaiNDD.Size = New System.Drawing.Size(116, 20)
        Me.txtDienThoaiNDD.TabIndex = 2
        Me.txtDienThoaiNDD.Text = ""
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(4, 96)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(91, 16)
        Me.Label52.TabIndex = 103
        Me.Label52.Text = "Điện thoại NVGD"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(28, 64)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(68, 16)
        Me.Label51.TabIndex = 103
        Me.Label51.Text = "NV giao dịch"
        '
        'txtSoFax1
        '
        Me.txtSoFax1.Location = New System.Drawing.Point(440, 94)
        Me.txtSoFax1.MaxLength = 15
        Me.txtSoFax1.Name = "txtSoFax1"
        Me.txtSoFax1.Size = New System.Drawing.Size(116, 20)
        Me.txtSoFax1.TabIndex = 8
        Me.txtSoFax1.Text = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(404, 130)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 16)
        Me.Label26.TabIndex = 127
        Me.Label26.Text = "Email"
        '
        'txtEmail1
        '
        Me.txtEmail1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail1.Location = New System.Drawing.Point(440, 128)
        Me.txtEmail1.MaxLength = 200
        Me.txtEmail1.Name = "txtEmail1"
        Me.txtEmail1.Size = New System.Drawing.Size(304, 20)
        Me.txtEmail1.TabIndex = 9
        Me.txtEmail1.Text = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(392, 162)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 16)
        Me.Label27.TabIndex = 119
        Me.Label27.Text = "Website"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(362, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 16)
        Me.Label23.TabIndex = 125
        Me.Label23.Text = "Điện thoại CQ"
        '
        'txtWebsite1
        '
        Me.txtWebsite1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebsite1.Location = New System.Drawing.Point(440, 160)
        Me.txtWebsite1.MaxLength = 200
        Me.txtWebsite1.Name = "txtWebsite1"
        Me.txtWebsite1.Size = New System.Drawing.Size(304, 20)
        Me.txtWebsite1.TabIndex = 10
        Me.txtWebsite1.Text = ""
        '
        'txtDienThoaiCQ1
        '
        Me.txtDienThoaiCQ1.Location = New System.Drawing.Point(440, 30)
        Me.txtDienThoaiCQ1.MaxLength = 15
        Me.txtDienThoaiCQ1.Name = "txtDienThoaiCQ1"
        Me.txtDienThoaiCQ1.Size = New System.Drawing.Size(116, 20)
        Me.txtDienThoaiCQ1.TabIndex = 6
        Me.txtDienThoaiCQ1.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(36, 160)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 16)
        Me.Label36.TabIndex = 131
        Me.Label36.Text = "Ngân hàng"
        '
        'txtDienThoaiNR1
        '
        Me.txtDienThoaiNR1.Location = New System.Drawing.Point(440, 62)
        Me.txtDienThoaiNR1.MaxLength = 15
        Me.txtDienThoaiNR1.Name = "txtDienThoaiNR1"
        Me.txtDienThoaiNR1.Size = New System.Drawing.Size(116, 20)
        Me.txtDienThoaiNR1.TabIndex = 7
        Me.txtDienThoaiNR1.Text = ""
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(396, 96)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 16)
        Me.Label25.TabIndex = 128
        Me.Label25.Text = "Số Fax"
        '
        'txtMaSoThue1
        '
        Me.txtMaSoThue1.Location = New System.Drawing.Point(94, 190)
        Me.txtMaSoThue1.MaxLength = 20
        Me.txtMaSoThue1.Name = "txtMaSoThue1"
        Me.txtMaSoThue1.Size = New System.Drawing.Size(116, 20)
        Me.txtMaSoThue1.TabIndex = 5
        Me.txtMaSoThue1.Text = ""
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(36, 192)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(60, 16)
        Me.Label34.TabIndex = 126
        Me.Label34.Text = "Mã số thuế"
        '
        'txtSoTaiKhoan1
        '
        Me.txtSoTaiKhoan1.Location = New System.Drawing.Point(94, 126)
        Me.txtSoTaiKhoan1.MaxLength = 50
        Me.txtSoTaiKhoan1.Name = "txtSoTaiKhoan1"
        Me.txtSoTaiKhoan1.Size = New System.Drawing.Size(242, 20)
        Me.txtSoTaiKhoan1.TabIndex = 3
        Me.txtSoTaiKhoan1.Text = ""
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(28, 128)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 16)
        Me.Label35.TabIndex = 127
        Me.Label35.Text = "Số tài khoản"
        '
        'chkNhaCC
        '
        Me.chkNhaCC.Location = New System.Drawing.Point(212, 224)
        Me.chkNhaCC.Name = "chkNhaCC"
        Me.chkNhaCC.Size = New System.Drawing.Size(110, 18)
        Me.chkNhaCC.TabIndex = 13
        Me.chkNhaCC.Text = "Là nhà cung cấp"
        '
        'chkTTSuDung
        '
        Me.chkTTSuDung.Checked = True
        Me.chkTTSuDung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTTSuDung.Location = New System.Drawing.Point(440, 224)
        Me.chkTTSuDung.Name = "chkTTSuDung"
        Me.chkTTSuDung.Size = New System.Drawing.Size(182, 18)
        Me.chkTTSuDung.TabIndex = 14
        Me.chkTTSuDung.Text = "Đã chuyển thành KH chính thức"
        '
        'chkHoaHong
        '
        Me.chkHoaHong.Location = New System.Drawing.Point(94, 224)
        Me.chkHoaHong.Name = "chkHoaHong"
        Me.chkHoaHong.Size = New System.Drawing.Size(110, 18)
        Me.chkHoaHong.TabIndex = 13
        Me.chkHoaHong.Text = "Hoa hồng"
        '
        'btnChuyen
        '
        Me.btnChuyen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChuyen.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnChuyen.DefaultScheme = True
        Me.btnChuyen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnChuyen.Hint = ""
        Me.btnChuyen.Image = CType(resources.GetObject("btnChuyen.Image"), System.Drawing.Image)
        Me.btnChuyen.Location = New System.Drawing.Point(668, 216)
        Me.btnChuyen.Name = "btnChuyen"
        Me.btnChuyen.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnChuyen.Size = New System.Drawing.Size(78, 27)
        Me.btnChuyen.TabIndex = 6
        Me.btnChuyen.Text = "&Chuyển"
        '
        'grb3
        '
        Me.grb3.Controls.Add(Me.btnMaNhomCha)
        Me.grb3.Controls.Add(Me.txtMaNhomCha1)
        Me.grb3.Controls.Add(Me.Label41)
        Me.grb3.Controls.Add(Me.txtMaNVPhuTrach1)
        Me.grb3.Controls.Add(Me.Label32)
        Me.grb3.Controls.Add(Me.txtGhichu1)
        Me.grb3.Controls.Add(Me.Label33)
        Me.grb3.Controls.Add(Me.txtNVPhuTrach1)
        Me.grb3.Controls.Add(Me.txtMaCha1)
        Me.grb3.Controls.Add(Me.btnNVPhuTrach)
        Me.grb3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grb3.Location = New System.Drawing.Point(252, 486)
        Me.grb3.Name = "grb3"
        Me.grb3.Size = New System.Drawing.Size(766, 148)
        Me.grb3.TabIndex = 8
        Me.grb3.TabStop = False
        Me.grb3.Text = "Thông tin Khác"
        '
        'btnMaNhomCha
        '
        Me.btnMaNhomCha.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnMaNhomCha.DefaultScheme = True
        Me.btnMaNhomCha.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMaNhomCha.Hint = ""
        Me.btnMaNhomCha.Location = New System.Drawing.Point(150, 22)
        Me.btnMaNhomCha.Name = "btnMaNhomCha"
        Me.btnMaNhomCha.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnMaNhomCha.Size = New System.Drawing.Size(25, 22)
        Me.btnMaNhomCha.TabIndex = 22
        Me.btnMaNhomCha.Text = "...."
        '
        'txtMaNhomCha1
        '
        Me.txtMaNhomCha1.Location = New System.Drawing.Point(94, 24)
        Me.txtMaNhomCha1.MaxLength = 5
        Me.txtMaNhomCha1.Name = "txtMaNhomCha1"
        Me.txtMaNhomCha1.Size = New System.Drawing.Size(52, 20)
        Me.txtMaNhomCha1.TabIndex = 0
        Me.txtMaNhomCha1.Text = ""
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(14, 26)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 16)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Mã Nhóm Cha"
        '
        'txtMaNVPhuTrach1
        '
        Me.txtMaNVPhuTrach1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaNVPhuTrach1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaNVPhuTrach1.Location = New System.Drawing.Point(94, 54)
        Me.txtMaNVPhuTrach1.MaxLength = 5
        Me.txtMaNVPhuTrach1.Name = "txtMaNVPhuTrach1"
        Me.txtMaNVPhuTrach1.Size = New System.Drawing.Size(52, 20)
        Me.txtMaNVPhuTrach1.TabIndex = 1
        Me.txtMaNVPhuTrach1.Text = ""
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(48, 88)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 16)
        Me.Label32.TabIndex = 103
        Me.Label32.Text = "Ghi chú"
        '
        'txtGhichu1
        '
        Me.txtGhichu1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGhichu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGhichu1.Location = New System.Drawing.Point(94, 86)
        Me.txtGhichu1.MaxLength = 2000
        Me.txtGhichu1.Multiline = True
        Me.txtGhichu1.Name = "txtGhichu1"
        Me.txtGhichu1.Size = New System.Drawing.Size(652, 42)
        Me.txtGhichu1.TabIndex = 2
        Me.txtGhichu1.Text = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(20, 58)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 16)
        Me.Label33.TabIndex = 105
        Me.Label33.Text = "NV Phụ trách"
        '
        'txtNVPhuTrach1
        '
        Me.txtNVPhuTrach1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNVPhuTrach1.Location = New System.Drawing.Point(176, 54)
        Me.txtNVPhuTrach1.MaxLength = 200
        Me.txtNVPhuTrach1.Name = "txtNVPhuTrach1"
        Me.txtNVPhuTrach1.Size = New System.Drawing.Size(162, 20)
        Me.txtNVPhuTrach1.TabIndex = 106
        Me.txtNVPhuTrach1.Text = ""
        '
        'txtMaCha1
        '
        Me.txtMaCha1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaCha1.Location = New System.Drawing.Point(176, 24)
        Me.txtMaCha1.MaxLength = 200
        Me.txtMaCha1.Name = "txtMaCha1"
        Me.txtMaCha1.Size = New System.Drawing.Size(162, 20)
        Me.txtMaCha1.TabIndex = 106
        Me.txtMaCha1.Text = ""
        '
        'btnNVPhuTrach
        '
        Me.btnNVPhuTrach.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnNVPhuTrach.DefaultScheme = True
        Me.btnNVPhuTrach.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnNVPhuTrach.Hint = ""
        Me.btnNVPhuTrach.Location = New System.Drawing.Point(150, 52)
        Me.btnNVPhuTrach.Name = "btnNVPhuTrach"
        Me.btnNVPhuTrach.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnNVPhuTrach.Size = New System.Drawing.Size(25, 22)
        Me.btnNVPhuTrach.TabIndex = 24
        Me.btnNVPhuTrach.Text = "...."
        '
        'frmMainKHTiemNang
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1018, 675)
        Me.Controls.Add(Me.grb3)
        Me.Controls.Add(Me.grb2)
        Me.Controls.Add(Me.grb1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grbTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMainKHTiemNang"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quản lí khách hàng tiềm năng"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlBottom.ResumeLayout(False)
        Me.grbTop.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb1.ResumeLayout(False)
        Me.grb2.ResumeLayout(False)
        Me.grb3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
