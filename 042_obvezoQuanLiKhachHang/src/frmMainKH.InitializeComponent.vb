Partial Public Class frmMainKH
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainKH))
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
		Me.pnlLeft = New System.Windows.Forms.Panel
		Me.grbTop = New System.Windows.Forms.GroupBox
		Me.Panel7 = New System.Windows.Forms.Panel
		Me.Label30 = New System.Windows.Forms.Label
		Me.cboTKDaili = New System.Windows.Forms.ComboBox
		Me.Label39 = New System.Windows.Forms.Label
		Me.cboTKNhomKH = New System.Windows.Forms.ComboBox
		Me.Panel6 = New System.Windows.Forms.Panel
		Me.txtTKSNTu = New System.Windows.Forms.DateTimePicker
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
		Me.fps = New FarPoint.Win.Spread.FpSpread
		Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.zzz = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.pnlFill = New System.Windows.Forms.Panel
		Me.grb3 = New System.Windows.Forms.GroupBox
		Me.fpsFee = New FarPoint.Win.Spread.FpSpread
		Me.fpsFee_Sheet1 = New FarPoint.Win.Spread.SheetView
		Me.Label43 = New System.Windows.Forms.Label
		Me.btnMaNhomCha = New PinkieControls.ButtonXP
		Me.txtMaNhomCha1 = New System.Windows.Forms.TextBox
		Me.Label41 = New System.Windows.Forms.Label
		Me.txtMaNVPhuTrach1 = New System.Windows.Forms.TextBox
		Me.txtGhichu1 = New System.Windows.Forms.TextBox
		Me.Label33 = New System.Windows.Forms.Label
		Me.txtNVPhuTrach1 = New System.Windows.Forms.TextBox
		Me.txtMaCha1 = New System.Windows.Forms.TextBox
		Me.btnNVPhuTrach = New PinkieControls.ButtonXP
		Me.Label32 = New System.Windows.Forms.Label
		Me.grb2 = New System.Windows.Forms.GroupBox
		Me.Label46 = New System.Windows.Forms.Label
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
		Me.fps_HoaHong = New FarPoint.Win.Spread.FpSpread
		Me.fps_HoaHong_Sheet1 = New FarPoint.Win.Spread.SheetView
		Me.chkNhaCC = New System.Windows.Forms.CheckBox
		Me.cboHoaHong = New System.Windows.Forms.ComboBox
		Me.chkTTSuDung = New System.Windows.Forms.CheckBox
		Me.btnAdd = New PinkieControls.ButtonXP
		Me.btnRemove = New PinkieControls.ButtonXP
		Me.chkHoaHong = New System.Windows.Forms.CheckBox
		Me.chkGetAll = New System.Windows.Forms.CheckBox
		Me.Label38 = New System.Windows.Forms.Label
		Me.fpsHHDaiLy = New FarPoint.Win.Spread.FpSpread
		Me.fpsHHDaiLy_Sheet1 = New FarPoint.Win.Spread.SheetView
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
		Me.Label17 = New System.Windows.Forms.Label
		Me.txtSNCuoi = New System.Windows.Forms.TextBox
		Me.txtSNDau = New System.Windows.Forms.TextBox
		Me.Label16 = New System.Windows.Forms.Label
		Me.Panel4 = New System.Windows.Forms.Panel
		Me.Panel3 = New System.Windows.Forms.Panel
		Me.txtNVPhuTrach = New System.Windows.Forms.TextBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.txtDiaChi = New System.Windows.Forms.TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.pnlDuoiTop = New System.Windows.Forms.Panel
		Me.Panel17 = New System.Windows.Forms.Panel
		Me.Label15 = New System.Windows.Forms.Label
		Me.cboHuyen = New System.Windows.Forms.ComboBox
		Me.cboTinh = New System.Windows.Forms.ComboBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Panel16 = New System.Windows.Forms.Panel
		Me.Panel5 = New System.Windows.Forms.Panel
		Me.Panel13 = New System.Windows.Forms.Panel
		Me.txtSoDienThoai = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Panel12 = New System.Windows.Forms.Panel
		Me.Label10 = New System.Windows.Forms.Label
		Me.txtTenKH = New System.Windows.Forms.TextBox
		Me.txtMaKH = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Panel11 = New System.Windows.Forms.Panel
		Me.pnlTrenTop = New System.Windows.Forms.Panel
		Me.pnlBottom.SuspendLayout()
		Me.pnlLeft.SuspendLayout()
		Me.grbTop.SuspendLayout()
		Me.Panel7.SuspendLayout()
		Me.Panel6.SuspendLayout()
		CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlFill.SuspendLayout()
		Me.grb3.SuspendLayout()
		CType(Me.fpsFee, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fpsFee_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grb2.SuspendLayout()
		CType(Me.fps_HoaHong, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fps_HoaHong_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fpsHHDaiLy, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fpsHHDaiLy_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grb1.SuspendLayout()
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
		Me.pnlBottom.Location = New System.Drawing.Point(0, 670)
		Me.pnlBottom.Name = "pnlBottom"
		Me.pnlBottom.Size = New System.Drawing.Size(1030, 41)
		Me.pnlBottom.TabIndex = 2
		'
		'cboIn
		'
		Me.cboIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboIn.Items.AddRange(New Object() {"In danh sách ", "In chi tiết một KH", "In chi tiết danh sách KH"})
		Me.cboIn.Location = New System.Drawing.Point(378, 12)
		Me.cboIn.Name = "cboIn"
		Me.cboIn.Size = New System.Drawing.Size(121, 21)
		Me.cboIn.TabIndex = 29
		'
		'cboTTSuDung
		'
		Me.cboTTSuDung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTTSuDung.Items.AddRange(New Object() {".Tất cả", "Đang sử dụng", "Không sử dụng"})
		Me.cboTTSuDung.Location = New System.Drawing.Point(98, 14)
		Me.cboTTSuDung.Name = "cboTTSuDung"
		Me.cboTTSuDung.Size = New System.Drawing.Size(121, 21)
		Me.cboTTSuDung.TabIndex = 8
		'
		'btnShow
		'
		Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnShow.DefaultScheme = True
		Me.btnShow.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnShow.Hint = ""
		Me.btnShow.Image = CType(resources.GetObject("btnShow.Image"), System.Drawing.Image)
		Me.btnShow.Location = New System.Drawing.Point(12, 11)
		Me.btnShow.Name = "btnShow"
		Me.btnShow.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnShow.Size = New System.Drawing.Size(84, 27)
		Me.btnShow.TabIndex = 1
		Me.btnShow.Text = "Hiện >>"
		'
		'btnPrint
		'
		Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnPrint.DefaultScheme = True
		Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnPrint.Hint = ""
		Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
		Me.btnPrint.Location = New System.Drawing.Point(500, 8)
		Me.btnPrint.Name = "btnPrint"
		Me.btnPrint.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnPrint.Size = New System.Drawing.Size(78, 27)
		Me.btnPrint.TabIndex = 0
		Me.btnPrint.Text = "H&iển thị"
		'
		'btnThem
		'
		Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnThem.DefaultScheme = True
		Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnThem.Hint = ""
		Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
		Me.btnThem.Location = New System.Drawing.Point(578, 8)
		Me.btnThem.Name = "btnThem"
		Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnThem.Size = New System.Drawing.Size(72, 27)
		Me.btnThem.TabIndex = 1
		Me.btnThem.Text = "Thê&m"
		'
		'btnGhi
		'
		Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnGhi.DefaultScheme = True
		Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnGhi.Hint = ""
		Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
		Me.btnGhi.Location = New System.Drawing.Point(650, 8)
		Me.btnGhi.Name = "btnGhi"
		Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnGhi.Size = New System.Drawing.Size(72, 27)
		Me.btnGhi.TabIndex = 2
		Me.btnGhi.Text = "&Ghi"
		'
		'btnHuy
		'
		Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnHuy.DefaultScheme = True
		Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnHuy.Hint = ""
		Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
		Me.btnHuy.Location = New System.Drawing.Point(722, 8)
		Me.btnHuy.Name = "btnHuy"
		Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnHuy.Size = New System.Drawing.Size(72, 27)
		Me.btnHuy.TabIndex = 3
		Me.btnHuy.Text = "&Hủy"
		'
		'btnSua
		'
		Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnSua.DefaultScheme = True
		Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnSua.Hint = ""
		Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
		Me.btnSua.Location = New System.Drawing.Point(794, 8)
		Me.btnSua.Name = "btnSua"
		Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnSua.Size = New System.Drawing.Size(72, 27)
		Me.btnSua.TabIndex = 4
		Me.btnSua.Text = "&Sửa"
		'
		'btnXoa
		'
		Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnXoa.DefaultScheme = True
		Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnXoa.Hint = ""
		Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
		Me.btnXoa.Location = New System.Drawing.Point(866, 8)
		Me.btnXoa.Name = "btnXoa"
		Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnXoa.Size = New System.Drawing.Size(72, 27)
		Me.btnXoa.TabIndex = 5
		Me.btnXoa.Text = "&Xóa"
		'
		'btnThoat
		'
		Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnThoat.DefaultScheme = True
		Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnThoat.Hint = ""
		Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
		Me.btnThoat.Location = New System.Drawing.Point(938, 8)
		Me.btnThoat.Name = "btnThoat"
		Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnThoat.Size = New System.Drawing.Size(72, 27)
		Me.btnThoat.TabIndex = 6
		Me.btnThoat.Text = "&Thoát"
		'
		'pnlLeft
		'
		Me.pnlLeft.Controls.Add(Me.grbTop)
		Me.pnlLeft.Controls.Add(Me.fps)
		Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
		Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
		Me.pnlLeft.Name = "pnlLeft"
		Me.pnlLeft.Size = New System.Drawing.Size(248, 670)
		Me.pnlLeft.TabIndex = 1
		'
		'grbTop
		'
		Me.grbTop.Controls.Add(Me.Panel7)
		Me.grbTop.Controls.Add(Me.Panel6)
		Me.grbTop.Dock = System.Windows.Forms.DockStyle.Top
		Me.grbTop.Location = New System.Drawing.Point(0, 0)
		Me.grbTop.Name = "grbTop"
		Me.grbTop.Size = New System.Drawing.Size(248, 74)
		Me.grbTop.TabIndex = 2
		Me.grbTop.TabStop = False
		'
		'Panel7
		'
		Me.Panel7.Controls.Add(Me.Label30)
		Me.Panel7.Controls.Add(Me.cboTKDaili)
		Me.Panel7.Controls.Add(Me.Label39)
		Me.Panel7.Controls.Add(Me.cboTKNhomKH)
		Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel7.Location = New System.Drawing.Point(3, 16)
		Me.Panel7.Name = "Panel7"
		Me.Panel7.Size = New System.Drawing.Size(0, 55)
		Me.Panel7.TabIndex = 3
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.Location = New System.Drawing.Point(26, 4)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(29, 16)
		Me.Label30.TabIndex = 0
		Me.Label30.Text = "Đại lí"
		'
		'cboTKDaili
		'
		Me.cboTKDaili.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboTKDaili.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTKDaili.Location = New System.Drawing.Point(62, 2)
		Me.cboTKDaili.Name = "cboTKDaili"
		Me.cboTKDaili.Size = New System.Drawing.Size(0, 20)
		Me.cboTKDaili.TabIndex = 0
		'
		'Label39
		'
		Me.Label39.AutoSize = True
		Me.Label39.Location = New System.Drawing.Point(6, 28)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(53, 16)
		Me.Label39.TabIndex = 0
		Me.Label39.Text = "Nhóm KH"
		'
		'cboTKNhomKH
		'
		Me.cboTKNhomKH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboTKNhomKH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTKNhomKH.Location = New System.Drawing.Point(62, 26)
		Me.cboTKNhomKH.Name = "cboTKNhomKH"
		Me.cboTKNhomKH.Size = New System.Drawing.Size(0, 20)
		Me.cboTKNhomKH.TabIndex = 1
		'
		'Panel6
		'
		Me.Panel6.Controls.Add(Me.txtTKSNTu)
		Me.Panel6.Controls.Add(Me.Label48)
		Me.Panel6.Controls.Add(Me.txtTKTenKH)
		Me.Panel6.Controls.Add(Me.cboTKTinh)
		Me.Panel6.Controls.Add(Me.Label42)
		Me.Panel6.Controls.Add(Me.Label47)
		Me.Panel6.Controls.Add(Me.cboTKHuyen)
		Me.Panel6.Controls.Add(Me.Label44)
		Me.Panel6.Controls.Add(Me.txtTKDiaChi)
		Me.Panel6.Controls.Add(Me.Label37)
		Me.Panel6.Controls.Add(Me.Label49)
		Me.Panel6.Controls.Add(Me.Label50)
		Me.Panel6.Controls.Add(Me.txtTKDienThoai)
		Me.Panel6.Controls.Add(Me.txtTKNVChamSoc)
		Me.Panel6.Controls.Add(Me.Label45)
		Me.Panel6.Controls.Add(Me.btnTKTimKiem)
		Me.Panel6.Controls.Add(Me.txtTKSNDen)
		Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
		Me.Panel6.Location = New System.Drawing.Point(-491, 16)
		Me.Panel6.Name = "Panel6"
		Me.Panel6.Size = New System.Drawing.Size(736, 55)
		Me.Panel6.TabIndex = 2
		'
		'txtTKSNTu
		'
		Me.txtTKSNTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTKSNTu.CustomFormat = "dd/MM"
		Me.txtTKSNTu.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.txtTKSNTu.Location = New System.Drawing.Point(492, 26)
		Me.txtTKSNTu.Name = "txtTKSNTu"
		Me.txtTKSNTu.Size = New System.Drawing.Size(54, 20)
		Me.txtTKSNTu.TabIndex = 12
		'
		'Label48
		'
		Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label48.AutoSize = True
		Me.Label48.Location = New System.Drawing.Point(194, 28)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(39, 16)
		Me.Label48.TabIndex = 0
		Me.Label48.Text = "Địa chỉ"
		'
		'txtTKTenKH
		'
		Me.txtTKTenKH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTKTenKH.Location = New System.Drawing.Point(64, 2)
		Me.txtTKTenKH.MaxLength = 200
		Me.txtTKTenKH.Name = "txtTKTenKH"
		Me.txtTKTenKH.Size = New System.Drawing.Size(126, 20)
		Me.txtTKTenKH.TabIndex = 2
		Me.txtTKTenKH.Text = ""
		'
		'cboTKTinh
		'
		Me.cboTKTinh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboTKTinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTKTinh.Location = New System.Drawing.Point(236, 2)
		Me.cboTKTinh.Name = "cboTKTinh"
		Me.cboTKTinh.Size = New System.Drawing.Size(80, 21)
		Me.cboTKTinh.TabIndex = 4
		'
		'Label42
		'
		Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label42.AutoSize = True
		Me.Label42.Location = New System.Drawing.Point(20, 6)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(42, 16)
		Me.Label42.TabIndex = 8
		Me.Label42.Text = "Tên KH"
		'
		'Label47
		'
		Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label47.AutoSize = True
		Me.Label47.Location = New System.Drawing.Point(318, 4)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(37, 16)
		Me.Label47.TabIndex = 5
		Me.Label47.Text = "Huyện"
		'
		'cboTKHuyen
		'
		Me.cboTKHuyen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboTKHuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTKHuyen.Location = New System.Drawing.Point(356, 2)
		Me.cboTKHuyen.Name = "cboTKHuyen"
		Me.cboTKHuyen.Size = New System.Drawing.Size(80, 21)
		Me.cboTKHuyen.TabIndex = 5
		'
		'Label44
		'
		Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label44.AutoSize = True
		Me.Label44.Location = New System.Drawing.Point(8, 28)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(55, 16)
		Me.Label44.TabIndex = 0
		Me.Label44.Text = "Điện thoại"
		'
		'txtTKDiaChi
		'
		Me.txtTKDiaChi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTKDiaChi.Location = New System.Drawing.Point(236, 26)
		Me.txtTKDiaChi.MaxLength = 300
		Me.txtTKDiaChi.Name = "txtTKDiaChi"
		Me.txtTKDiaChi.Size = New System.Drawing.Size(200, 20)
		Me.txtTKDiaChi.TabIndex = 6
		Me.txtTKDiaChi.Text = ""
		'
		'Label37
		'
		Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label37.AutoSize = True
		Me.Label37.Location = New System.Drawing.Point(208, 6)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(26, 16)
		Me.Label37.TabIndex = 0
		Me.Label37.Text = "Tỉnh"
		'
		'Label49
		'
		Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label49.AutoSize = True
		Me.Label49.Location = New System.Drawing.Point(456, 28)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(36, 16)
		Me.Label49.TabIndex = 0
		Me.Label49.Text = "SN Từ"
		'
		'Label50
		'
		Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label50.AutoSize = True
		Me.Label50.Location = New System.Drawing.Point(552, 28)
		Me.Label50.Name = "Label50"
		Me.Label50.Size = New System.Drawing.Size(23, 16)
		Me.Label50.TabIndex = 0
		Me.Label50.Text = "đến"
		'
		'txtTKDienThoai
		'
		Me.txtTKDienThoai.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTKDienThoai.Location = New System.Drawing.Point(64, 26)
		Me.txtTKDienThoai.MaxLength = 15
		Me.txtTKDienThoai.Name = "txtTKDienThoai"
		Me.txtTKDienThoai.Size = New System.Drawing.Size(126, 20)
		Me.txtTKDienThoai.TabIndex = 3
		Me.txtTKDienThoai.Text = ""
		'
		'txtTKNVChamSoc
		'
		Me.txtTKNVChamSoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTKNVChamSoc.Location = New System.Drawing.Point(492, 2)
		Me.txtTKNVChamSoc.MaxLength = 200
		Me.txtTKNVChamSoc.Name = "txtTKNVChamSoc"
		Me.txtTKNVChamSoc.Size = New System.Drawing.Size(146, 20)
		Me.txtTKNVChamSoc.TabIndex = 7
		Me.txtTKNVChamSoc.Text = ""
		'
		'Label45
		'
		Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label45.AutoSize = True
		Me.Label45.Location = New System.Drawing.Point(442, 4)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(49, 16)
		Me.Label45.TabIndex = 2
		Me.Label45.Text = "NVC.sóc"
		'
		'btnTKTimKiem
		'
		Me.btnTKTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnTKTimKiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnTKTimKiem.DefaultScheme = True
		Me.btnTKTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnTKTimKiem.Hint = ""
		Me.btnTKTimKiem.Image = CType(resources.GetObject("btnTKTimKiem.Image"), System.Drawing.Image)
		Me.btnTKTimKiem.Location = New System.Drawing.Point(646, 20)
		Me.btnTKTimKiem.Name = "btnTKTimKiem"
		Me.btnTKTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnTKTimKiem.Size = New System.Drawing.Size(78, 28)
		Me.btnTKTimKiem.TabIndex = 11
		Me.btnTKTimKiem.Text = "Tìm &kiếm"
		'
		'txtTKSNDen
		'
		Me.txtTKSNDen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTKSNDen.CustomFormat = "dd/MM"
		Me.txtTKSNDen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.txtTKSNDen.Location = New System.Drawing.Point(584, 26)
		Me.txtTKSNDen.Name = "txtTKSNDen"
		Me.txtTKSNDen.Size = New System.Drawing.Size(54, 20)
		Me.txtTKSNDen.TabIndex = 12
		'
		'fps
		'
		Me.fps.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.fps.Location = New System.Drawing.Point(0, 176)
		Me.fps.Name = "fps"
		Me.fps.Sheets.Add(Me.fps_Sheet1)
		Me.fps.Size = New System.Drawing.Size(248, 494)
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
		Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
		Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
		Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
		Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
		Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
		Me.fps_Sheet1.SheetName = "Sheet1"
		Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(142, 48)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(48, 16)
		Me.Label8.TabIndex = 5
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(2, 14)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(48, 16)
		Me.Label6.TabIndex = 1
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(2, 44)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(62, 16)
		Me.Label7.TabIndex = 1
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(142, 14)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(48, 16)
		Me.Label4.TabIndex = 1
		'
		'zzz
		'
		Me.zzz.Location = New System.Drawing.Point(8, 16)
		Me.zzz.Name = "zzz"
		Me.zzz.Size = New System.Drawing.Size(62, 16)
		Me.zzz.TabIndex = 2
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(6, 42)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(72, 16)
		Me.Label5.TabIndex = 2
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(6, 12)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(48, 16)
		Me.Label1.TabIndex = 0
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(108, 12)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(48, 16)
		Me.Label2.TabIndex = 0
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(6, 40)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(48, 16)
		Me.Label3.TabIndex = 0
		'
		'pnlFill
		'
		Me.pnlFill.Controls.Add(Me.grb3)
		Me.pnlFill.Controls.Add(Me.grb2)
		Me.pnlFill.Controls.Add(Me.grb1)
		Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlFill.Location = New System.Drawing.Point(248, 0)
		Me.pnlFill.Name = "pnlFill"
		Me.pnlFill.Size = New System.Drawing.Size(782, 670)
		Me.pnlFill.TabIndex = 2
		'
		'grb3
		'
		Me.grb3.Controls.Add(Me.fpsFee)
		Me.grb3.Controls.Add(Me.Label43)
		Me.grb3.Controls.Add(Me.btnMaNhomCha)
		Me.grb3.Controls.Add(Me.txtMaNhomCha1)
		Me.grb3.Controls.Add(Me.Label41)
		Me.grb3.Controls.Add(Me.txtMaNVPhuTrach1)
		Me.grb3.Controls.Add(Me.txtGhichu1)
		Me.grb3.Controls.Add(Me.Label33)
		Me.grb3.Controls.Add(Me.txtNVPhuTrach1)
		Me.grb3.Controls.Add(Me.txtMaCha1)
		Me.grb3.Controls.Add(Me.btnNVPhuTrach)
		Me.grb3.Controls.Add(Me.Label32)
		Me.grb3.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grb3.Location = New System.Drawing.Point(0, 496)
		Me.grb3.Name = "grb3"
		Me.grb3.Size = New System.Drawing.Size(782, 174)
		Me.grb3.TabIndex = 2
		Me.grb3.TabStop = False
		Me.grb3.Text = "Thông tin Khác"
		'
		'fpsFee
		'
		Me.fpsFee.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
						Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.fpsFee.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.fpsFee.Location = New System.Drawing.Point(84, 82)
		Me.fpsFee.Name = "fpsFee"
		Me.fpsFee.Sheets.Add(Me.fpsFee_Sheet1)
		Me.fpsFee.Size = New System.Drawing.Size(664, 84)
		Me.fpsFee.TabIndex = 109
		'
		'fpsFee_Sheet1
		'
		Me.fpsFee_Sheet1.ActiveSkin = CType(resources.GetObject("fpsFee_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
		Me.fpsFee_Sheet1.DataAutoCellTypes = False
		Me.fpsFee_Sheet1.DataAutoHeadings = False
		Me.fpsFee_Sheet1.DataAutoSizeColumns = False
		Me.fpsFee_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
		Me.fpsFee_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsFee_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
		Me.fpsFee_Sheet1.Models = CType(resources.GetObject("fpsFee_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
		Me.fpsFee_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
		Me.fpsFee_Sheet1.SelectionForeColor = System.Drawing.Color.White
		Me.fpsFee_Sheet1.SheetName = "Sheet1"
		Me.fpsFee_Sheet1.Columns(7).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType
		Me.fpsFee_Sheet1.Columns(8).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType
		Me.fpsFee_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsFee_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
		'
		'Label43
		'
		Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label43.Location = New System.Drawing.Point(12, 84)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(70, 80)
		Me.Label43.TabIndex = 108
		Me.Label43.Text = "Hoa hồng vé quốc tế cho đại lý"
		Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'btnMaNhomCha
		'
		Me.btnMaNhomCha.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnMaNhomCha.DefaultScheme = True
		Me.btnMaNhomCha.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnMaNhomCha.Hint = ""
		Me.btnMaNhomCha.Location = New System.Drawing.Point(138, 22)
		Me.btnMaNhomCha.Name = "btnMaNhomCha"
		Me.btnMaNhomCha.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnMaNhomCha.Size = New System.Drawing.Size(25, 22)
		Me.btnMaNhomCha.TabIndex = 22
		Me.btnMaNhomCha.Text = "...."
		'
		'txtMaNhomCha1
		'
		Me.txtMaNhomCha1.Location = New System.Drawing.Point(84, 24)
		Me.txtMaNhomCha1.MaxLength = 5
		Me.txtMaNhomCha1.Name = "txtMaNhomCha1"
		Me.txtMaNhomCha1.Size = New System.Drawing.Size(52, 20)
		Me.txtMaNhomCha1.TabIndex = 0
		Me.txtMaNhomCha1.Text = ""
		'
		'Label41
		'
		Me.Label41.AutoSize = True
		Me.Label41.Location = New System.Drawing.Point(5, 26)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(77, 16)
		Me.Label41.TabIndex = 3
		Me.Label41.Text = "Mã Nhóm Cha"
		Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtMaNVPhuTrach1
		'
		Me.txtMaNVPhuTrach1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtMaNVPhuTrach1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMaNVPhuTrach1.Location = New System.Drawing.Point(84, 54)
		Me.txtMaNVPhuTrach1.MaxLength = 5
		Me.txtMaNVPhuTrach1.Name = "txtMaNVPhuTrach1"
		Me.txtMaNVPhuTrach1.Size = New System.Drawing.Size(52, 20)
		Me.txtMaNVPhuTrach1.TabIndex = 1
		Me.txtMaNVPhuTrach1.Text = ""
		'
		'txtGhichu1
		'
		Me.txtGhichu1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtGhichu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtGhichu1.Location = New System.Drawing.Point(420, 22)
		Me.txtGhichu1.MaxLength = 300
		Me.txtGhichu1.Multiline = True
		Me.txtGhichu1.Name = "txtGhichu1"
		Me.txtGhichu1.Size = New System.Drawing.Size(326, 52)
		Me.txtGhichu1.TabIndex = 2
		Me.txtGhichu1.Text = ""
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.Location = New System.Drawing.Point(11, 58)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(71, 16)
		Me.Label33.TabIndex = 105
		Me.Label33.Text = "NV Phụ trách"
		Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtNVPhuTrach1
		'
		Me.txtNVPhuTrach1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtNVPhuTrach1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNVPhuTrach1.Location = New System.Drawing.Point(166, 54)
		Me.txtNVPhuTrach1.MaxLength = 200
		Me.txtNVPhuTrach1.Name = "txtNVPhuTrach1"
		Me.txtNVPhuTrach1.Size = New System.Drawing.Size(188, 20)
		Me.txtNVPhuTrach1.TabIndex = 106
		Me.txtNVPhuTrach1.Text = ""
		'
		'txtMaCha1
		'
		Me.txtMaCha1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtMaCha1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMaCha1.Location = New System.Drawing.Point(166, 24)
		Me.txtMaCha1.MaxLength = 200
		Me.txtMaCha1.Name = "txtMaCha1"
		Me.txtMaCha1.Size = New System.Drawing.Size(188, 20)
		Me.txtMaCha1.TabIndex = 106
		Me.txtMaCha1.Text = ""
		'
		'btnNVPhuTrach
		'
		Me.btnNVPhuTrach.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnNVPhuTrach.DefaultScheme = True
		Me.btnNVPhuTrach.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnNVPhuTrach.Hint = ""
		Me.btnNVPhuTrach.Location = New System.Drawing.Point(138, 52)
		Me.btnNVPhuTrach.Name = "btnNVPhuTrach"
		Me.btnNVPhuTrach.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnNVPhuTrach.Size = New System.Drawing.Size(25, 22)
		Me.btnNVPhuTrach.TabIndex = 24
		Me.btnNVPhuTrach.Text = "...."
		'
		'Label32
		'
		Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label32.AutoSize = True
		Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.Location = New System.Drawing.Point(374, 24)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(43, 16)
		Me.Label32.TabIndex = 103
		Me.Label32.Text = "Ghi chú"
		Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'grb2
		'
		Me.grb2.Controls.Add(Me.Label46)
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
		Me.grb2.Controls.Add(Me.fps_HoaHong)
		Me.grb2.Controls.Add(Me.chkNhaCC)
		Me.grb2.Controls.Add(Me.cboHoaHong)
		Me.grb2.Controls.Add(Me.chkTTSuDung)
		Me.grb2.Controls.Add(Me.btnAdd)
		Me.grb2.Controls.Add(Me.btnRemove)
		Me.grb2.Controls.Add(Me.chkHoaHong)
		Me.grb2.Controls.Add(Me.chkGetAll)
		Me.grb2.Controls.Add(Me.Label38)
		Me.grb2.Controls.Add(Me.fpsHHDaiLy)
		Me.grb2.Dock = System.Windows.Forms.DockStyle.Top
		Me.grb2.Location = New System.Drawing.Point(0, 120)
		Me.grb2.Name = "grb2"
		Me.grb2.Size = New System.Drawing.Size(782, 376)
		Me.grb2.TabIndex = 1
		Me.grb2.TabStop = False
		Me.grb2.Text = "Thông tin giao dịch"
		'
		'Label46
		'
		Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label46.Location = New System.Drawing.Point(372, 82)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(43, 198)
		Me.Label46.TabIndex = 132
		Me.Label46.Text = "% Hoa hồng vé quốc tế cho khách hàng"
		Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.Location = New System.Drawing.Point(10, 26)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(72, 16)
		Me.Label31.TabIndex = 120
		Me.Label31.Text = "Tên giao dich"
		Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtTenGiaoDich1
		'
		Me.txtTenGiaoDich1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTenGiaoDich1.Location = New System.Drawing.Point(84, 24)
		Me.txtTenGiaoDich1.MaxLength = 200
		Me.txtTenGiaoDich1.Name = "txtTenGiaoDich1"
		Me.txtTenGiaoDich1.Size = New System.Drawing.Size(270, 20)
		Me.txtTenGiaoDich1.TabIndex = 0
		Me.txtTenGiaoDich1.Text = ""
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.Location = New System.Drawing.Point(7, 222)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(75, 16)
		Me.Label24.TabIndex = 126
		Me.Label24.Text = "Điện thoại NR"
		Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtNganHang1
		'
		Me.txtNganHang1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtNganHang1.Location = New System.Drawing.Point(84, 136)
		Me.txtNganHang1.MaxLength = 200
		Me.txtNganHang1.Name = "txtNganHang1"
		Me.txtNganHang1.Size = New System.Drawing.Size(270, 20)
		Me.txtNganHang1.TabIndex = 4
		Me.txtNganHang1.Text = ""
		'
		'txtNguoiDaiDien
		'
		Me.txtNguoiDaiDien.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtNguoiDaiDien.Location = New System.Drawing.Point(84, 52)
		Me.txtNguoiDaiDien.MaxLength = 150
		Me.txtNguoiDaiDien.Name = "txtNguoiDaiDien"
		Me.txtNguoiDaiDien.Size = New System.Drawing.Size(270, 20)
		Me.txtNguoiDaiDien.TabIndex = 1
		Me.txtNguoiDaiDien.Text = ""
		'
		'txtDienThoaiNDD
		'
		Me.txtDienThoaiNDD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDienThoaiNDD.Location = New System.Drawing.Point(84, 80)
		Me.txtDienThoaiNDD.MaxLength = 20
		Me.txtDienThoaiNDD.Name = "txtDienThoaiNDD"
		Me.txtDienThoaiNDD.Size = New System.Drawing.Size(270, 20)
		Me.txtDienThoaiNDD.TabIndex = 2
		Me.txtDienThoaiNDD.Text = ""
		'
		'Label52
		'
		Me.Label52.AutoSize = True
		Me.Label52.Location = New System.Drawing.Point(6, 82)
		Me.Label52.Name = "Label52"
		Me.Label52.Size = New System.Drawing.Size(76, 16)
		Me.Label52.TabIndex = 103
		Me.Label52.Text = "Đ.thoại NVGD"
		Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label51
		'
		Me.Label51.AutoSize = True
		Me.Label51.Location = New System.Drawing.Point(14, 54)
		Me.Label51.Name = "Label51"
		Me.Label51.Size = New System.Drawing.Size(68, 16)
		Me.Label51.TabIndex = 103
		Me.Label51.Text = "NV giao dịch"
		Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtSoFax1
		'
		Me.txtSoFax1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtSoFax1.Location = New System.Drawing.Point(84, 248)
		Me.txtSoFax1.MaxLength = 15
		Me.txtSoFax1.Name = "txtSoFax1"
		Me.txtSoFax1.Size = New System.Drawing.Size(270, 20)
		Me.txtSoFax1.TabIndex = 8
		Me.txtSoFax1.Text = ""
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.Location = New System.Drawing.Point(49, 278)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(33, 16)
		Me.Label26.TabIndex = 127
		Me.Label26.Text = "Email"
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtEmail1
		'
		Me.txtEmail1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtEmail1.Location = New System.Drawing.Point(84, 276)
		Me.txtEmail1.MaxLength = 200
		Me.txtEmail1.Name = "txtEmail1"
		Me.txtEmail1.Size = New System.Drawing.Size(270, 20)
		Me.txtEmail1.TabIndex = 9
		Me.txtEmail1.Text = ""
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.Location = New System.Drawing.Point(37, 306)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(45, 16)
		Me.Label27.TabIndex = 119
		Me.Label27.Text = "Website"
		Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.Location = New System.Drawing.Point(7, 194)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(75, 16)
		Me.Label23.TabIndex = 125
		Me.Label23.Text = "Điện thoại CQ"
		Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtWebsite1
		'
		Me.txtWebsite1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtWebsite1.Location = New System.Drawing.Point(84, 304)
		Me.txtWebsite1.MaxLength = 200
		Me.txtWebsite1.Name = "txtWebsite1"
		Me.txtWebsite1.Size = New System.Drawing.Size(270, 20)
		Me.txtWebsite1.TabIndex = 10
		Me.txtWebsite1.Text = ""
		'
		'txtDienThoaiCQ1
		'
		Me.txtDienThoaiCQ1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDienThoaiCQ1.Location = New System.Drawing.Point(84, 192)
		Me.txtDienThoaiCQ1.MaxLength = 15
		Me.txtDienThoaiCQ1.Name = "txtDienThoaiCQ1"
		Me.txtDienThoaiCQ1.Size = New System.Drawing.Size(270, 20)
		Me.txtDienThoaiCQ1.TabIndex = 6
		Me.txtDienThoaiCQ1.Text = ""
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.Location = New System.Drawing.Point(23, 138)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(59, 16)
		Me.Label36.TabIndex = 131
		Me.Label36.Text = "Ngân hàng"
		Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtDienThoaiNR1
		'
		Me.txtDienThoaiNR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDienThoaiNR1.Location = New System.Drawing.Point(84, 220)
		Me.txtDienThoaiNR1.MaxLength = 15
		Me.txtDienThoaiNR1.Name = "txtDienThoaiNR1"
		Me.txtDienThoaiNR1.Size = New System.Drawing.Size(270, 20)
		Me.txtDienThoaiNR1.TabIndex = 7
		Me.txtDienThoaiNR1.Text = ""
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.Location = New System.Drawing.Point(42, 250)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(40, 16)
		Me.Label25.TabIndex = 128
		Me.Label25.Text = "Số Fax"
		Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtMaSoThue1
		'
		Me.txtMaSoThue1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtMaSoThue1.Location = New System.Drawing.Point(84, 164)
		Me.txtMaSoThue1.MaxLength = 20
		Me.txtMaSoThue1.Name = "txtMaSoThue1"
		Me.txtMaSoThue1.Size = New System.Drawing.Size(270, 20)
		Me.txtMaSoThue1.TabIndex = 5
		Me.txtMaSoThue1.Text = ""
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.Location = New System.Drawing.Point(22, 166)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(60, 16)
		Me.Label34.TabIndex = 126
		Me.Label34.Text = "Mã số thuế"
		Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtSoTaiKhoan1
		'
		Me.txtSoTaiKhoan1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtSoTaiKhoan1.Location = New System.Drawing.Point(84, 108)
		Me.txtSoTaiKhoan1.MaxLength = 50
		Me.txtSoTaiKhoan1.Name = "txtSoTaiKhoan1"
		Me.txtSoTaiKhoan1.Size = New System.Drawing.Size(270, 20)
		Me.txtSoTaiKhoan1.TabIndex = 3
		Me.txtSoTaiKhoan1.Text = ""
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.Location = New System.Drawing.Point(15, 110)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(67, 16)
		Me.Label35.TabIndex = 127
		Me.Label35.Text = "Số tài khoản"
		Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'fps_HoaHong
		'
		Me.fps_HoaHong.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.fps_HoaHong.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.fps_HoaHong.Location = New System.Drawing.Point(418, 80)
		Me.fps_HoaHong.Name = "fps_HoaHong"
		Me.fps_HoaHong.Sheets.Add(Me.fps_HoaHong_Sheet1)
		Me.fps_HoaHong.Size = New System.Drawing.Size(326, 204)
		Me.fps_HoaHong.TabIndex = 12
		'
		'fps_HoaHong_Sheet1
		'
		Me.fps_HoaHong_Sheet1.ActiveSkin = CType(resources.GetObject("fps_HoaHong_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
		Me.fps_HoaHong_Sheet1.DataAutoCellTypes = False
		Me.fps_HoaHong_Sheet1.DataAutoHeadings = False
		Me.fps_HoaHong_Sheet1.DataAutoSizeColumns = False
		Me.fps_HoaHong_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
		Me.fps_HoaHong_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps_HoaHong_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
		Me.fps_HoaHong_Sheet1.Models = CType(resources.GetObject("fps_HoaHong_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
		Me.fps_HoaHong_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
		Me.fps_HoaHong_Sheet1.SelectionForeColor = System.Drawing.Color.White
		Me.fps_HoaHong_Sheet1.SheetName = "Sheet1"
		Me.fps_HoaHong_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_HoaHong_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
		'
		'chkNhaCC
		'
		Me.chkNhaCC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkNhaCC.Location = New System.Drawing.Point(84, 342)
		Me.chkNhaCC.Name = "chkNhaCC"
		Me.chkNhaCC.Size = New System.Drawing.Size(110, 18)
		Me.chkNhaCC.TabIndex = 13
		Me.chkNhaCC.Text = "Là nhà cung cấp"
		'
		'cboHoaHong
		'
		Me.cboHoaHong.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboHoaHong.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboHoaHong.Location = New System.Drawing.Point(418, 52)
		Me.cboHoaHong.Name = "cboHoaHong"
		Me.cboHoaHong.Size = New System.Drawing.Size(326, 21)
		Me.cboHoaHong.TabIndex = 11
		'
		'chkTTSuDung
		'
		Me.chkTTSuDung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkTTSuDung.Checked = True
		Me.chkTTSuDung.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkTTSuDung.Location = New System.Drawing.Point(202, 342)
		Me.chkTTSuDung.Name = "chkTTSuDung"
		Me.chkTTSuDung.Size = New System.Drawing.Size(128, 18)
		Me.chkTTSuDung.TabIndex = 14
		Me.chkTTSuDung.Text = "Được sử dụng"
		'
		'btnAdd
		'
		Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnAdd.DefaultScheme = True
		Me.btnAdd.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnAdd.Hint = ""
		Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
		Me.btnAdd.Location = New System.Drawing.Point(746, 82)
		Me.btnAdd.Name = "btnAdd"
		Me.btnAdd.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnAdd.Size = New System.Drawing.Size(28, 24)
		Me.btnAdd.TabIndex = 15
		'
		'btnRemove
		'
		Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
		Me.btnRemove.DefaultScheme = True
		Me.btnRemove.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnRemove.Hint = ""
		Me.btnRemove.Image = CType(resources.GetObject("btnRemove.Image"), System.Drawing.Image)
		Me.btnRemove.Location = New System.Drawing.Point(746, 112)
		Me.btnRemove.Name = "btnRemove"
		Me.btnRemove.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnRemove.Size = New System.Drawing.Size(28, 24)
		Me.btnRemove.TabIndex = 16
		'
		'chkHoaHong
		'
		Me.chkHoaHong.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkHoaHong.Location = New System.Drawing.Point(418, 24)
		Me.chkHoaHong.Name = "chkHoaHong"
		Me.chkHoaHong.Size = New System.Drawing.Size(192, 18)
		Me.chkHoaHong.TabIndex = 13
		Me.chkHoaHong.Text = "In/Không in hoa hồng trên Receipt"
		'
		'chkGetAll
		'
		Me.chkGetAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkGetAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkGetAll.Location = New System.Drawing.Point(662, 24)
		Me.chkGetAll.Name = "chkGetAll"
		Me.chkGetAll.Size = New System.Drawing.Size(82, 18)
		Me.chkGetAll.TabIndex = 13
		Me.chkGetAll.Text = "Chọn tất cả"
		'
		'Label38
		'
		Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.Location = New System.Drawing.Point(372, 290)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(43, 80)
		Me.Label38.TabIndex = 103
		Me.Label38.Text = "% Hoa hồng vé quốc tế cho đại lý"
		Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'fpsHHDaiLy
		'
		Me.fpsHHDaiLy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.fpsHHDaiLy.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.fpsHHDaiLy.Location = New System.Drawing.Point(418, 288)
		Me.fpsHHDaiLy.Name = "fpsHHDaiLy"
		Me.fpsHHDaiLy.Sheets.Add(Me.fpsHHDaiLy_Sheet1)
		Me.fpsHHDaiLy.Size = New System.Drawing.Size(326, 82)
		Me.fpsHHDaiLy.TabIndex = 107
		'
		'fpsHHDaiLy_Sheet1
		'
		Me.fpsHHDaiLy_Sheet1.ActiveSkin = CType(resources.GetObject("fpsHHDaiLy_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
		Me.fpsHHDaiLy_Sheet1.AutoSortColumns = CType(resources.GetObject("fpsHHDaiLy_Sheet1.AutoSortColumns"), FarPoint.Win.Spread.SheetView.SaveAutoSortColumns)
		Me.fpsHHDaiLy_Sheet1.DataAutoCellTypes = False
		Me.fpsHHDaiLy_Sheet1.DataAutoHeadings = False
		Me.fpsHHDaiLy_Sheet1.DataAutoSizeColumns = False
		Me.fpsHHDaiLy_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
		Me.fpsHHDaiLy_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsHHDaiLy_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
		Me.fpsHHDaiLy_Sheet1.Models = CType(resources.GetObject("fpsHHDaiLy_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
		Me.fpsHHDaiLy_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
		Me.fpsHHDaiLy_Sheet1.SelectionForeColor = System.Drawing.Color.White
		Me.fpsHHDaiLy_Sheet1.SheetName = "Sheet1"
		Me.fpsHHDaiLy_Sheet1.Columns(2).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType
		Me.fpsHHDaiLy_Sheet1.Columns(3).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType
		Me.fpsHHDaiLy_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsHHDaiLy_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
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
		Me.grb1.Location = New System.Drawing.Point(0, 0)
		Me.grb1.Name = "grb1"
		Me.grb1.Size = New System.Drawing.Size(782, 120)
		Me.grb1.TabIndex = 0
		Me.grb1.TabStop = False
		Me.grb1.Text = "Thông tin Khách hàng"
		'
		'txtTenKH1
		'
		Me.txtTenKH1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTenKH1.Location = New System.Drawing.Point(84, 58)
		Me.txtTenKH1.MaxLength = 200
		Me.txtTenKH1.Name = "txtTenKH1"
		Me.txtTenKH1.Size = New System.Drawing.Size(270, 20)
		Me.txtTenKH1.TabIndex = 1
		Me.txtTenKH1.Text = ""
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.Location = New System.Drawing.Point(40, 60)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(42, 16)
		Me.Label20.TabIndex = 108
		Me.Label20.Text = "Tên KH"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtMaKH1
		'
		Me.txtMaKH1.BackColor = System.Drawing.Color.White
		Me.txtMaKH1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtMaKH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMaKH1.Location = New System.Drawing.Point(84, 30)
		Me.txtMaKH1.MaxLength = 5
		Me.txtMaKH1.Name = "txtMaKH1"
		Me.txtMaKH1.Size = New System.Drawing.Size(60, 20)
		Me.txtMaKH1.TabIndex = 0
		Me.txtMaKH1.Text = ""
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.Location = New System.Drawing.Point(42, 32)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(39, 16)
		Me.Label19.TabIndex = 106
		Me.Label19.Text = "Mã KH"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboNhomKH
		'
		Me.cboNhomKH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboNhomKH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboNhomKH.Location = New System.Drawing.Point(586, 29)
		Me.cboNhomKH.Name = "cboNhomKH"
		Me.cboNhomKH.Size = New System.Drawing.Size(184, 21)
		Me.cboNhomKH.TabIndex = 4
		'
		'Label18
		'
		Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label18.AutoSize = True
		Me.Label18.Location = New System.Drawing.Point(530, 32)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(53, 16)
		Me.Label18.TabIndex = 104
		Me.Label18.Text = "Nhóm KH"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboDaili1
		'
		Me.cboDaili1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboDaili1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDaili1.Location = New System.Drawing.Point(84, 86)
		Me.cboDaili1.Name = "cboDaili1"
		Me.cboDaili1.Size = New System.Drawing.Size(270, 21)
		Me.cboDaili1.TabIndex = 2
		'
		'Label40
		'
		Me.Label40.AutoSize = True
		Me.Label40.Location = New System.Drawing.Point(53, 88)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(29, 16)
		Me.Label40.TabIndex = 116
		Me.Label40.Text = "Đại lí"
		Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtDiaChi1
		'
		Me.txtDiaChi1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDiaChi1.Location = New System.Drawing.Point(418, 87)
		Me.txtDiaChi1.MaxLength = 300
		Me.txtDiaChi1.Name = "txtDiaChi1"
		Me.txtDiaChi1.Size = New System.Drawing.Size(352, 20)
		Me.txtDiaChi1.TabIndex = 7
		Me.txtDiaChi1.Text = ""
		'
		'Label28
		'
		Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label28.AutoSize = True
		Me.Label28.Location = New System.Drawing.Point(390, 60)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(26, 16)
		Me.Label28.TabIndex = 101
		Me.Label28.Text = "Tỉnh"
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboTinh1
		'
		Me.cboTinh1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboTinh1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTinh1.Location = New System.Drawing.Point(418, 57)
		Me.cboTinh1.Name = "cboTinh1"
		Me.cboTinh1.Size = New System.Drawing.Size(112, 21)
		Me.cboTinh1.TabIndex = 5
		'
		'Label29
		'
		Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label29.AutoSize = True
		Me.Label29.Location = New System.Drawing.Point(546, 60)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(37, 16)
		Me.Label29.TabIndex = 100
		Me.Label29.Text = "Huyện"
		'
		'cboHuyen1
		'
		Me.cboHuyen1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cboHuyen1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboHuyen1.Location = New System.Drawing.Point(586, 57)
		Me.cboHuyen1.Name = "cboHuyen1"
		Me.cboHuyen1.Size = New System.Drawing.Size(184, 21)
		Me.cboHuyen1.TabIndex = 6
		'
		'Label22
		'
		Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label22.AutoSize = True
		Me.Label22.Location = New System.Drawing.Point(377, 91)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(39, 16)
		Me.Label22.TabIndex = 103
		Me.Label22.Text = "Địa chỉ"
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'dtNgaySinh1
		'
		Me.dtNgaySinh1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.dtNgaySinh1.CustomFormat = "dd/MM/yyyy"
		Me.dtNgaySinh1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtNgaySinh1.Location = New System.Drawing.Point(418, 30)
		Me.dtNgaySinh1.Name = "dtNgaySinh1"
		Me.dtNgaySinh1.Size = New System.Drawing.Size(112, 20)
		Me.dtNgaySinh1.TabIndex = 3
		'
		'Label21
		'
		Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label21.AutoSize = True
		Me.Label21.Location = New System.Drawing.Point(362, 32)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(54, 16)
		Me.Label21.TabIndex = 112
		Me.Label21.Text = "Ngày sinh"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label17
		'
		Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label17.Location = New System.Drawing.Point(128, 0)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(50, 31)
		Me.Label17.TabIndex = 3
		'
		'txtSNCuoi
		'
		Me.txtSNCuoi.Dock = System.Windows.Forms.DockStyle.Right
		Me.txtSNCuoi.Location = New System.Drawing.Point(178, 0)
		Me.txtSNCuoi.MaxLength = 10
		Me.txtSNCuoi.Name = "txtSNCuoi"
		Me.txtSNCuoi.Size = New System.Drawing.Size(86, 20)
		Me.txtSNCuoi.TabIndex = 2
		Me.txtSNCuoi.Text = ""
		'
		'txtSNDau
		'
		Me.txtSNDau.Dock = System.Windows.Forms.DockStyle.Left
		Me.txtSNDau.Location = New System.Drawing.Point(40, 0)
		Me.txtSNDau.MaxLength = 10
		Me.txtSNDau.Name = "txtSNDau"
		Me.txtSNDau.Size = New System.Drawing.Size(88, 20)
		Me.txtSNDau.TabIndex = 1
		Me.txtSNDau.Text = ""
		'
		'Label16
		'
		Me.Label16.Dock = System.Windows.Forms.DockStyle.Left
		Me.Label16.Location = New System.Drawing.Point(0, 0)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(40, 31)
		Me.Label16.TabIndex = 0
		'
		'Panel4
		'
		Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel4.Location = New System.Drawing.Point(484, 0)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Size = New System.Drawing.Size(264, 31)
		Me.Panel4.TabIndex = 3
		'
		'Panel3
		'
		Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
		Me.Panel3.Location = New System.Drawing.Point(748, 0)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(102, 31)
		Me.Panel3.TabIndex = 2
		'
		'txtNVPhuTrach
		'
		Me.txtNVPhuTrach.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtNVPhuTrach.Location = New System.Drawing.Point(82, 0)
		Me.txtNVPhuTrach.MaxLength = 200
		Me.txtNVPhuTrach.Name = "txtNVPhuTrach"
		Me.txtNVPhuTrach.Size = New System.Drawing.Size(118, 20)
		Me.txtNVPhuTrach.TabIndex = 1
		Me.txtNVPhuTrach.Text = ""
		'
		'Label13
		'
		Me.Label13.Dock = System.Windows.Forms.DockStyle.Left
		Me.Label13.Location = New System.Drawing.Point(0, 0)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(82, 31)
		Me.Label13.TabIndex = 0
		'
		'Panel2
		'
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panel2.Location = New System.Drawing.Point(284, 0)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(200, 31)
		Me.Panel2.TabIndex = 1
		'
		'txtDiaChi
		'
		Me.txtDiaChi.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtDiaChi.Location = New System.Drawing.Point(64, 0)
		Me.txtDiaChi.MaxLength = 300
		Me.txtDiaChi.Name = "txtDiaChi"
		Me.txtDiaChi.Size = New System.Drawing.Size(220, 20)
		Me.txtDiaChi.TabIndex = 1
		Me.txtDiaChi.Text = ""
		'
		'Label11
		'
		Me.Label11.Dock = System.Windows.Forms.DockStyle.Left
		Me.Label11.Location = New System.Drawing.Point(0, 0)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(64, 31)
		Me.Label11.TabIndex = 0
		'
		'Panel1
		'
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(284, 31)
		Me.Panel1.TabIndex = 0
		'
		'pnlDuoiTop
		'
		Me.pnlDuoiTop.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlDuoiTop.Location = New System.Drawing.Point(3, 41)
		Me.pnlDuoiTop.Name = "pnlDuoiTop"
		Me.pnlDuoiTop.Size = New System.Drawing.Size(850, 31)
		Me.pnlDuoiTop.TabIndex = 1
		'
		'Panel17
		'
		Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel17.Location = New System.Drawing.Point(264, 0)
		Me.Panel17.Name = "Panel17"
		Me.Panel17.Size = New System.Drawing.Size(102, 25)
		Me.Panel17.TabIndex = 1
		'
		'Label15
		'
		Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label15.Location = New System.Drawing.Point(130, 0)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(48, 25)
		Me.Label15.TabIndex = 3
		'
		'cboHuyen
		'
		Me.cboHuyen.Dock = System.Windows.Forms.DockStyle.Right
		Me.cboHuyen.Location = New System.Drawing.Point(178, 0)
		Me.cboHuyen.Name = "cboHuyen"
		Me.cboHuyen.Size = New System.Drawing.Size(86, 21)
		Me.cboHuyen.TabIndex = 2
		'
		'cboTinh
		'
		Me.cboTinh.Dock = System.Windows.Forms.DockStyle.Left
		Me.cboTinh.Location = New System.Drawing.Point(40, 0)
		Me.cboTinh.Name = "cboTinh"
		Me.cboTinh.Size = New System.Drawing.Size(90, 21)
		Me.cboTinh.TabIndex = 1
		'
		'Label14
		'
		Me.Label14.Dock = System.Windows.Forms.DockStyle.Left
		Me.Label14.Location = New System.Drawing.Point(0, 0)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(40, 25)
		Me.Label14.TabIndex = 0
		'
		'Panel16
		'
		Me.Panel16.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panel16.Location = New System.Drawing.Point(0, 0)
		Me.Panel16.Name = "Panel16"
		Me.Panel16.Size = New System.Drawing.Size(264, 25)
		Me.Panel16.TabIndex = 0
		'
		'Panel5
		'
		Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel5.Location = New System.Drawing.Point(0, 0)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Size = New System.Drawing.Size(366, 25)
		Me.Panel5.TabIndex = 1
		'
		'Panel13
		'
		Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel13.Location = New System.Drawing.Point(484, 0)
		Me.Panel13.Name = "Panel13"
		Me.Panel13.Size = New System.Drawing.Size(366, 25)
		Me.Panel13.TabIndex = 2
		'
		'txtSoDienThoai
		'
		Me.txtSoDienThoai.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtSoDienThoai.Location = New System.Drawing.Point(82, 0)
		Me.txtSoDienThoai.MaxLength = 15
		Me.txtSoDienThoai.Name = "txtSoDienThoai"
		Me.txtSoDienThoai.Size = New System.Drawing.Size(118, 20)
		Me.txtSoDienThoai.TabIndex = 1
		Me.txtSoDienThoai.Text = ""
		'
		'Label12
		'
		Me.Label12.Dock = System.Windows.Forms.DockStyle.Left
		Me.Label12.Location = New System.Drawing.Point(0, 0)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(82, 25)
		Me.Label12.TabIndex = 0
		'
		'Panel12
		'
		Me.Panel12.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panel12.Location = New System.Drawing.Point(284, 0)
		Me.Panel12.Name = "Panel12"
		Me.Panel12.Size = New System.Drawing.Size(200, 25)
		Me.Panel12.TabIndex = 1
		'
		'Label10
		'
		Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Label10.Location = New System.Drawing.Point(124, 0)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(60, 25)
		Me.Label10.TabIndex = 3
		'
		'txtTenKH
		'
		Me.txtTenKH.Dock = System.Windows.Forms.DockStyle.Right
		Me.txtTenKH.Location = New System.Drawing.Point(184, 0)
		Me.txtTenKH.MaxLength = 200
		Me.txtTenKH.Name = "txtTenKH"
		Me.txtTenKH.TabIndex = 2
		Me.txtTenKH.Text = ""
		'
		'txtMaKH
		'
		Me.txtMaKH.Dock = System.Windows.Forms.DockStyle.Left
		Me.txtMaKH.Location = New System.Drawing.Point(64, 0)
		Me.txtMaKH.MaxLength = 5
		Me.txtMaKH.Name = "txtMaKH"
		Me.txtMaKH.Size = New System.Drawing.Size(60, 20)
		Me.txtMaKH.TabIndex = 1
		Me.txtMaKH.Text = ""
		'
		'Label9
		'
		Me.Label9.Dock = System.Windows.Forms.DockStyle.Left
		Me.Label9.Location = New System.Drawing.Point(0, 0)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(64, 25)
		Me.Label9.TabIndex = 0
		'
		'Panel11
		'
		Me.Panel11.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panel11.Location = New System.Drawing.Point(0, 0)
		Me.Panel11.Name = "Panel11"
		Me.Panel11.Size = New System.Drawing.Size(284, 25)
		Me.Panel11.TabIndex = 0
		'
		'pnlTrenTop
		'
		Me.pnlTrenTop.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlTrenTop.Location = New System.Drawing.Point(3, 16)
		Me.pnlTrenTop.Name = "pnlTrenTop"
		Me.pnlTrenTop.Size = New System.Drawing.Size(850, 25)
		Me.pnlTrenTop.TabIndex = 0
		'
		'frmMainKH
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(1030, 711)
		Me.Controls.Add(Me.pnlFill)
		Me.Controls.Add(Me.pnlLeft)
		Me.Controls.Add(Me.pnlBottom)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Name = "frmMainKH"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Quản lí Khách hàng"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.pnlBottom.ResumeLayout(False)
		Me.pnlLeft.ResumeLayout(False)
		Me.grbTop.ResumeLayout(False)
		Me.Panel7.ResumeLayout(False)
		Me.Panel6.ResumeLayout(False)
		CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlFill.ResumeLayout(False)
		Me.grb3.ResumeLayout(False)
		CType(Me.fpsFee, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fpsFee_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grb2.ResumeLayout(False)
		CType(Me.fps_HoaHong, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fps_HoaHong_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fpsHHDaiLy, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fpsHHDaiLy_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grb1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
