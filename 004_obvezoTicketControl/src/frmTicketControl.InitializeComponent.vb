Partial Public Class frmTicketControl
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTicketControl))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnTimKiem = New PinkieControls.ButtonXP
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.txtMaKH = New System.Windows.Forms.TextBox
        Me.cboDaily = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.btnCustView = New PinkieControls.ButtonXP
        Me.txtCustView = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtTKReceiptNBR = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtTicketNo_Find = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtUser_Sale = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkUnCheck = New System.Windows.Forms.CheckBox
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.btnUnpost = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnPost = New PinkieControls.ButtonXP
        Me.btnPostAll = New PinkieControls.ButtonXP
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtPayDate = New System.Windows.Forms.DateTimePicker
        Me.txtPayerAdd = New System.Windows.Forms.TextBox
        Me.dtPayerIDDate = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPayerID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCustomerFind = New PinkieControls.ButtonXP
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.txtReCeiptNbr = New System.Windows.Forms.TextBox
        Me.txtPayer = New System.Windows.Forms.TextBox
        Me.txtCustomerVatCode = New System.Windows.Forms.TextBox
        Me.txtCustomerCode = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtTicketFace = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label38 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtPenaltyRoe_Buy = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.txtChargeRoe_Buy = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtTaxRoe_Buy = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtVATRoe_Buy = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtPenaltyRoe = New System.Windows.Forms.TextBox
        Me.txtPenaltyCurr = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtPenalty = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtPenaltyProvider = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtChargeRoe = New System.Windows.Forms.TextBox
        Me.txtChargeCurr = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtCharge = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtChargeProvider = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtTaxRoe = New System.Windows.Forms.TextBox
        Me.txtTaxCurr = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTAX = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtTAXProvider = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCommission = New System.Windows.Forms.TextBox
        Me.txtCommPercent = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtVAT = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFareRoe = New System.Windows.Forms.TextBox
        Me.txtFareCurr = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtFareCal = New System.Windows.Forms.TextBox
        Me.txtFare = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtFareProvider = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtVATProvider = New System.Windows.Forms.TextBox
        Me.txtCommissionProvider = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVATCurr = New System.Windows.Forms.TextBox
        Me.txtVATRoe = New System.Windows.Forms.TextBox
        Me.txtFareRoe_Buy = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtNetVND = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtNetVNDPro = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.txtFFPCode = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.dtISS_Date = New System.Windows.Forms.DateTimePicker
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtSTA_PORTS = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtCust_Code = New System.Windows.Forms.TextBox
        Me.txtAGENT_CODE = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.txtRoute = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPassenger = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtTKT_Type = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTicketNo = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtConJunction = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtProviderCode = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.btnTimKiem)
        Me.GroupBox3.Controls.Add(Me.dtTuNgay)
        Me.GroupBox3.Controls.Add(Me.txtMaKH)
        Me.GroupBox3.Controls.Add(Me.cboDaily)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.dtDenNgay)
        Me.GroupBox3.Controls.Add(Me.btnCustView)
        Me.GroupBox3.Controls.Add(Me.txtCustView)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.txtTKReceiptNBR)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.txtTicketNo_Find)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.txtUser_Sale)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1016, 46)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Filter"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(184, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Cust"
        '
        'btnTimKiem
        '
        Me.btnTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTimKiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnTimKiem.DefaultScheme = True
        Me.btnTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimKiem.Hint = ""
        Me.btnTimKiem.Image = CType(resources.GetObject("btnTimKiem.Image"), System.Drawing.Image)
        Me.btnTimKiem.Location = New System.Drawing.Point(936, 14)
        Me.btnTimKiem.Name = "btnTimKiem"
        Me.btnTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTimKiem.Size = New System.Drawing.Size(72, 27)
        Me.btnTimKiem.TabIndex = 12
        Me.btnTimKiem.Text = "&Find"
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(716, 19)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.ShowCheckBox = True
        Me.dtTuNgay.Size = New System.Drawing.Size(98, 20)
        Me.dtTuNgay.TabIndex = 11
        '
        'txtMaKH
        '
        Me.txtMaKH.BackColor = System.Drawing.SystemColors.Info
        Me.txtMaKH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaKH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaKH.Location = New System.Drawing.Point(214, 19)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Size = New System.Drawing.Size(46, 20)
        Me.txtMaKH.TabIndex = 6
        Me.txtMaKH.Text = ""
        '
        'cboDaily
        '
        Me.cboDaily.BackColor = System.Drawing.SystemColors.Info
        Me.cboDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaily.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDaily.Location = New System.Drawing.Point(36, 18)
        Me.cboDaily.Name = "cboDaily"
        Me.cboDaily.Size = New System.Drawing.Size(148, 21)
        Me.cboDaily.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Agent"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(684, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "From"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(816, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "To"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(834, 19)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.ShowCheckBox = True
        Me.dtDenNgay.Size = New System.Drawing.Size(98, 20)
        Me.dtDenNgay.TabIndex = 10
        '
        'btnCustView
        '
        Me.btnCustView.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnCustView.DefaultScheme = True
        Me.btnCustView.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustView.Hint = ""
        Me.btnCustView.Location = New System.Drawing.Point(260, 18)
        Me.btnCustView.Name = "btnCustView"
        Me.btnCustView.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnCustView.Size = New System.Drawing.Size(32, 22)
        Me.btnCustView.TabIndex = 11
        Me.btnCustView.Text = "..."
        '
        'txtCustView
        '
        Me.txtCustView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustView.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustView.Location = New System.Drawing.Point(292, 19)
        Me.txtCustView.Name = "txtCustView"
        Me.txtCustView.Size = New System.Drawing.Size(114, 20)
        Me.txtCustView.TabIndex = 4
        Me.txtCustView.Text = ""
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(496, 22)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(19, 16)
        Me.Label52.TabIndex = 7
        Me.Label52.Text = "Re"
        '
        'txtTKReceiptNBR
        '
        Me.txtTKReceiptNBR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKReceiptNBR.BackColor = System.Drawing.SystemColors.Info
        Me.txtTKReceiptNBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTKReceiptNBR.Location = New System.Drawing.Point(518, 19)
        Me.txtTKReceiptNBR.MaxLength = 6
        Me.txtTKReceiptNBR.Name = "txtTKReceiptNBR"
        Me.txtTKReceiptNBR.Size = New System.Drawing.Size(46, 20)
        Me.txtTKReceiptNBR.TabIndex = 4
        Me.txtTKReceiptNBR.Text = ""
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(566, 22)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(20, 16)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Tkt"
        '
        'txtTicketNo_Find
        '
        Me.txtTicketNo_Find.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTicketNo_Find.BackColor = System.Drawing.SystemColors.Info
        Me.txtTicketNo_Find.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketNo_Find.Location = New System.Drawing.Point(588, 19)
        Me.txtTicketNo_Find.MaxLength = 13
        Me.txtTicketNo_Find.Name = "txtTicketNo_Find"
        Me.txtTicketNo_Find.Size = New System.Drawing.Size(94, 20)
        Me.txtTicketNo_Find.TabIndex = 4
        Me.txtTicketNo_Find.Text = ""
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(408, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(31, 16)
        Me.Label54.TabIndex = 7
        Me.Label54.Text = "Saler"
        '
        'txtUser_Sale
        '
        Me.txtUser_Sale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUser_Sale.BackColor = System.Drawing.SystemColors.Info
        Me.txtUser_Sale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUser_Sale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser_Sale.Location = New System.Drawing.Point(442, 19)
        Me.txtUser_Sale.MaxLength = 5
        Me.txtUser_Sale.Name = "txtUser_Sale"
        Me.txtUser_Sale.Size = New System.Drawing.Size(52, 20)
        Me.txtUser_Sale.TabIndex = 4
        Me.txtUser_Sale.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkUnCheck)
        Me.GroupBox1.Controls.Add(Me.chkAll)
        Me.GroupBox1.Controls.Add(Me.btnUnpost)
        Me.GroupBox1.Controls.Add(Me.btnThoat)
        Me.GroupBox1.Controls.Add(Me.btnPost)
        Me.GroupBox1.Controls.Add(Me.btnPostAll)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 641)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 52)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'chkUnCheck
        '
        Me.chkUnCheck.Location = New System.Drawing.Point(118, 18)
        Me.chkUnCheck.Name = "chkUnCheck"
        Me.chkUnCheck.TabIndex = 9
        Me.chkUnCheck.Text = "UnCheck All"
        '
        'chkAll
        '
        Me.chkAll.Location = New System.Drawing.Point(14, 18)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.TabIndex = 8
        Me.chkAll.Text = "Check All"
        '
        'btnUnpost
        '
        Me.btnUnpost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnpost.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnUnpost.DefaultScheme = True
        Me.btnUnpost.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnUnpost.ForeColor = System.Drawing.Color.Red
        Me.btnUnpost.Hint = ""
        Me.btnUnpost.Image = CType(resources.GetObject("btnUnpost.Image"), System.Drawing.Image)
        Me.btnUnpost.Location = New System.Drawing.Point(666, 16)
        Me.btnUnpost.Name = "btnUnpost"
        Me.btnUnpost.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnUnpost.Size = New System.Drawing.Size(122, 27)
        Me.btnUnpost.TabIndex = 7
        Me.btnUnpost.Text = "&UnPost Receipt"
        Me.btnUnpost.TextColor = System.Drawing.Color.Red
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(932, 16)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 5
        Me.btnThoat.Text = "E&xit"
        '
        'btnPost
        '
        Me.btnPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPost.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnPost.DefaultScheme = True
        Me.btnPost.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPost.Hint = ""
        Me.btnPost.Image = CType(resources.GetObject("btnPost.Image"), System.Drawing.Image)
        Me.btnPost.Location = New System.Drawing.Point(788, 16)
        Me.btnPost.Name = "btnPost"
        Me.btnPost.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnPost.Size = New System.Drawing.Size(72, 27)
        Me.btnPost.TabIndex = 1
        Me.btnPost.Text = "&Post"
        '
        'btnPostAll
        '
        Me.btnPostAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPostAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnPostAll.DefaultScheme = True
        Me.btnPostAll.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPostAll.Hint = ""
        Me.btnPostAll.Image = CType(resources.GetObject("btnPostAll.Image"), System.Drawing.Image)
        Me.btnPostAll.Location = New System.Drawing.Point(860, 16)
        Me.btnPostAll.Name = "btnPostAll"
        Me.btnPostAll.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnPostAll.Size = New System.Drawing.Size(72, 27)
        Me.btnPostAll.TabIndex = 1
        Me.btnPostAll.Text = "Post &All"
        Me.btnPostAll.TextColor = System.Drawing.Color.Red
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.dtPayDate)
        Me.GroupBox4.Controls.Add(Me.txtPayerAdd)
        Me.GroupBox4.Controls.Add(Me.dtPayerIDDate)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.txtPayerID)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.btnCustomerFind)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.cboType)
        Me.GroupBox4.Controls.Add(Me.txtUser)
        Me.GroupBox4.Controls.Add(Me.txtReCeiptNbr)
        Me.GroupBox4.Controls.Add(Me.txtPayer)
        Me.GroupBox4.Controls.Add(Me.txtCustomerVatCode)
        Me.GroupBox4.Controls.Add(Me.txtCustomerCode)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtCustomerName)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox4.Location = New System.Drawing.Point(0, 46)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1016, 78)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Receipt Listing"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(298, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "PayDate"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtPayDate
        '
        Me.dtPayDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtPayDate.CustomFormat = "dd/MM/yyyy"
        Me.dtPayDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPayDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPayDate.Location = New System.Drawing.Point(346, 28)
        Me.dtPayDate.Name = "dtPayDate"
        Me.dtPayDate.Size = New System.Drawing.Size(104, 20)
        Me.dtPayDate.TabIndex = 3
        '
        'txtPayerAdd
        '
        Me.txtPayerAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPayerAdd.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayerAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayerAdd.Location = New System.Drawing.Point(496, 52)
        Me.txtPayerAdd.Name = "txtPayerAdd"
        Me.txtPayerAdd.Size = New System.Drawing.Size(320, 20)
        Me.txtPayerAdd.TabIndex = 9
        Me.txtPayerAdd.Text = ""
        '
        'dtPayerIDDate
        '
        Me.dtPayerIDDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtPayerIDDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtPayerIDDate.CustomFormat = "dd/MM/yyyy"
        Me.dtPayerIDDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPayerIDDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPayerIDDate.Location = New System.Drawing.Point(878, 28)
        Me.dtPayerIDDate.Name = "dtPayerIDDate"
        Me.dtPayerIDDate.Size = New System.Drawing.Size(124, 20)
        Me.dtPayerIDDate.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(820, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 16)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Issue Date"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayerID
        '
        Me.txtPayerID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPayerID.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayerID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayerID.Location = New System.Drawing.Point(738, 28)
        Me.txtPayerID.MaxLength = 9
        Me.txtPayerID.Name = "txtPayerID"
        Me.txtPayerID.Size = New System.Drawing.Size(78, 20)
        Me.txtPayerID.TabIndex = 5
        Me.txtPayerID.Text = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(702, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ID No"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCustomerFind
        '
        Me.btnCustomerFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnCustomerFind.DefaultScheme = True
        Me.btnCustomerFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustomerFind.Hint = ""
        Me.btnCustomerFind.Location = New System.Drawing.Point(124, 52)
        Me.btnCustomerFind.Name = "btnCustomerFind"
        Me.btnCustomerFind.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnCustomerFind.Size = New System.Drawing.Size(36, 22)
        Me.btnCustomerFind.TabIndex = 11
        Me.btnCustomerFind.Text = "..."
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(126, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "User"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboType
        '
        Me.cboType.BackColor = System.Drawing.SystemColors.Info
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.Items.AddRange(New Object() {"S", "R", "V"})
        Me.cboType.Location = New System.Drawing.Point(260, 28)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(36, 21)
        Me.cboType.TabIndex = 2
        '
        'txtUser
        '
        Me.txtUser.BackColor = System.Drawing.SystemColors.Info
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(164, 28)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(94, 20)
        Me.txtUser.TabIndex = 1
        Me.txtUser.Text = ""
        '
        'txtReCeiptNbr
        '
        Me.txtReCeiptNbr.BackColor = System.Drawing.SystemColors.Info
        Me.txtReCeiptNbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReCeiptNbr.Location = New System.Drawing.Point(66, 26)
        Me.txtReCeiptNbr.MaxLength = 6
        Me.txtReCeiptNbr.Name = "txtReCeiptNbr"
        Me.txtReCeiptNbr.Size = New System.Drawing.Size(52, 20)
        Me.txtReCeiptNbr.TabIndex = 0
        Me.txtReCeiptNbr.Text = ""
        '
        'txtPayer
        '
        Me.txtPayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPayer.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayer.Location = New System.Drawing.Point(496, 28)
        Me.txtPayer.Name = "txtPayer"
        Me.txtPayer.Size = New System.Drawing.Size(204, 20)
        Me.txtPayer.TabIndex = 4
        Me.txtPayer.Text = ""
        '
        'txtCustomerVatCode
        '
        Me.txtCustomerVatCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomerVatCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerVatCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerVatCode.Location = New System.Drawing.Point(878, 52)
        Me.txtCustomerVatCode.Name = "txtCustomerVatCode"
        Me.txtCustomerVatCode.Size = New System.Drawing.Size(124, 20)
        Me.txtCustomerVatCode.TabIndex = 10
        Me.txtCustomerVatCode.Text = ""
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustomerCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerCode.Location = New System.Drawing.Point(66, 52)
        Me.txtCustomerCode.MaxLength = 5
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(52, 20)
        Me.txtCustomerCode.TabIndex = 7
        Me.txtCustomerCode.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(2, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Receipt Nbr"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(460, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Payer"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerName.Location = New System.Drawing.Point(164, 52)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(286, 20)
        Me.txtCustomerName.TabIndex = 8
        Me.txtCustomerName.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(470, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(24, 16)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Add"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(820, 56)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(51, 16)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "Vat Code"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(13, 54)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 16)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "Customer"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Panel2)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Controls.Add(Me.GroupBox2)
        Me.GroupBox5.Controls.Add(Me.Panel4)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox5.Location = New System.Drawing.Point(0, 124)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1016, 517)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ticket Information"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtTicketFace)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(598, 130)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(415, 384)
        Me.Panel2.TabIndex = 42
        '
        'txtTicketFace
        '
        Me.txtTicketFace.BackColor = System.Drawing.SystemColors.Info
        Me.txtTicketFace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTicketFace.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketFace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTicketFace.Location = New System.Drawing.Point(0, 20)
        Me.txtTicketFace.MaxLength = 1000
        Me.txtTicketFace.Multiline = True
        Me.txtTicketFace.Name = "txtTicketFace"
        Me.txtTicketFace.Size = New System.Drawing.Size(415, 364)
        Me.txtTicketFace.TabIndex = 3
        Me.txtTicketFace.Text = ""
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label38)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(415, 20)
        Me.Panel6.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(0, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(156, 16)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "TICKET FACE"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.txtNetVND)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.txtNetVNDPro)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(232, 130)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(366, 384)
        Me.Panel1.TabIndex = 41
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtPenaltyRoe_Buy)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.txtChargeRoe_Buy)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.txtTaxRoe_Buy)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.txtVATRoe_Buy)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.txtPenaltyRoe)
        Me.GroupBox6.Controls.Add(Me.txtPenaltyCurr)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.txtPenalty)
        Me.GroupBox6.Controls.Add(Me.Label43)
        Me.GroupBox6.Controls.Add(Me.txtPenaltyProvider)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.txtChargeRoe)
        Me.GroupBox6.Controls.Add(Me.txtChargeCurr)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.txtCharge)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.txtChargeProvider)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.txtTaxRoe)
        Me.GroupBox6.Controls.Add(Me.txtTaxCurr)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.txtTAX)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.txtTAXProvider)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.txtCommission)
        Me.GroupBox6.Controls.Add(Me.txtCommPercent)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.txtVAT)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.txtFareRoe)
        Me.GroupBox6.Controls.Add(Me.txtFareCurr)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.txtFareCal)
        Me.GroupBox6.Controls.Add(Me.txtFare)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.txtFareProvider)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.txtVATProvider)
        Me.GroupBox6.Controls.Add(Me.txtCommissionProvider)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtVATCurr)
        Me.GroupBox6.Controls.Add(Me.txtVATRoe)
        Me.GroupBox6.Controls.Add(Me.txtFareRoe_Buy)
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(366, 326)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'txtPenaltyRoe_Buy
        '
        Me.txtPenaltyRoe_Buy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenaltyRoe_Buy.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyRoe_Buy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyRoe_Buy.Location = New System.Drawing.Point(134, 302)
        Me.txtPenaltyRoe_Buy.MaxLength = 19
        Me.txtPenaltyRoe_Buy.Name = "txtPenaltyRoe_Buy"
        Me.txtPenaltyRoe_Buy.Size = New System.Drawing.Size(72, 20)
        Me.txtPenaltyRoe_Buy.TabIndex = 150
        Me.txtPenaltyRoe_Buy.Text = ""
        Me.txtPenaltyRoe_Buy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(108, 304)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(27, 16)
        Me.Label59.TabIndex = 151
        Me.Label59.Text = "BBR"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeRoe_Buy
        '
        Me.txtChargeRoe_Buy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChargeRoe_Buy.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeRoe_Buy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeRoe_Buy.Location = New System.Drawing.Point(134, 254)
        Me.txtChargeRoe_Buy.MaxLength = 19
        Me.txtChargeRoe_Buy.Name = "txtChargeRoe_Buy"
        Me.txtChargeRoe_Buy.Size = New System.Drawing.Size(72, 20)
        Me.txtChargeRoe_Buy.TabIndex = 148
        Me.txtChargeRoe_Buy.Text = ""
        Me.txtChargeRoe_Buy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(108, 256)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(27, 16)
        Me.Label58.TabIndex = 149
        Me.Label58.Text = "BBR"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxRoe_Buy
        '
        Me.txtTaxRoe_Buy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxRoe_Buy.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxRoe_Buy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRoe_Buy.Location = New System.Drawing.Point(134, 206)
        Me.txtTaxRoe_Buy.MaxLength = 19
        Me.txtTaxRoe_Buy.Name = "txtTaxRoe_Buy"
        Me.txtTaxRoe_Buy.Size = New System.Drawing.Size(72, 20)
        Me.txtTaxRoe_Buy.TabIndex = 146
        Me.txtTaxRoe_Buy.Text = ""
        Me.txtTaxRoe_Buy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(110, 208)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(27, 16)
        Me.Label57.TabIndex = 147
        Me.Label57.Text = "BBR"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVATRoe_Buy
        '
        Me.txtVATRoe_Buy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVATRoe_Buy.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATRoe_Buy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATRoe_Buy.Location = New System.Drawing.Point(134, 158)
        Me.txtVATRoe_Buy.MaxLength = 19
        Me.txtVATRoe_Buy.Name = "txtVATRoe_Buy"
        Me.txtVATRoe_Buy.Size = New System.Drawing.Size(72, 20)
        Me.txtVATRoe_Buy.TabIndex = 144
        Me.txtVATRoe_Buy.Text = ""
        Me.txtVATRoe_Buy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(106, 160)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(27, 16)
        Me.Label56.TabIndex = 145
        Me.Label56.Text = "BBR"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(23, 136)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(51, 16)
        Me.Label35.TabIndex = 143
        Me.Label35.Text = "VAT Curr"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(122, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(12, 16)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "R"
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(248, 304)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(15, 16)
        Me.Label39.TabIndex = 141
        Me.Label39.Text = "-B"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(206, 280)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(57, 16)
        Me.Label41.TabIndex = 140
        Me.Label41.Text = "Panelty(S)"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenaltyRoe
        '
        Me.txtPenaltyRoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenaltyRoe.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyRoe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyRoe.Location = New System.Drawing.Point(134, 278)
        Me.txtPenaltyRoe.MaxLength = 19
        Me.txtPenaltyRoe.Name = "txtPenaltyRoe"
        Me.txtPenaltyRoe.Size = New System.Drawing.Size(72, 20)
        Me.txtPenaltyRoe.TabIndex = 21
        Me.txtPenaltyRoe.Text = ""
        Me.txtPenaltyRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPenaltyCurr
        '
        Me.txtPenaltyCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenaltyCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPenaltyCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyCurr.Location = New System.Drawing.Point(76, 278)
        Me.txtPenaltyCurr.MaxLength = 3
        Me.txtPenaltyCurr.Name = "txtPenaltyCurr"
        Me.txtPenaltyCurr.Size = New System.Drawing.Size(44, 20)
        Me.txtPenaltyCurr.TabIndex = 20
        Me.txtPenaltyCurr.Text = ""
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(7, 280)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(67, 16)
        Me.Label42.TabIndex = 139
        Me.Label42.Text = "Penalty Curr"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenalty
        '
        Me.txtPenalty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenalty.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenalty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenalty.Location = New System.Drawing.Point(264, 278)
        Me.txtPenalty.MaxLength = 19
        Me.txtPenalty.Name = "txtPenalty"
        Me.txtPenalty.Size = New System.Drawing.Size(98, 20)
        Me.txtPenalty.TabIndex = 22
        Me.txtPenalty.Text = ""
        Me.txtPenalty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(122, 280)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(12, 16)
        Me.Label43.TabIndex = 138
        Me.Label43.Text = "R"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenaltyProvider
        '
        Me.txtPenaltyProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenaltyProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyProvider.Location = New System.Drawing.Point(264, 302)
        Me.txtPenaltyProvider.MaxLength = 19
        Me.txtPenaltyProvider.Name = "txtPenaltyProvider"
        Me.txtPenaltyProvider.Size = New System.Drawing.Size(98, 20)
        Me.txtPenaltyProvider.TabIndex = 23
        Me.txtPenaltyProvider.Text = ""
        Me.txtPenaltyProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(248, 256)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 16)
        Me.Label30.TabIndex = 137
        Me.Label30.Text = "-B"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(206, 232)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 16)
        Me.Label31.TabIndex = 136
        Me.Label31.Text = "Charge(S)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeRoe
        '
        Me.txtChargeRoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChargeRoe.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeRoe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeRoe.Location = New System.Drawing.Point(134, 230)
        Me.txtChargeRoe.MaxLength = 19
        Me.txtChargeRoe.Name = "txtChargeRoe"
        Me.txtChargeRoe.Size = New System.Drawing.Size(72, 20)
        Me.txtChargeRoe.TabIndex = 17
        Me.txtChargeRoe.Text = ""
        Me.txtChargeRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChargeCurr
        '
        Me.txtChargeCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChargeCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChargeCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeCurr.Location = New System.Drawing.Point(76, 230)
        Me.txtChargeCurr.MaxLength = 3
        Me.txtChargeCurr.Name = "txtChargeCurr"
        Me.txtChargeCurr.Size = New System.Drawing.Size(44, 20)
        Me.txtChargeCurr.TabIndex = 16
        Me.txtChargeCurr.Text = ""
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 232)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(66, 16)
        Me.Label32.TabIndex = 135
        Me.Label32.Text = "Charge Curr"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCharge
        '
        Me.txtCharge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCharge.BackColor = System.Drawing.SystemColors.Info
        Me.txtCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharge.Location = New System.Drawing.Point(264, 230)
        Me.txtCharge.MaxLength = 19
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Size = New System.Drawing.Size(98, 20)
        Me.txtCharge.TabIndex = 18
        Me.txtCharge.Text = ""
        Me.txtCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(122, 232)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(12, 16)
        Me.Label33.TabIndex = 134
        Me.Label33.Text = "R"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeProvider
        '
        Me.txtChargeProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChargeProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeProvider.Location = New System.Drawing.Point(264, 254)
        Me.txtChargeProvider.MaxLength = 19
        Me.txtChargeProvider.Name = "txtChargeProvider"
        Me.txtChargeProvider.Size = New System.Drawing.Size(98, 20)
        Me.txtChargeProvider.TabIndex = 19
        Me.txtChargeProvider.Text = ""
        Me.txtChargeProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(248, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 16)
        Me.Label26.TabIndex = 133
        Me.Label26.Text = "-B"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(224, 186)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 16)
        Me.Label27.TabIndex = 132
        Me.Label27.Text = "Tax(S)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxRoe
        '
        Me.txtTaxRoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxRoe.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxRoe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRoe.Location = New System.Drawing.Point(134, 182)
        Me.txtTaxRoe.MaxLength = 19
        Me.txtTaxRoe.Name = "txtTaxRoe"
        Me.txtTaxRoe.Size = New System.Drawing.Size(72, 20)
        Me.txtTaxRoe.TabIndex = 13
        Me.txtTaxRoe.Text = ""
        Me.txtTaxRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxCurr
        '
        Me.txtTaxCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTaxCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCurr.Location = New System.Drawing.Point(76, 182)
        Me.txtTaxCurr.MaxLength = 3
        Me.txtTaxCurr.Name = "txtTaxCurr"
        Me.txtTaxCurr.Size = New System.Drawing.Size(44, 20)
        Me.txtTaxCurr.TabIndex = 12
        Me.txtTaxCurr.Text = ""
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(26, 184)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 16)
        Me.Label28.TabIndex = 131
        Me.Label28.Text = "Tax Curr"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTAX
        '
        Me.txtTAX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTAX.BackColor = System.Drawing.SystemColors.Info
        Me.txtTAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAX.Location = New System.Drawing.Point(264, 182)
        Me.txtTAX.MaxLength = 19
        Me.txtTAX.Name = "txtTAX"
        Me.txtTAX.Size = New System.Drawing.Size(98, 20)
        Me.txtTAX.TabIndex = 14
        Me.txtTAX.Text = ""
        Me.txtTAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(122, 184)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(12, 16)
        Me.Label29.TabIndex = 130
        Me.Label29.Text = "R"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTAXProvider
        '
        Me.txtTAXProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTAXProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtTAXProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAXProvider.Location = New System.Drawing.Point(264, 206)
        Me.txtTAXProvider.MaxLength = 19
        Me.txtTAXProvider.Name = "txtTAXProvider"
        Me.txtTAXProvider.Size = New System.Drawing.Size(98, 20)
        Me.txtTAXProvider.TabIndex = 15
        Me.txtTAXProvider.Text = ""
        Me.txtTAXProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(226, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 16)
        Me.Label22.TabIndex = 129
        Me.Label22.Text = "Vat(S)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCommission
        '
        Me.txtCommission.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommission.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommission.Location = New System.Drawing.Point(264, 86)
        Me.txtCommission.MaxLength = 19
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(98, 20)
        Me.txtCommission.TabIndex = 6
        Me.txtCommission.Text = ""
        Me.txtCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCommPercent
        '
        Me.txtCommPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommPercent.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCommPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommPercent.Location = New System.Drawing.Point(76, 86)
        Me.txtCommPercent.MaxLength = 5
        Me.txtCommPercent.Name = "txtCommPercent"
        Me.txtCommPercent.Size = New System.Drawing.Size(44, 20)
        Me.txtCommPercent.TabIndex = 5
        Me.txtCommPercent.Text = ""
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(19, 88)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 16)
        Me.Label23.TabIndex = 127
        Me.Label23.Text = "Comm(%)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVAT
        '
        Me.txtVAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVAT.BackColor = System.Drawing.SystemColors.Info
        Me.txtVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVAT.Location = New System.Drawing.Point(264, 134)
        Me.txtVAT.MaxLength = 19
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.Size = New System.Drawing.Size(98, 20)
        Me.txtVAT.TabIndex = 10
        Me.txtVAT.Text = ""
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(210, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 16)
        Me.Label24.TabIndex = 125
        Me.Label24.Text = "Comm(S)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(220, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 16)
        Me.Label19.TabIndex = 123
        Me.Label19.Text = "Fare(S)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareRoe
        '
        Me.txtFareRoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFareRoe.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareRoe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareRoe.Location = New System.Drawing.Point(134, 38)
        Me.txtFareRoe.MaxLength = 19
        Me.txtFareRoe.Name = "txtFareRoe"
        Me.txtFareRoe.Size = New System.Drawing.Size(72, 20)
        Me.txtFareRoe.TabIndex = 2
        Me.txtFareRoe.Text = ""
        Me.txtFareRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFareCurr
        '
        Me.txtFareCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFareCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFareCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareCurr.Location = New System.Drawing.Point(76, 38)
        Me.txtFareCurr.MaxLength = 3
        Me.txtFareCurr.Name = "txtFareCurr"
        Me.txtFareCurr.Size = New System.Drawing.Size(44, 20)
        Me.txtFareCurr.TabIndex = 1
        Me.txtFareCurr.Text = ""
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(22, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 16)
        Me.Label17.TabIndex = 122
        Me.Label17.Text = "Fare Curr"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareCal
        '
        Me.txtFareCal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFareCal.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareCal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFareCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareCal.Location = New System.Drawing.Point(76, 12)
        Me.txtFareCal.MaxLength = 250
        Me.txtFareCal.Name = "txtFareCal"
        Me.txtFareCal.Size = New System.Drawing.Size(286, 20)
        Me.txtFareCal.TabIndex = 0
        Me.txtFareCal.Text = ""
        '
        'txtFare
        '
        Me.txtFare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFare.BackColor = System.Drawing.SystemColors.Info
        Me.txtFare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFare.Location = New System.Drawing.Point(264, 38)
        Me.txtFare.MaxLength = 19
        Me.txtFare.Name = "txtFare"
        Me.txtFare.Size = New System.Drawing.Size(98, 20)
        Me.txtFare.TabIndex = 3
        Me.txtFare.Text = ""
        Me.txtFare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(122, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 16)
        Me.Label18.TabIndex = 120
        Me.Label18.Text = "R"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(248, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(15, 16)
        Me.Label21.TabIndex = 124
        Me.Label21.Text = "-B"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareProvider
        '
        Me.txtFareProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFareProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareProvider.Location = New System.Drawing.Point(264, 62)
        Me.txtFareProvider.MaxLength = 19
        Me.txtFareProvider.Name = "txtFareProvider"
        Me.txtFareProvider.Size = New System.Drawing.Size(98, 20)
        Me.txtFareProvider.TabIndex = 4
        Me.txtFareProvider.Text = ""
        Me.txtFareProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(248, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 16)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "-B"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVATProvider
        '
        Me.txtVATProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVATProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATProvider.Location = New System.Drawing.Point(264, 158)
        Me.txtVATProvider.MaxLength = 19
        Me.txtVATProvider.Name = "txtVATProvider"
        Me.txtVATProvider.Size = New System.Drawing.Size(98, 20)
        Me.txtVATProvider.TabIndex = 11
        Me.txtVATProvider.Text = ""
        Me.txtVATProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCommissionProvider
        '
        Me.txtCommissionProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommissionProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommissionProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommissionProvider.Location = New System.Drawing.Point(264, 110)
        Me.txtCommissionProvider.MaxLength = 19
        Me.txtCommissionProvider.Name = "txtCommissionProvider"
        Me.txtCommissionProvider.Size = New System.Drawing.Size(98, 20)
        Me.txtCommissionProvider.TabIndex = 7
        Me.txtCommissionProvider.Text = ""
        Me.txtCommissionProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(248, 160)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 16)
        Me.Label25.TabIndex = 128
        Me.Label25.Text = "-B"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 16)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "Fare Basic"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVATCurr
        '
        Me.txtVATCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVATCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVATCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATCurr.Location = New System.Drawing.Point(76, 134)
        Me.txtVATCurr.MaxLength = 3
        Me.txtVATCurr.Name = "txtVATCurr"
        Me.txtVATCurr.Size = New System.Drawing.Size(44, 20)
        Me.txtVATCurr.TabIndex = 8
        Me.txtVATCurr.Text = ""
        '
        'txtVATRoe
        '
        Me.txtVATRoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVATRoe.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATRoe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATRoe.Location = New System.Drawing.Point(134, 134)
        Me.txtVATRoe.MaxLength = 19
        Me.txtVATRoe.Name = "txtVATRoe"
        Me.txtVATRoe.Size = New System.Drawing.Size(72, 20)
        Me.txtVATRoe.TabIndex = 9
        Me.txtVATRoe.Text = ""
        Me.txtVATRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFareRoe_Buy
        '
        Me.txtFareRoe_Buy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFareRoe_Buy.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareRoe_Buy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareRoe_Buy.Location = New System.Drawing.Point(134, 64)
        Me.txtFareRoe_Buy.MaxLength = 19
        Me.txtFareRoe_Buy.Name = "txtFareRoe_Buy"
        Me.txtFareRoe_Buy.Size = New System.Drawing.Size(72, 20)
        Me.txtFareRoe_Buy.TabIndex = 2
        Me.txtFareRoe_Buy.Text = ""
        Me.txtFareRoe_Buy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(107, 66)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(27, 16)
        Me.Label55.TabIndex = 120
        Me.Label55.Text = "BBR"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNetVND
        '
        Me.txtNetVND.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetVND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetVND.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetVND.Location = New System.Drawing.Point(134, 334)
        Me.txtNetVND.MaxLength = 19
        Me.txtNetVND.Name = "txtNetVND"
        Me.txtNetVND.Size = New System.Drawing.Size(226, 20)
        Me.txtNetVND.TabIndex = 0
        Me.txtNetVND.Text = ""
        Me.txtNetVND.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(68, 336)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 16)
        Me.Label49.TabIndex = 96
        Me.Label49.Text = "Net VND(S)"
        '
        'txtNetVNDPro
        '
        Me.txtNetVNDPro.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetVNDPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetVNDPro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetVNDPro.Location = New System.Drawing.Point(134, 360)
        Me.txtNetVNDPro.MaxLength = 19
        Me.txtNetVNDPro.Name = "txtNetVNDPro"
        Me.txtNetVNDPro.Size = New System.Drawing.Size(226, 20)
        Me.txtNetVNDPro.TabIndex = 1
        Me.txtNetVNDPro.Text = ""
        Me.txtNetVNDPro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(22, 364)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(109, 16)
        Me.Label50.TabIndex = 98
        Me.Label50.Text = "Net VND Provider(B)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.txtFFPCode)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.dtISS_Date)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.txtSTA_PORTS)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.txtCust_Code)
        Me.GroupBox2.Controls.Add(Me.txtAGENT_CODE)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtRemark)
        Me.GroupBox2.Controls.Add(Me.txtRoute)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtPassenger)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.txtTKT_Type)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtTicketNo)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtConJunction)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.txtProviderCode)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(232, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(781, 114)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "General Information"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(232, 56)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(29, 16)
        Me.Label60.TabIndex = 93
        Me.Label60.Text = "Card"
        '
        'txtFFPCode
        '
        Me.txtFFPCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtFFPCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFFPCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFFPCode.Location = New System.Drawing.Point(264, 54)
        Me.txtFFPCode.MaxLength = 15
        Me.txtFFPCode.Name = "txtFFPCode"
        Me.txtFFPCode.Size = New System.Drawing.Size(98, 20)
        Me.txtFFPCode.TabIndex = 94
        Me.txtFFPCode.Text = ""
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(24, 56)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(49, 16)
        Me.Label47.TabIndex = 90
        Me.Label47.Text = "ISS Date"
        '
        'dtISS_Date
        '
        Me.dtISS_Date.CustomFormat = "dd/MM/yyyy"
        Me.dtISS_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtISS_Date.Location = New System.Drawing.Point(76, 52)
        Me.dtISS_Date.Name = "dtISS_Date"
        Me.dtISS_Date.Size = New System.Drawing.Size(140, 20)
        Me.dtISS_Date.TabIndex = 91
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(214, 86)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(50, 16)
        Me.Label48.TabIndex = 89
        Me.Label48.Text = "Sta_Post"
        '
        'txtSTA_PORTS
        '
        Me.txtSTA_PORTS.BackColor = System.Drawing.SystemColors.Info
        Me.txtSTA_PORTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTA_PORTS.Location = New System.Drawing.Point(264, 84)
        Me.txtSTA_PORTS.MaxLength = 2
        Me.txtSTA_PORTS.Name = "txtSTA_PORTS"
        Me.txtSTA_PORTS.Size = New System.Drawing.Size(98, 20)
        Me.txtSTA_PORTS.TabIndex = 92
        Me.txtSTA_PORTS.Text = ""
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(124, 86)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(30, 16)
        Me.Label44.TabIndex = 87
        Me.Label44.Text = "Cust "
        '
        'txtCust_Code
        '
        Me.txtCust_Code.BackColor = System.Drawing.SystemColors.Info
        Me.txtCust_Code.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCust_Code.Location = New System.Drawing.Point(160, 84)
        Me.txtCust_Code.MaxLength = 5
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.txtCust_Code.Size = New System.Drawing.Size(56, 20)
        Me.txtCust_Code.TabIndex = 88
        Me.txtCust_Code.Text = ""
        '
        'txtAGENT_CODE
        '
        Me.txtAGENT_CODE.BackColor = System.Drawing.SystemColors.Info
        Me.txtAGENT_CODE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAGENT_CODE.Location = New System.Drawing.Point(76, 84)
        Me.txtAGENT_CODE.MaxLength = 3
        Me.txtAGENT_CODE.Name = "txtAGENT_CODE"
        Me.txtAGENT_CODE.Size = New System.Drawing.Size(44, 20)
        Me.txtAGENT_CODE.TabIndex = 85
        Me.txtAGENT_CODE.Text = ""
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(36, 86)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(37, 16)
        Me.Label46.TabIndex = 86
        Me.Label46.Text = "Agent "
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(382, 84)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(44, 16)
        Me.Label34.TabIndex = 84
        Me.Label34.Text = "Remark"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemark.BackColor = System.Drawing.SystemColors.Info
        Me.txtRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.Location = New System.Drawing.Point(428, 82)
        Me.txtRemark.MaxLength = 100
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(338, 20)
        Me.txtRemark.TabIndex = 27
        Me.txtRemark.Text = ""
        '
        'txtRoute
        '
        Me.txtRoute.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoute.BackColor = System.Drawing.SystemColors.Info
        Me.txtRoute.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRoute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoute.Location = New System.Drawing.Point(428, 52)
        Me.txtRoute.MaxLength = 200
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.Size = New System.Drawing.Size(338, 20)
        Me.txtRoute.TabIndex = 2
        Me.txtRoute.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(392, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 16)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "Route"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassenger
        '
        Me.txtPassenger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassenger.BackColor = System.Drawing.SystemColors.Info
        Me.txtPassenger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassenger.Location = New System.Drawing.Point(428, 22)
        Me.txtPassenger.MaxLength = 30
        Me.txtPassenger.Name = "txtPassenger"
        Me.txtPassenger.Size = New System.Drawing.Size(196, 20)
        Me.txtPassenger.TabIndex = 4
        Me.txtPassenger.Text = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(366, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 16)
        Me.Label45.TabIndex = 45
        Me.Label45.Text = "PAX.Name"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTKT_Type
        '
        Me.txtTKT_Type.BackColor = System.Drawing.SystemColors.Info
        Me.txtTKT_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTKT_Type.Location = New System.Drawing.Point(264, 22)
        Me.txtTKT_Type.MaxLength = 1
        Me.txtTKT_Type.Name = "txtTKT_Type"
        Me.txtTKT_Type.Size = New System.Drawing.Size(26, 20)
        Me.txtTKT_Type.TabIndex = 1
        Me.txtTKT_Type.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(232, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 16)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "Type"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTicketNo
        '
        Me.txtTicketNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtTicketNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketNo.Location = New System.Drawing.Point(76, 22)
        Me.txtTicketNo.MaxLength = 13
        Me.txtTicketNo.Name = "txtTicketNo"
        Me.txtTicketNo.Size = New System.Drawing.Size(140, 20)
        Me.txtTicketNo.TabIndex = 0
        Me.txtTicketNo.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(26, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 16)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "TKT Nbr"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtConJunction
        '
        Me.txtConJunction.BackColor = System.Drawing.SystemColors.Info
        Me.txtConJunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConJunction.Location = New System.Drawing.Point(324, 22)
        Me.txtConJunction.MaxLength = 5
        Me.txtConJunction.Name = "txtConJunction"
        Me.txtConJunction.Size = New System.Drawing.Size(38, 20)
        Me.txtConJunction.TabIndex = 29
        Me.txtConJunction.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(294, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 16)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Conj"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(628, 24)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(80, 16)
        Me.Label51.TabIndex = 45
        Me.Label51.Text = "Provider_Code"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProviderCode
        '
        Me.txtProviderCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProviderCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtProviderCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProviderCode.Location = New System.Drawing.Point(710, 22)
        Me.txtProviderCode.MaxLength = 5
        Me.txtProviderCode.Name = "txtProviderCode"
        Me.txtProviderCode.Size = New System.Drawing.Size(56, 20)
        Me.txtProviderCode.TabIndex = 10
        Me.txtProviderCode.Text = ""
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.fps)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(229, 498)
        Me.Panel4.TabIndex = 37
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(225, 494)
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
        'frmTicketControl
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 693)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "frmTicketControl"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kiểm soát Audit Coupons"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
