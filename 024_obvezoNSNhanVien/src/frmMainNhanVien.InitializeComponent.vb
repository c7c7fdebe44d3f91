Partial Public Class frmMainNhanVien
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainNhanVien))
        Me.pnlBotton = New System.Windows.Forms.Panel
        Me.btnHien = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnThem = New PinkieControls.ButtonXP
        Me.btnIn = New PinkieControls.ButtonXP
        Me.cboTTSuDung = New System.Windows.Forms.ComboBox
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlLeftTop = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboTKTinh = New System.Windows.Forms.ComboBox
        Me.cboTKHuyen = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.pnlTopRight = New System.Windows.Forms.Panel
        Me.btnFind = New PinkieControls.ButtonXP
        Me.pnlTopLeft3 = New System.Windows.Forms.Panel
        Me.dtTKNgayHetHan = New System.Windows.Forms.DateTimePicker
        Me.cboTKTrinhDo = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.pnlTopLeft2 = New System.Windows.Forms.Panel
        Me.txtTKTenNV = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cboTKPhongBan = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.cboTKChucVu = New System.Windows.Forms.ComboBox
        Me.pnlTopLeft1 = New System.Windows.Forms.Panel
        Me.cboTKDaiLy = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtThangSinh = New System.Windows.Forms.TextBox
        Me.pnlFill = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pnlFillFill = New System.Windows.Forms.Panel
        Me.pnlFillFillFill = New System.Windows.Forms.Panel
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.PanelPicture = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cboPhongBan = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboChucVu = New System.Windows.Forms.ComboBox
        Me.cboTrinhDo = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboTinh = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboHuyen = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtGhiChu = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtSoTaiKhoan = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNganHang = New System.Windows.Forms.TextBox
        Me.chbTTSuDung = New System.Windows.Forms.CheckBox
        Me.btnAnh = New PinkieControls.ButtonXP
        Me.btnXoaAnh = New PinkieControls.ButtonXP
        Me.cboBangCap = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.btnAdd = New PinkieControls.ButtonXP
        Me.btnRemove = New PinkieControls.ButtonXP
        Me.pnlFillFillLeft = New System.Windows.Forms.Panel
        Me.dtNgaySinh = New System.Windows.Forms.DateTimePicker
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdbGTNam = New System.Windows.Forms.RadioButton
        Me.rdbGTNu = New System.Windows.Forms.RadioButton
        Me.txtMaNV = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDienThoaiNR = New System.Windows.Forms.TextBox
        Me.txtDienThoaiDD = New System.Windows.Forms.TextBox
        Me.txtTenNV = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSoCMTND = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtHoKhauTT = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDiaChi = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboTonGiao = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboDanToc = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtYMnick = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtNgayVaoCT = New System.Windows.Forms.DateTimePicker
        Me.chbDangVien = New System.Windows.Forms.CheckBox
        Me.chbDoanVien = New System.Windows.Forms.CheckBox
        Me.pnlFillTop = New System.Windows.Forms.Panel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.pnlBotton.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeftTop.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlTopRight.SuspendLayout()
        Me.pnlTopLeft3.SuspendLayout()
        Me.pnlTopLeft2.SuspendLayout()
        Me.pnlTopLeft1.SuspendLayout()
        Me.pnlFill.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlFillFill.SuspendLayout()
        Me.pnlFillFillFill.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPicture.SuspendLayout()
        Me.pnlFillFillLeft.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBotton
        '
        Me.pnlBotton.Controls.Add(Me.btnHien)
        Me.pnlBotton.Controls.Add(Me.btnXoa)
        Me.pnlBotton.Controls.Add(Me.btnSua)
        Me.pnlBotton.Controls.Add(Me.btnHuy)
        Me.pnlBotton.Controls.Add(Me.btnThoat)
        Me.pnlBotton.Controls.Add(Me.btnGhi)
        Me.pnlBotton.Controls.Add(Me.btnThem)
        Me.pnlBotton.Controls.Add(Me.btnIn)
        Me.pnlBotton.Controls.Add(Me.cboTTSuDung)
        Me.pnlBotton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotton.Location = New System.Drawing.Point(0, 605)
        Me.pnlBotton.Name = "pnlBotton"
        Me.pnlBotton.Size = New System.Drawing.Size(992, 40)
        Me.pnlBotton.TabIndex = 13
        '
        'btnHien
        '
        Me.btnHien.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHien.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnHien.DefaultScheme = True
        Me.btnHien.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHien.Hint = ""
        Me.btnHien.Location = New System.Drawing.Point(12, 6)
        Me.btnHien.Name = "btnHien"
        Me.btnHien.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHien.Size = New System.Drawing.Size(58, 27)
        Me.btnHien.TabIndex = 7
        Me.btnHien.Text = "<< Ẩn"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(842, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 5
        Me.btnXoa.Text = "&Xoá"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(770, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 4
        Me.btnSua.Text = "&Sửa"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(698, 8)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 3
        Me.btnHuy.Text = "&Huỷ"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(914, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 6
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(626, 8)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 2
        Me.btnGhi.Text = "&Ghi"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(554, 8)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 1
        Me.btnThem.Text = "Thê&m"
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnIn.DefaultScheme = True
        Me.btnIn.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIn.Hint = ""
        Me.btnIn.Image = CType(resources.GetObject("btnIn.Image"), System.Drawing.Image)
        Me.btnIn.Location = New System.Drawing.Point(482, 8)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnIn.Size = New System.Drawing.Size(72, 27)
        Me.btnIn.TabIndex = 0
        Me.btnIn.Text = "&In"
        '
        'cboTTSuDung
        '
        Me.cboTTSuDung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTTSuDung.Items.AddRange(New Object() {"Tất cả", "Đang hợp đồng", "Hết hợp đồng"})
        Me.cboTTSuDung.Location = New System.Drawing.Point(78, 8)
        Me.cboTTSuDung.Name = "cboTTSuDung"
        Me.cboTTSuDung.Size = New System.Drawing.Size(98, 21)
        Me.cboTTSuDung.TabIndex = 8
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.fps)
        Me.pnlLeft.Controls.Add(Me.pnlLeftTop)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(250, 605)
        Me.pnlLeft.TabIndex = 14
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 72)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(250, 533)
        Me.fps.TabIndex = 0
        '
        'fps_Sheet1
        '
        Me.fps_Sheet1.ActiveSkin = CType(resources.GetObject("fps_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps_Sheet1.DataAutoCellTypes = False
        Me.fps_Sheet1.DataAutoHeadings = False
        Me.fps_Sheet1.DataAutoSizeColumns = False
        Me.fps_Sheet1.FrozenColumnCount = 2
        Me.fps_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'pnlLeftTop
        '
        Me.pnlLeftTop.Controls.Add(Me.GroupBox3)
        Me.pnlLeftTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLeftTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeftTop.Name = "pnlLeftTop"
        Me.pnlLeftTop.Size = New System.Drawing.Size(250, 72)
        Me.pnlLeftTop.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.pnlTopRight)
        Me.GroupBox3.Controls.Add(Me.pnlTopLeft3)
        Me.GroupBox3.Controls.Add(Me.pnlTopLeft2)
        Me.GroupBox3.Controls.Add(Me.pnlTopLeft1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 72)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboTKTinh)
        Me.Panel1.Controls.Add(Me.cboTKHuyen)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(716, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(0, 53)
        Me.Panel1.TabIndex = 16
        '
        'cboTKTinh
        '
        Me.cboTKTinh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKTinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKTinh.Location = New System.Drawing.Point(56, 4)
        Me.cboTKTinh.Name = "cboTKTinh"
        Me.cboTKTinh.Size = New System.Drawing.Size(0, 20)
        Me.cboTKTinh.TabIndex = 0
        '
        'cboTKHuyen
        '
        Me.cboTKHuyen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKHuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKHuyen.Location = New System.Drawing.Point(56, 27)
        Me.cboTKHuyen.Name = "cboTKHuyen"
        Me.cboTKHuyen.Size = New System.Drawing.Size(0, 20)
        Me.cboTKHuyen.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(4, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 14)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Tỉnh/TP"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(4, 30)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(42, 14)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Huyện"
        '
        'pnlTopRight
        '
        Me.pnlTopRight.Controls.Add(Me.btnFind)
        Me.pnlTopRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlTopRight.Location = New System.Drawing.Point(163, 16)
        Me.pnlTopRight.Name = "pnlTopRight"
        Me.pnlTopRight.Size = New System.Drawing.Size(84, 53)
        Me.pnlTopRight.TabIndex = 15
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(2, 20)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnFind.Size = New System.Drawing.Size(81, 27)
        Me.btnFind.TabIndex = 0
        Me.btnFind.Text = "Tìm &kiếm"
        '
        'pnlTopLeft3
        '
        Me.pnlTopLeft3.Controls.Add(Me.dtTKNgayHetHan)
        Me.pnlTopLeft3.Controls.Add(Me.cboTKTrinhDo)
        Me.pnlTopLeft3.Controls.Add(Me.Label32)
        Me.pnlTopLeft3.Controls.Add(Me.Label33)
        Me.pnlTopLeft3.Controls.Add(Me.Label31)
        Me.pnlTopLeft3.Controls.Add(Me.Label26)
        Me.pnlTopLeft3.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTopLeft3.Location = New System.Drawing.Point(536, 16)
        Me.pnlTopLeft3.Name = "pnlTopLeft3"
        Me.pnlTopLeft3.Size = New System.Drawing.Size(180, 53)
        Me.pnlTopLeft3.TabIndex = 14
        '
        'dtTKNgayHetHan
        '
        Me.dtTKNgayHetHan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTKNgayHetHan.CustomFormat = "dd/MM/yyyy"
        Me.dtTKNgayHetHan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTKNgayHetHan.Location = New System.Drawing.Point(60, 28)
        Me.dtTKNgayHetHan.Name = "dtTKNgayHetHan"
        Me.dtTKNgayHetHan.ShowCheckBox = True
        Me.dtTKNgayHetHan.Size = New System.Drawing.Size(116, 20)
        Me.dtTKNgayHetHan.TabIndex = 1
        '
        'cboTKTrinhDo
        '
        Me.cboTKTrinhDo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKTrinhDo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKTrinhDo.Location = New System.Drawing.Point(60, 4)
        Me.cboTKTrinhDo.Name = "cboTKTrinhDo"
        Me.cboTKTrinhDo.Size = New System.Drawing.Size(116, 21)
        Me.cboTKTrinhDo.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(-94, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(63, 14)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "Tỉnh/TP"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(-86, 44)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(53, 14)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Huyện"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(4, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 14)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Trình độ"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(4, 30)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 14)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Ngày HH"
        '
        'pnlTopLeft2
        '
        Me.pnlTopLeft2.Controls.Add(Me.txtTKTenNV)
        Me.pnlTopLeft2.Controls.Add(Me.Label25)
        Me.pnlTopLeft2.Controls.Add(Me.cboTKPhongBan)
        Me.pnlTopLeft2.Controls.Add(Me.Label29)
        Me.pnlTopLeft2.Controls.Add(Me.Label30)
        Me.pnlTopLeft2.Controls.Add(Me.cboTKChucVu)
        Me.pnlTopLeft2.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTopLeft2.Location = New System.Drawing.Point(250, 16)
        Me.pnlTopLeft2.Name = "pnlTopLeft2"
        Me.pnlTopLeft2.Size = New System.Drawing.Size(286, 53)
        Me.pnlTopLeft2.TabIndex = 13
        '
        'txtTKTenNV
        '
        Me.txtTKTenNV.Location = New System.Drawing.Point(58, 5)
        Me.txtTKTenNV.MaxLength = 50
        Me.txtTKTenNV.Name = "txtTKTenNV"
        Me.txtTKTenNV.Size = New System.Drawing.Size(226, 20)
        Me.txtTKTenNV.TabIndex = 0
        Me.txtTKTenNV.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(2, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(44, 14)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Tên NV"
        '
        'cboTKPhongBan
        '
        Me.cboTKPhongBan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKPhongBan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKPhongBan.Location = New System.Drawing.Point(58, 27)
        Me.cboTKPhongBan.Name = "cboTKPhongBan"
        Me.cboTKPhongBan.Size = New System.Drawing.Size(88, 21)
        Me.cboTKPhongBan.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(2, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 14)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Phòng ban"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(150, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 14)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Chức vụ"
        '
        'cboTKChucVu
        '
        Me.cboTKChucVu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKChucVu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKChucVu.Location = New System.Drawing.Point(196, 27)
        Me.cboTKChucVu.Name = "cboTKChucVu"
        Me.cboTKChucVu.Size = New System.Drawing.Size(88, 21)
        Me.cboTKChucVu.TabIndex = 2
        '
        'pnlTopLeft1
        '
        Me.pnlTopLeft1.Controls.Add(Me.cboTKDaiLy)
        Me.pnlTopLeft1.Controls.Add(Me.Label24)
        Me.pnlTopLeft1.Controls.Add(Me.Label28)
        Me.pnlTopLeft1.Controls.Add(Me.txtThangSinh)
        Me.pnlTopLeft1.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTopLeft1.Location = New System.Drawing.Point(3, 16)
        Me.pnlTopLeft1.Name = "pnlTopLeft1"
        Me.pnlTopLeft1.Size = New System.Drawing.Size(247, 53)
        Me.pnlTopLeft1.TabIndex = 12
        '
        'cboTKDaiLy
        '
        Me.cboTKDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaiLy.Location = New System.Drawing.Point(70, 4)
        Me.cboTKDaiLy.Name = "cboTKDaiLy"
        Me.cboTKDaiLy.Size = New System.Drawing.Size(170, 21)
        Me.cboTKDaiLy.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 14)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Đại lý"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 14)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Tháng sinh"
        '
        'txtThangSinh
        '
        Me.txtThangSinh.Location = New System.Drawing.Point(70, 28)
        Me.txtThangSinh.MaxLength = 50
        Me.txtThangSinh.Name = "txtThangSinh"
        Me.txtThangSinh.Size = New System.Drawing.Size(170, 20)
        Me.txtThangSinh.TabIndex = 1
        Me.txtThangSinh.Text = ""
        '
        'pnlFill
        '
        Me.pnlFill.Controls.Add(Me.GroupBox1)
        Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFill.Location = New System.Drawing.Point(250, 0)
        Me.pnlFill.Name = "pnlFill"
        Me.pnlFill.Size = New System.Drawing.Size(742, 605)
        Me.pnlFill.TabIndex = 15
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlFillFill)
        Me.GroupBox1.Controls.Add(Me.pnlFillTop)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(742, 605)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'pnlFillFill
        '
        Me.pnlFillFill.Controls.Add(Me.pnlFillFillFill)
        Me.pnlFillFill.Controls.Add(Me.pnlFillFillLeft)
        Me.pnlFillFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFillFill.Location = New System.Drawing.Point(3, 22)
        Me.pnlFillFill.Name = "pnlFillFill"
        Me.pnlFillFill.Size = New System.Drawing.Size(736, 580)
        Me.pnlFillFill.TabIndex = 1
        '
        'pnlFillFillFill
        '
        Me.pnlFillFillFill.Controls.Add(Me.FpSpread1)
        Me.pnlFillFillFill.Controls.Add(Me.PanelPicture)
        Me.pnlFillFillFill.Controls.Add(Me.cboPhongBan)
        Me.pnlFillFillFill.Controls.Add(Me.Label15)
        Me.pnlFillFillFill.Controls.Add(Me.Label16)
        Me.pnlFillFillFill.Controls.Add(Me.cboChucVu)
        Me.pnlFillFillFill.Controls.Add(Me.cboTrinhDo)
        Me.pnlFillFillFill.Controls.Add(Me.Label19)
        Me.pnlFillFillFill.Controls.Add(Me.Label20)
        Me.pnlFillFillFill.Controls.Add(Me.cboTinh)
        Me.pnlFillFillFill.Controls.Add(Me.Label21)
        Me.pnlFillFillFill.Controls.Add(Me.cboHuyen)
        Me.pnlFillFillFill.Controls.Add(Me.Label23)
        Me.pnlFillFillFill.Controls.Add(Me.txtGhiChu)
        Me.pnlFillFillFill.Controls.Add(Me.Label14)
        Me.pnlFillFillFill.Controls.Add(Me.txtSoTaiKhoan)
        Me.pnlFillFillFill.Controls.Add(Me.Label13)
        Me.pnlFillFillFill.Controls.Add(Me.txtNganHang)
        Me.pnlFillFillFill.Controls.Add(Me.chbTTSuDung)
        Me.pnlFillFillFill.Controls.Add(Me.btnAnh)
        Me.pnlFillFillFill.Controls.Add(Me.btnXoaAnh)
        Me.pnlFillFillFill.Controls.Add(Me.cboBangCap)
        Me.pnlFillFillFill.Controls.Add(Me.Label35)
        Me.pnlFillFillFill.Controls.Add(Me.btnAdd)
        Me.pnlFillFillFill.Controls.Add(Me.btnRemove)
        Me.pnlFillFillFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFillFillFill.Location = New System.Drawing.Point(326, 0)
        Me.pnlFillFillFill.Name = "pnlFillFillFill"
        Me.pnlFillFillFill.Size = New System.Drawing.Size(410, 580)
        Me.pnlFillFillFill.TabIndex = 9
        '
        'FpSpread1
        '
        Me.FpSpread1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(88, 474)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.Add(Me.FpSpread1_Sheet1)
        Me.FpSpread1.Size = New System.Drawing.Size(288, 100)
        Me.FpSpread1.TabIndex = 16
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.ActiveSkin = CType(resources.GetObject("FpSpread1_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.FpSpread1_Sheet1.DataAutoCellTypes = False
        Me.FpSpread1_Sheet1.DataAutoHeadings = False
        Me.FpSpread1_Sheet1.DataAutoSizeColumns = False
        Me.FpSpread1_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.FpSpread1_Sheet1.HorizontalGridLine = CType(resources.GetObject("FpSpread1_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.FpSpread1_Sheet1.Models = CType(resources.GetObject("FpSpread1_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.FpSpread1_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.FpSpread1_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.VerticalGridLine = CType(resources.GetObject("FpSpread1_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'PanelPicture
        '
        Me.PanelPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPicture.Controls.Add(Me.PictureBox1)
        Me.PanelPicture.Location = New System.Drawing.Point(86, 4)
        Me.PanelPicture.Name = "PanelPicture"
        Me.PanelPicture.Size = New System.Drawing.Size(130, 170)
        Me.PanelPicture.TabIndex = 15
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(126, 166)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'cboPhongBan
        '
        Me.cboPhongBan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPhongBan.Location = New System.Drawing.Point(86, 258)
        Me.cboPhongBan.Name = "cboPhongBan"
        Me.cboPhongBan.Size = New System.Drawing.Size(130, 21)
        Me.cboPhongBan.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 262)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Phòng ban"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(220, 262)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Chức vụ"
        '
        'cboChucVu
        '
        Me.cboChucVu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboChucVu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChucVu.Location = New System.Drawing.Point(268, 258)
        Me.cboChucVu.Name = "cboChucVu"
        Me.cboChucVu.Size = New System.Drawing.Size(136, 21)
        Me.cboChucVu.TabIndex = 3
        '
        'cboTrinhDo
        '
        Me.cboTrinhDo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrinhDo.Location = New System.Drawing.Point(86, 293)
        Me.cboTrinhDo.Name = "cboTrinhDo"
        Me.cboTrinhDo.Size = New System.Drawing.Size(130, 21)
        Me.cboTrinhDo.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 330)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 16)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Tỉnh/TP"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 296)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Trình độ"
        '
        'cboTinh
        '
        Me.cboTinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTinh.Location = New System.Drawing.Point(86, 327)
        Me.cboTinh.Name = "cboTinh"
        Me.cboTinh.Size = New System.Drawing.Size(130, 21)
        Me.cboTinh.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(228, 330)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Huyện"
        '
        'cboHuyen
        '
        Me.cboHuyen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboHuyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHuyen.Location = New System.Drawing.Point(268, 327)
        Me.cboHuyen.Name = "cboHuyen"
        Me.cboHuyen.Size = New System.Drawing.Size(136, 21)
        Me.cboHuyen.TabIndex = 6
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 366)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 16)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Nghi chú"
        '
        'txtGhiChu
        '
        Me.txtGhiChu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGhiChu.Location = New System.Drawing.Point(86, 366)
        Me.txtGhiChu.MaxLength = 150
        Me.txtGhiChu.Name = "txtGhiChu"
        Me.txtGhiChu.Size = New System.Drawing.Size(316, 20)
        Me.txtGhiChu.TabIndex = 7
        Me.txtGhiChu.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 224)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Ngân hàng"
        '
        'txtSoTaiKhoan
        '
        Me.txtSoTaiKhoan.Location = New System.Drawing.Point(86, 184)
        Me.txtSoTaiKhoan.MaxLength = 20
        Me.txtSoTaiKhoan.Name = "txtSoTaiKhoan"
        Me.txtSoTaiKhoan.Size = New System.Drawing.Size(130, 20)
        Me.txtSoTaiKhoan.TabIndex = 0
        Me.txtSoTaiKhoan.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 186)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 16)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Số tài khoản"
        '
        'txtNganHang
        '
        Me.txtNganHang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNganHang.Location = New System.Drawing.Point(86, 221)
        Me.txtNganHang.MaxLength = 150
        Me.txtNganHang.Name = "txtNganHang"
        Me.txtNganHang.Size = New System.Drawing.Size(316, 20)
        Me.txtNganHang.TabIndex = 1
        Me.txtNganHang.Text = ""
        '
        'chbTTSuDung
        '
        Me.chbTTSuDung.Location = New System.Drawing.Point(86, 398)
        Me.chbTTSuDung.Name = "chbTTSuDung"
        Me.chbTTSuDung.Size = New System.Drawing.Size(136, 24)
        Me.chbTTSuDung.TabIndex = 8
        Me.chbTTSuDung.Text = "Tình trạng sử dụng"
        '
        'btnAnh
        '
        Me.btnAnh.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnAnh.DefaultScheme = True
        Me.btnAnh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAnh.Hint = ""
        Me.btnAnh.Location = New System.Drawing.Point(222, 114)
        Me.btnAnh.Name = "btnAnh"
        Me.btnAnh.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnAnh.Size = New System.Drawing.Size(66, 27)
        Me.btnAnh.TabIndex = 11
        Me.btnAnh.Text = "&Chèn ảnh"
        '
        'btnXoaAnh
        '
        Me.btnXoaAnh.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnXoaAnh.DefaultScheme = True
        Me.btnXoaAnh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoaAnh.Hint = ""
        Me.btnXoaAnh.Location = New System.Drawing.Point(222, 146)
        Me.btnXoaAnh.Name = "btnXoaAnh"
        Me.btnXoaAnh.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoaAnh.Size = New System.Drawing.Size(66, 27)
        Me.btnXoaAnh.TabIndex = 12
        Me.btnXoaAnh.Text = "Xoá &ảnh"
        '
        'cboBangCap
        '
        Me.cboBangCap.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBangCap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBangCap.Location = New System.Drawing.Point(86, 440)
        Me.cboBangCap.Name = "cboBangCap"
        Me.cboBangCap.Size = New System.Drawing.Size(290, 21)
        Me.cboBangCap.TabIndex = 9
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 444)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(74, 16)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Chứng chỉ HK"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnAdd.DefaultScheme = True
        Me.btnAdd.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAdd.Hint = ""
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(377, 438)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnAdd.Size = New System.Drawing.Size(25, 25)
        Me.btnAdd.TabIndex = 11
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnRemove.DefaultScheme = True
        Me.btnRemove.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRemove.Hint = ""
        Me.btnRemove.Image = CType(resources.GetObject("btnRemove.Image"), System.Drawing.Image)
        Me.btnRemove.Location = New System.Drawing.Point(377, 472)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnRemove.Size = New System.Drawing.Size(25, 25)
        Me.btnRemove.TabIndex = 12
        '
        'pnlFillFillLeft
        '
        Me.pnlFillFillLeft.Controls.Add(Me.dtNgaySinh)
        Me.pnlFillFillLeft.Controls.Add(Me.GroupBox2)
        Me.pnlFillFillLeft.Controls.Add(Me.txtMaNV)
        Me.pnlFillFillLeft.Controls.Add(Me.Label1)
        Me.pnlFillFillLeft.Controls.Add(Me.Label2)
        Me.pnlFillFillLeft.Controls.Add(Me.txtDienThoaiNR)
        Me.pnlFillFillLeft.Controls.Add(Me.txtDienThoaiDD)
        Me.pnlFillFillLeft.Controls.Add(Me.txtTenNV)
        Me.pnlFillFillLeft.Controls.Add(Me.Label3)
        Me.pnlFillFillLeft.Controls.Add(Me.Label4)
        Me.pnlFillFillLeft.Controls.Add(Me.txtSoCMTND)
        Me.pnlFillFillLeft.Controls.Add(Me.Label5)
        Me.pnlFillFillLeft.Controls.Add(Me.txtHoKhauTT)
        Me.pnlFillFillLeft.Controls.Add(Me.Label7)
        Me.pnlFillFillLeft.Controls.Add(Me.txtDiaChi)
        Me.pnlFillFillLeft.Controls.Add(Me.Label8)
        Me.pnlFillFillLeft.Controls.Add(Me.Label9)
        Me.pnlFillFillLeft.Controls.Add(Me.Label10)
        Me.pnlFillFillLeft.Controls.Add(Me.Label22)
        Me.pnlFillFillLeft.Controls.Add(Me.cboDaiLy)
        Me.pnlFillFillLeft.Controls.Add(Me.Label17)
        Me.pnlFillFillLeft.Controls.Add(Me.cboTonGiao)
        Me.pnlFillFillLeft.Controls.Add(Me.Label18)
        Me.pnlFillFillLeft.Controls.Add(Me.cboDanToc)
        Me.pnlFillFillLeft.Controls.Add(Me.Label12)
        Me.pnlFillFillLeft.Controls.Add(Me.txtYMnick)
        Me.pnlFillFillLeft.Controls.Add(Me.txtEmail)
        Me.pnlFillFillLeft.Controls.Add(Me.Label11)
        Me.pnlFillFillLeft.Controls.Add(Me.Label6)
        Me.pnlFillFillLeft.Controls.Add(Me.dtNgayVaoCT)
        Me.pnlFillFillLeft.Controls.Add(Me.chbDangVien)
        Me.pnlFillFillLeft.Controls.Add(Me.chbDoanVien)
        Me.pnlFillFillLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFillFillLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlFillFillLeft.Name = "pnlFillFillLeft"
        Me.pnlFillFillLeft.Size = New System.Drawing.Size(326, 580)
        Me.pnlFillFillLeft.TabIndex = 8
        '
        'dtNgaySinh
        '
        Me.dtNgaySinh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtNgaySinh.CustomFormat = "dd/MM/yyyy"
        Me.dtNgaySinh.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgaySinh.Location = New System.Drawing.Point(88, 152)
        Me.dtNgaySinh.Name = "dtNgaySinh"
        Me.dtNgaySinh.Size = New System.Drawing.Size(114, 20)
        Me.dtNgaySinh.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbGTNam)
        Me.GroupBox2.Controls.Add(Me.rdbGTNu)
        Me.GroupBox2.Location = New System.Drawing.Point(88, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(114, 34)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'rdbGTNam
        '
        Me.rdbGTNam.Checked = True
        Me.rdbGTNam.Location = New System.Drawing.Point(6, 16)
        Me.rdbGTNam.Name = "rdbGTNam"
        Me.rdbGTNam.Size = New System.Drawing.Size(46, 16)
        Me.rdbGTNam.TabIndex = 0
        Me.rdbGTNam.TabStop = True
        Me.rdbGTNam.Text = "Nam"
        '
        'rdbGTNu
        '
        Me.rdbGTNu.Location = New System.Drawing.Point(60, 16)
        Me.rdbGTNu.Name = "rdbGTNu"
        Me.rdbGTNu.Size = New System.Drawing.Size(46, 16)
        Me.rdbGTNu.TabIndex = 1
        Me.rdbGTNu.Text = "Nữ"
        '
        'txtMaNV
        '
        Me.txtMaNV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaNV.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaNV.Location = New System.Drawing.Point(88, 40)
        Me.txtMaNV.MaxLength = 5
        Me.txtMaNV.Name = "txtMaNV"
        Me.txtMaNV.Size = New System.Drawing.Size(50, 20)
        Me.txtMaNV.TabIndex = 1
        Me.txtMaNV.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mã NV"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 18)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tên NV"
        '
        'txtDienThoaiNR
        '
        Me.txtDienThoaiNR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDienThoaiNR.Location = New System.Drawing.Point(88, 328)
        Me.txtDienThoaiNR.MaxLength = 20
        Me.txtDienThoaiNR.Name = "txtDienThoaiNR"
        Me.txtDienThoaiNR.Size = New System.Drawing.Size(228, 20)
        Me.txtDienThoaiNR.TabIndex = 8
        Me.txtDienThoaiNR.Text = ""
        '
        'txtDienThoaiDD
        '
        Me.txtDienThoaiDD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDienThoaiDD.Location = New System.Drawing.Point(88, 366)
        Me.txtDienThoaiDD.MaxLength = 20
        Me.txtDienThoaiDD.Name = "txtDienThoaiDD"
        Me.txtDienThoaiDD.Size = New System.Drawing.Size(228, 20)
        Me.txtDienThoaiDD.TabIndex = 9
        Me.txtDienThoaiDD.Text = ""
        '
        'txtTenNV
        '
        Me.txtTenNV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTenNV.Location = New System.Drawing.Point(88, 74)
        Me.txtTenNV.MaxLength = 70
        Me.txtTenNV.Name = "txtTenNV"
        Me.txtTenNV.Size = New System.Drawing.Size(228, 20)
        Me.txtTenNV.TabIndex = 2
        Me.txtTenNV.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Giới tính"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Ngày sinh"
        '
        'txtSoCMTND
        '
        Me.txtSoCMTND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSoCMTND.Location = New System.Drawing.Point(88, 294)
        Me.txtSoCMTND.MaxLength = 20
        Me.txtSoCMTND.Name = "txtSoCMTND"
        Me.txtSoCMTND.Size = New System.Drawing.Size(114, 20)
        Me.txtSoCMTND.TabIndex = 7
        Me.txtSoCMTND.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 296)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 18)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Số CMTND"
        '
        'txtHoKhauTT
        '
        Me.txtHoKhauTT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHoKhauTT.Location = New System.Drawing.Point(88, 402)
        Me.txtHoKhauTT.MaxLength = 200
        Me.txtHoKhauTT.Name = "txtHoKhauTT"
        Me.txtHoKhauTT.Size = New System.Drawing.Size(228, 20)
        Me.txtHoKhauTT.TabIndex = 10
        Me.txtHoKhauTT.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 404)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Hộ khẩu TT"
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiaChi.Location = New System.Drawing.Point(88, 438)
        Me.txtDiaChi.MaxLength = 200
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(228, 20)
        Me.txtDiaChi.TabIndex = 11
        Me.txtDiaChi.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 442)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 18)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Địa chỉ"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 330)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 18)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Điện thoại NR"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 368)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 18)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Điện thoai DĐ"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 18)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Đại lý"
        '
        'cboDaiLy
        '
        Me.cboDaiLy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(88, 6)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(228, 21)
        Me.cboDaiLy.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 224)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 18)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Tôn giáo"
        '
        'cboTonGiao
        '
        Me.cboTonGiao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTonGiao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTonGiao.Location = New System.Drawing.Point(88, 220)
        Me.cboTonGiao.Name = "cboTonGiao"
        Me.cboTonGiao.Size = New System.Drawing.Size(116, 21)
        Me.cboTonGiao.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(10, 262)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 18)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Dân tộc"
        '
        'cboDanToc
        '
        Me.cboDanToc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDanToc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDanToc.Location = New System.Drawing.Point(88, 258)
        Me.cboDanToc.Name = "cboDanToc"
        Me.cboDanToc.Size = New System.Drawing.Size(116, 21)
        Me.cboDanToc.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 512)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 18)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "YMnick"
        '
        'txtYMnick
        '
        Me.txtYMnick.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtYMnick.Location = New System.Drawing.Point(88, 512)
        Me.txtYMnick.MaxLength = 100
        Me.txtYMnick.Name = "txtYMnick"
        Me.txtYMnick.Size = New System.Drawing.Size(228, 20)
        Me.txtYMnick.TabIndex = 13
        Me.txtYMnick.Text = ""
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(88, 474)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(228, 20)
        Me.txtEmail.TabIndex = 12
        Me.txtEmail.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 476)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 18)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Email"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 18)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Ngày vào CT"
        '
        'dtNgayVaoCT
        '
        Me.dtNgayVaoCT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtNgayVaoCT.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayVaoCT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayVaoCT.Location = New System.Drawing.Point(88, 186)
        Me.dtNgayVaoCT.Name = "dtNgayVaoCT"
        Me.dtNgayVaoCT.Size = New System.Drawing.Size(114, 20)
        Me.dtNgayVaoCT.TabIndex = 4
        '
        'chbDangVien
        '
        Me.chbDangVien.Location = New System.Drawing.Point(174, 548)
        Me.chbDangVien.Name = "chbDangVien"
        Me.chbDangVien.Size = New System.Drawing.Size(76, 24)
        Me.chbDangVien.TabIndex = 15
        Me.chbDangVien.Text = "Đảng viên"
        '
        'chbDoanVien
        '
        Me.chbDoanVien.Location = New System.Drawing.Point(88, 548)
        Me.chbDoanVien.Name = "chbDoanVien"
        Me.chbDoanVien.Size = New System.Drawing.Size(76, 24)
        Me.chbDoanVien.TabIndex = 14
        Me.chbDoanVien.Text = "Đoàn viên"
        '
        'pnlFillTop
        '
        Me.pnlFillTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFillTop.Location = New System.Drawing.Point(3, 16)
        Me.pnlFillTop.Name = "pnlFillTop"
        Me.pnlFillTop.Size = New System.Drawing.Size(736, 6)
        Me.pnlFillTop.TabIndex = 0
        '
        'frmMainNhanVien
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(992, 645)
        Me.Controls.Add(Me.pnlFill)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlBotton)
        Me.Name = "frmMainNhanVien"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thông tin nhân viên"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlBotton.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeftTop.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlTopRight.ResumeLayout(False)
        Me.pnlTopLeft3.ResumeLayout(False)
        Me.pnlTopLeft2.ResumeLayout(False)
        Me.pnlTopLeft1.ResumeLayout(False)
        Me.pnlFill.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlFillFill.ResumeLayout(False)
        Me.pnlFillFillFill.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPicture.ResumeLayout(False)
        Me.pnlFillFillLeft.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
