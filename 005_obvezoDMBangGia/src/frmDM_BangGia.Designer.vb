Partial Public Class frmDM_BangGia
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

    Friend WithEvents grbLeft As System.Windows.Forms.GroupBox
    Friend WithEvents grbRightTop As System.Windows.Forms.GroupBox
    Friend WithEvents grbRightBottom As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTKDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents fpsCha As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsCha_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlThemSuaCha As System.Windows.Forms.Panel
    Friend WithEvents pnlTKCha As System.Windows.Forms.Panel
    Friend WithEvents pnl As System.Windows.Forms.Panel
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnSuaCon As PinkieControls.ButtonXP
    Friend WithEvents btnThemCon As PinkieControls.ButtonXP
    Friend WithEvents btnXoaCon As PinkieControls.ButtonXP
    Friend WithEvents pnlTKCon As System.Windows.Forms.Panel
    Friend WithEvents fpsCon As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsCon_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMaSoKiemSoat As System.Windows.Forms.TextBox
    Friend WithEvents txtLoaiTien As System.Windows.Forms.TextBox
    Friend WithEvents txtHoaHong As System.Windows.Forms.TextBox
    Friend WithEvents txtDKKhac As System.Windows.Forms.TextBox
    Friend WithEvents btnTimKiemCon As PinkieControls.ButtonXP
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTKHanhTrinh As System.Windows.Forms.TextBox
    Friend WithEvents txtTKLoaiGia As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTKVN As System.Windows.Forms.TextBox
    Friend WithEvents btnTimkiem As PinkieControls.ButtonXP
    Friend WithEvents txtTKMa As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTK_IDHT As System.Windows.Forms.TextBox
    Friend WithEvents txtTKGhiChu As System.Windows.Forms.TextBox
    Friend WithEvents txtTKOAL As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTKA As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkAnHien As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDM_BangGia))
        Me.grbLeft = New System.Windows.Forms.GroupBox
        Me.fpsCha = New FarPoint.Win.Spread.FpSpread
        Me.fpsCha_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlThemSuaCha = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnThem = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.pnlTKCha = New System.Windows.Forms.Panel
        Me.txtTKMa = New System.Windows.Forms.TextBox
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboTKDaiLy = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnTimkiem = New PinkieControls.ButtonXP
        Me.grbRightTop = New System.Windows.Forms.GroupBox
        Me.chkAnHien = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMaSoKiemSoat = New System.Windows.Forms.TextBox
        Me.txtLoaiTien = New System.Windows.Forms.TextBox
        Me.txtHoaHong = New System.Windows.Forms.TextBox
        Me.txtDKKhac = New System.Windows.Forms.TextBox
        Me.grbRightBottom = New System.Windows.Forms.GroupBox
        Me.fpsCon = New FarPoint.Win.Spread.FpSpread
        Me.fpsCon_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlTKCon = New System.Windows.Forms.Panel
        Me.btnTimKiemCon = New PinkieControls.ButtonXP
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTK_IDHT = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTKHanhTrinh = New System.Windows.Forms.TextBox
        Me.txtTKLoaiGia = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTKVN = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTKOAL = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTKA = New System.Windows.Forms.TextBox
        Me.txtTKGhiChu = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.pnl = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnSuaCon = New PinkieControls.ButtonXP
        Me.btnThemCon = New PinkieControls.ButtonXP
        Me.btnXoaCon = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.grbLeft.SuspendLayout()
        CType(Me.fpsCha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsCha_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlThemSuaCha.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlTKCha.SuspendLayout()
        Me.grbRightTop.SuspendLayout()
        Me.grbRightBottom.SuspendLayout()
        CType(Me.fpsCon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsCon_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTKCon.SuspendLayout()
        Me.pnl.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbLeft
        '
        Me.grbLeft.Controls.Add(Me.fpsCha)
        Me.grbLeft.Controls.Add(Me.pnlThemSuaCha)
        Me.grbLeft.Controls.Add(Me.pnlTKCha)
        Me.grbLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.grbLeft.Location = New System.Drawing.Point(0, 0)
        Me.grbLeft.Name = "grbLeft"
        Me.grbLeft.Size = New System.Drawing.Size(274, 625)
        Me.grbLeft.TabIndex = 0
        Me.grbLeft.TabStop = False
        '
        'fpsCha
        '
        Me.fpsCha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsCha.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpsCha.Location = New System.Drawing.Point(3, 98)
        Me.fpsCha.Name = "fpsCha"
        Me.fpsCha.Sheets.Add(Me.fpsCha_Sheet1)
        Me.fpsCha.Size = New System.Drawing.Size(268, 474)
        Me.fpsCha.TabIndex = 2
        '
        'fpsCha_Sheet1
        '
        Me.fpsCha_Sheet1.ActiveSkin = CType(resources.GetObject("fpsCha_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsCha_Sheet1.DataAutoCellTypes = False
        Me.fpsCha_Sheet1.DataAutoHeadings = False
        Me.fpsCha_Sheet1.DataAutoSizeColumns = False
        Me.fpsCha_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsCha_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsCha_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsCha_Sheet1.Models = CType(resources.GetObject("fpsCha_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsCha_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsCha_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.fpsCha_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsCha_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsCha_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsCha_Sheet1.SheetName = "Sheet1"
        Me.fpsCha_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsCha_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'pnlThemSuaCha
        '
        Me.pnlThemSuaCha.Controls.Add(Me.GroupBox1)
        Me.pnlThemSuaCha.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlThemSuaCha.Location = New System.Drawing.Point(3, 572)
        Me.pnlThemSuaCha.Name = "pnlThemSuaCha"
        Me.pnlThemSuaCha.Size = New System.Drawing.Size(268, 50)
        Me.pnlThemSuaCha.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnThem)
        Me.GroupBox1.Controls.Add(Me.btnXoa)
        Me.GroupBox1.Controls.Add(Me.btnSua)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 50)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Điều khiển bảng giá"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(26, 18)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 6
        Me.btnThem.Text = "Thêm"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(170, 18)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 7
        Me.btnXoa.Text = "Xóa"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(98, 18)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 5
        Me.btnSua.Text = "Sửa"
        '
        'pnlTKCha
        '
        Me.pnlTKCha.Controls.Add(Me.txtTKMa)
        Me.pnlTKCha.Controls.Add(Me.dtTuNgay)
        Me.pnlTKCha.Controls.Add(Me.Label9)
        Me.pnlTKCha.Controls.Add(Me.Label6)
        Me.pnlTKCha.Controls.Add(Me.cboTKDaiLy)
        Me.pnlTKCha.Controls.Add(Me.Label1)
        Me.pnlTKCha.Controls.Add(Me.dtDenNgay)
        Me.pnlTKCha.Controls.Add(Me.Label17)
        Me.pnlTKCha.Controls.Add(Me.btnTimkiem)
        Me.pnlTKCha.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTKCha.Location = New System.Drawing.Point(3, 16)
        Me.pnlTKCha.Name = "pnlTKCha"
        Me.pnlTKCha.Size = New System.Drawing.Size(268, 82)
        Me.pnlTKCha.TabIndex = 0
        '
        'txtTKMa
        '
        Me.txtTKMa.Location = New System.Drawing.Point(50, 56)
        Me.txtTKMa.Name = "txtTKMa"
        Me.txtTKMa.Size = New System.Drawing.Size(188, 20)
        Me.txtTKMa.TabIndex = 16
        Me.txtTKMa.Text = ""
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(50, 30)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.ShowCheckBox = True
        Me.dtTuNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtTuNgay.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Từ Ngày"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Đại lý"
        '
        'cboTKDaiLy
        '
        Me.cboTKDaiLy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaiLy.Location = New System.Drawing.Point(50, 2)
        Me.cboTKDaiLy.Name = "cboTKDaiLy"
        Me.cboTKDaiLy.Size = New System.Drawing.Size(216, 21)
        Me.cboTKDaiLy.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(146, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Đến"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(172, 30)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.ShowCheckBox = True
        Me.dtDenNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtDenNgay.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(28, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 16)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Mã"
        '
        'btnTimkiem
        '
        Me.btnTimkiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTimkiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTimkiem.DefaultScheme = True
        Me.btnTimkiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimkiem.Hint = ""
        Me.btnTimkiem.Image = CType(resources.GetObject("btnTimkiem.Image"), System.Drawing.Image)
        Me.btnTimkiem.Location = New System.Drawing.Point(240, 52)
        Me.btnTimkiem.Name = "btnTimkiem"
        Me.btnTimkiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTimkiem.Size = New System.Drawing.Size(27, 27)
        Me.btnTimkiem.TabIndex = 11
        '
        'grbRightTop
        '
        Me.grbRightTop.Controls.Add(Me.chkAnHien)
        Me.grbRightTop.Controls.Add(Me.Label3)
        Me.grbRightTop.Controls.Add(Me.Label5)
        Me.grbRightTop.Controls.Add(Me.Label7)
        Me.grbRightTop.Controls.Add(Me.Label8)
        Me.grbRightTop.Controls.Add(Me.txtMaSoKiemSoat)
        Me.grbRightTop.Controls.Add(Me.txtLoaiTien)
        Me.grbRightTop.Controls.Add(Me.txtHoaHong)
        Me.grbRightTop.Controls.Add(Me.txtDKKhac)
        Me.grbRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.grbRightTop.Location = New System.Drawing.Point(274, 0)
        Me.grbRightTop.Name = "grbRightTop"
        Me.grbRightTop.Size = New System.Drawing.Size(670, 106)
        Me.grbRightTop.TabIndex = 1
        Me.grbRightTop.TabStop = False
        '
        'chkAnHien
        '
        Me.chkAnHien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAnHien.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAnHien.Location = New System.Drawing.Point(592, 44)
        Me.chkAnHien.Name = "chkAnHien"
        Me.chkAnHien.Size = New System.Drawing.Size(64, 24)
        Me.chkAnHien.TabIndex = 14
        Me.chkAnHien.Text = "Ẩn/Hiện"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Mã KS"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(308, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Tiền tệ"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(454, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Hoa hồng"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(66, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 16)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Điều kiện khác"
        '
        'txtMaSoKiemSoat
        '
        Me.txtMaSoKiemSoat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaSoKiemSoat.Location = New System.Drawing.Point(66, 22)
        Me.txtMaSoKiemSoat.MaxLength = 50
        Me.txtMaSoKiemSoat.Name = "txtMaSoKiemSoat"
        Me.txtMaSoKiemSoat.Size = New System.Drawing.Size(238, 20)
        Me.txtMaSoKiemSoat.TabIndex = 13
        Me.txtMaSoKiemSoat.Text = ""
        '
        'txtLoaiTien
        '
        Me.txtLoaiTien.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLoaiTien.Location = New System.Drawing.Point(350, 22)
        Me.txtLoaiTien.MaxLength = 50
        Me.txtLoaiTien.Name = "txtLoaiTien"
        Me.txtLoaiTien.TabIndex = 13
        Me.txtLoaiTien.Text = ""
        '
        'txtHoaHong
        '
        Me.txtHoaHong.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHoaHong.Location = New System.Drawing.Point(510, 22)
        Me.txtHoaHong.MaxLength = 10
        Me.txtHoaHong.Name = "txtHoaHong"
        Me.txtHoaHong.Size = New System.Drawing.Size(142, 20)
        Me.txtHoaHong.TabIndex = 13
        Me.txtHoaHong.Text = ""
        '
        'txtDKKhac
        '
        Me.txtDKKhac.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDKKhac.Location = New System.Drawing.Point(66, 68)
        Me.txtDKKhac.MaxLength = 4000
        Me.txtDKKhac.Multiline = True
        Me.txtDKKhac.Name = "txtDKKhac"
        Me.txtDKKhac.Size = New System.Drawing.Size(586, 48)
        Me.txtDKKhac.TabIndex = 13
        Me.txtDKKhac.Text = ""
        '
        'grbRightBottom
        '
        Me.grbRightBottom.Controls.Add(Me.fpsCon)
        Me.grbRightBottom.Controls.Add(Me.pnlTKCon)
        Me.grbRightBottom.Controls.Add(Me.pnl)
        Me.grbRightBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grbRightBottom.ForeColor = System.Drawing.Color.Blue
        Me.grbRightBottom.Location = New System.Drawing.Point(274, 111)
        Me.grbRightBottom.Name = "grbRightBottom"
        Me.grbRightBottom.Size = New System.Drawing.Size(670, 514)
        Me.grbRightBottom.TabIndex = 2
        Me.grbRightBottom.TabStop = False
        Me.grbRightBottom.Text = "Bảng giá chi tiết cho các hành trình"
        '
        'fpsCon
        '
        Me.fpsCon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsCon.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpsCon.Location = New System.Drawing.Point(3, 70)
        Me.fpsCon.Name = "fpsCon"
        Me.fpsCon.Sheets.Add(Me.fpsCon_Sheet1)
        Me.fpsCon.Size = New System.Drawing.Size(664, 392)
        Me.fpsCon.TabIndex = 3
        '
        'fpsCon_Sheet1
        '
        Me.fpsCon_Sheet1.DataAutoCellTypes = False
        Me.fpsCon_Sheet1.DataAutoHeadings = False
        Me.fpsCon_Sheet1.DataAutoSizeColumns = False
        Me.fpsCon_Sheet1.Models = CType(resources.GetObject("fpsCon_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsCon_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsCon_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsCon_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsCon_Sheet1.SheetName = "Sheet1"
        '
        'pnlTKCon
        '
        Me.pnlTKCon.Controls.Add(Me.btnTimKiemCon)
        Me.pnlTKCon.Controls.Add(Me.Label4)
        Me.pnlTKCon.Controls.Add(Me.txtTK_IDHT)
        Me.pnlTKCon.Controls.Add(Me.Label10)
        Me.pnlTKCon.Controls.Add(Me.txtTKHanhTrinh)
        Me.pnlTKCon.Controls.Add(Me.txtTKLoaiGia)
        Me.pnlTKCon.Controls.Add(Me.Label11)
        Me.pnlTKCon.Controls.Add(Me.Label13)
        Me.pnlTKCon.Controls.Add(Me.txtTKVN)
        Me.pnlTKCon.Controls.Add(Me.Label14)
        Me.pnlTKCon.Controls.Add(Me.txtTKOAL)
        Me.pnlTKCon.Controls.Add(Me.Label15)
        Me.pnlTKCon.Controls.Add(Me.txtTKA)
        Me.pnlTKCon.Controls.Add(Me.txtTKGhiChu)
        Me.pnlTKCon.Controls.Add(Me.Label16)
        Me.pnlTKCon.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTKCon.Location = New System.Drawing.Point(3, 16)
        Me.pnlTKCon.Name = "pnlTKCon"
        Me.pnlTKCon.Size = New System.Drawing.Size(664, 54)
        Me.pnlTKCon.TabIndex = 2
        '
        'btnTimKiemCon
        '
        Me.btnTimKiemCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTimKiemCon.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTimKiemCon.DefaultScheme = True
        Me.btnTimKiemCon.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimKiemCon.Hint = ""
        Me.btnTimKiemCon.Image = CType(resources.GetObject("btnTimKiemCon.Image"), System.Drawing.Image)
        Me.btnTimKiemCon.Location = New System.Drawing.Point(622, 24)
        Me.btnTimKiemCon.Name = "btnTimKiemCon"
        Me.btnTimKiemCon.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTimKiemCon.Size = New System.Drawing.Size(27, 27)
        Me.btnTimKiemCon.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(46, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "ID"
        '
        'txtTK_IDHT
        '
        Me.txtTK_IDHT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTK_IDHT.Location = New System.Drawing.Point(64, 4)
        Me.txtTK_IDHT.MaxLength = 20
        Me.txtTK_IDHT.Name = "txtTK_IDHT"
        Me.txtTK_IDHT.Size = New System.Drawing.Size(82, 20)
        Me.txtTK_IDHT.TabIndex = 13
        Me.txtTK_IDHT.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Hành trình"
        '
        'txtTKHanhTrinh
        '
        Me.txtTKHanhTrinh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKHanhTrinh.Location = New System.Drawing.Point(64, 28)
        Me.txtTKHanhTrinh.MaxLength = 100
        Me.txtTKHanhTrinh.Name = "txtTKHanhTrinh"
        Me.txtTKHanhTrinh.Size = New System.Drawing.Size(238, 20)
        Me.txtTKHanhTrinh.TabIndex = 13
        Me.txtTKHanhTrinh.Text = ""
        '
        'txtTKLoaiGia
        '
        Me.txtTKLoaiGia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKLoaiGia.Location = New System.Drawing.Point(202, 4)
        Me.txtTKLoaiGia.MaxLength = 20
        Me.txtTKLoaiGia.Name = "txtTKLoaiGia"
        Me.txtTKLoaiGia.TabIndex = 13
        Me.txtTKLoaiGia.Text = ""
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(156, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Loại giá"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(328, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 16)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "VN"
        '
        'txtTKVN
        '
        Me.txtTKVN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKVN.Location = New System.Drawing.Point(350, 4)
        Me.txtTKVN.MaxLength = 10
        Me.txtTKVN.Name = "txtTKVN"
        Me.txtTKVN.TabIndex = 13
        Me.txtTKVN.Text = ""
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(476, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 16)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "OAL"
        '
        'txtTKOAL
        '
        Me.txtTKOAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKOAL.Location = New System.Drawing.Point(508, 4)
        Me.txtTKOAL.MaxLength = 10
        Me.txtTKOAL.Name = "txtTKOAL"
        Me.txtTKOAL.Size = New System.Drawing.Size(108, 20)
        Me.txtTKOAL.TabIndex = 13
        Me.txtTKOAL.Text = ""
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(336, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 16)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "A"
        '
        'txtTKA
        '
        Me.txtTKA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKA.Location = New System.Drawing.Point(350, 28)
        Me.txtTKA.MaxLength = 10
        Me.txtTKA.Name = "txtTKA"
        Me.txtTKA.TabIndex = 13
        Me.txtTKA.Text = ""
        '
        'txtTKGhiChu
        '
        Me.txtTKGhiChu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKGhiChu.Location = New System.Drawing.Point(508, 28)
        Me.txtTKGhiChu.MaxLength = 200
        Me.txtTKGhiChu.Name = "txtTKGhiChu"
        Me.txtTKGhiChu.Size = New System.Drawing.Size(108, 20)
        Me.txtTKGhiChu.TabIndex = 13
        Me.txtTKGhiChu.Text = ""
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(460, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 16)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Ghi chú"
        '
        'pnl
        '
        Me.pnl.Controls.Add(Me.GroupBox2)
        Me.pnl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl.Location = New System.Drawing.Point(3, 462)
        Me.pnl.Name = "pnl"
        Me.pnl.Size = New System.Drawing.Size(664, 49)
        Me.pnl.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSuaCon)
        Me.GroupBox2.Controls.Add(Me.btnThemCon)
        Me.GroupBox2.Controls.Add(Me.btnXoaCon)
        Me.GroupBox2.Controls.Add(Me.btnThoat)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(664, 49)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Điều khiển bảng giá chi tiết"
        '
        'btnSuaCon
        '
        Me.btnSuaCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuaCon.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSuaCon.DefaultScheme = True
        Me.btnSuaCon.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSuaCon.Hint = ""
        Me.btnSuaCon.Image = CType(resources.GetObject("btnSuaCon.Image"), System.Drawing.Image)
        Me.btnSuaCon.Location = New System.Drawing.Point(428, 15)
        Me.btnSuaCon.Name = "btnSuaCon"
        Me.btnSuaCon.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSuaCon.Size = New System.Drawing.Size(72, 27)
        Me.btnSuaCon.TabIndex = 8
        Me.btnSuaCon.Text = "&Sửa"
        '
        'btnThemCon
        '
        Me.btnThemCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThemCon.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThemCon.DefaultScheme = True
        Me.btnThemCon.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThemCon.Hint = ""
        Me.btnThemCon.Image = CType(resources.GetObject("btnThemCon.Image"), System.Drawing.Image)
        Me.btnThemCon.Location = New System.Drawing.Point(356, 15)
        Me.btnThemCon.Name = "btnThemCon"
        Me.btnThemCon.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThemCon.Size = New System.Drawing.Size(72, 27)
        Me.btnThemCon.TabIndex = 9
        Me.btnThemCon.Text = "Thê&m"
        '
        'btnXoaCon
        '
        Me.btnXoaCon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoaCon.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoaCon.DefaultScheme = True
        Me.btnXoaCon.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoaCon.Hint = ""
        Me.btnXoaCon.Image = CType(resources.GetObject("btnXoaCon.Image"), System.Drawing.Image)
        Me.btnXoaCon.Location = New System.Drawing.Point(500, 15)
        Me.btnXoaCon.Name = "btnXoaCon"
        Me.btnXoaCon.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoaCon.Size = New System.Drawing.Size(72, 27)
        Me.btnXoaCon.TabIndex = 10
        Me.btnXoaCon.Text = "&Xóa"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(572, 15)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 4
        Me.btnThoat.Text = "&Thoát"
        '
        'frmDM_BangGia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(944, 625)
        Me.Controls.Add(Me.grbRightTop)
        Me.Controls.Add(Me.grbRightBottom)
        Me.Controls.Add(Me.grbLeft)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDM_BangGia"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Danh mục bảng giá"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grbLeft.ResumeLayout(False)
        CType(Me.fpsCha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsCha_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlThemSuaCha.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlTKCha.ResumeLayout(False)
        Me.grbRightTop.ResumeLayout(False)
        Me.grbRightBottom.ResumeLayout(False)
        CType(Me.fpsCon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsCon_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTKCon.ResumeLayout(False)
        Me.pnl.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
