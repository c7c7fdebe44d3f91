Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReceipts))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dtDatePost = New System.Windows.Forms.DateTimePicker
        Me.txtSTAPost = New System.Windows.Forms.TextBox
        Me.cboAgent = New System.Windows.Forms.ComboBox
        Me.dtIssueDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtUserPost = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboInvOption = New System.Windows.Forms.ComboBox
        Me.btnCreateInvoices = New PinkieControls.ButtonXP
        Me.chkKhachNo = New System.Windows.Forms.CheckBox
        Me.cboPrintType = New System.Windows.Forms.ComboBox
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnMoi = New PinkieControls.ButtonXP
        Me.btnPrint = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnCalculation = New PinkieControls.ButtonXP
        Me.btnPost = New PinkieControls.ButtonXP
        Me.btnFind = New PinkieControls.ButtonXP
        Me.btnPrintSO = New PinkieControls.ButtonXP
        Me.chkPrintAll = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtPayDate = New System.Windows.Forms.DateTimePicker
        Me.fpsReceipt = New FarPoint.Win.Spread.FpSpread
        Me.fpsReceipt_Sheet1 = New FarPoint.Win.Spread.SheetView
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
        Me.lblNetVND = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btnAddTicket = New PinkieControls.ButtonXP
        Me.txtTicketNoProcess = New System.Windows.Forms.TextBox
        Me.btnFace = New PinkieControls.ButtonXP
        Me.btnGAB = New PinkieControls.ButtonXP
        Me.btnManual = New PinkieControls.ButtonXP
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtCommAmountCustomer = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtTaxCustomer = New System.Windows.Forms.TextBox
        Me.btnFindProvider = New PinkieControls.ButtonXP
        Me.txtProviderCode = New System.Windows.Forms.TextBox
        Me.txtProviderName = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtPenaltyBSR = New System.Windows.Forms.TextBox
        Me.txtPenaltyCurr = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtPenalty = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtPenaltyProvider = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtChargeBSR = New System.Windows.Forms.TextBox
        Me.txtChargeCurr = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtCharge = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtChargeProvider = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtTaxBSR = New System.Windows.Forms.TextBox
        Me.txtTaxCurr = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTAX = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtTAXProvider = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCommAmount = New System.Windows.Forms.TextBox
        Me.txtCommPercent = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtVAT = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFareBSR = New System.Windows.Forms.TextBox
        Me.txtFareCurr = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTicketNo = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtConJunction = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtQuantity = New System.Windows.Forms.TextBox
        Me.txtRoute = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtFareBasic = New System.Windows.Forms.TextBox
        Me.txtFare = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtFareBuyer = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtFareProvider = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtVATProvider = New System.Windows.Forms.TextBox
        Me.txtCommAmountProvider = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtPassenger = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.lblCardNumber = New System.Windows.Forms.Label
        Me.txtCardNumber = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtFareBBR = New System.Windows.Forms.TextBox
        Me.txtTaxBBR = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtChargeBBR = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtPenaltyBBR = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chkPrintCommission = New System.Windows.Forms.CheckBox
        Me.btnRevTicket = New PinkieControls.ButtonXP
        Me.fpsTicket = New FarPoint.Win.Spread.FpSpread
        Me.fpsTicket_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnSaveTicket = New PinkieControls.ButtonXP
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.fpsPayment = New FarPoint.Win.Spread.FpSpread
        Me.fpsPayment_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.lblSaleOff = New System.Windows.Forms.Label
        Me.lblTotalSale = New System.Windows.Forms.Label
        Me.lblTotalBuy = New System.Windows.Forms.Label
        Me.lblTotalCustomer = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.fpsReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsReceipt_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.fpsTicket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsTicket_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.fpsPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsPayment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dtDatePost)
        Me.GroupBox3.Controls.Add(Me.txtSTAPost)
        Me.GroupBox3.Controls.Add(Me.cboAgent)
        Me.GroupBox3.Controls.Add(Me.dtIssueDate)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtUserPost)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1016, 46)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Issuing date Listing"
        '
        'dtDatePost
        '
        Me.dtDatePost.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtDatePost.CustomFormat = "dd/MM/yyyy"
        Me.dtDatePost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDatePost.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDatePost.Location = New System.Drawing.Point(720, 18)
        Me.dtDatePost.Name = "dtDatePost"
        Me.dtDatePost.Size = New System.Drawing.Size(96, 20)
        Me.dtDatePost.TabIndex = 3
        '
        'txtSTAPost
        '
        Me.txtSTAPost.BackColor = System.Drawing.SystemColors.Info
        Me.txtSTAPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTAPost.Location = New System.Drawing.Point(600, 18)
        Me.txtSTAPost.Name = "txtSTAPost"
        Me.txtSTAPost.Size = New System.Drawing.Size(38, 20)
        Me.txtSTAPost.TabIndex = 2
        Me.txtSTAPost.Text = ""
        '
        'cboAgent
        '
        Me.cboAgent.BackColor = System.Drawing.SystemColors.Info
        Me.cboAgent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAgent.Location = New System.Drawing.Point(200, 16)
        Me.cboAgent.Name = "cboAgent"
        Me.cboAgent.Size = New System.Drawing.Size(328, 21)
        Me.cboAgent.TabIndex = 1
        '
        'dtIssueDate
        '
        Me.dtIssueDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtIssueDate.CustomFormat = "dd/MM/yyyy"
        Me.dtIssueDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtIssueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtIssueDate.Location = New System.Drawing.Point(42, 18)
        Me.dtIssueDate.Name = "dtIssueDate"
        Me.dtIssueDate.Size = New System.Drawing.Size(96, 20)
        Me.dtIssueDate.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(164, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Agent"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(536, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Status Post"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUserPost
        '
        Me.txtUserPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserPost.BackColor = System.Drawing.SystemColors.Info
        Me.txtUserPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserPost.Location = New System.Drawing.Point(888, 18)
        Me.txtUserPost.Name = "txtUserPost"
        Me.txtUserPost.Size = New System.Drawing.Size(120, 20)
        Me.txtUserPost.TabIndex = 4
        Me.txtUserPost.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(832, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "User Post"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(664, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Date Post"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboInvOption)
        Me.GroupBox1.Controls.Add(Me.btnCreateInvoices)
        Me.GroupBox1.Controls.Add(Me.chkKhachNo)
        Me.GroupBox1.Controls.Add(Me.cboPrintType)
        Me.GroupBox1.Controls.Add(Me.btnXoa)
        Me.GroupBox1.Controls.Add(Me.btnThoat)
        Me.GroupBox1.Controls.Add(Me.btnGhi)
        Me.GroupBox1.Controls.Add(Me.btnMoi)
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.btnHuy)
        Me.GroupBox1.Controls.Add(Me.btnSua)
        Me.GroupBox1.Controls.Add(Me.btnCalculation)
        Me.GroupBox1.Controls.Add(Me.btnPost)
        Me.GroupBox1.Controls.Add(Me.btnFind)
        Me.GroupBox1.Controls.Add(Me.btnPrintSO)
        Me.GroupBox1.Controls.Add(Me.chkPrintAll)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 641)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 52)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'cboInvOption
        '
        Me.cboInvOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboInvOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvOption.Items.AddRange(New Object() {"For Agent", "For Buyer", "For Provider"})
        Me.cboInvOption.Location = New System.Drawing.Point(408, 22)
        Me.cboInvOption.Name = "cboInvOption"
        Me.cboInvOption.Size = New System.Drawing.Size(100, 21)
        Me.cboInvOption.TabIndex = 10
        '
        'btnCreateInvoices
        '
        Me.btnCreateInvoices.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateInvoices.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnCreateInvoices.DefaultScheme = True
        Me.btnCreateInvoices.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCreateInvoices.Hint = ""
        Me.btnCreateInvoices.Image = CType(resources.GetObject("btnCreateInvoices.Image"), System.Drawing.Image)
        Me.btnCreateInvoices.Location = New System.Drawing.Point(510, 18)
        Me.btnCreateInvoices.Name = "btnCreateInvoices"
        Me.btnCreateInvoices.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnCreateInvoices.Size = New System.Drawing.Size(54, 27)
        Me.btnCreateInvoices.TabIndex = 9
        Me.btnCreateInvoices.Text = "&Inv"
        '
        'chkKhachNo
        '
        Me.chkKhachNo.ForeColor = System.Drawing.Color.Red
        Me.chkKhachNo.Location = New System.Drawing.Point(186, 26)
        Me.chkKhachNo.Name = "chkKhachNo"
        Me.chkKhachNo.Size = New System.Drawing.Size(50, 16)
        Me.chkKhachNo.TabIndex = 8
        Me.chkKhachNo.Text = "Debit"
        '
        'cboPrintType
        '
        Me.cboPrintType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboPrintType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrintType.Items.AddRange(New Object() {"For Agent", "For Buyer", "For Provider"})
        Me.cboPrintType.Location = New System.Drawing.Point(6, 22)
        Me.cboPrintType.Name = "cboPrintType"
        Me.cboPrintType.Size = New System.Drawing.Size(90, 21)
        Me.cboPrintType.TabIndex = 0
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(884, 18)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnXoa.Size = New System.Drawing.Size(68, 27)
        Me.btnXoa.TabIndex = 7
        Me.btnXoa.Text = "&Delete"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(952, 18)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(58, 27)
        Me.btnThoat.TabIndex = 5
        Me.btnThoat.Text = "E&xit"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(688, 18)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnGhi.Size = New System.Drawing.Size(66, 27)
        Me.btnGhi.TabIndex = 3
        Me.btnGhi.Text = "&Save"
        '
        'btnMoi
        '
        Me.btnMoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnMoi.DefaultScheme = True
        Me.btnMoi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMoi.Hint = ""
        Me.btnMoi.Image = CType(resources.GetObject("btnMoi.Image"), System.Drawing.Image)
        Me.btnMoi.Location = New System.Drawing.Point(628, 18)
        Me.btnMoi.Name = "btnMoi"
        Me.btnMoi.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnMoi.Size = New System.Drawing.Size(60, 27)
        Me.btnMoi.TabIndex = 2
        Me.btnMoi.Text = "&New"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnPrint.DefaultScheme = True
        Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPrint.Hint = ""
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(98, 18)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnPrint.Size = New System.Drawing.Size(58, 27)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "&Print"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(754, 18)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 4
        Me.btnHuy.Text = "&Cancel"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(826, 18)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnSua.Size = New System.Drawing.Size(58, 27)
        Me.btnSua.TabIndex = 6
        Me.btnSua.Text = "&Edit"
        '
        'btnCalculation
        '
        Me.btnCalculation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalculation.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnCalculation.DefaultScheme = True
        Me.btnCalculation.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCalculation.Hint = ""
        Me.btnCalculation.Image = CType(resources.GetObject("btnCalculation.Image"), System.Drawing.Image)
        Me.btnCalculation.Location = New System.Drawing.Point(564, 18)
        Me.btnCalculation.Name = "btnCalculation"
        Me.btnCalculation.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnCalculation.Size = New System.Drawing.Size(58, 27)
        Me.btnCalculation.TabIndex = 2
        Me.btnCalculation.Text = "C&alc"
        '
        'btnPost
        '
        Me.btnPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPost.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnPost.DefaultScheme = True
        Me.btnPost.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPost.Hint = ""
        Me.btnPost.Image = CType(resources.GetObject("btnPost.Image"), System.Drawing.Image)
        Me.btnPost.Location = New System.Drawing.Point(286, 18)
        Me.btnPost.Name = "btnPost"
        Me.btnPost.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnPost.Size = New System.Drawing.Size(62, 27)
        Me.btnPost.TabIndex = 1
        Me.btnPost.Text = "P&ost"
        Me.btnPost.TextColor = System.Drawing.Color.Red
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(348, 18)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnFind.Size = New System.Drawing.Size(58, 27)
        Me.btnFind.TabIndex = 1
        Me.btnFind.Text = "&Find"
        Me.btnFind.TextColor = System.Drawing.Color.Black
        '
        'btnPrintSO
        '
        Me.btnPrintSO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrintSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnPrintSO.DefaultScheme = True
        Me.btnPrintSO.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPrintSO.Hint = ""
        Me.btnPrintSO.Location = New System.Drawing.Point(156, 18)
        Me.btnPrintSO.Name = "btnPrintSO"
        Me.btnPrintSO.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnPrintSO.Size = New System.Drawing.Size(28, 27)
        Me.btnPrintSO.TabIndex = 1
        Me.btnPrintSO.Text = "S&O"
        '
        'chkPrintAll
        '
        Me.chkPrintAll.ForeColor = System.Drawing.Color.Blue
        Me.chkPrintAll.Location = New System.Drawing.Point(236, 26)
        Me.chkPrintAll.Name = "chkPrintAll"
        Me.chkPrintAll.Size = New System.Drawing.Size(36, 16)
        Me.chkPrintAll.TabIndex = 8
        Me.chkPrintAll.Text = "All"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.dtPayDate)
        Me.GroupBox4.Controls.Add(Me.fpsReceipt)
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
        Me.GroupBox4.Size = New System.Drawing.Size(1016, 70)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Receipt Listing"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(420, 18)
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
        Me.dtPayDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPayDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPayDate.Location = New System.Drawing.Point(470, 16)
        Me.dtPayDate.Name = "dtPayDate"
        Me.dtPayDate.Size = New System.Drawing.Size(94, 20)
        Me.dtPayDate.TabIndex = 3
        '
        'fpsReceipt
        '
        Me.fpsReceipt.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.fpsReceipt.Dock = System.Windows.Forms.DockStyle.Left
        Me.fpsReceipt.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpsReceipt.Location = New System.Drawing.Point(3, 16)
        Me.fpsReceipt.Name = "fpsReceipt"
        Me.fpsReceipt.Sheets.Add(Me.fpsReceipt_Sheet1)
        Me.fpsReceipt.Size = New System.Drawing.Size(133, 51)
        Me.fpsReceipt.TabIndex = 0
        '
        'fpsReceipt_Sheet1
        '
        Me.fpsReceipt_Sheet1.ActiveSkin = CType(resources.GetObject("fpsReceipt_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsReceipt_Sheet1.DataAutoCellTypes = False
        Me.fpsReceipt_Sheet1.DataAutoHeadings = False
        Me.fpsReceipt_Sheet1.DataAutoSizeColumns = False
        Me.fpsReceipt_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsReceipt_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsReceipt_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsReceipt_Sheet1.Models = CType(resources.GetObject("fpsReceipt_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsReceipt_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsReceipt_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fpsReceipt_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsReceipt_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsReceipt_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsReceipt_Sheet1.SheetName = "Sheet1"
        Me.fpsReceipt_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsReceipt_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'txtPayerAdd
        '
        Me.txtPayerAdd.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayerAdd.Location = New System.Drawing.Point(600, 42)
        Me.txtPayerAdd.Name = "txtPayerAdd"
        Me.txtPayerAdd.Size = New System.Drawing.Size(242, 20)
        Me.txtPayerAdd.TabIndex = 9
        Me.txtPayerAdd.Text = ""
        '
        'dtPayerIDDate
        '
        Me.dtPayerIDDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtPayerIDDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtPayerIDDate.CustomFormat = "dd/MM/yyyy"
        Me.dtPayerIDDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPayerIDDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPayerIDDate.Location = New System.Drawing.Point(892, 16)
        Me.dtPayerIDDate.Name = "dtPayerIDDate"
        Me.dtPayerIDDate.Size = New System.Drawing.Size(114, 20)
        Me.dtPayerIDDate.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(862, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 16)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Date"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayerID
        '
        Me.txtPayerID.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayerID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayerID.Location = New System.Drawing.Point(762, 16)
        Me.txtPayerID.MaxLength = 9
        Me.txtPayerID.Name = "txtPayerID"
        Me.txtPayerID.Size = New System.Drawing.Size(78, 20)
        Me.txtPayerID.TabIndex = 7
        Me.txtPayerID.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(744, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCustomerFind
        '
        Me.btnCustomerFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnCustomerFind.DefaultScheme = True
        Me.btnCustomerFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustomerFind.Hint = ""
        Me.btnCustomerFind.Location = New System.Drawing.Point(254, 40)
        Me.btnCustomerFind.Name = "btnCustomerFind"
        Me.btnCustomerFind.Scheme = PinkieControls.ButtonXP.Schemes.Gray
        Me.btnCustomerFind.Size = New System.Drawing.Size(32, 22)
        Me.btnCustomerFind.TabIndex = 11
        Me.btnCustomerFind.Text = "..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(254, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Saler"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboType
        '
        Me.cboType.BackColor = System.Drawing.SystemColors.Info
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.Items.AddRange(New Object() {"S", "R", "V"})
        Me.cboType.Location = New System.Drawing.Point(384, 16)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(36, 21)
        Me.cboType.TabIndex = 2
        '
        'txtUser
        '
        Me.txtUser.BackColor = System.Drawing.SystemColors.Info
        Me.txtUser.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(288, 16)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(94, 20)
        Me.txtUser.TabIndex = 1
        Me.txtUser.Text = ""
        '
        'txtReCeiptNbr
        '
        Me.txtReCeiptNbr.BackColor = System.Drawing.SystemColors.Info
        Me.txtReCeiptNbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReCeiptNbr.Location = New System.Drawing.Point(200, 16)
        Me.txtReCeiptNbr.MaxLength = 6
        Me.txtReCeiptNbr.Name = "txtReCeiptNbr"
        Me.txtReCeiptNbr.Size = New System.Drawing.Size(52, 20)
        Me.txtReCeiptNbr.TabIndex = 0
        Me.txtReCeiptNbr.Text = ""
        '
        'txtPayer
        '
        Me.txtPayer.BackColor = System.Drawing.SystemColors.Info
        Me.txtPayer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayer.Location = New System.Drawing.Point(600, 16)
        Me.txtPayer.Name = "txtPayer"
        Me.txtPayer.Size = New System.Drawing.Size(140, 20)
        Me.txtPayer.TabIndex = 6
        Me.txtPayer.Text = ""
        '
        'txtCustomerVatCode
        '
        Me.txtCustomerVatCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomerVatCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerVatCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerVatCode.Location = New System.Drawing.Point(892, 42)
        Me.txtCustomerVatCode.Name = "txtCustomerVatCode"
        Me.txtCustomerVatCode.Size = New System.Drawing.Size(114, 20)
        Me.txtCustomerVatCode.TabIndex = 10
        Me.txtCustomerVatCode.Text = ""
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustomerCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerCode.Location = New System.Drawing.Point(200, 42)
        Me.txtCustomerCode.MaxLength = 5
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(52, 20)
        Me.txtCustomerCode.TabIndex = 4
        Me.txtCustomerCode.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(134, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Receipt Nbr"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(564, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Payer"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerName.Location = New System.Drawing.Point(288, 42)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(276, 20)
        Me.txtCustomerName.TabIndex = 5
        Me.txtCustomerName.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(574, 46)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(24, 16)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Add"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(844, 46)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(48, 16)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "VatCode"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(145, 44)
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
        Me.GroupBox5.Controls.Add(Me.Panel4)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox5.Location = New System.Drawing.Point(0, 116)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1016, 406)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ticket Information"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtTicketFace)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(556, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(457, 387)
        Me.Panel2.TabIndex = 39
        '
        'txtTicketFace
        '
        Me.txtTicketFace.BackColor = System.Drawing.SystemColors.Info
        Me.txtTicketFace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTicketFace.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketFace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTicketFace.Location = New System.Drawing.Point(0, 26)
        Me.txtTicketFace.Multiline = True
        Me.txtTicketFace.Name = "txtTicketFace"
        Me.txtTicketFace.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTicketFace.Size = New System.Drawing.Size(457, 321)
        Me.txtTicketFace.TabIndex = 3
        Me.txtTicketFace.Text = ""
        Me.txtTicketFace.WordWrap = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.lblNetVND)
        Me.Panel6.Controls.Add(Me.Label38)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(457, 26)
        Me.Panel6.TabIndex = 1
        '
        'lblNetVND
        '
        Me.lblNetVND.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNetVND.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetVND.Location = New System.Drawing.Point(106, 0)
        Me.lblNetVND.Name = "lblNetVND"
        Me.lblNetVND.Size = New System.Drawing.Size(347, 22)
        Me.lblNetVND.TabIndex = 1
        Me.lblNetVND.Text = "Net VND: "
        Me.lblNetVND.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(0, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(106, 22)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "TICKET FACE"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.btnAddTicket)
        Me.Panel5.Controls.Add(Me.txtTicketNoProcess)
        Me.Panel5.Controls.Add(Me.btnFace)
        Me.Panel5.Controls.Add(Me.btnGAB)
        Me.Panel5.Controls.Add(Me.btnManual)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 347)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(457, 40)
        Me.Panel5.TabIndex = 0
        '
        'btnAddTicket
        '
        Me.btnAddTicket.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddTicket.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnAddTicket.DefaultScheme = True
        Me.btnAddTicket.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAddTicket.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddTicket.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddTicket.Hint = ""
        Me.btnAddTicket.Image = CType(resources.GetObject("btnAddTicket.Image"), System.Drawing.Image)
        Me.btnAddTicket.Location = New System.Drawing.Point(4, 5)
        Me.btnAddTicket.Name = "btnAddTicket"
        Me.btnAddTicket.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnAddTicket.Size = New System.Drawing.Size(76, 27)
        Me.btnAddTicket.TabIndex = 5
        Me.btnAddTicket.Text = "&1. ADD"
        Me.btnAddTicket.TextColor = System.Drawing.Color.Black
        '
        'txtTicketNoProcess
        '
        Me.txtTicketNoProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTicketNoProcess.BackColor = System.Drawing.SystemColors.ControlText
        Me.txtTicketNoProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketNoProcess.ForeColor = System.Drawing.Color.Lime
        Me.txtTicketNoProcess.Location = New System.Drawing.Point(84, 4)
        Me.txtTicketNoProcess.MaxLength = 13
        Me.txtTicketNoProcess.Name = "txtTicketNoProcess"
        Me.txtTicketNoProcess.Size = New System.Drawing.Size(152, 29)
        Me.txtTicketNoProcess.TabIndex = 1
        Me.txtTicketNoProcess.Text = ""
        Me.txtTicketNoProcess.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnFace
        '
        Me.btnFace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFace.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnFace.DefaultScheme = True
        Me.btnFace.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFace.Hint = ""
        Me.btnFace.Location = New System.Drawing.Point(310, 4)
        Me.btnFace.Name = "btnFace"
        Me.btnFace.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnFace.Size = New System.Drawing.Size(70, 27)
        Me.btnFace.TabIndex = 3
        Me.btnFace.Text = "&3. Face"
        Me.btnFace.TextColor = System.Drawing.Color.Blue
        '
        'btnGAB
        '
        Me.btnGAB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGAB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnGAB.DefaultScheme = True
        Me.btnGAB.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGAB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGAB.Hint = ""
        Me.btnGAB.Location = New System.Drawing.Point(240, 4)
        Me.btnGAB.Name = "btnGAB"
        Me.btnGAB.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnGAB.Size = New System.Drawing.Size(70, 27)
        Me.btnGAB.TabIndex = 2
        Me.btnGAB.Text = "&2. Auto"
        Me.btnGAB.TextColor = System.Drawing.Color.Red
        '
        'btnManual
        '
        Me.btnManual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnManual.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnManual.DefaultScheme = True
        Me.btnManual.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManual.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnManual.Hint = ""
        Me.btnManual.Location = New System.Drawing.Point(380, 4)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnManual.Size = New System.Drawing.Size(70, 27)
        Me.btnManual.TabIndex = 4
        Me.btnManual.Text = "&4. Manual"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.txtCommAmountCustomer)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.txtTaxCustomer)
        Me.Panel1.Controls.Add(Me.btnFindProvider)
        Me.Panel1.Controls.Add(Me.txtProviderCode)
        Me.Panel1.Controls.Add(Me.txtProviderName)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.txtPenaltyBSR)
        Me.Panel1.Controls.Add(Me.txtPenaltyCurr)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.txtPenalty)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.txtPenaltyProvider)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.txtWeight)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.txtRemark)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.txtChargeBSR)
        Me.Panel1.Controls.Add(Me.txtChargeCurr)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.txtCharge)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.txtChargeProvider)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.txtTaxBSR)
        Me.Panel1.Controls.Add(Me.txtTaxCurr)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.txtTAX)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.txtTAXProvider)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.txtCommAmount)
        Me.Panel1.Controls.Add(Me.txtCommPercent)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.txtVAT)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtFareBSR)
        Me.Panel1.Controls.Add(Me.txtFareCurr)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtTicketNo)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtConJunction)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtQuantity)
        Me.Panel1.Controls.Add(Me.txtRoute)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtFareBasic)
        Me.Panel1.Controls.Add(Me.txtFare)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtFareBuyer)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txtFareProvider)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtVATProvider)
        Me.Panel1.Controls.Add(Me.txtCommAmountProvider)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.txtPassenger)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.lblCardNumber)
        Me.Panel1.Controls.Add(Me.txtCardNumber)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.txtFareBBR)
        Me.Panel1.Controls.Add(Me.txtTaxBBR)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.txtChargeBBR)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.txtPenaltyBBR)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(138, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(418, 387)
        Me.Panel1.TabIndex = 38
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Location = New System.Drawing.Point(288, 366)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(53, 16)
        Me.Label51.TabIndex = 101
        Me.Label51.Text = "Comm(C)"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCommAmountCustomer
        '
        Me.txtCommAmountCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCommAmountCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommAmountCustomer.ForeColor = System.Drawing.Color.Red
        Me.txtCommAmountCustomer.Location = New System.Drawing.Point(342, 364)
        Me.txtCommAmountCustomer.Name = "txtCommAmountCustomer"
        Me.txtCommAmountCustomer.Size = New System.Drawing.Size(70, 20)
        Me.txtCommAmountCustomer.TabIndex = 38
        Me.txtCommAmountCustomer.Text = ""
        Me.txtCommAmountCustomer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Red
        Me.Label44.Location = New System.Drawing.Point(158, 366)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(39, 16)
        Me.Label44.TabIndex = 99
        Me.Label44.Text = "Tax(C)"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxCustomer
        '
        Me.txtTaxCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTaxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCustomer.ForeColor = System.Drawing.Color.Red
        Me.txtTaxCustomer.Location = New System.Drawing.Point(198, 364)
        Me.txtTaxCustomer.Name = "txtTaxCustomer"
        Me.txtTaxCustomer.Size = New System.Drawing.Size(90, 20)
        Me.txtTaxCustomer.TabIndex = 37
        Me.txtTaxCustomer.Text = ""
        Me.txtTaxCustomer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnFindProvider
        '
        Me.btnFindProvider.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnFindProvider.DefaultScheme = True
        Me.btnFindProvider.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFindProvider.Hint = ""
        Me.btnFindProvider.Location = New System.Drawing.Point(116, 22)
        Me.btnFindProvider.Name = "btnFindProvider"
        Me.btnFindProvider.Scheme = PinkieControls.ButtonXP.Schemes.Gray
        Me.btnFindProvider.Size = New System.Drawing.Size(32, 22)
        Me.btnFindProvider.TabIndex = 97
        Me.btnFindProvider.Text = "..."
        '
        'txtProviderCode
        '
        Me.txtProviderCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtProviderCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProviderCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProviderCode.Location = New System.Drawing.Point(62, 24)
        Me.txtProviderCode.MaxLength = 5
        Me.txtProviderCode.Name = "txtProviderCode"
        Me.txtProviderCode.Size = New System.Drawing.Size(52, 20)
        Me.txtProviderCode.TabIndex = 4
        Me.txtProviderCode.Text = ""
        '
        'txtProviderName
        '
        Me.txtProviderName.BackColor = System.Drawing.SystemColors.Info
        Me.txtProviderName.Location = New System.Drawing.Point(150, 24)
        Me.txtProviderName.Name = "txtProviderName"
        Me.txtProviderName.Size = New System.Drawing.Size(262, 20)
        Me.txtProviderName.TabIndex = 5
        Me.txtProviderName.Text = ""
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(13, 26)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(46, 16)
        Me.Label50.TabIndex = 94
        Me.Label50.Text = "Provider"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(269, 314)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(15, 16)
        Me.Label39.TabIndex = 93
        Me.Label39.Text = "-B"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(245, 292)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(39, 16)
        Me.Label41.TabIndex = 92
        Me.Label41.Text = "Amt(S)"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenaltyBSR
        '
        Me.txtPenaltyBSR.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyBSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyBSR.Location = New System.Drawing.Point(144, 288)
        Me.txtPenaltyBSR.Name = "txtPenaltyBSR"
        Me.txtPenaltyBSR.Size = New System.Drawing.Size(72, 20)
        Me.txtPenaltyBSR.TabIndex = 30
        Me.txtPenaltyBSR.Text = ""
        Me.txtPenaltyBSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPenaltyCurr
        '
        Me.txtPenaltyCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPenaltyCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyCurr.Location = New System.Drawing.Point(62, 288)
        Me.txtPenaltyCurr.Name = "txtPenaltyCurr"
        Me.txtPenaltyCurr.Size = New System.Drawing.Size(38, 20)
        Me.txtPenaltyCurr.TabIndex = 29
        Me.txtPenaltyCurr.Text = ""
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(17, 294)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(42, 16)
        Me.Label42.TabIndex = 90
        Me.Label42.Text = "Penalty"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenalty
        '
        Me.txtPenalty.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenalty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenalty.Location = New System.Drawing.Point(286, 288)
        Me.txtPenalty.Name = "txtPenalty"
        Me.txtPenalty.Size = New System.Drawing.Size(126, 20)
        Me.txtPenalty.TabIndex = 31
        Me.txtPenalty.Text = ""
        Me.txtPenalty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(107, 292)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(34, 16)
        Me.Label43.TabIndex = 89
        Me.Label43.Text = "B.S.R"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenaltyProvider
        '
        Me.txtPenaltyProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyProvider.Location = New System.Drawing.Point(286, 312)
        Me.txtPenaltyProvider.Name = "txtPenaltyProvider"
        Me.txtPenaltyProvider.Size = New System.Drawing.Size(126, 20)
        Me.txtPenaltyProvider.TabIndex = 33
        Me.txtPenaltyProvider.Text = ""
        Me.txtPenaltyProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(97, 340)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(44, 16)
        Me.Label34.TabIndex = 84
        Me.Label34.Text = "Remark"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWeight
        '
        Me.txtWeight.BackColor = System.Drawing.SystemColors.Info
        Me.txtWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeight.Location = New System.Drawing.Point(62, 336)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(38, 20)
        Me.txtWeight.TabIndex = 34
        Me.txtWeight.Text = ""
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(20, 340)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 16)
        Me.Label35.TabIndex = 85
        Me.Label35.Text = "Weight"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.BackColor = System.Drawing.SystemColors.Info
        Me.txtRemark.Location = New System.Drawing.Point(144, 336)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(268, 20)
        Me.txtRemark.TabIndex = 35
        Me.txtRemark.Text = ""
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(269, 272)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 16)
        Me.Label30.TabIndex = 81
        Me.Label30.Text = "-B"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(228, 244)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 16)
        Me.Label31.TabIndex = 80
        Me.Label31.Text = "Charge(S)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeBSR
        '
        Me.txtChargeBSR.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeBSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeBSR.Location = New System.Drawing.Point(144, 240)
        Me.txtChargeBSR.Name = "txtChargeBSR"
        Me.txtChargeBSR.Size = New System.Drawing.Size(72, 20)
        Me.txtChargeBSR.TabIndex = 25
        Me.txtChargeBSR.Text = ""
        Me.txtChargeBSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChargeCurr
        '
        Me.txtChargeCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChargeCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeCurr.Location = New System.Drawing.Point(62, 240)
        Me.txtChargeCurr.Name = "txtChargeCurr"
        Me.txtChargeCurr.Size = New System.Drawing.Size(38, 20)
        Me.txtChargeCurr.TabIndex = 24
        Me.txtChargeCurr.Text = ""
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(18, 244)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 16)
        Me.Label32.TabIndex = 78
        Me.Label32.Text = "Charge"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCharge
        '
        Me.txtCharge.BackColor = System.Drawing.SystemColors.Info
        Me.txtCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharge.Location = New System.Drawing.Point(286, 240)
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Size = New System.Drawing.Size(126, 20)
        Me.txtCharge.TabIndex = 26
        Me.txtCharge.Text = ""
        Me.txtCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(107, 244)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 16)
        Me.Label33.TabIndex = 77
        Me.Label33.Text = "B.S.R"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeProvider
        '
        Me.txtChargeProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeProvider.Location = New System.Drawing.Point(286, 264)
        Me.txtChargeProvider.Name = "txtChargeProvider"
        Me.txtChargeProvider.Size = New System.Drawing.Size(126, 20)
        Me.txtChargeProvider.TabIndex = 28
        Me.txtChargeProvider.Text = ""
        Me.txtChargeProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(269, 220)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 16)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "-B"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(246, 196)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 16)
        Me.Label27.TabIndex = 72
        Me.Label27.Text = "Tax(S)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxBSR
        '
        Me.txtTaxBSR.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxBSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxBSR.Location = New System.Drawing.Point(144, 192)
        Me.txtTaxBSR.Name = "txtTaxBSR"
        Me.txtTaxBSR.Size = New System.Drawing.Size(72, 20)
        Me.txtTaxBSR.TabIndex = 20
        Me.txtTaxBSR.Text = ""
        Me.txtTaxBSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxCurr
        '
        Me.txtTaxCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTaxCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCurr.Location = New System.Drawing.Point(62, 192)
        Me.txtTaxCurr.Name = "txtTaxCurr"
        Me.txtTaxCurr.Size = New System.Drawing.Size(38, 20)
        Me.txtTaxCurr.TabIndex = 19
        Me.txtTaxCurr.Text = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(36, 196)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 16)
        Me.Label28.TabIndex = 70
        Me.Label28.Text = "Tax"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTAX
        '
        Me.txtTAX.BackColor = System.Drawing.SystemColors.Info
        Me.txtTAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAX.Location = New System.Drawing.Point(286, 192)
        Me.txtTAX.Name = "txtTAX"
        Me.txtTAX.Size = New System.Drawing.Size(126, 20)
        Me.txtTAX.TabIndex = 21
        Me.txtTAX.Text = ""
        Me.txtTAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(107, 196)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 16)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "B.S.R"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTAXProvider
        '
        Me.txtTAXProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtTAXProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAXProvider.Location = New System.Drawing.Point(286, 216)
        Me.txtTAXProvider.Name = "txtTAXProvider"
        Me.txtTAXProvider.Size = New System.Drawing.Size(126, 20)
        Me.txtTAXProvider.TabIndex = 23
        Me.txtTAXProvider.Text = ""
        Me.txtTAXProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(248, 148)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 16)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "Vat(S)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCommAmount
        '
        Me.txtCommAmount.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommAmount.Location = New System.Drawing.Point(144, 144)
        Me.txtCommAmount.Name = "txtCommAmount"
        Me.txtCommAmount.Size = New System.Drawing.Size(102, 20)
        Me.txtCommAmount.TabIndex = 15
        Me.txtCommAmount.Text = ""
        Me.txtCommAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCommPercent
        '
        Me.txtCommPercent.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCommPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommPercent.Location = New System.Drawing.Point(62, 144)
        Me.txtCommPercent.Name = "txtCommPercent"
        Me.txtCommPercent.Size = New System.Drawing.Size(38, 20)
        Me.txtCommPercent.TabIndex = 14
        Me.txtCommPercent.Text = ""
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(7, 148)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 16)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = "Comn(%)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVAT
        '
        Me.txtVAT.BackColor = System.Drawing.SystemColors.Info
        Me.txtVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVAT.Location = New System.Drawing.Point(286, 144)
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.Size = New System.Drawing.Size(126, 20)
        Me.txtVAT.TabIndex = 16
        Me.txtVAT.Text = ""
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(102, 146)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 16)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "Amt(S)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(241, 98)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 16)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Fare(S)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareBSR
        '
        Me.txtFareBSR.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareBSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareBSR.Location = New System.Drawing.Point(144, 96)
        Me.txtFareBSR.Name = "txtFareBSR"
        Me.txtFareBSR.Size = New System.Drawing.Size(72, 20)
        Me.txtFareBSR.TabIndex = 10
        Me.txtFareBSR.Text = ""
        Me.txtFareBSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFareCurr
        '
        Me.txtFareCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFareCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareCurr.Location = New System.Drawing.Point(62, 96)
        Me.txtFareCurr.Name = "txtFareCurr"
        Me.txtFareCurr.Size = New System.Drawing.Size(38, 20)
        Me.txtFareCurr.TabIndex = 9
        Me.txtFareCurr.Text = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(29, 98)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 16)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "Fare "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(166, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(22, 16)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "Qty"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTicketNo
        '
        Me.txtTicketNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtTicketNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketNo.Location = New System.Drawing.Point(62, 0)
        Me.txtTicketNo.MaxLength = 13
        Me.txtTicketNo.Name = "txtTicketNo"
        Me.txtTicketNo.Size = New System.Drawing.Size(102, 20)
        Me.txtTicketNo.TabIndex = 0
        Me.txtTicketNo.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(0, 2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 16)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Ticket Nbr."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtConJunction
        '
        Me.txtConJunction.BackColor = System.Drawing.SystemColors.Info
        Me.txtConJunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConJunction.Location = New System.Drawing.Point(246, 0)
        Me.txtConJunction.Name = "txtConJunction"
        Me.txtConJunction.Size = New System.Drawing.Size(32, 20)
        Me.txtConJunction.TabIndex = 2
        Me.txtConJunction.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(216, 2)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 16)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Conj"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQuantity
        '
        Me.txtQuantity.BackColor = System.Drawing.SystemColors.Info
        Me.txtQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantity.Location = New System.Drawing.Point(190, 0)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(24, 20)
        Me.txtQuantity.TabIndex = 1
        Me.txtQuantity.Text = ""
        '
        'txtRoute
        '
        Me.txtRoute.BackColor = System.Drawing.SystemColors.Info
        Me.txtRoute.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRoute.Location = New System.Drawing.Point(62, 48)
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.Size = New System.Drawing.Size(222, 20)
        Me.txtRoute.TabIndex = 6
        Me.txtRoute.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(25, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 16)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "Route"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareBasic
        '
        Me.txtFareBasic.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareBasic.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFareBasic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareBasic.Location = New System.Drawing.Point(286, 48)
        Me.txtFareBasic.Name = "txtFareBasic"
        Me.txtFareBasic.Size = New System.Drawing.Size(126, 20)
        Me.txtFareBasic.TabIndex = 7
        Me.txtFareBasic.Text = ""
        '
        'txtFare
        '
        Me.txtFare.BackColor = System.Drawing.SystemColors.Info
        Me.txtFare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFare.Location = New System.Drawing.Point(286, 96)
        Me.txtFare.Name = "txtFare"
        Me.txtFare.Size = New System.Drawing.Size(126, 20)
        Me.txtFare.TabIndex = 11
        Me.txtFare.Text = ""
        Me.txtFare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(107, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 16)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "B.S.R"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(1, 366)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 16)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "Fare(Cust)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareBuyer
        '
        Me.txtFareBuyer.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFareBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareBuyer.ForeColor = System.Drawing.Color.Red
        Me.txtFareBuyer.Location = New System.Drawing.Point(62, 364)
        Me.txtFareBuyer.Name = "txtFareBuyer"
        Me.txtFareBuyer.Size = New System.Drawing.Size(96, 20)
        Me.txtFareBuyer.TabIndex = 36
        Me.txtFareBuyer.Text = ""
        Me.txtFareBuyer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(269, 122)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(15, 16)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "-B"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareProvider
        '
        Me.txtFareProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareProvider.Location = New System.Drawing.Point(286, 120)
        Me.txtFareProvider.Name = "txtFareProvider"
        Me.txtFareProvider.Size = New System.Drawing.Size(126, 20)
        Me.txtFareProvider.TabIndex = 13
        Me.txtFareProvider.Text = ""
        Me.txtFareProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(102, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 16)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Amt(B)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVATProvider
        '
        Me.txtVATProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATProvider.Location = New System.Drawing.Point(286, 168)
        Me.txtVATProvider.Name = "txtVATProvider"
        Me.txtVATProvider.Size = New System.Drawing.Size(126, 20)
        Me.txtVATProvider.TabIndex = 18
        Me.txtVATProvider.Text = ""
        Me.txtVATProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCommAmountProvider
        '
        Me.txtCommAmountProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommAmountProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommAmountProvider.Location = New System.Drawing.Point(144, 168)
        Me.txtCommAmountProvider.Name = "txtCommAmountProvider"
        Me.txtCommAmountProvider.Size = New System.Drawing.Size(102, 20)
        Me.txtCommAmountProvider.TabIndex = 17
        Me.txtCommAmountProvider.Text = ""
        Me.txtCommAmountProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(269, 170)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 16)
        Me.Label25.TabIndex = 64
        Me.Label25.Text = "-B"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassenger
        '
        Me.txtPassenger.BackColor = System.Drawing.SystemColors.Info
        Me.txtPassenger.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPassenger.Location = New System.Drawing.Point(62, 72)
        Me.txtPassenger.MaxLength = 1000
        Me.txtPassenger.Name = "txtPassenger"
        Me.txtPassenger.Size = New System.Drawing.Size(352, 20)
        Me.txtPassenger.TabIndex = 8
        Me.txtPassenger.Text = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(-1, 72)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 16)
        Me.Label45.TabIndex = 45
        Me.Label45.Text = "PAX.Name"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCardNumber
        '
        Me.lblCardNumber.AutoSize = True
        Me.lblCardNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCardNumber.Location = New System.Drawing.Point(280, 4)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Size = New System.Drawing.Size(29, 16)
        Me.lblCardNumber.TabIndex = 42
        Me.lblCardNumber.Text = "Card"
        Me.lblCardNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCardNumber
        '
        Me.txtCardNumber.BackColor = System.Drawing.SystemColors.Info
        Me.txtCardNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCardNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCardNumber.Location = New System.Drawing.Point(312, 0)
        Me.txtCardNumber.MaxLength = 15
        Me.txtCardNumber.Name = "txtCardNumber"
        Me.txtCardNumber.TabIndex = 3
        Me.txtCardNumber.Text = ""
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(107, 122)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(34, 16)
        Me.Label46.TabIndex = 50
        Me.Label46.Text = "B.B.R"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareBBR
        '
        Me.txtFareBBR.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareBBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareBBR.Location = New System.Drawing.Point(144, 120)
        Me.txtFareBBR.Name = "txtFareBBR"
        Me.txtFareBBR.Size = New System.Drawing.Size(72, 20)
        Me.txtFareBBR.TabIndex = 12
        Me.txtFareBBR.Text = ""
        Me.txtFareBBR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxBBR
        '
        Me.txtTaxBBR.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxBBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxBBR.Location = New System.Drawing.Point(144, 216)
        Me.txtTaxBBR.Name = "txtTaxBBR"
        Me.txtTaxBBR.Size = New System.Drawing.Size(72, 20)
        Me.txtTaxBBR.TabIndex = 22
        Me.txtTaxBBR.Text = ""
        Me.txtTaxBBR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(107, 220)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(34, 16)
        Me.Label52.TabIndex = 50
        Me.Label52.Text = "B.B.R"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeBBR
        '
        Me.txtChargeBBR.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeBBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeBBR.Location = New System.Drawing.Point(144, 264)
        Me.txtChargeBBR.Name = "txtChargeBBR"
        Me.txtChargeBBR.Size = New System.Drawing.Size(72, 20)
        Me.txtChargeBBR.TabIndex = 27
        Me.txtChargeBBR.Text = ""
        Me.txtChargeBBR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(107, 268)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(34, 16)
        Me.Label53.TabIndex = 50
        Me.Label53.Text = "B.B.R"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(108, 316)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(34, 16)
        Me.Label54.TabIndex = 50
        Me.Label54.Text = "B.B.R"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenaltyBBR
        '
        Me.txtPenaltyBBR.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyBBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyBBR.Location = New System.Drawing.Point(144, 312)
        Me.txtPenaltyBBR.Name = "txtPenaltyBBR"
        Me.txtPenaltyBBR.Size = New System.Drawing.Size(72, 20)
        Me.txtPenaltyBBR.TabIndex = 32
        Me.txtPenaltyBBR.Text = ""
        Me.txtPenaltyBBR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.chkPrintCommission)
        Me.Panel4.Controls.Add(Me.btnRevTicket)
        Me.Panel4.Controls.Add(Me.fpsTicket)
        Me.Panel4.Controls.Add(Me.btnSaveTicket)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(135, 387)
        Me.Panel4.TabIndex = 37
        '
        'chkPrintCommission
        '
        Me.chkPrintCommission.Checked = True
        Me.chkPrintCommission.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintCommission.ForeColor = System.Drawing.Color.Blue
        Me.chkPrintCommission.Location = New System.Drawing.Point(6, 360)
        Me.chkPrintCommission.Name = "chkPrintCommission"
        Me.chkPrintCommission.Size = New System.Drawing.Size(128, 22)
        Me.chkPrintCommission.TabIndex = 5
        Me.chkPrintCommission.Text = "Print Commission"
        '
        'btnRevTicket
        '
        Me.btnRevTicket.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRevTicket.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnRevTicket.DefaultScheme = True
        Me.btnRevTicket.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRevTicket.Hint = ""
        Me.btnRevTicket.Image = CType(resources.GetObject("btnRevTicket.Image"), System.Drawing.Image)
        Me.btnRevTicket.Location = New System.Drawing.Point(6, 328)
        Me.btnRevTicket.Name = "btnRevTicket"
        Me.btnRevTicket.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnRevTicket.Size = New System.Drawing.Size(122, 27)
        Me.btnRevTicket.TabIndex = 4
        Me.btnRevTicket.Text = "&6. Delete Ticket"
        '
        'fpsTicket
        '
        Me.fpsTicket.Dock = System.Windows.Forms.DockStyle.Top
        Me.fpsTicket.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpsTicket.Location = New System.Drawing.Point(0, 0)
        Me.fpsTicket.Name = "fpsTicket"
        Me.fpsTicket.Sheets.Add(Me.fpsTicket_Sheet1)
        Me.fpsTicket.Size = New System.Drawing.Size(131, 292)
        Me.fpsTicket.TabIndex = 0
        '
        'fpsTicket_Sheet1
        '
        Me.fpsTicket_Sheet1.ActiveSkin = CType(resources.GetObject("fpsTicket_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsTicket_Sheet1.AutoSortColumns = CType(resources.GetObject("fpsTicket_Sheet1.AutoSortColumns"), FarPoint.Win.Spread.SheetView.SaveAutoSortColumns)
        Me.fpsTicket_Sheet1.DataAutoCellTypes = False
        Me.fpsTicket_Sheet1.DataAutoHeadings = False
        Me.fpsTicket_Sheet1.DataAutoSizeColumns = False
        Me.fpsTicket_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsTicket_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsTicket_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsTicket_Sheet1.Models = CType(resources.GetObject("fpsTicket_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsTicket_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsTicket_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fpsTicket_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsTicket_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsTicket_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsTicket_Sheet1.SheetName = "Sheet1"
        Me.fpsTicket_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsTicket_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'btnSaveTicket
        '
        Me.btnSaveTicket.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveTicket.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnSaveTicket.DefaultScheme = True
        Me.btnSaveTicket.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSaveTicket.Hint = ""
        Me.btnSaveTicket.Image = CType(resources.GetObject("btnSaveTicket.Image"), System.Drawing.Image)
        Me.btnSaveTicket.Location = New System.Drawing.Point(6, 298)
        Me.btnSaveTicket.Name = "btnSaveTicket"
        Me.btnSaveTicket.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnSaveTicket.Size = New System.Drawing.Size(122, 27)
        Me.btnSaveTicket.TabIndex = 1
        Me.btnSaveTicket.Text = "&5. Save Ticket"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel7)
        Me.GroupBox6.Controls.Add(Me.Panel3)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox6.Location = New System.Drawing.Point(0, 522)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1016, 119)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Form of payment"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.fpsPayment)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 16)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(850, 100)
        Me.Panel7.TabIndex = 2
        '
        'fpsPayment
        '
        Me.fpsPayment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsPayment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpsPayment.Location = New System.Drawing.Point(0, 0)
        Me.fpsPayment.Name = "fpsPayment"
        Me.fpsPayment.Sheets.Add(Me.fpsPayment_Sheet1)
        Me.fpsPayment.Size = New System.Drawing.Size(850, 100)
        Me.fpsPayment.TabIndex = 1
        '
        'fpsPayment_Sheet1
        '
        Me.fpsPayment_Sheet1.ActiveSkin = CType(resources.GetObject("fpsPayment_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsPayment_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsPayment_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsPayment_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsPayment_Sheet1.Models = CType(resources.GetObject("fpsPayment_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsPayment_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fpsPayment_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsPayment_Sheet1.SheetName = "Sheet1"
        Me.fpsPayment_Sheet1.Columns(8).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Me.fpsPayment_Sheet1.Columns(9).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Me.fpsPayment_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsPayment_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label47)
        Me.Panel3.Controls.Add(Me.lblSaleOff)
        Me.Panel3.Controls.Add(Me.lblTotalSale)
        Me.Panel3.Controls.Add(Me.lblTotalBuy)
        Me.Panel3.Controls.Add(Me.lblTotalCustomer)
        Me.Panel3.Controls.Add(Me.Label48)
        Me.Panel3.Controls.Add(Me.Label49)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(853, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(160, 100)
        Me.Panel3.TabIndex = 1
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(6, 26)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(16, 16)
        Me.Label47.TabIndex = 63
        Me.Label47.Text = "-S"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSaleOff
        '
        Me.lblSaleOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaleOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSaleOff.Location = New System.Drawing.Point(2, 2)
        Me.lblSaleOff.Name = "lblSaleOff"
        Me.lblSaleOff.Size = New System.Drawing.Size(52, 16)
        Me.lblSaleOff.TabIndex = 62
        Me.lblSaleOff.Text = "TOTAL"
        Me.lblSaleOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalSale
        '
        Me.lblTotalSale.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTotalSale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalSale.Location = New System.Drawing.Point(24, 26)
        Me.lblTotalSale.Name = "lblTotalSale"
        Me.lblTotalSale.Size = New System.Drawing.Size(126, 16)
        Me.lblTotalSale.TabIndex = 62
        Me.lblTotalSale.Text = "0.00"
        Me.lblTotalSale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalBuy
        '
        Me.lblTotalBuy.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTotalBuy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalBuy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalBuy.Location = New System.Drawing.Point(24, 78)
        Me.lblTotalBuy.Name = "lblTotalBuy"
        Me.lblTotalBuy.Size = New System.Drawing.Size(126, 16)
        Me.lblTotalBuy.TabIndex = 62
        Me.lblTotalBuy.Text = "0.00"
        Me.lblTotalBuy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalCustomer
        '
        Me.lblTotalCustomer.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTotalCustomer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalCustomer.ForeColor = System.Drawing.Color.Red
        Me.lblTotalCustomer.Location = New System.Drawing.Point(24, 52)
        Me.lblTotalCustomer.Name = "lblTotalCustomer"
        Me.lblTotalCustomer.Size = New System.Drawing.Size(126, 16)
        Me.lblTotalCustomer.TabIndex = 62
        Me.lblTotalCustomer.Text = "0.00"
        Me.lblTotalCustomer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(6, 52)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(17, 16)
        Me.Label48.TabIndex = 63
        Me.Label48.Text = "-C"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(6, 78)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(16, 16)
        Me.Label49.TabIndex = 63
        Me.Label49.Text = "-B"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'frmReceipts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 693)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "frmReceipts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sale Receipts Information"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.fpsReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsReceipt_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.fpsTicket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsTicket_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.fpsPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsPayment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
