Partial Class frmMainHopDong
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

    Friend WithEvents pnlChucNang As System.Windows.Forms.Panel
    Friend WithEvents btnShow As PinkieControls.ButtonXP
    Friend WithEvents btnPrint As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboTKDaili As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtTKSoHopDong As System.Windows.Forms.TextBox
    Friend WithEvents dtTKTu As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtTKDen As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnTKMaNV As PinkieControls.ButtonXP
    Friend WithEvents btnTKMaKH As PinkieControls.ButtonXP
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTKTenKH As System.Windows.Forms.TextBox
    Friend WithEvents txtTKMaKH As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnTKTimKiem As PinkieControls.ButtonXP
    Friend WithEvents txtTKMaNV As System.Windows.Forms.TextBox
    Friend WithEvents txtTKTenNV As System.Windows.Forms.TextBox
    Friend WithEvents txtTKGiatriTu As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTKGiaTriDen As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents grbThongTin As System.Windows.Forms.GroupBox
    Friend WithEvents dtNgayki As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnKH As PinkieControls.ButtonXP
    Friend WithEvents txtSoHopDong As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMaKH As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGiaTriHD As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDaiDienDT As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtChucVu As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNoiDung As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGhiChu As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTenKH As System.Windows.Forms.TextBox
    Friend WithEvents dtNgayHetHan As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTenNhanVien As System.Windows.Forms.TextBox
    Friend WithEvents btnNV As PinkieControls.ButtonXP
    Friend WithEvents txtMaNV As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainHopDong))
        Me.pnlChucNang = New System.Windows.Forms.Panel
        Me.btnShow = New PinkieControls.ButtonXP
        Me.btnPrint = New PinkieControls.ButtonXP
        Me.btnThem = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnTKTimKiem = New PinkieControls.ButtonXP
        Me.txtTKGiatriTu = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtTKGiaTriDen = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnTKMaNV = New PinkieControls.ButtonXP
        Me.btnTKMaKH = New PinkieControls.ButtonXP
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTKTenKH = New System.Windows.Forms.TextBox
        Me.txtTKMaKH = New System.Windows.Forms.TextBox
        Me.txtTKMaNV = New System.Windows.Forms.TextBox
        Me.txtTKTenNV = New System.Windows.Forms.TextBox
        Me.dtTKTu = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.dtTKDen = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboTKDaili = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtTKSoHopDong = New System.Windows.Forms.TextBox
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.grbThongTin = New System.Windows.Forms.GroupBox
        Me.dtNgayki = New System.Windows.Forms.DateTimePicker
        Me.btnKH = New PinkieControls.ButtonXP
        Me.txtSoHopDong = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMaKH = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtGiaTriHD = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDaiDienDT = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtChucVu = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNoiDung = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGhiChu = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtTenKH = New System.Windows.Forms.TextBox
        Me.dtNgayHetHan = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTenNhanVien = New System.Windows.Forms.TextBox
        Me.btnNV = New PinkieControls.ButtonXP
        Me.txtMaNV = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.pnlChucNang.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbThongTin.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlChucNang
        '
        Me.pnlChucNang.Controls.Add(Me.btnShow)
        Me.pnlChucNang.Controls.Add(Me.btnPrint)
        Me.pnlChucNang.Controls.Add(Me.btnThem)
        Me.pnlChucNang.Controls.Add(Me.btnGhi)
        Me.pnlChucNang.Controls.Add(Me.btnHuy)
        Me.pnlChucNang.Controls.Add(Me.btnSua)
        Me.pnlChucNang.Controls.Add(Me.btnXoa)
        Me.pnlChucNang.Controls.Add(Me.btnThoat)
        Me.pnlChucNang.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlChucNang.Location = New System.Drawing.Point(0, 633)
        Me.pnlChucNang.Name = "pnlChucNang"
        Me.pnlChucNang.Size = New System.Drawing.Size(994, 42)
        Me.pnlChucNang.TabIndex = 0
        '
        'btnShow
        '
        Me.btnShow.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnShow.DefaultScheme = True
        Me.btnShow.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.Hint = ""
        Me.btnShow.Image = CType(resources.GetObject("btnShow.Image"), System.Drawing.Image)
        Me.btnShow.Location = New System.Drawing.Point(12, 8)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnShow.Size = New System.Drawing.Size(80, 27)
        Me.btnShow.TabIndex = 7
        Me.btnShow.Text = "Ẩn<<"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnPrint.DefaultScheme = True
        Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPrint.Hint = ""
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(478, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnPrint.Size = New System.Drawing.Size(72, 27)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "&In"
        '
        'btnThem
        '
        Me.btnThem.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(550, 8)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 1
        Me.btnThem.Text = "Thê&m"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(622, 8)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 2
        Me.btnGhi.Text = "&Ghi"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(694, 8)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 3
        Me.btnHuy.Text = "&Hủy"
        '
        'btnSua
        '
        Me.btnSua.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(766, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 4
        Me.btnSua.Text = "&Sửa"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(838, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 5
        Me.btnXoa.Text = "&Xóa"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(910, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 6
        Me.btnThoat.Text = "&Thoát"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 70)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.btnTKTimKiem)
        Me.GroupBox1.Controls.Add(Me.txtTKGiatriTu)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtTKGiaTriDen)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.btnTKMaNV)
        Me.GroupBox1.Controls.Add(Me.btnTKMaKH)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtTKTenKH)
        Me.GroupBox1.Controls.Add(Me.txtTKMaKH)
        Me.GroupBox1.Controls.Add(Me.txtTKMaNV)
        Me.GroupBox1.Controls.Add(Me.txtTKTenNV)
        Me.GroupBox1.Controls.Add(Me.dtTKTu)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.dtTKDen)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cboTKDaili)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.txtTKSoHopDong)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(994, 70)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(456, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 16)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Mã KH"
        '
        'btnTKTimKiem
        '
        Me.btnTKTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTKTimKiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTKTimKiem.DefaultScheme = True
        Me.btnTKTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTKTimKiem.Hint = ""
        Me.btnTKTimKiem.Image = CType(resources.GetObject("btnTKTimKiem.Image"), System.Drawing.Image)
        Me.btnTKTimKiem.Location = New System.Drawing.Point(892, 38)
        Me.btnTKTimKiem.Name = "btnTKTimKiem"
        Me.btnTKTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnTKTimKiem.Size = New System.Drawing.Size(82, 27)
        Me.btnTKTimKiem.TabIndex = 8
        Me.btnTKTimKiem.Text = "Tìm &kiếm"
        '
        'txtTKGiatriTu
        '
        Me.txtTKGiatriTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKGiatriTu.Location = New System.Drawing.Point(790, 18)
        Me.txtTKGiatriTu.MaxLength = 1000
        Me.txtTKGiatriTu.Name = "txtTKGiatriTu"
        Me.txtTKGiatriTu.Size = New System.Drawing.Size(96, 20)
        Me.txtTKGiatriTu.TabIndex = 6
        Me.txtTKGiatriTu.Text = ""
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(762, 44)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 16)
        Me.Label21.TabIndex = 50
        Me.Label21.Text = "Đến"
        '
        'txtTKGiaTriDen
        '
        Me.txtTKGiaTriDen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKGiaTriDen.Location = New System.Drawing.Point(790, 44)
        Me.txtTKGiaTriDen.MaxLength = 9
        Me.txtTKGiaTriDen.Name = "txtTKGiaTriDen"
        Me.txtTKGiaTriDen.Size = New System.Drawing.Size(96, 20)
        Me.txtTKGiaTriDen.TabIndex = 7
        Me.txtTKGiaTriDen.Text = ""
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(740, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 16)
        Me.Label20.TabIndex = 48
        Me.Label20.Text = "Giá trị từ"
        '
        'btnTKMaNV
        '
        Me.btnTKMaNV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTKMaNV.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTKMaNV.DefaultScheme = True
        Me.btnTKMaNV.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTKMaNV.Hint = ""
        Me.btnTKMaNV.Location = New System.Drawing.Point(544, 42)
        Me.btnTKMaNV.Name = "btnTKMaNV"
        Me.btnTKMaNV.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnTKMaNV.Size = New System.Drawing.Size(26, 20)
        Me.btnTKMaNV.TabIndex = 47
        Me.btnTKMaNV.Text = "..."
        '
        'btnTKMaKH
        '
        Me.btnTKMaKH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTKMaKH.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTKMaKH.DefaultScheme = True
        Me.btnTKMaKH.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTKMaKH.Hint = ""
        Me.btnTKMaKH.Location = New System.Drawing.Point(544, 16)
        Me.btnTKMaKH.Name = "btnTKMaKH"
        Me.btnTKMaKH.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnTKMaKH.Size = New System.Drawing.Size(26, 20)
        Me.btnTKMaKH.TabIndex = 46
        Me.btnTKMaKH.Text = "..."
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(456, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 16)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Mã NV"
        '
        'txtTKTenKH
        '
        Me.txtTKTenKH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKTenKH.Location = New System.Drawing.Point(572, 18)
        Me.txtTKTenKH.MaxLength = 150
        Me.txtTKTenKH.Name = "txtTKTenKH"
        Me.txtTKTenKH.ReadOnly = True
        Me.txtTKTenKH.Size = New System.Drawing.Size(160, 20)
        Me.txtTKTenKH.TabIndex = 44
        Me.txtTKTenKH.Text = ""
        '
        'txtTKMaKH
        '
        Me.txtTKMaKH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKMaKH.Location = New System.Drawing.Point(498, 18)
        Me.txtTKMaKH.MaxLength = 5
        Me.txtTKMaKH.Name = "txtTKMaKH"
        Me.txtTKMaKH.Size = New System.Drawing.Size(44, 20)
        Me.txtTKMaKH.TabIndex = 4
        Me.txtTKMaKH.Text = ""
        '
        'txtTKMaNV
        '
        Me.txtTKMaNV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKMaNV.Location = New System.Drawing.Point(498, 44)
        Me.txtTKMaNV.MaxLength = 5
        Me.txtTKMaNV.Name = "txtTKMaNV"
        Me.txtTKMaNV.Size = New System.Drawing.Size(44, 20)
        Me.txtTKMaNV.TabIndex = 5
        Me.txtTKMaNV.Text = ""
        '
        'txtTKTenNV
        '
        Me.txtTKTenNV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKTenNV.Location = New System.Drawing.Point(572, 44)
        Me.txtTKTenNV.MaxLength = 150
        Me.txtTKTenNV.Name = "txtTKTenNV"
        Me.txtTKTenNV.ReadOnly = True
        Me.txtTKTenNV.Size = New System.Drawing.Size(160, 20)
        Me.txtTKTenNV.TabIndex = 43
        Me.txtTKTenNV.Text = ""
        '
        'dtTKTu
        '
        Me.dtTKTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTKTu.CustomFormat = "dd/MM/yyyy"
        Me.dtTKTu.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTKTu.Location = New System.Drawing.Point(354, 18)
        Me.dtTKTu.Name = "dtTKTu"
        Me.dtTKTu.ShowCheckBox = True
        Me.dtTKTu.Size = New System.Drawing.Size(96, 20)
        Me.dtTKTu.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(294, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 16)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Ngày kí  từ"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(298, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 16)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Đến ngày"
        '
        'dtTKDen
        '
        Me.dtTKDen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTKDen.CustomFormat = "dd/MM/yyyy"
        Me.dtTKDen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTKDen.Location = New System.Drawing.Point(354, 44)
        Me.dtTKDen.Name = "dtTKDen"
        Me.dtTKDen.ShowCheckBox = True
        Me.dtTKDen.Size = New System.Drawing.Size(96, 20)
        Me.dtTKDen.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 16)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Số HD"
        '
        'cboTKDaili
        '
        Me.cboTKDaili.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.cboTKDaili.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaili.Location = New System.Drawing.Point(48, 16)
        Me.cboTKDaili.Name = "cboTKDaili"
        Me.cboTKDaili.Size = New System.Drawing.Size(238, 21)
        Me.cboTKDaili.TabIndex = 0
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(16, 18)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(29, 16)
        Me.Label43.TabIndex = 31
        Me.Label43.Text = "Đại lí"
        '
        'txtTKSoHopDong
        '
        Me.txtTKSoHopDong.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtTKSoHopDong.Location = New System.Drawing.Point(48, 44)
        Me.txtTKSoHopDong.MaxLength = 100
        Me.txtTKSoHopDong.Name = "txtTKSoHopDong"
        Me.txtTKSoHopDong.Size = New System.Drawing.Size(238, 20)
        Me.txtTKSoHopDong.TabIndex = 1
        Me.txtTKSoHopDong.Text = ""
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Left
        Me.fps.Location = New System.Drawing.Point(0, 70)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(308, 563)
        Me.fps.TabIndex = 2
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
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'grbThongTin
        '
        Me.grbThongTin.Controls.Add(Me.dtNgayki)
        Me.grbThongTin.Controls.Add(Me.btnKH)
        Me.grbThongTin.Controls.Add(Me.txtSoHopDong)
        Me.grbThongTin.Controls.Add(Me.Label1)
        Me.grbThongTin.Controls.Add(Me.txtMaKH)
        Me.grbThongTin.Controls.Add(Me.Label2)
        Me.grbThongTin.Controls.Add(Me.Label3)
        Me.grbThongTin.Controls.Add(Me.txtGiaTriHD)
        Me.grbThongTin.Controls.Add(Me.Label4)
        Me.grbThongTin.Controls.Add(Me.txtDaiDienDT)
        Me.grbThongTin.Controls.Add(Me.Label5)
        Me.grbThongTin.Controls.Add(Me.txtChucVu)
        Me.grbThongTin.Controls.Add(Me.Label6)
        Me.grbThongTin.Controls.Add(Me.txtNoiDung)
        Me.grbThongTin.Controls.Add(Me.Label7)
        Me.grbThongTin.Controls.Add(Me.txtGhiChu)
        Me.grbThongTin.Controls.Add(Me.Label8)
        Me.grbThongTin.Controls.Add(Me.txtTenKH)
        Me.grbThongTin.Controls.Add(Me.dtNgayHetHan)
        Me.grbThongTin.Controls.Add(Me.Label10)
        Me.grbThongTin.Controls.Add(Me.txtTenNhanVien)
        Me.grbThongTin.Controls.Add(Me.btnNV)
        Me.grbThongTin.Controls.Add(Me.txtMaNV)
        Me.grbThongTin.Controls.Add(Me.Label12)
        Me.grbThongTin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbThongTin.Location = New System.Drawing.Point(308, 70)
        Me.grbThongTin.Name = "grbThongTin"
        Me.grbThongTin.Size = New System.Drawing.Size(686, 563)
        Me.grbThongTin.TabIndex = 3
        Me.grbThongTin.TabStop = False
        '
        'dtNgayki
        '
        Me.dtNgayki.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayki.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayki.Location = New System.Drawing.Point(98, 192)
        Me.dtNgayki.Name = "dtNgayki"
        Me.dtNgayki.Size = New System.Drawing.Size(104, 20)
        Me.dtNgayki.TabIndex = 6
        '
        'btnKH
        '
        Me.btnKH.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnKH.DefaultScheme = True
        Me.btnKH.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnKH.Hint = ""
        Me.btnKH.Location = New System.Drawing.Point(144, 52)
        Me.btnKH.Name = "btnKH"
        Me.btnKH.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnKH.Size = New System.Drawing.Size(24, 24)
        Me.btnKH.TabIndex = 21
        Me.btnKH.Text = "...."
        '
        'txtSoHopDong
        '
        Me.txtSoHopDong.Location = New System.Drawing.Point(98, 26)
        Me.txtSoHopDong.MaxLength = 100
        Me.txtSoHopDong.Name = "txtSoHopDong"
        Me.txtSoHopDong.Size = New System.Drawing.Size(310, 20)
        Me.txtSoHopDong.TabIndex = 0
        Me.txtSoHopDong.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Số hợp đồng"
        '
        'txtMaKH
        '
        Me.txtMaKH.Location = New System.Drawing.Point(98, 54)
        Me.txtMaKH.MaxLength = 5
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Size = New System.Drawing.Size(44, 20)
        Me.txtMaKH.TabIndex = 1
        Me.txtMaKH.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Mã KH"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(54, 194)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Ngày kí"
        '
        'txtGiaTriHD
        '
        Me.txtGiaTriHD.Location = New System.Drawing.Point(98, 108)
        Me.txtGiaTriHD.MaxLength = 9
        Me.txtGiaTriHD.Name = "txtGiaTriHD"
        Me.txtGiaTriHD.Size = New System.Drawing.Size(310, 20)
        Me.txtGiaTriHD.TabIndex = 3
        Me.txtGiaTriHD.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Giá trị hợp đồng"
        '
        'txtDaiDienDT
        '
        Me.txtDaiDienDT.Location = New System.Drawing.Point(98, 136)
        Me.txtDaiDienDT.MaxLength = 100
        Me.txtDaiDienDT.Name = "txtDaiDienDT"
        Me.txtDaiDienDT.Size = New System.Drawing.Size(310, 20)
        Me.txtDaiDienDT.TabIndex = 4
        Me.txtDaiDienDT.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Đại diện đối tác"
        '
        'txtChucVu
        '
        Me.txtChucVu.Location = New System.Drawing.Point(98, 164)
        Me.txtChucVu.MaxLength = 200
        Me.txtChucVu.Name = "txtChucVu"
        Me.txtChucVu.Size = New System.Drawing.Size(310, 20)
        Me.txtChucVu.TabIndex = 5
        Me.txtChucVu.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(48, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Chức vụ"
        '
        'txtNoiDung
        '
        Me.txtNoiDung.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtNoiDung.Location = New System.Drawing.Point(98, 248)
        Me.txtNoiDung.MaxLength = 1000
        Me.txtNoiDung.Multiline = True
        Me.txtNoiDung.Name = "txtNoiDung"
        Me.txtNoiDung.Size = New System.Drawing.Size(566, 270)
        Me.txtNoiDung.TabIndex = 8
        Me.txtNoiDung.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(96, 228)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Nội dung"
        '
        'txtGhiChu
        '
        Me.txtGhiChu.Anchor = ((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtGhiChu.Location = New System.Drawing.Point(98, 526)
        Me.txtGhiChu.MaxLength = 200
        Me.txtGhiChu.Name = "txtGhiChu"
        Me.txtGhiChu.Size = New System.Drawing.Size(566, 20)
        Me.txtGhiChu.TabIndex = 9
        Me.txtGhiChu.Text = ""
        '
        'Label8
        '
        Me.Label8.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(54, 528)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 16)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Ghi chú"
        '
        'txtTenKH
        '
        Me.txtTenKH.Location = New System.Drawing.Point(170, 54)
        Me.txtTenKH.MaxLength = 200
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Size = New System.Drawing.Size(238, 20)
        Me.txtTenKH.TabIndex = 18
        Me.txtTenKH.Text = ""
        '
        'dtNgayHetHan
        '
        Me.dtNgayHetHan.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayHetHan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayHetHan.Location = New System.Drawing.Point(306, 192)
        Me.dtNgayHetHan.Name = "dtNgayHetHan"
        Me.dtNgayHetHan.Size = New System.Drawing.Size(102, 20)
        Me.dtNgayHetHan.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(230, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Ngày hết hạn"
        '
        'txtTenNhanVien
        '
        Me.txtTenNhanVien.Location = New System.Drawing.Point(170, 82)
        Me.txtTenNhanVien.MaxLength = 200
        Me.txtTenNhanVien.Name = "txtTenNhanVien"
        Me.txtTenNhanVien.Size = New System.Drawing.Size(238, 20)
        Me.txtTenNhanVien.TabIndex = 19
        Me.txtTenNhanVien.Text = ""
        '
        'btnNV
        '
        Me.btnNV.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnNV.DefaultScheme = True
        Me.btnNV.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnNV.Hint = ""
        Me.btnNV.Location = New System.Drawing.Point(144, 78)
        Me.btnNV.Name = "btnNV"
        Me.btnNV.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnNV.Size = New System.Drawing.Size(24, 24)
        Me.btnNV.TabIndex = 22
        Me.btnNV.Text = "...."
        '
        'txtMaNV
        '
        Me.txtMaNV.Location = New System.Drawing.Point(98, 80)
        Me.txtMaNV.MaxLength = 5
        Me.txtMaNV.Name = "txtMaNV"
        Me.txtMaNV.Size = New System.Drawing.Size(44, 20)
        Me.txtMaNV.TabIndex = 2
        Me.txtMaNV.Text = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Mã NV Phụ trách"
        '
        'frmMainHopDong
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(994, 675)
        Me.Controls.Add(Me.grbThongTin)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlChucNang)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMainHopDong"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quản lí hợp đồng"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlChucNang.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbThongTin.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
