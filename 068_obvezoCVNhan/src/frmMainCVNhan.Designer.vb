<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainCVNhan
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

    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlFill As System.Windows.Forms.Panel
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnIn As PinkieControls.ButtonXP
    Friend WithEvents btnHien As PinkieControls.ButtonXP
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSoCongVan As System.Windows.Forms.TextBox
    Friend WithEvents txtMaNguoiNhan As System.Windows.Forms.TextBox
    Friend WithEvents txtNoiGui As System.Windows.Forms.TextBox
    Friend WithEvents txtGhiChu As System.Windows.Forms.TextBox
    Friend WithEvents txtNoiDung As System.Windows.Forms.TextBox
    Friend WithEvents chkTTSuDung As System.Windows.Forms.CheckBox
    Friend WithEvents dtNgayNhan As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboDaily As System.Windows.Forms.ComboBox
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents btnDSNhanVienNhan As PinkieControls.ButtonXP
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pnlLeftTop1 As System.Windows.Forms.Panel
    Friend WithEvents dtTKDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTKTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlLeftTop2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTKTenNguoiNhan As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTKSoCongVan As System.Windows.Forms.TextBox
    Friend WithEvents txtTenNguoiNhan As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboTKDaily As System.Windows.Forms.ComboBox
    Friend WithEvents pnlLeftlTop3 As System.Windows.Forms.Panel
    Friend WithEvents btnFind As PinkieControls.ButtonXP
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTKNoiDung As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboLoaiCV As System.Windows.Forms.ComboBox
    Friend WithEvents cboTKLoaiCV As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainCVNhan))
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnHien = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnThem = New PinkieControls.ButtonXP
        Me.btnIn = New PinkieControls.ButtonXP
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTKNoiDung = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTKTenNguoiNhan = New System.Windows.Forms.TextBox
        Me.pnlLeftlTop3 = New System.Windows.Forms.Panel
        Me.btnFind = New PinkieControls.ButtonXP
        Me.pnlLeftTop2 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtTKTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.dtTKDenNgay = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboTKLoaiCV = New System.Windows.Forms.ComboBox
        Me.pnlLeftTop1 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTKSoCongVan = New System.Windows.Forms.TextBox
        Me.cboTKDaily = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.pnlFill = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkTTSuDung = New System.Windows.Forms.CheckBox
        Me.dtNgayNhan = New System.Windows.Forms.DateTimePicker
        Me.cboDaily = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSoCongVan = New System.Windows.Forms.TextBox
        Me.txtMaNguoiNhan = New System.Windows.Forms.TextBox
        Me.txtNoiGui = New System.Windows.Forms.TextBox
        Me.txtGhiChu = New System.Windows.Forms.TextBox
        Me.txtNoiDung = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTenNguoiNhan = New System.Windows.Forms.TextBox
        Me.btnDSNhanVienNhan = New PinkieControls.ButtonXP
        Me.cboLoaiCV = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.pnlBottom.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlLeftlTop3.SuspendLayout()
        Me.pnlLeftTop2.SuspendLayout()
        Me.pnlLeftTop1.SuspendLayout()
        Me.pnlFill.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnHien)
        Me.pnlBottom.Controls.Add(Me.btnXoa)
        Me.pnlBottom.Controls.Add(Me.btnSua)
        Me.pnlBottom.Controls.Add(Me.btnHuy)
        Me.pnlBottom.Controls.Add(Me.btnThoat)
        Me.pnlBottom.Controls.Add(Me.btnGhi)
        Me.pnlBottom.Controls.Add(Me.btnThem)
        Me.pnlBottom.Controls.Add(Me.btnIn)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 533)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(930, 40)
        Me.pnlBottom.TabIndex = 0
        '
        'btnHien
        '
        Me.btnHien.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHien.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnHien.DefaultScheme = True
        Me.btnHien.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHien.Hint = ""
        Me.btnHien.Location = New System.Drawing.Point(10, 6)
        Me.btnHien.Name = "btnHien"
        Me.btnHien.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnHien.Size = New System.Drawing.Size(52, 27)
        Me.btnHien.TabIndex = 0
        Me.btnHien.Text = "<< Ẩn"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(774, 6)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 6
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
        Me.btnSua.Location = New System.Drawing.Point(702, 6)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 5
        Me.btnSua.Text = "&Sửa"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(630, 6)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 4
        Me.btnHuy.Text = "&Huỷ"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(846, 6)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 7
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(558, 6)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 3
        Me.btnGhi.Text = "&Ghi"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(486, 6)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 2
        Me.btnThem.Text = "Thê&m"
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnIn.DefaultScheme = True
        Me.btnIn.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIn.Hint = ""
        Me.btnIn.Image = CType(resources.GetObject("btnIn.Image"), System.Drawing.Image)
        Me.btnIn.Location = New System.Drawing.Point(414, 6)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnIn.Size = New System.Drawing.Size(72, 27)
        Me.btnIn.TabIndex = 1
        Me.btnIn.Text = "&In"
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.fps)
        Me.pnlLeft.Controls.Add(Me.pnlTop)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(250, 533)
        Me.pnlLeft.TabIndex = 1
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 92)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(250, 441)
        Me.fps.TabIndex = 1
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
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.GroupBox1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(250, 92)
        Me.pnlTop.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.pnlLeftlTop3)
        Me.GroupBox1.Controls.Add(Me.pnlLeftTop2)
        Me.GroupBox1.Controls.Add(Me.pnlLeftTop1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 92)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtTKNoiDung)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtTKTenNguoiNhan)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(561, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(0, 73)
        Me.Panel1.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Nội dung"
        '
        'txtTKNoiDung
        '
        Me.txtTKNoiDung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKNoiDung.Location = New System.Drawing.Point(63, 11)
        Me.txtTKNoiDung.MaxLength = 1000
        Me.txtTKNoiDung.Multiline = True
        Me.txtTKNoiDung.Name = "txtTKNoiDung"
        Me.txtTKNoiDung.Size = New System.Drawing.Size(0, 19)
        Me.txtTKNoiDung.TabIndex = 0
        Me.txtTKNoiDung.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 18)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Người nhận"
        '
        'txtTKTenNguoiNhan
        '
        Me.txtTKTenNguoiNhan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKTenNguoiNhan.Location = New System.Drawing.Point(63, 45)
        Me.txtTKTenNguoiNhan.MaxLength = 50
        Me.txtTKTenNguoiNhan.Name = "txtTKTenNguoiNhan"
        Me.txtTKTenNguoiNhan.Size = New System.Drawing.Size(0, 20)
        Me.txtTKTenNguoiNhan.TabIndex = 4
        Me.txtTKTenNguoiNhan.Text = ""
        '
        'pnlLeftlTop3
        '
        Me.pnlLeftlTop3.Controls.Add(Me.btnFind)
        Me.pnlLeftlTop3.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlLeftlTop3.Location = New System.Drawing.Point(157, 16)
        Me.pnlLeftlTop3.Name = "pnlLeftlTop3"
        Me.pnlLeftlTop3.Size = New System.Drawing.Size(90, 73)
        Me.pnlLeftlTop3.TabIndex = 2
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(3, 35)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnFind.Size = New System.Drawing.Size(81, 27)
        Me.btnFind.TabIndex = 0
        Me.btnFind.Text = "Tìm &kiếm"
        '
        'pnlLeftTop2
        '
        Me.pnlLeftTop2.Controls.Add(Me.Label8)
        Me.pnlLeftTop2.Controls.Add(Me.dtTKTuNgay)
        Me.pnlLeftTop2.Controls.Add(Me.Label10)
        Me.pnlLeftTop2.Controls.Add(Me.dtTKDenNgay)
        Me.pnlLeftTop2.Controls.Add(Me.Label16)
        Me.pnlLeftTop2.Controls.Add(Me.cboTKLoaiCV)
        Me.pnlLeftTop2.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeftTop2.Location = New System.Drawing.Point(231, 16)
        Me.pnlLeftTop2.Name = "pnlLeftTop2"
        Me.pnlLeftTop2.Size = New System.Drawing.Size(330, 73)
        Me.pnlLeftTop2.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(9, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Từ ngày"
        '
        'dtTKTuNgay
        '
        Me.dtTKTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTKTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTKTuNgay.Location = New System.Drawing.Point(57, 10)
        Me.dtTKTuNgay.Name = "dtTKTuNgay"
        Me.dtTKTuNgay.ShowCheckBox = True
        Me.dtTKTuNgay.Size = New System.Drawing.Size(96, 20)
        Me.dtTKTuNgay.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(171, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "đến ngày"
        '
        'dtTKDenNgay
        '
        Me.dtTKDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTKDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTKDenNgay.Location = New System.Drawing.Point(225, 10)
        Me.dtTKDenNgay.Name = "dtTKDenNgay"
        Me.dtTKDenNgay.ShowCheckBox = True
        Me.dtTKDenNgay.Size = New System.Drawing.Size(96, 20)
        Me.dtTKDenNgay.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 16)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Loại CV"
        '
        'cboTKLoaiCV
        '
        Me.cboTKLoaiCV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKLoaiCV.Location = New System.Drawing.Point(57, 45)
        Me.cboTKLoaiCV.Name = "cboTKLoaiCV"
        Me.cboTKLoaiCV.Size = New System.Drawing.Size(264, 21)
        Me.cboTKLoaiCV.TabIndex = 6
        '
        'pnlLeftTop1
        '
        Me.pnlLeftTop1.Controls.Add(Me.Label12)
        Me.pnlLeftTop1.Controls.Add(Me.txtTKSoCongVan)
        Me.pnlLeftTop1.Controls.Add(Me.cboTKDaily)
        Me.pnlLeftTop1.Controls.Add(Me.Label14)
        Me.pnlLeftTop1.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeftTop1.Location = New System.Drawing.Point(3, 16)
        Me.pnlLeftTop1.Name = "pnlLeftTop1"
        Me.pnlLeftTop1.Size = New System.Drawing.Size(228, 73)
        Me.pnlLeftTop1.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Số CV"
        '
        'txtTKSoCongVan
        '
        Me.txtTKSoCongVan.Location = New System.Drawing.Point(51, 42)
        Me.txtTKSoCongVan.MaxLength = 50
        Me.txtTKSoCongVan.Name = "txtTKSoCongVan"
        Me.txtTKSoCongVan.Size = New System.Drawing.Size(171, 20)
        Me.txtTKSoCongVan.TabIndex = 1
        Me.txtTKSoCongVan.Text = ""
        '
        'cboTKDaily
        '
        Me.cboTKDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaily.Location = New System.Drawing.Point(51, 9)
        Me.cboTKDaily.Name = "cboTKDaily"
        Me.cboTKDaily.Size = New System.Drawing.Size(171, 21)
        Me.cboTKDaily.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 23)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Đại lý"
        '
        'pnlFill
        '
        Me.pnlFill.Controls.Add(Me.GroupBox2)
        Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFill.Location = New System.Drawing.Point(250, 0)
        Me.pnlFill.Name = "pnlFill"
        Me.pnlFill.Size = New System.Drawing.Size(680, 533)
        Me.pnlFill.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkTTSuDung)
        Me.GroupBox2.Controls.Add(Me.dtNgayNhan)
        Me.GroupBox2.Controls.Add(Me.cboDaily)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtSoCongVan)
        Me.GroupBox2.Controls.Add(Me.txtMaNguoiNhan)
        Me.GroupBox2.Controls.Add(Me.txtNoiGui)
        Me.GroupBox2.Controls.Add(Me.txtGhiChu)
        Me.GroupBox2.Controls.Add(Me.txtNoiDung)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtTenNguoiNhan)
        Me.GroupBox2.Controls.Add(Me.btnDSNhanVienNhan)
        Me.GroupBox2.Controls.Add(Me.cboLoaiCV)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(680, 533)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'chkTTSuDung
        '
        Me.chkTTSuDung.Location = New System.Drawing.Point(156, 376)
        Me.chkTTSuDung.Name = "chkTTSuDung"
        Me.chkTTSuDung.Size = New System.Drawing.Size(152, 24)
        Me.chkTTSuDung.TabIndex = 9
        Me.chkTTSuDung.Text = "Tình trạng sử dụng"
        '
        'dtNgayNhan
        '
        Me.dtNgayNhan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtNgayNhan.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayNhan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayNhan.Location = New System.Drawing.Point(154, 46)
        Me.dtNgayNhan.Name = "dtNgayNhan"
        Me.dtNgayNhan.Size = New System.Drawing.Size(268, 20)
        Me.dtNgayNhan.TabIndex = 0
        '
        'cboDaily
        '
        Me.cboDaily.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaily.Location = New System.Drawing.Point(154, 166)
        Me.cboDaily.Name = "cboDaily"
        Me.cboDaily.Size = New System.Drawing.Size(268, 21)
        Me.cboDaily.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(76, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Số công văn"
        '
        'txtSoCongVan
        '
        Me.txtSoCongVan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSoCongVan.Location = New System.Drawing.Point(154, 126)
        Me.txtSoCongVan.MaxLength = 50
        Me.txtSoCongVan.Name = "txtSoCongVan"
        Me.txtSoCongVan.Size = New System.Drawing.Size(268, 20)
        Me.txtSoCongVan.TabIndex = 2
        Me.txtSoCongVan.Text = ""
        '
        'txtMaNguoiNhan
        '
        Me.txtMaNguoiNhan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaNguoiNhan.Location = New System.Drawing.Point(154, 208)
        Me.txtMaNguoiNhan.MaxLength = 5
        Me.txtMaNguoiNhan.Name = "txtMaNguoiNhan"
        Me.txtMaNguoiNhan.Size = New System.Drawing.Size(40, 20)
        Me.txtMaNguoiNhan.TabIndex = 4
        Me.txtMaNguoiNhan.Text = ""
        '
        'txtNoiGui
        '
        Me.txtNoiGui.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoiGui.Location = New System.Drawing.Point(154, 280)
        Me.txtNoiGui.MaxLength = 300
        Me.txtNoiGui.Multiline = True
        Me.txtNoiGui.Name = "txtNoiGui"
        Me.txtNoiGui.Size = New System.Drawing.Size(464, 40)
        Me.txtNoiGui.TabIndex = 8
        Me.txtNoiGui.Text = ""
        '
        'txtGhiChu
        '
        Me.txtGhiChu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGhiChu.Location = New System.Drawing.Point(154, 342)
        Me.txtGhiChu.MaxLength = 200
        Me.txtGhiChu.Name = "txtGhiChu"
        Me.txtGhiChu.Size = New System.Drawing.Size(464, 20)
        Me.txtGhiChu.TabIndex = 9
        Me.txtGhiChu.Text = ""
        '
        'txtNoiDung
        '
        Me.txtNoiDung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNoiDung.Location = New System.Drawing.Point(154, 414)
        Me.txtNoiDung.MaxLength = 1000
        Me.txtNoiDung.Multiline = True
        Me.txtNoiDung.Name = "txtNoiDung"
        Me.txtNoiDung.Size = New System.Drawing.Size(464, 78)
        Me.txtNoiDung.TabIndex = 10
        Me.txtNoiDung.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(76, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ngày nhận"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(76, 284)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Nơi gửi"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(76, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Người nhận"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(76, 418)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "ND tóm tắt"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(76, 350)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Ghi chú"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(76, 172)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Đại lý"
        '
        'txtTenNguoiNhan
        '
        Me.txtTenNguoiNhan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTenNguoiNhan.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTenNguoiNhan.Location = New System.Drawing.Point(230, 208)
        Me.txtTenNguoiNhan.Name = "txtTenNguoiNhan"
        Me.txtTenNguoiNhan.ReadOnly = True
        Me.txtTenNguoiNhan.Size = New System.Drawing.Size(386, 20)
        Me.txtTenNguoiNhan.TabIndex = 5
        Me.txtTenNguoiNhan.Text = ""
        '
        'btnDSNhanVienNhan
        '
        Me.btnDSNhanVienNhan.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnDSNhanVienNhan.DefaultScheme = True
        Me.btnDSNhanVienNhan.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnDSNhanVienNhan.Hint = ""
        Me.btnDSNhanVienNhan.Location = New System.Drawing.Point(198, 206)
        Me.btnDSNhanVienNhan.Name = "btnDSNhanVienNhan"
        Me.btnDSNhanVienNhan.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnDSNhanVienNhan.Size = New System.Drawing.Size(28, 24)
        Me.btnDSNhanVienNhan.TabIndex = 4
        Me.btnDSNhanVienNhan.Text = "..."
        '
        'cboLoaiCV
        '
        Me.cboLoaiCV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLoaiCV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoaiCV.Location = New System.Drawing.Point(154, 86)
        Me.cboLoaiCV.Name = "cboLoaiCV"
        Me.cboLoaiCV.Size = New System.Drawing.Size(268, 21)
        Me.cboLoaiCV.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(76, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 16)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Loại công văn"
        '
        'frmMainCVNhan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(930, 573)
        Me.Controls.Add(Me.pnlFill)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmMainCVNhan"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cập nhật công văn đến"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlLeftlTop3.ResumeLayout(False)
        Me.pnlLeftTop2.ResumeLayout(False)
        Me.pnlLeftTop1.ResumeLayout(False)
        Me.pnlFill.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
