Partial Public Class frmMainBaoGiaTour
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager( _
            GetType(frmMainBaoGiaTour))
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.btnFind = New PinkieControls.ButtonXP()
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker()
        Me.txtTKPackName = New System.Windows.Forms.TextBox()
        Me.txtTKSeNo = New System.Windows.Forms.TextBox()
        Me.txtTKGName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PnlBottom = New System.Windows.Forms.Panel()
        Me.btnXoa = New PinkieControls.ButtonXP()
        Me.btnSua = New PinkieControls.ButtonXP()
        Me.btnHuy = New PinkieControls.ButtonXP()
        Me.btnThoat = New PinkieControls.ButtonXP()
        Me.btnGhi = New PinkieControls.ButtonXP()
        Me.btnThem = New PinkieControls.ButtonXP()
        Me.btnIn = New PinkieControls.ButtonXP()
        Me.rdbTV = New System.Windows.Forms.RadioButton()
        Me.rdbTA = New System.Windows.Forms.RadioButton()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.fps = New FarPoint.Win.Spread.FpSpread()
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlFill = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtReservationNo = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cboDaiLy = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPackageName = New System.Windows.Forms.TextBox()
        Me.txtNo = New System.Windows.Forms.TextBox()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.txtGroupName = New System.Windows.Forms.TextBox()
        Me.txtSender = New System.Windows.Forms.TextBox()
        Me.txtTelT = New System.Windows.Forms.TextBox()
        Me.txtTelF = New System.Windows.Forms.TextBox()
        Me.txtFaxT = New System.Windows.Forms.TextBox()
        Me.txtFaxF = New System.Windows.Forms.TextBox()
        Me.txtEmailT = New System.Windows.Forms.TextBox()
        Me.txtEmailF = New System.Windows.Forms.TextBox()
        Me.txtPackageInc = New System.Windows.Forms.TextBox()
        Me.txtDeposit = New System.Windows.Forms.TextBox()
        Me.txtApproval = New System.Windows.Forms.TextBox()
        Me.txtAck = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtPO = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.dtDeparture = New System.Windows.Forms.DateTimePicker()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtDepartureTime = New System.Windows.Forms.TextBox()
        Me.dtArrival = New System.Windows.Forms.DateTimePicker()
        Me.txtArrivalTime = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtNoOfRoom = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtRe_Made = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtPerson = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.dtChInDate = New System.Windows.Forms.DateTimePicker()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.dtChOutDate = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTypeRoom = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtGu_Name = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtPackagePrice = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCreatedUser = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtLatestUser = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCreatedDate = New System.Windows.Forms.TextBox()
        Me.txtLatestDate = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cboTKDaiLy = New System.Windows.Forms.ComboBox()
        Me.PnlTop.SuspendLayout()
        Me.PnlBottom.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFill.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlTop
        '
        Me.PnlTop.Controls.Add(Me.cboTKDaiLy)
        Me.PnlTop.Controls.Add(Me.Label47)
        Me.PnlTop.Controls.Add(Me.btnFind)
        Me.PnlTop.Controls.Add(Me.dtTuNgay)
        Me.PnlTop.Controls.Add(Me.Label26)
        Me.PnlTop.Controls.Add(Me.Label27)
        Me.PnlTop.Controls.Add(Me.dtDenNgay)
        Me.PnlTop.Controls.Add(Me.txtTKPackName)
        Me.PnlTop.Controls.Add(Me.txtTKSeNo)
        Me.PnlTop.Controls.Add(Me.txtTKGName)
        Me.PnlTop.Controls.Add(Me.Label11)
        Me.PnlTop.Controls.Add(Me.Label8)
        Me.PnlTop.Controls.Add(Me.Label21)
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(1016, 40)
        Me.PnlTop.TabIndex = 0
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
        Me.btnFind.TabIndex = 6
        Me.btnFind.Text = "&Find"
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(754, 10)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Size = New System.Drawing.Size(82, 20)
        Me.dtTuNgay.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(724, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 16)
        Me.Label26.TabIndex = 40
        Me.Label26.Text = "Date"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(838, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(14, 16)
        Me.Label27.TabIndex = 41
        Me.Label27.Text = "to"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(854, 10)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Size = New System.Drawing.Size(82, 20)
        Me.dtDenNgay.TabIndex = 5
        '
        'txtTKPackName
        '
        Me.txtTKPackName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKPackName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTKPackName.Location = New System.Drawing.Point(618, 10)
        Me.txtTKPackName.Name = "txtTKPackName"
        Me.txtTKPackName.Size = New System.Drawing.Size(102, 20)
        Me.txtTKPackName.TabIndex = 3
        Me.txtTKPackName.Text = ""
        '
        'txtTKSeNo
        '
        Me.txtTKSeNo.Location = New System.Drawing.Point(450, 10)
        Me.txtTKSeNo.MaxLength = 20
        Me.txtTKSeNo.Name = "txtTKSeNo"
        Me.txtTKSeNo.TabIndex = 2
        Me.txtTKSeNo.Text = ""
        '
        'txtTKGName
        '
        Me.txtTKGName.Location = New System.Drawing.Point(286, 10)
        Me.txtTKGName.MaxLength = 100
        Me.txtTKGName.Name = "txtTKGName"
        Me.txtTKGName.Size = New System.Drawing.Size(108, 20)
        Me.txtTKGName.TabIndex = 1
        Me.txtTKGName.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(244, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 16)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Group"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(396, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Serial No"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(552, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 16)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Pack_Name"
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
        Me.PnlBottom.Controls.Add(Me.rdbTV)
        Me.PnlBottom.Controls.Add(Me.rdbTA)
        Me.PnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottom.Location = New System.Drawing.Point(0, 685)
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
        Me.btnXoa.TabIndex = 5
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
        Me.btnSua.TabIndex = 4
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
        Me.btnHuy.TabIndex = 3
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
        Me.btnThoat.TabIndex = 7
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
        Me.btnGhi.TabIndex = 0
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
        Me.btnThem.TabIndex = 1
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
        'rdbTV
        '
        Me.rdbTV.Location = New System.Drawing.Point(154, 16)
        Me.rdbTV.Name = "rdbTV"
        Me.rdbTV.Size = New System.Drawing.Size(78, 14)
        Me.rdbTV.TabIndex = 1
        Me.rdbTV.Text = "Vietnamese"
        '
        'rdbTA
        '
        Me.rdbTA.Checked = True
        Me.rdbTA.Location = New System.Drawing.Point(92, 16)
        Me.rdbTA.Name = "rdbTA"
        Me.rdbTA.Size = New System.Drawing.Size(60, 14)
        Me.rdbTA.TabIndex = 0
        Me.rdbTA.TabStop = True
        Me.rdbTA.Text = "English"
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.fps)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 40)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(235, 645)
        Me.pnlLeft.TabIndex = 2
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(235, 645)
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
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'pnlFill
        '
        Me.pnlFill.Controls.Add(Me.GroupBox1)
        Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFill.Location = New System.Drawing.Point(235, 40)
        Me.pnlFill.Name = "pnlFill"
        Me.pnlFill.Size = New System.Drawing.Size(781, 645)
        Me.pnlFill.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtReservationNo)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.cboDaiLy)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.dtDate)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtPackageName)
        Me.GroupBox1.Controls.Add(Me.txtNo)
        Me.GroupBox1.Controls.Add(Me.txtFrom)
        Me.GroupBox1.Controls.Add(Me.txtGroupName)
        Me.GroupBox1.Controls.Add(Me.txtSender)
        Me.GroupBox1.Controls.Add(Me.txtTelT)
        Me.GroupBox1.Controls.Add(Me.txtTelF)
        Me.GroupBox1.Controls.Add(Me.txtFaxT)
        Me.GroupBox1.Controls.Add(Me.txtFaxF)
        Me.GroupBox1.Controls.Add(Me.txtEmailT)
        Me.GroupBox1.Controls.Add(Me.txtEmailF)
        Me.GroupBox1.Controls.Add(Me.txtPackageInc)
        Me.GroupBox1.Controls.Add(Me.txtDeposit)
        Me.GroupBox1.Controls.Add(Me.txtApproval)
        Me.GroupBox1.Controls.Add(Me.txtAck)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtReference)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.txtPO)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.dtDeparture)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.txtDepartureTime)
        Me.GroupBox1.Controls.Add(Me.dtArrival)
        Me.GroupBox1.Controls.Add(Me.txtArrivalTime)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.txtNoOfRoom)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.txtRe_Made)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.txtPerson)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.dtChInDate)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.dtChOutDate)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.txtTypeRoom)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.txtGu_Name)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.txtPackagePrice)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtCreatedUser)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtLatestUser)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtCreatedDate)
        Me.GroupBox1.Controls.Add(Me.txtLatestDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(781, 645)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label44.Location = New System.Drawing.Point(84, 322)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(570, 1)
        Me.Label44.TabIndex = 33
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(84, 202)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(570, 1)
        Me.Label28.TabIndex = 32
        '
        'txtReservationNo
        '
        Me.txtReservationNo.Location = New System.Drawing.Point(84, 238)
        Me.txtReservationNo.MaxLength = 50
        Me.txtReservationNo.Name = "txtReservationNo"
        Me.txtReservationNo.Size = New System.Drawing.Size(324, 20)
        Me.txtReservationNo.TabIndex = 20
        Me.txtReservationNo.Text = ""
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(1, 240)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(82, 16)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "Reservation No"
        '
        'cboDaiLy
        '
        Me.cboDaiLy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(468, 42)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(304, 21)
        Me.cboDaiLy.TabIndex = 13
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(432, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(0, 16)
        Me.Label29.TabIndex = 16
        '
        'dtDate
        '
        Me.dtDate.CustomFormat = "dd/MM/yyyy"
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDate.Location = New System.Drawing.Point(260, 18)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(148, 20)
        Me.dtDate.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Serial No"
        '
        'txtPackageName
        '
        Me.txtPackageName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPackageName.Location = New System.Drawing.Point(84, 210)
        Me.txtPackageName.MaxLength = 200
        Me.txtPackageName.Name = "txtPackageName"
        Me.txtPackageName.Size = New System.Drawing.Size(688, 20)
        Me.txtPackageName.TabIndex = 19
        Me.txtPackageName.Text = ""
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(84, 18)
        Me.txtNo.MaxLength = 20
        Me.txtNo.Name = "txtNo"
        Me.txtNo.ReadOnly = True
        Me.txtNo.Size = New System.Drawing.Size(116, 20)
        Me.txtNo.TabIndex = 0
        Me.txtNo.Text = ""
        '
        'txtFrom
        '
        Me.txtFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFrom.Location = New System.Drawing.Point(468, 70)
        Me.txtFrom.MaxLength = 100
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(304, 20)
        Me.txtFrom.TabIndex = 14
        Me.txtFrom.Text = ""
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(84, 44)
        Me.txtGroupName.MaxLength = 150
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(324, 20)
        Me.txtGroupName.TabIndex = 4
        Me.txtGroupName.Text = ""
        '
        'txtSender
        '
        Me.txtSender.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSender.Location = New System.Drawing.Point(468, 96)
        Me.txtSender.MaxLength = 50
        Me.txtSender.Name = "txtSender"
        Me.txtSender.Size = New System.Drawing.Size(304, 20)
        Me.txtSender.TabIndex = 15
        Me.txtSender.Text = ""
        '
        'txtTelT
        '
        Me.txtTelT.Location = New System.Drawing.Point(84, 122)
        Me.txtTelT.MaxLength = 50
        Me.txtTelT.Name = "txtTelT"
        Me.txtTelT.Size = New System.Drawing.Size(116, 20)
        Me.txtTelT.TabIndex = 9
        Me.txtTelT.Text = ""
        '
        'txtTelF
        '
        Me.txtTelF.Location = New System.Drawing.Point(468, 122)
        Me.txtTelF.MaxLength = 50
        Me.txtTelF.Name = "txtTelF"
        Me.txtTelF.Size = New System.Drawing.Size(138, 20)
        Me.txtTelF.TabIndex = 16
        Me.txtTelF.Text = ""
        '
        'txtFaxT
        '
        Me.txtFaxT.Location = New System.Drawing.Point(260, 122)
        Me.txtFaxT.MaxLength = 50
        Me.txtFaxT.Name = "txtFaxT"
        Me.txtFaxT.Size = New System.Drawing.Size(148, 20)
        Me.txtFaxT.TabIndex = 10
        Me.txtFaxT.Text = ""
        '
        'txtFaxF
        '
        Me.txtFaxF.Location = New System.Drawing.Point(632, 122)
        Me.txtFaxF.MaxLength = 50
        Me.txtFaxF.Name = "txtFaxF"
        Me.txtFaxF.Size = New System.Drawing.Size(140, 20)
        Me.txtFaxF.TabIndex = 17
        Me.txtFaxF.Text = ""
        '
        'txtEmailT
        '
        Me.txtEmailT.Location = New System.Drawing.Point(84, 148)
        Me.txtEmailT.MaxLength = 50
        Me.txtEmailT.Name = "txtEmailT"
        Me.txtEmailT.Size = New System.Drawing.Size(324, 20)
        Me.txtEmailT.TabIndex = 12
        Me.txtEmailT.Text = ""
        '
        'txtEmailF
        '
        Me.txtEmailF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmailF.Location = New System.Drawing.Point(468, 148)
        Me.txtEmailF.MaxLength = 50
        Me.txtEmailF.Name = "txtEmailF"
        Me.txtEmailF.Size = New System.Drawing.Size(304, 20)
        Me.txtEmailF.TabIndex = 18
        Me.txtEmailF.Text = ""
        '
        'txtPackageInc
        '
        Me.txtPackageInc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPackageInc.Location = New System.Drawing.Point(84, 356)
        Me.txtPackageInc.MaxLength = 2000
        Me.txtPackageInc.Multiline = True
        Me.txtPackageInc.Name = "txtPackageInc"
        Me.txtPackageInc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPackageInc.Size = New System.Drawing.Size(688, 142)
        Me.txtPackageInc.TabIndex = 28
        Me.txtPackageInc.Text = ""
        '
        'txtDeposit
        '
        Me.txtDeposit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeposit.Location = New System.Drawing.Point(84, 514)
        Me.txtDeposit.MaxLength = 1000
        Me.txtDeposit.Multiline = True
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDeposit.Size = New System.Drawing.Size(688, 58)
        Me.txtDeposit.TabIndex = 29
        Me.txtDeposit.Text = ""
        '
        'txtApproval
        '
        Me.txtApproval.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtApproval.Location = New System.Drawing.Point(468, 590)
        Me.txtApproval.MaxLength = 50
        Me.txtApproval.Name = "txtApproval"
        Me.txtApproval.Size = New System.Drawing.Size(304, 20)
        Me.txtApproval.TabIndex = 31
        Me.txtApproval.Text = ""
        '
        'txtAck
        '
        Me.txtAck.Location = New System.Drawing.Point(84, 590)
        Me.txtAck.MaxLength = 50
        Me.txtAck.Name = "txtAck"
        Me.txtAck.Size = New System.Drawing.Size(320, 20)
        Me.txtAck.TabIndex = 30
        Me.txtAck.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(231, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(62, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Tel"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(236, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Fax"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(50, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Email"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(434, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Email"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(446, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 16)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Tel"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(610, 126)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 16)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Fax"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(2, 212)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 16)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Package Name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 360)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "package_Inc"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(40, 516)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 16)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Deposit"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(418, 592)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 16)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "Approval"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(5, 592)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 16)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "Acknowledged"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(416, 100)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(51, 16)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Or_name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(436, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 16)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "From"
        '
        'txtReference
        '
        Me.txtReference.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReference.Location = New System.Drawing.Point(468, 18)
        Me.txtReference.MaxLength = 50
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(116, 20)
        Me.txtReference.TabIndex = 2
        Me.txtReference.Text = ""
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(411, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 16)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "Reference"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(590, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 16)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "P/O No"
        '
        'txtPO
        '
        Me.txtPO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPO.Location = New System.Drawing.Point(632, 18)
        Me.txtPO.MaxLength = 50
        Me.txtPO.Name = "txtPO"
        Me.txtPO.Size = New System.Drawing.Size(140, 20)
        Me.txtPO.TabIndex = 3
        Me.txtPO.Text = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(2, 74)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 16)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "Departure Date"
        '
        'dtDeparture
        '
        Me.dtDeparture.CustomFormat = "dd/MM/yyyy"
        Me.dtDeparture.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDeparture.Location = New System.Drawing.Point(84, 70)
        Me.dtDeparture.Name = "dtDeparture"
        Me.dtDeparture.Size = New System.Drawing.Size(116, 20)
        Me.dtDeparture.TabIndex = 5
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(204, 74)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(56, 16)
        Me.Label34.TabIndex = 13
        Me.Label34.Text = "Dep_Time"
        '
        'txtDepartureTime
        '
        Me.txtDepartureTime.Location = New System.Drawing.Point(260, 70)
        Me.txtDepartureTime.MaxLength = 50
        Me.txtDepartureTime.Name = "txtDepartureTime"
        Me.txtDepartureTime.Size = New System.Drawing.Size(148, 20)
        Me.txtDepartureTime.TabIndex = 6
        Me.txtDepartureTime.Text = ""
        '
        'dtArrival
        '
        Me.dtArrival.CustomFormat = "dd/MM/yyyy"
        Me.dtArrival.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtArrival.Location = New System.Drawing.Point(84, 96)
        Me.dtArrival.Name = "dtArrival"
        Me.dtArrival.Size = New System.Drawing.Size(116, 20)
        Me.dtArrival.TabIndex = 7
        '
        'txtArrivalTime
        '
        Me.txtArrivalTime.Location = New System.Drawing.Point(260, 96)
        Me.txtArrivalTime.MaxLength = 50
        Me.txtArrivalTime.Name = "txtArrivalTime"
        Me.txtArrivalTime.Size = New System.Drawing.Size(148, 20)
        Me.txtArrivalTime.TabIndex = 8
        Me.txtArrivalTime.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(208, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Arr_Time"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(20, 100)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(63, 16)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "Arrival Date"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(16, 178)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(67, 16)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "No. of Room"
        '
        'txtNoOfRoom
        '
        Me.txtNoOfRoom.Location = New System.Drawing.Point(84, 174)
        Me.txtNoOfRoom.MaxLength = 100
        Me.txtNoOfRoom.Name = "txtNoOfRoom"
        Me.txtNoOfRoom.Size = New System.Drawing.Size(324, 20)
        Me.txtNoOfRoom.TabIndex = 11
        Me.txtNoOfRoom.Text = ""
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(433, 46)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(34, 16)
        Me.Label37.TabIndex = 13
        Me.Label37.Text = "Agent"
        '
        'txtRe_Made
        '
        Me.txtRe_Made.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRe_Made.Location = New System.Drawing.Point(468, 238)
        Me.txtRe_Made.MaxLength = 50
        Me.txtRe_Made.Name = "txtRe_Made"
        Me.txtRe_Made.Size = New System.Drawing.Size(304, 20)
        Me.txtRe_Made.TabIndex = 23
        Me.txtRe_Made.Text = ""
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(414, 240)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(53, 16)
        Me.Label38.TabIndex = 23
        Me.Label38.Text = "Re_Made"
        '
        'txtPerson
        '
        Me.txtPerson.Location = New System.Drawing.Point(84, 266)
        Me.txtPerson.MaxLength = 50
        Me.txtPerson.Name = "txtPerson"
        Me.txtPerson.Size = New System.Drawing.Size(324, 20)
        Me.txtPerson.TabIndex = 21
        Me.txtPerson.Text = ""
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(14, 268)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 16)
        Me.Label39.TabIndex = 23
        Me.Label39.Text = "No of person"
        '
        'dtChInDate
        '
        Me.dtChInDate.CustomFormat = "dd/MM/yyyy"
        Me.dtChInDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtChInDate.Location = New System.Drawing.Point(468, 266)
        Me.dtChInDate.Name = "dtChInDate"
        Me.dtChInDate.Size = New System.Drawing.Size(116, 20)
        Me.dtChInDate.TabIndex = 24
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(426, 268)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(41, 16)
        Me.Label41.TabIndex = 23
        Me.Label41.Text = "In Date"
        '
        'dtChOutDate
        '
        Me.dtChOutDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtChOutDate.CustomFormat = "dd/MM/yyyy"
        Me.dtChOutDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtChOutDate.Location = New System.Drawing.Point(656, 264)
        Me.dtChOutDate.Name = "dtChOutDate"
        Me.dtChOutDate.Size = New System.Drawing.Size(116, 20)
        Me.dtChOutDate.TabIndex = 25
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(606, 266)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 16)
        Me.Label40.TabIndex = 23
        Me.Label40.Text = "Out Date"
        '
        'txtTypeRoom
        '
        Me.txtTypeRoom.Location = New System.Drawing.Point(84, 294)
        Me.txtTypeRoom.MaxLength = 50
        Me.txtTypeRoom.Name = "txtTypeRoom"
        Me.txtTypeRoom.Size = New System.Drawing.Size(324, 20)
        Me.txtTypeRoom.TabIndex = 22
        Me.txtTypeRoom.Text = ""
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 296)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(75, 16)
        Me.Label42.TabIndex = 23
        Me.Label42.Text = "Type of Room"
        '
        'txtGu_Name
        '
        Me.txtGu_Name.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGu_Name.Location = New System.Drawing.Point(468, 294)
        Me.txtGu_Name.MaxLength = 150
        Me.txtGu_Name.Name = "txtGu_Name"
        Me.txtGu_Name.Size = New System.Drawing.Size(304, 20)
        Me.txtGu_Name.TabIndex = 26
        Me.txtGu_Name.Text = ""
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(411, 296)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(56, 16)
        Me.Label43.TabIndex = 23
        Me.Label43.Text = "Gu_Name"
        '
        'txtPackagePrice
        '
        Me.txtPackagePrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPackagePrice.Location = New System.Drawing.Point(84, 330)
        Me.txtPackagePrice.MaxLength = 200
        Me.txtPackagePrice.Name = "txtPackagePrice"
        Me.txtPackagePrice.Size = New System.Drawing.Size(688, 20)
        Me.txtPackagePrice.TabIndex = 27
        Me.txtPackagePrice.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 332)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 16)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Package Price"
        '
        'txtCreatedUser
        '
        Me.txtCreatedUser.Location = New System.Drawing.Point(86, 618)
        Me.txtCreatedUser.MaxLength = 50
        Me.txtCreatedUser.Name = "txtCreatedUser"
        Me.txtCreatedUser.ReadOnly = True
        Me.txtCreatedUser.Size = New System.Drawing.Size(116, 20)
        Me.txtCreatedUser.TabIndex = 24
        Me.txtCreatedUser.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 620)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 16)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Created User"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(214, 620)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 16)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Created Date"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(408, 620)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 16)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "LatestUser"
        '
        'txtLatestUser
        '
        Me.txtLatestUser.Location = New System.Drawing.Point(468, 618)
        Me.txtLatestUser.MaxLength = 50
        Me.txtLatestUser.Name = "txtLatestUser"
        Me.txtLatestUser.ReadOnly = True
        Me.txtLatestUser.Size = New System.Drawing.Size(116, 20)
        Me.txtLatestUser.TabIndex = 24
        Me.txtLatestUser.Text = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(596, 620)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 16)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "LatestDate"
        '
        'txtCreatedDate
        '
        Me.txtCreatedDate.Location = New System.Drawing.Point(288, 618)
        Me.txtCreatedDate.MaxLength = 50
        Me.txtCreatedDate.Name = "txtCreatedDate"
        Me.txtCreatedDate.ReadOnly = True
        Me.txtCreatedDate.Size = New System.Drawing.Size(116, 20)
        Me.txtCreatedDate.TabIndex = 24
        Me.txtCreatedDate.Text = ""
        '
        'txtLatestDate
        '
        Me.txtLatestDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLatestDate.Location = New System.Drawing.Point(656, 618)
        Me.txtLatestDate.MaxLength = 50
        Me.txtLatestDate.Name = "txtLatestDate"
        Me.txtLatestDate.ReadOnly = True
        Me.txtLatestDate.Size = New System.Drawing.Size(116, 20)
        Me.txtLatestDate.TabIndex = 24
        Me.txtLatestDate.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Group Name"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Location = New System.Drawing.Point(86, 506)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(570, 1)
        Me.Label45.TabIndex = 33
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label46.Location = New System.Drawing.Point(86, 582)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(570, 1)
        Me.Label46.TabIndex = 33
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 12)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(34, 16)
        Me.Label47.TabIndex = 42
        Me.Label47.Text = "Agent"
        '
        'cboTKDaiLy
        '
        Me.cboTKDaiLy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaiLy.Location = New System.Drawing.Point(40, 8)
        Me.cboTKDaiLy.Name = "cboTKDaiLy"
        Me.cboTKDaiLy.Size = New System.Drawing.Size(198, 21)
        Me.cboTKDaiLy.TabIndex = 43
        '
        'frmMainBaoGiaTour
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 725)
        Me.Controls.Add(Me.pnlFill)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.PnlBottom)
        Me.Controls.Add(Me.PnlTop)
        Me.Name = "frmMainBaoGiaTour"
        Me.Text = "Thông tin bảng báo giá Tour"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PnlTop.ResumeLayout(False)
        Me.PnlBottom.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFill.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
