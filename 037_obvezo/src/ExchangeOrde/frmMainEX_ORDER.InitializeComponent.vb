Imports obvezo.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports obvezo.ExchangeOrder
Namespace ExchangeOrde
	Partial Public Class frmMainEX_ORDER
		Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainEX_ORDER))
			Me.PnlTop = New System.Windows.Forms.Panel
			Me.Label8 = New System.Windows.Forms.Label
			Me.Label11 = New System.Windows.Forms.Label
			Me.btnFind = New PinkieControls.ButtonXP
			Me.Label28 = New System.Windows.Forms.Label
			Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
			Me.Label26 = New System.Windows.Forms.Label
			Me.Label27 = New System.Windows.Forms.Label
			Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
			Me.txtTKNguoiLap = New System.Windows.Forms.TextBox
			Me.txtTKSerialNo = New System.Windows.Forms.TextBox
			Me.txtTKProvider = New System.Windows.Forms.TextBox
			Me.Label38 = New System.Windows.Forms.Label
			Me.cboTKDaily = New System.Windows.Forms.ComboBox
			Me.PnlBottom = New System.Windows.Forms.Panel
			Me.btnXoa = New PinkieControls.ButtonXP
			Me.btnSua = New PinkieControls.ButtonXP
			Me.btnHuy = New PinkieControls.ButtonXP
			Me.btnThoat = New PinkieControls.ButtonXP
			Me.btnGhi = New PinkieControls.ButtonXP
			Me.btnThem = New PinkieControls.ButtonXP
			Me.btnIn = New PinkieControls.ButtonXP
			Me.pnlLeft = New System.Windows.Forms.Panel
			Me.fpsHeader = New FarPoint.Win.Spread.FpSpread
			Me.fpsHeader_Sheet1 = New FarPoint.Win.Spread.SheetView
			Me.pnlFill = New System.Windows.Forms.Panel
			Me.GroupBox1 = New System.Windows.Forms.GroupBox
			Me.txtThanhToan = New System.Windows.Forms.TextBox
			Me.Label41 = New System.Windows.Forms.Label
			Me.txtRoe = New System.Windows.Forms.TextBox
			Me.txtNetVND = New System.Windows.Forms.TextBox
			Me.Label39 = New System.Windows.Forms.Label
			Me.Label40 = New System.Windows.Forms.Label
			Me.txtTaxC = New System.Windows.Forms.TextBox
			Me.txtAgentC = New System.Windows.Forms.TextBox
			Me.txtFrom = New System.Windows.Forms.TextBox
			Me.txtFaxTo = New System.Windows.Forms.TextBox
			Me.txtTelTo = New System.Windows.Forms.TextBox
			Me.txtWebsiteTo = New System.Windows.Forms.TextBox
			Me.txtBranch = New System.Windows.Forms.TextBox
			Me.fpsLine = New FarPoint.Win.Spread.FpSpread
			Me.fpsLine_Sheet1 = New FarPoint.Win.Spread.SheetView
			Me.cboDaiLy = New System.Windows.Forms.ComboBox
			Me.Label29 = New System.Windows.Forms.Label
			Me.dtDate = New System.Windows.Forms.DateTimePicker
			Me.Label9 = New System.Windows.Forms.Label
			Me.txtFare = New System.Windows.Forms.TextBox
			Me.txtNb = New System.Windows.Forms.TextBox
			Me.txtName2 = New System.Windows.Forms.TextBox
			Me.txtTo = New System.Windows.Forms.TextBox
			Me.txtName3 = New System.Windows.Forms.TextBox
			Me.txtName4 = New System.Windows.Forms.TextBox
			Me.txtName5 = New System.Windows.Forms.TextBox
			Me.txtName6 = New System.Windows.Forms.TextBox
			Me.txtName7 = New System.Windows.Forms.TextBox
			Me.txtName8 = New System.Windows.Forms.TextBox
			Me.txtName9 = New System.Windows.Forms.TextBox
			Me.txtName10 = New System.Windows.Forms.TextBox
			Me.txtTax = New System.Windows.Forms.TextBox
			Me.txtCom = New System.Windows.Forms.TextBox
			Me.txtNettfare = New System.Windows.Forms.TextBox
			Me.txtReceivedBy = New System.Windows.Forms.TextBox
			Me.txtPreparedBy = New System.Windows.Forms.TextBox
			Me.Label1 = New System.Windows.Forms.Label
			Me.Label2 = New System.Windows.Forms.Label
			Me.Label3 = New System.Windows.Forms.Label
			Me.Label4 = New System.Windows.Forms.Label
			Me.Label5 = New System.Windows.Forms.Label
			Me.Label6 = New System.Windows.Forms.Label
			Me.Label7 = New System.Windows.Forms.Label
			Me.Label10 = New System.Windows.Forms.Label
			Me.Label12 = New System.Windows.Forms.Label
			Me.Label13 = New System.Windows.Forms.Label
			Me.Label15 = New System.Windows.Forms.Label
			Me.Label16 = New System.Windows.Forms.Label
			Me.Label17 = New System.Windows.Forms.Label
			Me.Label18 = New System.Windows.Forms.Label
			Me.Label22 = New System.Windows.Forms.Label
			Me.Label23 = New System.Windows.Forms.Label
			Me.Label24 = New System.Windows.Forms.Label
			Me.Label25 = New System.Windows.Forms.Label
			Me.txtIssue = New System.Windows.Forms.TextBox
			Me.Label14 = New System.Windows.Forms.Label
			Me.Label30 = New System.Windows.Forms.Label
			Me.txtName1 = New System.Windows.Forms.TextBox
			Me.Label31 = New System.Windows.Forms.Label
			Me.Label20 = New System.Windows.Forms.Label
			Me.txtTKTNo = New System.Windows.Forms.TextBox
			Me.Label19 = New System.Windows.Forms.Label
			Me.txtALSManager = New System.Windows.Forms.TextBox
			Me.Label21 = New System.Windows.Forms.Label
			Me.Label32 = New System.Windows.Forms.Label
			Me.Label33 = New System.Windows.Forms.Label
			Me.Label34 = New System.Windows.Forms.Label
			Me.Label35 = New System.Windows.Forms.Label
			Me.Label36 = New System.Windows.Forms.Label
			Me.Label37 = New System.Windows.Forms.Label
			Me.Label42 = New System.Windows.Forms.Label
			Me.txtAdd = New System.Windows.Forms.TextBox
			Me.PnlTop.SuspendLayout()
			Me.PnlBottom.SuspendLayout()
			Me.pnlLeft.SuspendLayout()
			CType(Me.fpsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.fpsHeader_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.pnlFill.SuspendLayout()
			Me.GroupBox1.SuspendLayout()
			CType(Me.fpsLine, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.fpsLine_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.SuspendLayout()
			'
			'PnlTop
			'
			Me.PnlTop.Controls.Add(Me.Label8)
			Me.PnlTop.Controls.Add(Me.Label11)
			Me.PnlTop.Controls.Add(Me.btnFind)
			Me.PnlTop.Controls.Add(Me.Label28)
			Me.PnlTop.Controls.Add(Me.dtTuNgay)
			Me.PnlTop.Controls.Add(Me.Label26)
			Me.PnlTop.Controls.Add(Me.Label27)
			Me.PnlTop.Controls.Add(Me.dtDenNgay)
			Me.PnlTop.Controls.Add(Me.txtTKNguoiLap)
			Me.PnlTop.Controls.Add(Me.txtTKSerialNo)
			Me.PnlTop.Controls.Add(Me.txtTKProvider)
			Me.PnlTop.Controls.Add(Me.Label38)
			Me.PnlTop.Controls.Add(Me.cboTKDaily)
			Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
			Me.PnlTop.Location = New System.Drawing.Point(0, 0)
			Me.PnlTop.Name = "PnlTop"
			Me.PnlTop.Size = New System.Drawing.Size(1016, 40)
			Me.PnlTop.TabIndex = 0
			'
			'Label8
			'
			Me.Label8.AutoSize = True
			Me.Label8.Location = New System.Drawing.Point(240, 12)
			Me.Label8.Name = "Label8"
			Me.Label8.Size = New System.Drawing.Size(51, 16)
			Me.Label8.TabIndex = 46
			Me.Label8.Text = "Serial No"
			'
			'Label11
			'
			Me.Label11.AutoSize = True
			Me.Label11.Location = New System.Drawing.Point(346, 12)
			Me.Label11.Name = "Label11"
			Me.Label11.Size = New System.Drawing.Size(17, 16)
			Me.Label11.TabIndex = 45
			Me.Label11.Text = "To"
			'
			'btnFind
			'
			Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
			Me.btnFind.DefaultScheme = True
			Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
			Me.btnFind.Hint = ""
			Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
			Me.btnFind.Location = New System.Drawing.Point(938, 5)
			Me.btnFind.Name = "btnFind"
			Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.Blue
			Me.btnFind.Size = New System.Drawing.Size(72, 27)
			Me.btnFind.TabIndex = 5
			Me.btnFind.Text = "&Find"
			'
			'Label28
			'
			Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.Label28.AutoSize = True
			Me.Label28.Location = New System.Drawing.Point(496, 12)
			Me.Label28.Name = "Label28"
			Me.Label28.Size = New System.Drawing.Size(59, 16)
			Me.Label28.TabIndex = 44
			Me.Label28.Text = "Name staff"
			'
			'dtTuNgay
			'
			Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
			Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
			Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
			Me.dtTuNgay.Location = New System.Drawing.Point(696, 10)
			Me.dtTuNgay.Name = "dtTuNgay"
			Me.dtTuNgay.ShowCheckBox = True
			Me.dtTuNgay.Size = New System.Drawing.Size(94, 20)
			Me.dtTuNgay.TabIndex = 3
			'
			'Label26
			'
			Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.Label26.AutoSize = True
			Me.Label26.Location = New System.Drawing.Point(668, 12)
			Me.Label26.Name = "Label26"
			Me.Label26.Size = New System.Drawing.Size(28, 16)
			Me.Label26.TabIndex = 40
			Me.Label26.Text = "Date"
			'
			'Label27
			'
			Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.Label27.AutoSize = True
			Me.Label27.Location = New System.Drawing.Point(792, 12)
			Me.Label27.Name = "Label27"
			Me.Label27.Size = New System.Drawing.Size(44, 16)
			Me.Label27.TabIndex = 41
			Me.Label27.Text = "To Date"
			'
			'dtDenNgay
			'
			Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
			Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
			Me.dtDenNgay.Location = New System.Drawing.Point(836, 10)
			Me.dtDenNgay.Name = "dtDenNgay"
			Me.dtDenNgay.ShowCheckBox = True
			Me.dtDenNgay.Size = New System.Drawing.Size(94, 20)
			Me.dtDenNgay.TabIndex = 4
			'
			'txtTKNguoiLap
			'
			Me.txtTKNguoiLap.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtTKNguoiLap.BackColor = System.Drawing.SystemColors.HighlightText
			Me.txtTKNguoiLap.Location = New System.Drawing.Point(556, 10)
			Me.txtTKNguoiLap.Name = "txtTKNguoiLap"
			Me.txtTKNguoiLap.Size = New System.Drawing.Size(106, 20)
			Me.txtTKNguoiLap.TabIndex = 2
			Me.txtTKNguoiLap.Text = ""
			'
			'txtTKSerialNo
			'
			Me.txtTKSerialNo.Location = New System.Drawing.Point(292, 10)
			Me.txtTKSerialNo.MaxLength = 6
			Me.txtTKSerialNo.Name = "txtTKSerialNo"
			Me.txtTKSerialNo.Size = New System.Drawing.Size(48, 20)
			Me.txtTKSerialNo.TabIndex = 1
			Me.txtTKSerialNo.Text = ""
			'
			'txtTKProvider
			'
			Me.txtTKProvider.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtTKProvider.Location = New System.Drawing.Point(364, 10)
			Me.txtTKProvider.MaxLength = 100
			Me.txtTKProvider.Name = "txtTKProvider"
			Me.txtTKProvider.Size = New System.Drawing.Size(126, 20)
			Me.txtTKProvider.TabIndex = 0
			Me.txtTKProvider.Text = ""
			'
			'Label38
			'
			Me.Label38.AutoSize = True
			Me.Label38.Location = New System.Drawing.Point(4, 12)
			Me.Label38.Name = "Label38"
			Me.Label38.Size = New System.Drawing.Size(34, 16)
			Me.Label38.TabIndex = 43
			Me.Label38.Text = "Agent"
			'
			'cboTKDaily
			'
			Me.cboTKDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me.cboTKDaily.Location = New System.Drawing.Point(38, 9)
			Me.cboTKDaily.Name = "cboTKDaily"
			Me.cboTKDaily.Size = New System.Drawing.Size(196, 21)
			Me.cboTKDaily.TabIndex = 42
			'
			'PnlBottom
			'
			Me.PnlBottom.Controls.Add(Me.btnXoa)
			Me.PnlBottom.Controls.Add(Me.btnSua)
			Me.PnlBottom.Controls.Add(Me.btnHuy)
			Me.PnlBottom.Controls.Add(Me.btnThoat)
			Me.PnlBottom.Controls.Add(Me.btnGhi)
			Me.PnlBottom.Controls.Add(Me.btnThem)
			Me.PnlBottom.Controls.Add(Me.btnIn)
			Me.PnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
			Me.PnlBottom.Location = New System.Drawing.Point(0, 633)
			Me.PnlBottom.Name = "PnlBottom"
			Me.PnlBottom.Size = New System.Drawing.Size(1016, 40)
			Me.PnlBottom.TabIndex = 1
			'
			'btnXoa
			'
			Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
			Me.btnXoa.DefaultScheme = True
			Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
			Me.btnXoa.Hint = ""
			Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
			Me.btnXoa.Location = New System.Drawing.Point(864, 8)
			Me.btnXoa.Name = "btnXoa"
			Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Blue
			Me.btnXoa.Size = New System.Drawing.Size(72, 27)
			Me.btnXoa.TabIndex = 4
			Me.btnXoa.Text = "&Xoá"
			'
			'btnSua
			'
			Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
			Me.btnSua.DefaultScheme = True
			Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
			Me.btnSua.Hint = ""
			Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
			Me.btnSua.Location = New System.Drawing.Point(792, 8)
			Me.btnSua.Name = "btnSua"
			Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Blue
			Me.btnSua.Size = New System.Drawing.Size(72, 27)
			Me.btnSua.TabIndex = 3
			Me.btnSua.Text = "&Sửa"
			'
			'btnHuy
			'
			Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
			Me.btnHuy.DefaultScheme = True
			Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
			Me.btnHuy.Hint = ""
			Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
			Me.btnHuy.Location = New System.Drawing.Point(720, 8)
			Me.btnHuy.Name = "btnHuy"
			Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Blue
			Me.btnHuy.Size = New System.Drawing.Size(72, 27)
			Me.btnHuy.TabIndex = 2
			Me.btnHuy.Text = "&Huỷ"
			'
			'btnThoat
			'
			Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
			Me.btnThoat.DefaultScheme = True
			Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
			Me.btnThoat.Hint = ""
			Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
			Me.btnThoat.Location = New System.Drawing.Point(936, 8)
			Me.btnThoat.Name = "btnThoat"
			Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
			Me.btnThoat.Size = New System.Drawing.Size(72, 27)
			Me.btnThoat.TabIndex = 5
			Me.btnThoat.Text = "&Thoát"
			'
			'btnGhi
			'
			Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
			Me.btnGhi.DefaultScheme = True
			Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
			Me.btnGhi.Hint = ""
			Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
			Me.btnGhi.Location = New System.Drawing.Point(648, 8)
			Me.btnGhi.Name = "btnGhi"
			Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Blue
			Me.btnGhi.Size = New System.Drawing.Size(72, 27)
			Me.btnGhi.TabIndex = 1
			Me.btnGhi.Text = "&Ghi"
			'
			'btnThem
			'
			Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
			Me.btnThem.DefaultScheme = True
			Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
			Me.btnThem.Hint = ""
			Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
			Me.btnThem.Location = New System.Drawing.Point(576, 8)
			Me.btnThem.Name = "btnThem"
			Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Blue
			Me.btnThem.Size = New System.Drawing.Size(72, 27)
			Me.btnThem.TabIndex = 0
			Me.btnThem.Text = "Thê&m"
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
			Me.btnIn.Scheme = PinkieControls.ButtonXP.Schemes.Blue
			Me.btnIn.Size = New System.Drawing.Size(72, 27)
			Me.btnIn.TabIndex = 6
			Me.btnIn.Text = "&In"
			'
			'pnlLeft
			'
			Me.pnlLeft.Controls.Add(Me.fpsHeader)
			Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
			Me.pnlLeft.Location = New System.Drawing.Point(0, 40)
			Me.pnlLeft.Name = "pnlLeft"
			Me.pnlLeft.Size = New System.Drawing.Size(235, 593)
			Me.pnlLeft.TabIndex = 2
			'
			'fpsHeader
			'
			Me.fpsHeader.Dock = System.Windows.Forms.DockStyle.Fill
			Me.fpsHeader.Location = New System.Drawing.Point(0, 0)
			Me.fpsHeader.Name = "fpsHeader"
			Me.fpsHeader.Sheets.Add(Me.fpsHeader_Sheet1)
			Me.fpsHeader.Size = New System.Drawing.Size(235, 593)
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
			'pnlFill
			'
			Me.pnlFill.Controls.Add(Me.GroupBox1)
			Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
			Me.pnlFill.Location = New System.Drawing.Point(235, 40)
			Me.pnlFill.Name = "pnlFill"
			Me.pnlFill.Size = New System.Drawing.Size(781, 593)
			Me.pnlFill.TabIndex = 3
			'
			'GroupBox1
			'
			Me.GroupBox1.Controls.Add(Me.txtThanhToan)
			Me.GroupBox1.Controls.Add(Me.Label41)
			Me.GroupBox1.Controls.Add(Me.txtRoe)
			Me.GroupBox1.Controls.Add(Me.txtNetVND)
			Me.GroupBox1.Controls.Add(Me.Label39)
			Me.GroupBox1.Controls.Add(Me.Label40)
			Me.GroupBox1.Controls.Add(Me.txtTaxC)
			Me.GroupBox1.Controls.Add(Me.txtAgentC)
			Me.GroupBox1.Controls.Add(Me.txtFrom)
			Me.GroupBox1.Controls.Add(Me.txtFaxTo)
			Me.GroupBox1.Controls.Add(Me.txtTelTo)
			Me.GroupBox1.Controls.Add(Me.txtWebsiteTo)
			Me.GroupBox1.Controls.Add(Me.txtBranch)
			Me.GroupBox1.Controls.Add(Me.fpsLine)
			Me.GroupBox1.Controls.Add(Me.cboDaiLy)
			Me.GroupBox1.Controls.Add(Me.Label29)
			Me.GroupBox1.Controls.Add(Me.dtDate)
			Me.GroupBox1.Controls.Add(Me.Label9)
			Me.GroupBox1.Controls.Add(Me.txtFare)
			Me.GroupBox1.Controls.Add(Me.txtNb)
			Me.GroupBox1.Controls.Add(Me.txtName2)
			Me.GroupBox1.Controls.Add(Me.txtTo)
			Me.GroupBox1.Controls.Add(Me.txtName3)
			Me.GroupBox1.Controls.Add(Me.txtName4)
			Me.GroupBox1.Controls.Add(Me.txtName5)
			Me.GroupBox1.Controls.Add(Me.txtName6)
			Me.GroupBox1.Controls.Add(Me.txtName7)
			Me.GroupBox1.Controls.Add(Me.txtName8)
			Me.GroupBox1.Controls.Add(Me.txtName9)
			Me.GroupBox1.Controls.Add(Me.txtName10)
			Me.GroupBox1.Controls.Add(Me.txtTax)
			Me.GroupBox1.Controls.Add(Me.txtCom)
			Me.GroupBox1.Controls.Add(Me.txtNettfare)
			Me.GroupBox1.Controls.Add(Me.txtReceivedBy)
			Me.GroupBox1.Controls.Add(Me.txtPreparedBy)
			Me.GroupBox1.Controls.Add(Me.Label1)
			Me.GroupBox1.Controls.Add(Me.Label2)
			Me.GroupBox1.Controls.Add(Me.Label3)
			Me.GroupBox1.Controls.Add(Me.Label4)
			Me.GroupBox1.Controls.Add(Me.Label5)
			Me.GroupBox1.Controls.Add(Me.Label6)
			Me.GroupBox1.Controls.Add(Me.Label7)
			Me.GroupBox1.Controls.Add(Me.Label10)
			Me.GroupBox1.Controls.Add(Me.Label12)
			Me.GroupBox1.Controls.Add(Me.Label13)
			Me.GroupBox1.Controls.Add(Me.Label15)
			Me.GroupBox1.Controls.Add(Me.Label16)
			Me.GroupBox1.Controls.Add(Me.Label17)
			Me.GroupBox1.Controls.Add(Me.Label18)
			Me.GroupBox1.Controls.Add(Me.Label22)
			Me.GroupBox1.Controls.Add(Me.Label23)
			Me.GroupBox1.Controls.Add(Me.Label24)
			Me.GroupBox1.Controls.Add(Me.Label25)
			Me.GroupBox1.Controls.Add(Me.txtIssue)
			Me.GroupBox1.Controls.Add(Me.Label14)
			Me.GroupBox1.Controls.Add(Me.Label30)
			Me.GroupBox1.Controls.Add(Me.txtName1)
			Me.GroupBox1.Controls.Add(Me.Label31)
			Me.GroupBox1.Controls.Add(Me.Label20)
			Me.GroupBox1.Controls.Add(Me.txtTKTNo)
			Me.GroupBox1.Controls.Add(Me.Label19)
			Me.GroupBox1.Controls.Add(Me.txtALSManager)
			Me.GroupBox1.Controls.Add(Me.Label21)
			Me.GroupBox1.Controls.Add(Me.Label32)
			Me.GroupBox1.Controls.Add(Me.Label33)
			Me.GroupBox1.Controls.Add(Me.Label34)
			Me.GroupBox1.Controls.Add(Me.Label35)
			Me.GroupBox1.Controls.Add(Me.Label36)
			Me.GroupBox1.Controls.Add(Me.Label37)
			Me.GroupBox1.Controls.Add(Me.Label42)
			Me.GroupBox1.Controls.Add(Me.txtAdd)
			Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
			Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
			Me.GroupBox1.Name = "GroupBox1"
			Me.GroupBox1.Size = New System.Drawing.Size(781, 593)
			Me.GroupBox1.TabIndex = 0
			Me.GroupBox1.TabStop = False
			'
			'txtThanhToan
			'
			Me.txtThanhToan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtThanhToan.Location = New System.Drawing.Point(84, 528)
			Me.txtThanhToan.MaxLength = 2000
			Me.txtThanhToan.Multiline = True
			Me.txtThanhToan.Name = "txtThanhToan"
			Me.txtThanhToan.Size = New System.Drawing.Size(688, 22)
			Me.txtThanhToan.TabIndex = 29
			Me.txtThanhToan.Text = ""
			'
			'Label41
			'
			Me.Label41.AutoSize = True
			Me.Label41.Location = New System.Drawing.Point(8, 530)
			Me.Label41.Name = "Label41"
			Me.Label41.Size = New System.Drawing.Size(74, 16)
			Me.Label41.TabIndex = 41
			Me.Label41.Text = "T.O_Payment"
			'
			'txtRoe
			'
			Me.txtRoe.Location = New System.Drawing.Point(594, 500)
			Me.txtRoe.MaxLength = 9
			Me.txtRoe.Name = "txtRoe"
			Me.txtRoe.Size = New System.Drawing.Size(64, 20)
			Me.txtRoe.TabIndex = 27
			Me.txtRoe.Text = ""
			'
			'txtNetVND
			'
			Me.txtNetVND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtNetVND.Location = New System.Drawing.Point(706, 500)
			Me.txtNetVND.MaxLength = 9
			Me.txtNetVND.Name = "txtNetVND"
			Me.txtNetVND.Size = New System.Drawing.Size(66, 20)
			Me.txtNetVND.TabIndex = 28
			Me.txtNetVND.Text = ""
			'
			'Label39
			'
			Me.Label39.AutoSize = True
			Me.Label39.Location = New System.Drawing.Point(568, 504)
			Me.Label39.Name = "Label39"
			Me.Label39.Size = New System.Drawing.Size(25, 16)
			Me.Label39.TabIndex = 36
			Me.Label39.Text = "Roe"
			'
			'Label40
			'
			Me.Label40.AutoSize = True
			Me.Label40.Location = New System.Drawing.Point(660, 504)
			Me.Label40.Name = "Label40"
			Me.Label40.Size = New System.Drawing.Size(46, 16)
			Me.Label40.TabIndex = 37
			Me.Label40.Text = "NetVND"
			'
			'txtTaxC
			'
			Me.txtTaxC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtTaxC.Location = New System.Drawing.Point(470, 102)
			Me.txtTaxC.MaxLength = 50
			Me.txtTaxC.Name = "txtTaxC"
			Me.txtTaxC.Size = New System.Drawing.Size(130, 20)
			Me.txtTaxC.TabIndex = 10
			Me.txtTaxC.Text = ""
			'
			'txtAgentC
			'
			Me.txtAgentC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtAgentC.Location = New System.Drawing.Point(470, 74)
			Me.txtAgentC.MaxLength = 50
			Me.txtAgentC.Name = "txtAgentC"
			Me.txtAgentC.Size = New System.Drawing.Size(130, 20)
			Me.txtAgentC.TabIndex = 9
			Me.txtAgentC.Text = ""
			'
			'txtFrom
			'
			Me.txtFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtFrom.Location = New System.Drawing.Point(470, 130)
			Me.txtFrom.MaxLength = 50
			Me.txtFrom.Name = "txtFrom"
			Me.txtFrom.Size = New System.Drawing.Size(304, 20)
			Me.txtFrom.TabIndex = 11
			Me.txtFrom.Text = ""
			'
			'txtFaxTo
			'
			Me.txtFaxTo.Location = New System.Drawing.Point(272, 102)
			Me.txtFaxTo.MaxLength = 50
			Me.txtFaxTo.Name = "txtFaxTo"
			Me.txtFaxTo.Size = New System.Drawing.Size(130, 20)
			Me.txtFaxTo.TabIndex = 4
			Me.txtFaxTo.Text = ""
			'
			'txtTelTo
			'
			Me.txtTelTo.Location = New System.Drawing.Point(84, 102)
			Me.txtTelTo.MaxLength = 50
			Me.txtTelTo.Name = "txtTelTo"
			Me.txtTelTo.Size = New System.Drawing.Size(130, 20)
			Me.txtTelTo.TabIndex = 3
			Me.txtTelTo.Text = ""
			'
			'txtWebsiteTo
			'
			Me.txtWebsiteTo.Location = New System.Drawing.Point(84, 130)
			Me.txtWebsiteTo.MaxLength = 50
			Me.txtWebsiteTo.Name = "txtWebsiteTo"
			Me.txtWebsiteTo.Size = New System.Drawing.Size(318, 20)
			Me.txtWebsiteTo.TabIndex = 5
			Me.txtWebsiteTo.Text = ""
			'
			'txtBranch
			'
			Me.txtBranch.Location = New System.Drawing.Point(84, 74)
			Me.txtBranch.MaxLength = 200
			Me.txtBranch.Name = "txtBranch"
			Me.txtBranch.Size = New System.Drawing.Size(318, 20)
			Me.txtBranch.TabIndex = 2
			Me.txtBranch.Text = ""
			'
			'fpsLine
			'
			Me.fpsLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.fpsLine.Location = New System.Drawing.Point(84, 320)
			Me.fpsLine.Name = "fpsLine"
			Me.fpsLine.Sheets.Add(Me.fpsLine_Sheet1)
			Me.fpsLine.Size = New System.Drawing.Size(688, 140)
			Me.fpsLine.TabIndex = 15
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
			Me.fpsLine_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsLine_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
			'
			'cboDaiLy
			'
			Me.cboDaiLy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me.cboDaiLy.Location = New System.Drawing.Point(470, 44)
			Me.cboDaiLy.Name = "cboDaiLy"
			Me.cboDaiLy.Size = New System.Drawing.Size(304, 21)
			Me.cboDaiLy.TabIndex = 8
			'
			'Label29
			'
			Me.Label29.AutoSize = True
			Me.Label29.Location = New System.Drawing.Point(434, 48)
			Me.Label29.Name = "Label29"
			Me.Label29.Size = New System.Drawing.Size(34, 16)
			Me.Label29.TabIndex = 16
			Me.Label29.Text = "Agent"
			'
			'dtDate
			'
			Me.dtDate.CustomFormat = "dd/MM/yyyy"
			Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
			Me.dtDate.Location = New System.Drawing.Point(470, 16)
			Me.dtDate.Name = "dtDate"
			Me.dtDate.Size = New System.Drawing.Size(104, 20)
			Me.dtDate.TabIndex = 6
			'
			'Label9
			'
			Me.Label9.AutoSize = True
			Me.Label9.Location = New System.Drawing.Point(31, 22)
			Me.Label9.Name = "Label9"
			Me.Label9.Size = New System.Drawing.Size(51, 16)
			Me.Label9.TabIndex = 13
			Me.Label9.Text = "Serial No"
			'
			'txtFare
			'
			Me.txtFare.Location = New System.Drawing.Point(84, 500)
			Me.txtFare.MaxLength = 9
			Me.txtFare.Name = "txtFare"
			Me.txtFare.Size = New System.Drawing.Size(68, 20)
			Me.txtFare.TabIndex = 23
			Me.txtFare.Text = ""
			'
			'txtNb
			'
			Me.txtNb.Location = New System.Drawing.Point(84, 18)
			Me.txtNb.MaxLength = 20
			Me.txtNb.Name = "txtNb"
			Me.txtNb.ReadOnly = True
			Me.txtNb.Size = New System.Drawing.Size(130, 20)
			Me.txtNb.TabIndex = 0
			Me.txtNb.Text = ""
			'
			'txtName2
			'
			Me.txtName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtName2.Location = New System.Drawing.Point(468, 176)
			Me.txtName2.MaxLength = 50
			Me.txtName2.Name = "txtName2"
			Me.txtName2.Size = New System.Drawing.Size(304, 20)
			Me.txtName2.TabIndex = 13
			Me.txtName2.Text = ""
			'
			'txtTo
			'
			Me.txtTo.Location = New System.Drawing.Point(84, 46)
			Me.txtTo.MaxLength = 50
			Me.txtTo.Name = "txtTo"
			Me.txtTo.Size = New System.Drawing.Size(318, 20)
			Me.txtTo.TabIndex = 1
			Me.txtTo.Text = ""
			'
			'txtName3
			'
			Me.txtName3.Location = New System.Drawing.Point(84, 204)
			Me.txtName3.MaxLength = 50
			Me.txtName3.Name = "txtName3"
			Me.txtName3.Size = New System.Drawing.Size(318, 20)
			Me.txtName3.TabIndex = 14
			Me.txtName3.Text = ""
			'
			'txtName4
			'
			Me.txtName4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtName4.Location = New System.Drawing.Point(468, 204)
			Me.txtName4.MaxLength = 50
			Me.txtName4.Name = "txtName4"
			Me.txtName4.Size = New System.Drawing.Size(304, 20)
			Me.txtName4.TabIndex = 15
			Me.txtName4.Text = ""
			'
			'txtName5
			'
			Me.txtName5.Location = New System.Drawing.Point(84, 232)
			Me.txtName5.MaxLength = 50
			Me.txtName5.Name = "txtName5"
			Me.txtName5.Size = New System.Drawing.Size(318, 20)
			Me.txtName5.TabIndex = 16
			Me.txtName5.Text = ""
			'
			'txtName6
			'
			Me.txtName6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtName6.Location = New System.Drawing.Point(468, 232)
			Me.txtName6.MaxLength = 50
			Me.txtName6.Name = "txtName6"
			Me.txtName6.Size = New System.Drawing.Size(304, 20)
			Me.txtName6.TabIndex = 17
			Me.txtName6.Text = ""
			'
			'txtName7
			'
			Me.txtName7.Location = New System.Drawing.Point(84, 260)
			Me.txtName7.MaxLength = 50
			Me.txtName7.Name = "txtName7"
			Me.txtName7.Size = New System.Drawing.Size(318, 20)
			Me.txtName7.TabIndex = 18
			Me.txtName7.Text = ""
			'
			'txtName8
			'
			Me.txtName8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtName8.Location = New System.Drawing.Point(468, 260)
			Me.txtName8.MaxLength = 50
			Me.txtName8.Name = "txtName8"
			Me.txtName8.Size = New System.Drawing.Size(304, 20)
			Me.txtName8.TabIndex = 19
			Me.txtName8.Text = ""
			'
			'txtName9
			'
			Me.txtName9.Location = New System.Drawing.Point(84, 288)
			Me.txtName9.MaxLength = 50
			Me.txtName9.Name = "txtName9"
			Me.txtName9.Size = New System.Drawing.Size(318, 20)
			Me.txtName9.TabIndex = 20
			Me.txtName9.Text = ""
			'
			'txtName10
			'
			Me.txtName10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtName10.Location = New System.Drawing.Point(468, 288)
			Me.txtName10.MaxLength = 50
			Me.txtName10.Name = "txtName10"
			Me.txtName10.Size = New System.Drawing.Size(304, 20)
			Me.txtName10.TabIndex = 21
			Me.txtName10.Text = ""
			'
			'txtTax
			'
			Me.txtTax.Location = New System.Drawing.Point(272, 500)
			Me.txtTax.MaxLength = 9
			Me.txtTax.Name = "txtTax"
			Me.txtTax.Size = New System.Drawing.Size(68, 20)
			Me.txtTax.TabIndex = 24
			Me.txtTax.Text = ""
			'
			'txtCom
			'
			Me.txtCom.Location = New System.Drawing.Point(380, 500)
			Me.txtCom.MaxLength = 9
			Me.txtCom.Name = "txtCom"
			Me.txtCom.Size = New System.Drawing.Size(68, 20)
			Me.txtCom.TabIndex = 25
			Me.txtCom.Text = ""
			'
			'txtNettfare
			'
			Me.txtNettfare.Location = New System.Drawing.Point(496, 500)
			Me.txtNettfare.MaxLength = 9
			Me.txtNettfare.Name = "txtNettfare"
			Me.txtNettfare.Size = New System.Drawing.Size(70, 20)
			Me.txtNettfare.TabIndex = 26
			Me.txtNettfare.Text = ""
			'
			'txtReceivedBy
			'
			Me.txtReceivedBy.Location = New System.Drawing.Point(84, 558)
			Me.txtReceivedBy.MaxLength = 50
			Me.txtReceivedBy.Name = "txtReceivedBy"
			Me.txtReceivedBy.Size = New System.Drawing.Size(182, 20)
			Me.txtReceivedBy.TabIndex = 30
			Me.txtReceivedBy.Text = ""
			'
			'txtPreparedBy
			'
			Me.txtPreparedBy.Location = New System.Drawing.Point(346, 558)
			Me.txtPreparedBy.MaxLength = 50
			Me.txtPreparedBy.Name = "txtPreparedBy"
			Me.txtPreparedBy.Size = New System.Drawing.Size(182, 20)
			Me.txtPreparedBy.TabIndex = 31
			Me.txtPreparedBy.Text = ""
			'
			'Label1
			'
			Me.Label1.AutoSize = True
			Me.Label1.Location = New System.Drawing.Point(440, 20)
			Me.Label1.Name = "Label1"
			Me.Label1.Size = New System.Drawing.Size(28, 16)
			Me.Label1.TabIndex = 13
			Me.Label1.Text = "Date"
			'
			'Label2
			'
			Me.Label2.AutoSize = True
			Me.Label2.Location = New System.Drawing.Point(65, 48)
			Me.Label2.Name = "Label2"
			Me.Label2.Size = New System.Drawing.Size(17, 16)
			Me.Label2.TabIndex = 13
			Me.Label2.Text = "To"
			'
			'Label3
			'
			Me.Label3.AutoSize = True
			Me.Label3.Location = New System.Drawing.Point(68, 206)
			Me.Label3.Name = "Label3"
			Me.Label3.Size = New System.Drawing.Size(14, 16)
			Me.Label3.TabIndex = 13
			Me.Label3.Text = "3/"
			'
			'Label4
			'
			Me.Label4.AutoSize = True
			Me.Label4.Location = New System.Drawing.Point(68, 234)
			Me.Label4.Name = "Label4"
			Me.Label4.Size = New System.Drawing.Size(14, 16)
			Me.Label4.TabIndex = 13
			Me.Label4.Text = "5/"
			'
			'Label5
			'
			Me.Label5.AutoSize = True
			Me.Label5.Location = New System.Drawing.Point(68, 262)
			Me.Label5.Name = "Label5"
			Me.Label5.Size = New System.Drawing.Size(14, 16)
			Me.Label5.TabIndex = 13
			Me.Label5.Text = "7/"
			'
			'Label6
			'
			Me.Label6.AutoSize = True
			Me.Label6.Location = New System.Drawing.Point(68, 290)
			Me.Label6.Name = "Label6"
			Me.Label6.Size = New System.Drawing.Size(14, 16)
			Me.Label6.TabIndex = 13
			Me.Label6.Text = "9/"
			'
			'Label7
			'
			Me.Label7.AutoSize = True
			Me.Label7.Location = New System.Drawing.Point(446, 290)
			Me.Label7.Name = "Label7"
			Me.Label7.Size = New System.Drawing.Size(20, 16)
			Me.Label7.TabIndex = 13
			Me.Label7.Text = "10/"
			'
			'Label10
			'
			Me.Label10.AutoSize = True
			Me.Label10.Location = New System.Drawing.Point(452, 234)
			Me.Label10.Name = "Label10"
			Me.Label10.Size = New System.Drawing.Size(14, 16)
			Me.Label10.TabIndex = 13
			Me.Label10.Text = "6/"
			'
			'Label12
			'
			Me.Label12.AutoSize = True
			Me.Label12.Location = New System.Drawing.Point(452, 262)
			Me.Label12.Name = "Label12"
			Me.Label12.Size = New System.Drawing.Size(14, 16)
			Me.Label12.TabIndex = 13
			Me.Label12.Text = "8/"
			'
			'Label13
			'
			Me.Label13.AutoSize = True
			Me.Label13.Location = New System.Drawing.Point(26, 324)
			Me.Label13.Name = "Label13"
			Me.Label13.Size = New System.Drawing.Size(56, 16)
			Me.Label13.TabIndex = 13
			Me.Label13.Text = "ITINEARY"
			'
			'Label15
			'
			Me.Label15.AutoSize = True
			Me.Label15.Location = New System.Drawing.Point(54, 502)
			Me.Label15.Name = "Label15"
			Me.Label15.Size = New System.Drawing.Size(27, 16)
			Me.Label15.TabIndex = 13
			Me.Label15.Text = "Fare"
			'
			'Label16
			'
			Me.Label16.AutoSize = True
			Me.Label16.Location = New System.Drawing.Point(248, 502)
			Me.Label16.Name = "Label16"
			Me.Label16.Size = New System.Drawing.Size(23, 16)
			Me.Label16.TabIndex = 13
			Me.Label16.Text = "Tax"
			'
			'Label17
			'
			Me.Label17.AutoSize = True
			Me.Label17.Location = New System.Drawing.Point(342, 502)
			Me.Label17.Name = "Label17"
			Me.Label17.Size = New System.Drawing.Size(38, 16)
			Me.Label17.TabIndex = 13
			Me.Label17.Text = "Comm"
			'
			'Label18
			'
			Me.Label18.AutoSize = True
			Me.Label18.Location = New System.Drawing.Point(450, 502)
			Me.Label18.Name = "Label18"
			Me.Label18.Size = New System.Drawing.Size(45, 16)
			Me.Label18.TabIndex = 13
			Me.Label18.Text = "NetFare"
			'
			'Label22
			'
			Me.Label22.AutoSize = True
			Me.Label22.Location = New System.Drawing.Point(15, 560)
			Me.Label22.Name = "Label22"
			Me.Label22.Size = New System.Drawing.Size(66, 16)
			Me.Label22.TabIndex = 13
			Me.Label22.Text = "Received by"
			'
			'Label23
			'
			Me.Label23.AutoSize = True
			Me.Label23.Location = New System.Drawing.Point(278, 560)
			Me.Label23.Name = "Label23"
			Me.Label23.Size = New System.Drawing.Size(66, 16)
			Me.Label23.TabIndex = 13
			Me.Label23.Text = "Prepared by"
			'
			'Label24
			'
			Me.Label24.AutoSize = True
			Me.Label24.Location = New System.Drawing.Point(452, 206)
			Me.Label24.Name = "Label24"
			Me.Label24.Size = New System.Drawing.Size(14, 16)
			Me.Label24.TabIndex = 13
			Me.Label24.Text = "4/"
			'
			'Label25
			'
			Me.Label25.AutoSize = True
			Me.Label25.Location = New System.Drawing.Point(452, 178)
			Me.Label25.Name = "Label25"
			Me.Label25.Size = New System.Drawing.Size(14, 16)
			Me.Label25.TabIndex = 13
			Me.Label25.Text = "2/"
			'
			'txtIssue
			'
			Me.txtIssue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtIssue.Location = New System.Drawing.Point(670, 16)
			Me.txtIssue.MaxLength = 4
			Me.txtIssue.Name = "txtIssue"
			Me.txtIssue.Size = New System.Drawing.Size(102, 20)
			Me.txtIssue.TabIndex = 7
			Me.txtIssue.Text = ""
			'
			'Label14
			'
			Me.Label14.AutoSize = True
			Me.Label14.Location = New System.Drawing.Point(606, 18)
			Me.Label14.Name = "Label14"
			Me.Label14.Size = New System.Drawing.Size(61, 16)
			Me.Label14.TabIndex = 13
			Me.Label14.Text = "Issue ticket"
			'
			'Label30
			'
			Me.Label30.AutoSize = True
			Me.Label30.Location = New System.Drawing.Point(28, 156)
			Me.Label30.Name = "Label30"
			Me.Label30.Size = New System.Drawing.Size(131, 16)
			Me.Label30.TabIndex = 13
			Me.Label30.Text = "PASSENGER(S)' NAME:"
			'
			'txtName1
			'
			Me.txtName1.Location = New System.Drawing.Point(84, 176)
			Me.txtName1.MaxLength = 50
			Me.txtName1.Name = "txtName1"
			Me.txtName1.Size = New System.Drawing.Size(318, 20)
			Me.txtName1.TabIndex = 12
			Me.txtName1.Text = ""
			'
			'Label31
			'
			Me.Label31.AutoSize = True
			Me.Label31.Location = New System.Drawing.Point(68, 178)
			Me.Label31.Name = "Label31"
			Me.Label31.Size = New System.Drawing.Size(14, 16)
			Me.Label31.TabIndex = 13
			Me.Label31.Text = "1/"
			'
			'Label20
			'
			Me.Label20.AutoSize = True
			Me.Label20.Location = New System.Drawing.Point(25, 474)
			Me.Label20.Name = "Label20"
			Me.Label20.Size = New System.Drawing.Size(56, 16)
			Me.Label20.TabIndex = 13
			Me.Label20.Text = "Ticket Nbr"
			'
			'txtTKTNo
			'
			Me.txtTKTNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtTKTNo.Location = New System.Drawing.Point(84, 472)
			Me.txtTKTNo.MaxLength = 200
			Me.txtTKTNo.Name = "txtTKTNo"
			Me.txtTKTNo.Size = New System.Drawing.Size(688, 20)
			Me.txtTKTNo.TabIndex = 22
			Me.txtTKTNo.Text = ""
			'
			'Label19
			'
			Me.Label19.AutoSize = True
			Me.Label19.Location = New System.Drawing.Point(538, 560)
			Me.Label19.Name = "Label19"
			Me.Label19.Size = New System.Drawing.Size(49, 16)
			Me.Label19.TabIndex = 13
			Me.Label19.Text = "Manager"
			'
			'txtALSManager
			'
			Me.txtALSManager.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
			Me.txtALSManager.Location = New System.Drawing.Point(590, 558)
			Me.txtALSManager.MaxLength = 50
			Me.txtALSManager.Name = "txtALSManager"
			Me.txtALSManager.Size = New System.Drawing.Size(182, 20)
			Me.txtALSManager.TabIndex = 32
			Me.txtALSManager.Text = ""
			'
			'Label21
			'
			Me.Label21.AutoSize = True
			Me.Label21.Location = New System.Drawing.Point(42, 76)
			Me.Label21.Name = "Label21"
			Me.Label21.Size = New System.Drawing.Size(40, 16)
			Me.Label21.TabIndex = 13
			Me.Label21.Text = "Branch"
			'
			'Label32
			'
			Me.Label32.AutoSize = True
			Me.Label32.Location = New System.Drawing.Point(62, 104)
			Me.Label32.Name = "Label32"
			Me.Label32.Size = New System.Drawing.Size(20, 16)
			Me.Label32.TabIndex = 13
			Me.Label32.Text = "Tel"
			'
			'Label33
			'
			Me.Label33.AutoSize = True
			Me.Label33.Location = New System.Drawing.Point(37, 132)
			Me.Label33.Name = "Label33"
			Me.Label33.Size = New System.Drawing.Size(45, 16)
			Me.Label33.TabIndex = 13
			Me.Label33.Text = "Website"
			'
			'Label34
			'
			Me.Label34.AutoSize = True
			Me.Label34.Location = New System.Drawing.Point(246, 104)
			Me.Label34.Name = "Label34"
			Me.Label34.Size = New System.Drawing.Size(23, 16)
			Me.Label34.TabIndex = 13
			Me.Label34.Text = "Fax"
			'
			'Label35
			'
			Me.Label35.AutoSize = True
			Me.Label35.Location = New System.Drawing.Point(437, 134)
			Me.Label35.Name = "Label35"
			Me.Label35.Size = New System.Drawing.Size(31, 16)
			Me.Label35.TabIndex = 13
			Me.Label35.Text = "From"
			'
			'Label36
			'
			Me.Label36.AutoSize = True
			Me.Label36.Location = New System.Drawing.Point(426, 76)
			Me.Label36.Name = "Label36"
			Me.Label36.Size = New System.Drawing.Size(42, 16)
			Me.Label36.TabIndex = 13
			Me.Label36.Text = "AgentC"
			'
			'Label37
			'
			Me.Label37.AutoSize = True
			Me.Label37.Location = New System.Drawing.Point(437, 106)
			Me.Label37.Name = "Label37"
			Me.Label37.Size = New System.Drawing.Size(31, 16)
			Me.Label37.TabIndex = 13
			Me.Label37.Text = "TaxC"
			'
			'Label42
			'
			Me.Label42.AutoSize = True
			Me.Label42.Location = New System.Drawing.Point(154, 502)
			Me.Label42.Name = "Label42"
			Me.Label42.Size = New System.Drawing.Size(24, 16)
			Me.Label42.TabIndex = 13
			Me.Label42.Text = "Add"
			'
			'txtAdd
			'
			Me.txtAdd.Location = New System.Drawing.Point(178, 500)
			Me.txtAdd.MaxLength = 9
			Me.txtAdd.Name = "txtAdd"
			Me.txtAdd.Size = New System.Drawing.Size(68, 20)
			Me.txtAdd.TabIndex = 24
			Me.txtAdd.Text = ""
			'
			'frmMainEX_ORDER
			'
			Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
			Me.ClientSize = New System.Drawing.Size(1016, 673)
			Me.Controls.Add(Me.pnlFill)
			Me.Controls.Add(Me.pnlLeft)
			Me.Controls.Add(Me.PnlBottom)
			Me.Controls.Add(Me.PnlTop)
			Me.Name = "frmMainEX_ORDER"
			Me.Text = "Exchange order"
			Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
			Me.PnlTop.ResumeLayout(False)
			Me.PnlBottom.ResumeLayout(False)
			Me.pnlLeft.ResumeLayout(False)
			CType(Me.fpsHeader, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.fpsHeader_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
			Me.pnlFill.ResumeLayout(False)
			Me.GroupBox1.ResumeLayout(False)
			CType(Me.fpsLine, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.fpsLine_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

#End Region


	End Class

End Namespace
