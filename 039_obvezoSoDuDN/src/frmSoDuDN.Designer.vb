Partial Class frmSoDuDN
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSoDuDN))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboNamTK = New System.Windows.Forms.ComboBox
        Me.btnFind = New PinkieControls.ButtonXP
        Me.txtTKMaTT = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnTKDSTaiKhoan = New PinkieControls.ButtonXP
        Me.txtTKTenTK = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTKMaTK = New System.Windows.Forms.TextBox
        Me.cboTKDaiLy = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.fpsLine = New FarPoint.Win.Spread.FpSpread
        Me.fpsLine_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.fpsHeader = New FarPoint.Win.Spread.FpSpread
        Me.fpsHeader_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnMoi = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnIn = New PinkieControls.ButtonXP
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.btnDSTaiKhoan = New PinkieControls.ButtonXP
        Me.btnHachToan = New PinkieControls.ButtonXP
        Me.txtMaTK = New System.Windows.Forms.TextBox
        Me.txtMaTT = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtTenTK = New System.Windows.Forms.TextBox
        Me.cboDaily = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDuDK = New System.Windows.Forms.TextBox
        Me.txtDuDKNT = New System.Windows.Forms.TextBox
        Me.cboNam = New System.Windows.Forms.ComboBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.fpsLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsLine_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fpsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsHeader_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(952, 54)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel7)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(952, 54)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.cboNamTK)
        Me.Panel7.Controls.Add(Me.btnFind)
        Me.Panel7.Controls.Add(Me.txtTKMaTT)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.btnTKDSTaiKhoan)
        Me.Panel7.Controls.Add(Me.txtTKTenTK)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.txtTKMaTK)
        Me.Panel7.Controls.Add(Me.cboTKDaiLy)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 16)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(946, 35)
        Me.Panel7.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(746, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 16)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Năm"
        '
        'cboNamTK
        '
        Me.cboNamTK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNamTK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNamTK.Location = New System.Drawing.Point(778, 4)
        Me.cboNamTK.Name = "cboNamTK"
        Me.cboNamTK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNamTK.Size = New System.Drawing.Size(66, 21)
        Me.cboNamTK.TabIndex = 4
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(851, 0)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnFind.Size = New System.Drawing.Size(86, 27)
        Me.btnFind.TabIndex = 5
        Me.btnFind.Text = "Tìm &kiếm"
        '
        'txtTKMaTT
        '
        Me.txtTKMaTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKMaTT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTKMaTT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTKMaTT.ForeColor = System.Drawing.Color.Black
        Me.txtTKMaTT.Location = New System.Drawing.Point(704, 5)
        Me.txtTKMaTT.MaxLength = 3
        Me.txtTKMaTT.Name = "txtTKMaTT"
        Me.txtTKMaTT.Size = New System.Drawing.Size(38, 20)
        Me.txtTKMaTT.TabIndex = 3
        Me.txtTKMaTT.Text = ""
        Me.txtTKMaTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(654, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 16)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Loại tiền"
        '
        'btnTKDSTaiKhoan
        '
        Me.btnTKDSTaiKhoan.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTKDSTaiKhoan.DefaultScheme = True
        Me.btnTKDSTaiKhoan.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTKDSTaiKhoan.Hint = ""
        Me.btnTKDSTaiKhoan.Location = New System.Drawing.Point(446, 4)
        Me.btnTKDSTaiKhoan.Name = "btnTKDSTaiKhoan"
        Me.btnTKDSTaiKhoan.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTKDSTaiKhoan.Size = New System.Drawing.Size(32, 22)
        Me.btnTKDSTaiKhoan.TabIndex = 15
        Me.btnTKDSTaiKhoan.Text = "..."
        '
        'txtTKTenTK
        '
        Me.txtTKTenTK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKTenTK.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTKTenTK.Location = New System.Drawing.Point(478, 5)
        Me.txtTKTenTK.Name = "txtTKTenTK"
        Me.txtTKTenTK.Size = New System.Drawing.Size(174, 20)
        Me.txtTKTenTK.TabIndex = 2
        Me.txtTKTenTK.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(344, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Mã TK"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTKMaTK
        '
        Me.txtTKMaTK.BackColor = System.Drawing.SystemColors.Window
        Me.txtTKMaTK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTKMaTK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTKMaTK.Location = New System.Drawing.Point(384, 5)
        Me.txtTKMaTK.MaxLength = 6
        Me.txtTKMaTK.Name = "txtTKMaTK"
        Me.txtTKMaTK.Size = New System.Drawing.Size(60, 20)
        Me.txtTKMaTK.TabIndex = 1
        Me.txtTKMaTK.Text = ""
        '
        'cboTKDaiLy
        '
        Me.cboTKDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaiLy.Location = New System.Drawing.Point(44, 4)
        Me.cboTKDaiLy.Name = "cboTKDaiLy"
        Me.cboTKDaiLy.Size = New System.Drawing.Size(294, 21)
        Me.cboTKDaiLy.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Đại lý"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.fpsLine)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(614, 339)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'fpsLine
        '
        Me.fpsLine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsLine.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpsLine.Location = New System.Drawing.Point(3, 16)
        Me.fpsLine.Name = "fpsLine"
        Me.fpsLine.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsLine_Sheet1})
        Me.fpsLine.Size = New System.Drawing.Size(608, 320)
        Me.fpsLine.TabIndex = 0
        '
        'fpsLine_Sheet1
        '
        Me.fpsLine_Sheet1.ActiveSkin = CType(resources.GetObject("fpsLine_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsLine_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsLine_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsLine_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsLine_Sheet1.Models = CType(resources.GetObject("fpsLine_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsLine_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fpsLine_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsLine_Sheet1.SheetName = "Sheet1"
        Me.fpsLine_Sheet1.Columns(0).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Me.fpsLine_Sheet1.Columns(1).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Me.fpsLine_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsLine_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.fpsHeader)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 479)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'fpsHeader
        '
        Me.fpsHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsHeader.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpsHeader.Location = New System.Drawing.Point(3, 16)
        Me.fpsHeader.Name = "fpsHeader"
        Me.fpsHeader.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsHeader_Sheet1})
        Me.fpsHeader.Size = New System.Drawing.Size(332, 460)
        Me.fpsHeader.TabIndex = 0
        '
        'fpsHeader_Sheet1
        '
        Me.fpsHeader_Sheet1.ActiveSkin = CType(resources.GetObject("fpsHeader_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsHeader_Sheet1.DataAutoCellTypes = False
        Me.fpsHeader_Sheet1.DataAutoHeadings = False
        Me.fpsHeader_Sheet1.DataAutoSizeColumns = False
        Me.fpsHeader_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsHeader_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsHeader_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsHeader_Sheet1.Models = CType(resources.GetObject("fpsHeader_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsHeader_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsHeader_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fpsHeader_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsHeader_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsHeader_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsHeader_Sheet1.SheetName = "Sheet1"
        Me.fpsHeader_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsHeader_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnXoa)
        Me.Panel3.Controls.Add(Me.btnThoat)
        Me.Panel3.Controls.Add(Me.btnGhi)
        Me.Panel3.Controls.Add(Me.btnMoi)
        Me.Panel3.Controls.Add(Me.btnHuy)
        Me.Panel3.Controls.Add(Me.btnSua)
        Me.Panel3.Controls.Add(Me.btnIn)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 533)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(952, 40)
        Me.Panel3.TabIndex = 3
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(794, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 4
        Me.btnXoa.Text = "&Xóa"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(866, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 5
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
        Me.btnGhi.Location = New System.Drawing.Point(578, 8)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 1
        Me.btnGhi.Text = "&Ghi"
        '
        'btnMoi
        '
        Me.btnMoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnMoi.DefaultScheme = True
        Me.btnMoi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMoi.Hint = ""
        Me.btnMoi.Image = CType(resources.GetObject("btnMoi.Image"), System.Drawing.Image)
        Me.btnMoi.Location = New System.Drawing.Point(506, 8)
        Me.btnMoi.Name = "btnMoi"
        Me.btnMoi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnMoi.Size = New System.Drawing.Size(72, 27)
        Me.btnMoi.TabIndex = 0
        Me.btnMoi.Text = "&Mới"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(650, 8)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 2
        Me.btnHuy.Text = "&Hủy"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(722, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 3
        Me.btnSua.Text = "&Sửa"
        '
        'btnIn
        '
        Me.btnIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnIn.DefaultScheme = True
        Me.btnIn.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIn.Hint = ""
        Me.btnIn.Image = CType(resources.GetObject("btnIn.Image"), System.Drawing.Image)
        Me.btnIn.Location = New System.Drawing.Point(8, 8)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnIn.Size = New System.Drawing.Size(72, 27)
        Me.btnIn.TabIndex = 7
        Me.btnIn.Text = "&In"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(952, 479)
        Me.Panel1.TabIndex = 4
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(338, 140)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(614, 339)
        Me.Panel6.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(338, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(614, 140)
        Me.Panel5.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel10)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(614, 140)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.btnDSTaiKhoan)
        Me.Panel10.Controls.Add(Me.btnHachToan)
        Me.Panel10.Controls.Add(Me.txtMaTK)
        Me.Panel10.Controls.Add(Me.txtMaTT)
        Me.Panel10.Controls.Add(Me.Label3)
        Me.Panel10.Controls.Add(Me.Label40)
        Me.Panel10.Controls.Add(Me.txtTenTK)
        Me.Panel10.Controls.Add(Me.cboDaily)
        Me.Panel10.Controls.Add(Me.Label10)
        Me.Panel10.Controls.Add(Me.Label2)
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Controls.Add(Me.txtDuDK)
        Me.Panel10.Controls.Add(Me.txtDuDKNT)
        Me.Panel10.Controls.Add(Me.cboNam)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 16)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(608, 121)
        Me.Panel10.TabIndex = 0
        '
        'btnDSTaiKhoan
        '
        Me.btnDSTaiKhoan.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnDSTaiKhoan.DefaultScheme = True
        Me.btnDSTaiKhoan.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnDSTaiKhoan.Hint = ""
        Me.btnDSTaiKhoan.Location = New System.Drawing.Point(112, 36)
        Me.btnDSTaiKhoan.Name = "btnDSTaiKhoan"
        Me.btnDSTaiKhoan.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnDSTaiKhoan.Size = New System.Drawing.Size(32, 22)
        Me.btnDSTaiKhoan.TabIndex = 8
        Me.btnDSTaiKhoan.Text = "..."
        '
        'btnHachToan
        '
        Me.btnHachToan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHachToan.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnHachToan.DefaultScheme = True
        Me.btnHachToan.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHachToan.Hint = ""
        Me.btnHachToan.Image = CType(resources.GetObject("btnHachToan.Image"), System.Drawing.Image)
        Me.btnHachToan.Location = New System.Drawing.Point(2, 87)
        Me.btnHachToan.Name = "btnHachToan"
        Me.btnHachToan.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHachToan.Size = New System.Drawing.Size(102, 28)
        Me.btnHachToan.TabIndex = 7
        Me.btnHachToan.Text = "&Chi tiết số dư"
        '
        'txtMaTK
        '
        Me.txtMaTK.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaTK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaTK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaTK.Location = New System.Drawing.Point(50, 38)
        Me.txtMaTK.MaxLength = 6
        Me.txtMaTK.Name = "txtMaTK"
        Me.txtMaTK.Size = New System.Drawing.Size(60, 20)
        Me.txtMaTK.TabIndex = 1
        Me.txtMaTK.Text = ""
        '
        'txtMaTT
        '
        Me.txtMaTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaTT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaTT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaTT.ForeColor = System.Drawing.Color.Black
        Me.txtMaTT.Location = New System.Drawing.Point(526, 9)
        Me.txtMaTT.MaxLength = 3
        Me.txtMaTT.Name = "txtMaTT"
        Me.txtMaTT.Size = New System.Drawing.Size(70, 20)
        Me.txtMaTT.TabIndex = 4
        Me.txtMaTT.Text = ""
        Me.txtMaTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(486, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Mã TT"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(10, 42)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(37, 16)
        Me.Label40.TabIndex = 13
        Me.Label40.Text = "Mã TK"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTenTK
        '
        Me.txtTenTK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTenTK.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTenTK.Location = New System.Drawing.Point(144, 38)
        Me.txtTenTK.Name = "txtTenTK"
        Me.txtTenTK.ReadOnly = True
        Me.txtTenTK.Size = New System.Drawing.Size(170, 20)
        Me.txtTenTK.TabIndex = 2
        Me.txtTenTK.Text = ""
        '
        'cboDaily
        '
        Me.cboDaily.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaily.Location = New System.Drawing.Point(50, 8)
        Me.cboDaily.Name = "cboDaily"
        Me.cboDaily.Size = New System.Drawing.Size(264, 21)
        Me.cboDaily.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(14, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Đại lý"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(164, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Năm"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(365, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Dư đầu kỳ"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(344, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Dư đầu kỳ_NT"
        '
        'txtDuDK
        '
        Me.txtDuDK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDuDK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDuDK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDuDK.ForeColor = System.Drawing.Color.Red
        Me.txtDuDK.Location = New System.Drawing.Point(422, 69)
        Me.txtDuDK.MaxLength = 0
        Me.txtDuDK.Name = "txtDuDK"
        Me.txtDuDK.Size = New System.Drawing.Size(174, 20)
        Me.txtDuDK.TabIndex = 6
        Me.txtDuDK.Text = ""
        Me.txtDuDK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDuDKNT
        '
        Me.txtDuDKNT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDuDKNT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDuDKNT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDuDKNT.ForeColor = System.Drawing.Color.Red
        Me.txtDuDKNT.Location = New System.Drawing.Point(422, 38)
        Me.txtDuDKNT.MaxLength = 0
        Me.txtDuDKNT.Name = "txtDuDKNT"
        Me.txtDuDKNT.Size = New System.Drawing.Size(174, 20)
        Me.txtDuDKNT.TabIndex = 5
        Me.txtDuDKNT.Text = ""
        Me.txtDuDKNT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboNam
        '
        Me.cboNam.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNam.Location = New System.Drawing.Point(196, 68)
        Me.cboNam.Name = "cboNam"
        Me.cboNam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNam.Size = New System.Drawing.Size(118, 21)
        Me.cboNam.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(338, 479)
        Me.Panel4.TabIndex = 0
        '
        'frmSoDuDN
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(952, 573)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmSoDuDN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cập nhật chứng từ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.fpsLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsLine_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.fpsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsHeader_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

	Private components As System.ComponentModel.IContainer

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

#Region " ====== Windows Forms Designer ====== "
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents fpsHeader As FarPoint.Win.Spread.FpSpread
	Friend WithEvents fpsLine As FarPoint.Win.Spread.FpSpread
	Friend WithEvents fpsLine_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents fpsHeader_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents btnXoa As PinkieControls.ButtonXP
	Friend WithEvents btnThoat As PinkieControls.ButtonXP
	Friend WithEvents btnGhi As PinkieControls.ButtonXP
	Friend WithEvents btnMoi As PinkieControls.ButtonXP
	Friend WithEvents btnHuy As PinkieControls.ButtonXP
	Friend WithEvents btnSua As PinkieControls.ButtonXP
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Panel4 As System.Windows.Forms.Panel
	Friend WithEvents Panel5 As System.Windows.Forms.Panel
	Friend WithEvents Panel6 As System.Windows.Forms.Panel
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents Panel7 As System.Windows.Forms.Panel
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents Panel10 As System.Windows.Forms.Panel
	Friend WithEvents btnDSTaiKhoan As PinkieControls.ButtonXP
	Friend WithEvents btnHachToan As PinkieControls.ButtonXP
	Friend WithEvents txtMaTK As System.Windows.Forms.TextBox
	Friend WithEvents txtMaTT As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents txtTenTK As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtDuDK As System.Windows.Forms.TextBox
	Friend WithEvents txtDuDKNT As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents cboTKDaiLy As System.Windows.Forms.ComboBox
	Friend WithEvents cboDaily As System.Windows.Forms.ComboBox
	Friend WithEvents cboNam As System.Windows.Forms.ComboBox
	Friend WithEvents btnTKDSTaiKhoan As PinkieControls.ButtonXP
	Friend WithEvents txtTKTenTK As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtTKMaTK As System.Windows.Forms.TextBox
	Friend WithEvents txtTKMaTT As System.Windows.Forms.TextBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents btnFind As PinkieControls.ButtonXP
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents cboNamTK As System.Windows.Forms.ComboBox
	Friend WithEvents btnIn As PinkieControls.ButtonXP
#End Region

End Class
