Partial Class frmInvoices
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInvoices))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.fpsLine = New FarPoint.Win.Spread.FpSpread
        Me.fpsLine_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.chkThanhToan = New System.Windows.Forms.CheckBox
        Me.txtTyGia = New System.Windows.Forms.TextBox
        Me.txtMaTT = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTienNT = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTienVND = New System.Windows.Forms.TextBox
        Me.txtDiaChi = New System.Windows.Forms.TextBox
        Me.btnCustomerFind = New PinkieControls.ButtonXP
        Me.txtMaDT = New System.Windows.Forms.TextBox
        Me.txtHoTen = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.dtNgayCT = New System.Windows.Forms.DateTimePicker
        Me.txtSoCT = New System.Windows.Forms.TextBox
        Me.cboLoaiCT = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDienGiai = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtSoCTGS = New System.Windows.Forms.TextBox
        Me.dtNgayCTGS = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnHachToan = New PinkieControls.ButtonXP
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtKemTheo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtHopDong = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.fpsHeader = New FarPoint.Win.Spread.FpSpread
        Me.fpsHeader_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkInNhieuPhieu = New System.Windows.Forms.CheckBox
        Me.btnThanhToan = New PinkieControls.ButtonXP
        Me.btnPrint = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnMoi = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnTimKiem = New PinkieControls.ButtonXP
        Me.chkCheckAll = New System.Windows.Forms.CheckBox
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.fpsLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsLine_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fpsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsHeader_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 573)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox2)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1016, 533)
        Me.Panel4.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.fpsLine)
        Me.GroupBox2.Controls.Add(Me.Panel5)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(202, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(814, 533)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin chứng từ"
        '
        'fpsLine
        '
        Me.fpsLine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsLine.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpsLine.Location = New System.Drawing.Point(3, 270)
        Me.fpsLine.Name = "fpsLine"
        Me.fpsLine.Sheets.Add(Me.fpsLine_Sheet1)
        Me.fpsLine.Size = New System.Drawing.Size(808, 260)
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
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.chkThanhToan)
        Me.Panel5.Controls.Add(Me.txtTyGia)
        Me.Panel5.Controls.Add(Me.txtMaTT)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.cboDaiLy)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.txtTienNT)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.txtTienVND)
        Me.Panel5.Controls.Add(Me.txtDiaChi)
        Me.Panel5.Controls.Add(Me.btnCustomerFind)
        Me.Panel5.Controls.Add(Me.txtMaDT)
        Me.Panel5.Controls.Add(Me.txtHoTen)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.dtNgayCT)
        Me.Panel5.Controls.Add(Me.txtSoCT)
        Me.Panel5.Controls.Add(Me.cboLoaiCT)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.txtDienGiai)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.txtSoCTGS)
        Me.Panel5.Controls.Add(Me.dtNgayCTGS)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.btnHachToan)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.txtKemTheo)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.txtHopDong)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.txtCustomerName)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(808, 254)
        Me.Panel5.TabIndex = 0
        '
        'chkThanhToan
        '
        Me.chkThanhToan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkThanhToan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThanhToan.ForeColor = System.Drawing.Color.Red
        Me.chkThanhToan.Location = New System.Drawing.Point(650, 202)
        Me.chkThanhToan.Name = "chkThanhToan"
        Me.chkThanhToan.Size = New System.Drawing.Size(142, 24)
        Me.chkThanhToan.TabIndex = 35
        Me.chkThanhToan.Text = "Thanh toán cho các vé"
        '
        'txtTyGia
        '
        Me.txtTyGia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTyGia.Location = New System.Drawing.Point(496, 82)
        Me.txtTyGia.Name = "txtTyGia"
        Me.txtTyGia.Size = New System.Drawing.Size(98, 20)
        Me.txtTyGia.TabIndex = 7
        Me.txtTyGia.Text = ""
        Me.txtTyGia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMaTT
        '
        Me.txtMaTT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaTT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaTT.ForeColor = System.Drawing.Color.Red
        Me.txtMaTT.Location = New System.Drawing.Point(496, 52)
        Me.txtMaTT.MaxLength = 3
        Me.txtMaTT.Name = "txtMaTT"
        Me.txtMaTT.Size = New System.Drawing.Size(98, 20)
        Me.txtMaTT.TabIndex = 6
        Me.txtMaTT.Text = ""
        Me.txtMaTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(440, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Mã tiền tệ"
        '
        'cboDaiLy
        '
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDaiLy.Location = New System.Drawing.Point(76, 20)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(340, 21)
        Me.cboDaiLy.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(42, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Đại lý"
        '
        'txtTienNT
        '
        Me.txtTienNT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTienNT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTienNT.Location = New System.Drawing.Point(658, 52)
        Me.txtTienNT.Name = "txtTienNT"
        Me.txtTienNT.Size = New System.Drawing.Size(130, 20)
        Me.txtTienNT.TabIndex = 8
        Me.txtTienNT.Text = ""
        Me.txtTienNT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(600, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Nguyên tệ"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(602, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 16)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Tiền VND"
        '
        'txtTienVND
        '
        Me.txtTienVND.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTienVND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTienVND.Location = New System.Drawing.Point(658, 82)
        Me.txtTienVND.Name = "txtTienVND"
        Me.txtTienVND.Size = New System.Drawing.Size(130, 20)
        Me.txtTienVND.TabIndex = 9
        Me.txtTienVND.Text = ""
        Me.txtTienVND.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiaChi.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiaChi.Location = New System.Drawing.Point(496, 112)
        Me.txtDiaChi.MaxLength = 300
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(294, 20)
        Me.txtDiaChi.TabIndex = 12
        Me.txtDiaChi.Text = ""
        '
        'btnCustomerFind
        '
        Me.btnCustomerFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnCustomerFind.DefaultScheme = True
        Me.btnCustomerFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustomerFind.Hint = ""
        Me.btnCustomerFind.Location = New System.Drawing.Point(130, 110)
        Me.btnCustomerFind.Name = "btnCustomerFind"
        Me.btnCustomerFind.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnCustomerFind.Size = New System.Drawing.Size(32, 22)
        Me.btnCustomerFind.TabIndex = 18
        Me.btnCustomerFind.Text = "..."
        '
        'txtMaDT
        '
        Me.txtMaDT.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaDT.Location = New System.Drawing.Point(76, 112)
        Me.txtMaDT.MaxLength = 5
        Me.txtMaDT.Name = "txtMaDT"
        Me.txtMaDT.Size = New System.Drawing.Size(52, 20)
        Me.txtMaDT.TabIndex = 10
        Me.txtMaDT.Text = ""
        '
        'txtHoTen
        '
        Me.txtHoTen.BackColor = System.Drawing.SystemColors.Window
        Me.txtHoTen.Location = New System.Drawing.Point(76, 144)
        Me.txtHoTen.Name = "txtHoTen"
        Me.txtHoTen.Size = New System.Drawing.Size(154, 20)
        Me.txtHoTen.TabIndex = 13
        Me.txtHoTen.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(455, 114)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 16)
        Me.Label36.TabIndex = 12
        Me.Label36.Text = "Địa chỉ"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(21, 114)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 16)
        Me.Label40.TabIndex = 13
        Me.Label40.Text = "Đối tượng"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtNgayCT
        '
        Me.dtNgayCT.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayCT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayCT.Location = New System.Drawing.Point(76, 52)
        Me.dtNgayCT.Name = "dtNgayCT"
        Me.dtNgayCT.Size = New System.Drawing.Size(108, 20)
        Me.dtNgayCT.TabIndex = 2
        '
        'txtSoCT
        '
        Me.txtSoCT.Location = New System.Drawing.Point(274, 52)
        Me.txtSoCT.MaxLength = 15
        Me.txtSoCT.Name = "txtSoCT"
        Me.txtSoCT.Size = New System.Drawing.Size(140, 20)
        Me.txtSoCT.TabIndex = 4
        Me.txtSoCT.Text = ""
        '
        'cboLoaiCT
        '
        Me.cboLoaiCT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboLoaiCT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoaiCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLoaiCT.Location = New System.Drawing.Point(496, 20)
        Me.cboLoaiCT.Name = "cboLoaiCT"
        Me.cboLoaiCT.Size = New System.Drawing.Size(294, 21)
        Me.cboLoaiCT.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(444, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Chứng từ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(43, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Ngày"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(253, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Số"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(26, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Diễn giải"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDienGiai
        '
        Me.txtDienGiai.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDienGiai.BackColor = System.Drawing.SystemColors.Window
        Me.txtDienGiai.Location = New System.Drawing.Point(76, 176)
        Me.txtDienGiai.MaxLength = 300
        Me.txtDienGiai.Name = "txtDienGiai"
        Me.txtDienGiai.Size = New System.Drawing.Size(716, 20)
        Me.txtDienGiai.TabIndex = 16
        Me.txtDienGiai.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(220, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Số ghi sổ"
        '
        'txtSoCTGS
        '
        Me.txtSoCTGS.Location = New System.Drawing.Point(274, 82)
        Me.txtSoCTGS.MaxLength = 15
        Me.txtSoCTGS.Name = "txtSoCTGS"
        Me.txtSoCTGS.Size = New System.Drawing.Size(140, 20)
        Me.txtSoCTGS.TabIndex = 5
        Me.txtSoCTGS.Text = ""
        '
        'dtNgayCTGS
        '
        Me.dtNgayCTGS.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayCTGS.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayCTGS.Location = New System.Drawing.Point(76, 82)
        Me.dtNgayCTGS.Name = "dtNgayCTGS"
        Me.dtNgayCTGS.Size = New System.Drawing.Size(108, 20)
        Me.dtNgayCTGS.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(10, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Ngày ghi sổ"
        '
        'btnHachToan
        '
        Me.btnHachToan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHachToan.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnHachToan.DefaultScheme = True
        Me.btnHachToan.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHachToan.Hint = ""
        Me.btnHachToan.Image = CType(resources.GetObject("btnHachToan.Image"), System.Drawing.Image)
        Me.btnHachToan.Location = New System.Drawing.Point(6, 220)
        Me.btnHachToan.Name = "btnHachToan"
        Me.btnHachToan.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHachToan.Size = New System.Drawing.Size(124, 28)
        Me.btnHachToan.TabIndex = 17
        Me.btnHachToan.Text = "&Hạch toán chi tiết"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(459, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 16)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Tỷ giá"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(441, 146)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Kèm theo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKemTheo
        '
        Me.txtKemTheo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKemTheo.BackColor = System.Drawing.SystemColors.Window
        Me.txtKemTheo.Location = New System.Drawing.Point(496, 144)
        Me.txtKemTheo.MaxLength = 100
        Me.txtKemTheo.Name = "txtKemTheo"
        Me.txtKemTheo.Size = New System.Drawing.Size(220, 20)
        Me.txtKemTheo.TabIndex = 15
        Me.txtKemTheo.Text = ""
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(720, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 16)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "chứng từ gốc"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHopDong
        '
        Me.txtHopDong.BackColor = System.Drawing.SystemColors.Window
        Me.txtHopDong.Location = New System.Drawing.Point(274, 144)
        Me.txtHopDong.MaxLength = 100
        Me.txtHopDong.Name = "txtHopDong"
        Me.txtHopDong.Size = New System.Drawing.Size(140, 20)
        Me.txtHopDong.TabIndex = 14
        Me.txtHopDong.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(28, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 16)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Đại diện"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(230, 146)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 16)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "H.đồng"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCustomerName.Location = New System.Drawing.Point(164, 112)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(250, 20)
        Me.txtCustomerName.TabIndex = 11
        Me.txtCustomerName.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.fpsHeader)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(202, 533)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'fpsHeader
        '
        Me.fpsHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsHeader.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpsHeader.Location = New System.Drawing.Point(3, 16)
        Me.fpsHeader.Name = "fpsHeader"
        Me.fpsHeader.Sheets.Add(Me.fpsHeader_Sheet1)
        Me.fpsHeader.Size = New System.Drawing.Size(196, 514)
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
        Me.Panel3.Controls.Add(Me.chkInNhieuPhieu)
        Me.Panel3.Controls.Add(Me.btnThanhToan)
        Me.Panel3.Controls.Add(Me.btnPrint)
        Me.Panel3.Controls.Add(Me.btnXoa)
        Me.Panel3.Controls.Add(Me.btnThoat)
        Me.Panel3.Controls.Add(Me.btnGhi)
        Me.Panel3.Controls.Add(Me.btnMoi)
        Me.Panel3.Controls.Add(Me.btnHuy)
        Me.Panel3.Controls.Add(Me.btnSua)
        Me.Panel3.Controls.Add(Me.btnTimKiem)
        Me.Panel3.Controls.Add(Me.chkCheckAll)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 533)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 40)
        Me.Panel3.TabIndex = 0
        '
        'chkInNhieuPhieu
        '
        Me.chkInNhieuPhieu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkInNhieuPhieu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkInNhieuPhieu.Location = New System.Drawing.Point(390, 22)
        Me.chkInNhieuPhieu.Name = "chkInNhieuPhieu"
        Me.chkInNhieuPhieu.Size = New System.Drawing.Size(96, 14)
        Me.chkInNhieuPhieu.TabIndex = 18
        Me.chkInNhieuPhieu.Text = "In nhiều phiếu"
        '
        'btnThanhToan
        '
        Me.btnThanhToan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnThanhToan.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnThanhToan.DefaultScheme = True
        Me.btnThanhToan.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThanhToan.Hint = ""
        Me.btnThanhToan.Image = CType(resources.GetObject("btnThanhToan.Image"), System.Drawing.Image)
        Me.btnThanhToan.Location = New System.Drawing.Point(122, 8)
        Me.btnThanhToan.Name = "btnThanhToan"
        Me.btnThanhToan.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThanhToan.Size = New System.Drawing.Size(124, 28)
        Me.btnThanhToan.TabIndex = 17
        Me.btnThanhToan.Text = "Thanh toán vé"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnPrint.DefaultScheme = True
        Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPrint.Hint = ""
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(488, 8)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnPrint.Size = New System.Drawing.Size(82, 27)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "&In phiếu"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(858, 8)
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
        Me.btnThoat.Location = New System.Drawing.Point(930, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 6
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(642, 8)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 0
        Me.btnGhi.Text = "&Ghi"
        '
        'btnMoi
        '
        Me.btnMoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnMoi.DefaultScheme = True
        Me.btnMoi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMoi.Hint = ""
        Me.btnMoi.Image = CType(resources.GetObject("btnMoi.Image"), System.Drawing.Image)
        Me.btnMoi.Location = New System.Drawing.Point(570, 8)
        Me.btnMoi.Name = "btnMoi"
        Me.btnMoi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnMoi.Size = New System.Drawing.Size(72, 27)
        Me.btnMoi.TabIndex = 3
        Me.btnMoi.Text = "&Mới"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(714, 8)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 1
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
        Me.btnSua.Location = New System.Drawing.Point(786, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 4
        Me.btnSua.Text = "&Sửa"
        '
        'btnTimKiem
        '
        Me.btnTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTimKiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnTimKiem.DefaultScheme = True
        Me.btnTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimKiem.Hint = ""
        Me.btnTimKiem.Image = CType(resources.GetObject("btnTimKiem.Image"), System.Drawing.Image)
        Me.btnTimKiem.Location = New System.Drawing.Point(6, 8)
        Me.btnTimKiem.Name = "btnTimKiem"
        Me.btnTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTimKiem.Size = New System.Drawing.Size(114, 27)
        Me.btnTimKiem.TabIndex = 2
        Me.btnTimKiem.Text = "&Tìm chứng từ"
        '
        'chkCheckAll
        '
        Me.chkCheckAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCheckAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkCheckAll.Location = New System.Drawing.Point(390, 2)
        Me.chkCheckAll.Name = "chkCheckAll"
        Me.chkCheckAll.Size = New System.Drawing.Size(98, 14)
        Me.chkCheckAll.TabIndex = 18
        Me.chkCheckAll.Text = "Chọn tất phiếu"
        '
        'frmInvoices
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 573)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmInvoices"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cập nhật chứng từ"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.fpsLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsLine_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.fpsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsHeader_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
