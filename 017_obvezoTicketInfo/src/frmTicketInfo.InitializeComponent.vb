Partial Public Class frmTicketInfo
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTicketInfo))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnTimKiem = New PinkieControls.ButtonXP
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTKSoVe = New System.Windows.Forms.TextBox
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnCustomerFind = New PinkieControls.ButtonXP
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.txtCustomerCode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboDaily = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtTicketFace = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtNetProviderVND = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtPenaltyRoeB = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtChargeRoeB = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtTaxRoeB = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtVatRoeB = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtNetVND = New System.Windows.Forms.TextBox
        Me.txtNetVNDPro = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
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
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFareRoe = New System.Windows.Forms.TextBox
        Me.txtFareRoeB = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.cboDaily1 = New System.Windows.Forms.ComboBox
        Me.dtNgay = New System.Windows.Forms.DateTimePicker
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtSTA_PORTS = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtCust_Code = New System.Windows.Forms.TextBox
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
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtProv_Code = New System.Windows.Forms.TextBox
        Me.txtReceipt_Nbr = New System.Windows.Forms.TextBox
        Me.txtR_UserPost = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtA_UserPost = New System.Windows.Forms.TextBox
        Me.txtA_Post = New System.Windows.Forms.TextBox
        Me.txtProv = New System.Windows.Forms.TextBox
        Me.txtCust = New System.Windows.Forms.TextBox
        Me.txtRDatePost = New System.Windows.Forms.TextBox
        Me.txtADatePost = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtFFPCode = New System.Windows.Forms.TextBox
        Me.GroupBox3.SuspendLayout()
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
        Me.GroupBox3.Controls.Add(Me.btnTimKiem)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtTKSoVe)
        Me.GroupBox3.Controls.Add(Me.dtTuNgay)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.dtDenNgay)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.btnCustomerFind)
        Me.GroupBox3.Controls.Add(Me.txtCustomerName)
        Me.GroupBox3.Controls.Add(Me.txtCustomerCode)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.cboDaily)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1016, 54)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Filter"
        '
        'btnTimKiem
        '
        Me.btnTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTimKiem.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnTimKiem.DefaultScheme = True
        Me.btnTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimKiem.Hint = ""
        Me.btnTimKiem.Image = CType(resources.GetObject("btnTimKiem.Image"), System.Drawing.Image)
        Me.btnTimKiem.Location = New System.Drawing.Point(938, 16)
        Me.btnTimKiem.Name = "btnTimKiem"
        Me.btnTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTimKiem.Size = New System.Drawing.Size(72, 27)
        Me.btnTimKiem.TabIndex = 42
        Me.btnTimKiem.Text = "&Find"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(780, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 16)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Ticket Nbr."
        '
        'txtTKSoVe
        '
        Me.txtTKSoVe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKSoVe.BackColor = System.Drawing.SystemColors.Info
        Me.txtTKSoVe.Location = New System.Drawing.Point(842, 20)
        Me.txtTKSoVe.Name = "txtTKSoVe"
        Me.txtTKSoVe.Size = New System.Drawing.Size(90, 20)
        Me.txtTKSoVe.TabIndex = 40
        Me.txtTKSoVe.Text = ""
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtTuNgay.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(538, 20)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtTuNgay.TabIndex = 39
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(508, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 16)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Date"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(636, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 16)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "To Date"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(682, 20)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtDenNgay.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(234, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 16)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Cust Code"
        '
        'btnCustomerFind
        '
        Me.btnCustomerFind.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnCustomerFind.DefaultScheme = True
        Me.btnCustomerFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustomerFind.Hint = ""
        Me.btnCustomerFind.Location = New System.Drawing.Point(344, 18)
        Me.btnCustomerFind.Name = "btnCustomerFind"
        Me.btnCustomerFind.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnCustomerFind.Size = New System.Drawing.Size(28, 24)
        Me.btnCustomerFind.TabIndex = 34
        Me.btnCustomerFind.Text = "..."
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomerName.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerName.Location = New System.Drawing.Point(372, 20)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(130, 20)
        Me.txtCustomerName.TabIndex = 33
        Me.txtCustomerName.Text = ""
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustomerCode.Location = New System.Drawing.Point(294, 20)
        Me.txtCustomerCode.MaxLength = 5
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(50, 20)
        Me.txtCustomerCode.TabIndex = 32
        Me.txtCustomerCode.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Agents"
        '
        'cboDaily
        '
        Me.cboDaily.BackColor = System.Drawing.SystemColors.Info
        Me.cboDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaily.Location = New System.Drawing.Point(52, 20)
        Me.cboDaily.Name = "cboDaily"
        Me.cboDaily.Size = New System.Drawing.Size(178, 21)
        Me.cboDaily.TabIndex = 30
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Panel2)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Controls.Add(Me.GroupBox2)
        Me.GroupBox5.Controls.Add(Me.Panel4)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox5.Location = New System.Drawing.Point(0, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1016, 639)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ticket Information"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtTicketFace)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.txtNetProviderVND)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(604, 158)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(409, 478)
        Me.Panel2.TabIndex = 42
        '
        'txtTicketFace
        '
        Me.txtTicketFace.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtTicketFace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTicketFace.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketFace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTicketFace.Location = New System.Drawing.Point(0, 22)
        Me.txtTicketFace.MaxLength = 1000
        Me.txtTicketFace.Multiline = True
        Me.txtTicketFace.Name = "txtTicketFace"
        Me.txtTicketFace.Size = New System.Drawing.Size(409, 456)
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
        Me.Panel6.Size = New System.Drawing.Size(409, 22)
        Me.Panel6.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(0, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(156, 18)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "TICKET FACE"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNetProviderVND
        '
        Me.txtNetProviderVND.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetProviderVND.Location = New System.Drawing.Point(444, 340)
        Me.txtNetProviderVND.MaxLength = 9
        Me.txtNetProviderVND.Name = "txtNetProviderVND"
        Me.txtNetProviderVND.Size = New System.Drawing.Size(126, 20)
        Me.txtNetProviderVND.TabIndex = 99
        Me.txtNetProviderVND.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(196, 158)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 478)
        Me.Panel1.TabIndex = 41
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtPenaltyRoeB)
        Me.GroupBox6.Controls.Add(Me.Label54)
        Me.GroupBox6.Controls.Add(Me.txtChargeRoeB)
        Me.GroupBox6.Controls.Add(Me.Label53)
        Me.GroupBox6.Controls.Add(Me.txtTaxRoeB)
        Me.GroupBox6.Controls.Add(Me.Label52)
        Me.GroupBox6.Controls.Add(Me.txtVatRoeB)
        Me.GroupBox6.Controls.Add(Me.Label51)
        Me.GroupBox6.Controls.Add(Me.txtNetVND)
        Me.GroupBox6.Controls.Add(Me.txtNetVNDPro)
        Me.GroupBox6.Controls.Add(Me.Button1)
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
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.Label50)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.txtFareRoe)
        Me.GroupBox6.Controls.Add(Me.txtFareRoeB)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(408, 478)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'txtPenaltyRoeB
        '
        Me.txtPenaltyRoeB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenaltyRoeB.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyRoeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyRoeB.Location = New System.Drawing.Point(158, 380)
        Me.txtPenaltyRoeB.MaxLength = 9
        Me.txtPenaltyRoeB.Name = "txtPenaltyRoeB"
        Me.txtPenaltyRoeB.Size = New System.Drawing.Size(74, 20)
        Me.txtPenaltyRoeB.TabIndex = 153
        Me.txtPenaltyRoeB.Text = ""
        Me.txtPenaltyRoeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(141, 382)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(15, 16)
        Me.Label54.TabIndex = 154
        Me.Label54.Text = "-B"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeRoeB
        '
        Me.txtChargeRoeB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChargeRoeB.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeRoeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeRoeB.Location = New System.Drawing.Point(158, 318)
        Me.txtChargeRoeB.MaxLength = 9
        Me.txtChargeRoeB.Name = "txtChargeRoeB"
        Me.txtChargeRoeB.Size = New System.Drawing.Size(74, 20)
        Me.txtChargeRoeB.TabIndex = 151
        Me.txtChargeRoeB.Text = ""
        Me.txtChargeRoeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(141, 320)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(15, 16)
        Me.Label53.TabIndex = 152
        Me.Label53.Text = "-B"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxRoeB
        '
        Me.txtTaxRoeB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxRoeB.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxRoeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRoeB.Location = New System.Drawing.Point(158, 256)
        Me.txtTaxRoeB.MaxLength = 9
        Me.txtTaxRoeB.Name = "txtTaxRoeB"
        Me.txtTaxRoeB.Size = New System.Drawing.Size(74, 20)
        Me.txtTaxRoeB.TabIndex = 149
        Me.txtTaxRoeB.Text = ""
        Me.txtTaxRoeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(141, 258)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(15, 16)
        Me.Label52.TabIndex = 150
        Me.Label52.Text = "-B"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVatRoeB
        '
        Me.txtVatRoeB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVatRoeB.BackColor = System.Drawing.SystemColors.Info
        Me.txtVatRoeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVatRoeB.Location = New System.Drawing.Point(158, 194)
        Me.txtVatRoeB.MaxLength = 9
        Me.txtVatRoeB.Name = "txtVatRoeB"
        Me.txtVatRoeB.Size = New System.Drawing.Size(74, 20)
        Me.txtVatRoeB.TabIndex = 147
        Me.txtVatRoeB.Text = ""
        Me.txtVatRoeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(141, 196)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(15, 16)
        Me.Label51.TabIndex = 148
        Me.Label51.Text = "-B"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNetVND
        '
        Me.txtNetVND.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetVND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetVND.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.txtNetVND.Location = New System.Drawing.Point(132, 424)
        Me.txtNetVND.MaxLength = 19
        Me.txtNetVND.Name = "txtNetVND"
        Me.txtNetVND.Size = New System.Drawing.Size(268, 20)
        Me.txtNetVND.TabIndex = 145
        Me.txtNetVND.Text = ""
        Me.txtNetVND.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNetVNDPro
        '
        Me.txtNetVNDPro.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetVNDPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetVNDPro.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.txtNetVNDPro.Location = New System.Drawing.Point(132, 450)
        Me.txtNetVNDPro.MaxLength = 19
        Me.txtNetVNDPro.Name = "txtNetVNDPro"
        Me.txtNetVNDPro.Size = New System.Drawing.Size(268, 20)
        Me.txtNetVNDPro.TabIndex = 146
        Me.txtNetVNDPro.Text = ""
        Me.txtNetVNDPro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button1.Location = New System.Drawing.Point(4, 408)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(402, 3)
        Me.Button1.TabIndex = 144
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(24, 170)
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
        Me.Label20.Location = New System.Drawing.Point(116, 170)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 16)
        Me.Label20.TabIndex = 142
        Me.Label20.Text = "Roe(S)"
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(278, 382)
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
        Me.Label41.Location = New System.Drawing.Point(236, 354)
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
        Me.txtPenaltyRoe.Location = New System.Drawing.Point(158, 352)
        Me.txtPenaltyRoe.MaxLength = 9
        Me.txtPenaltyRoe.Name = "txtPenaltyRoe"
        Me.txtPenaltyRoe.Size = New System.Drawing.Size(74, 20)
        Me.txtPenaltyRoe.TabIndex = 117
        Me.txtPenaltyRoe.Text = ""
        Me.txtPenaltyRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPenaltyCurr
        '
        Me.txtPenaltyCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenaltyCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPenaltyCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyCurr.Location = New System.Drawing.Point(78, 352)
        Me.txtPenaltyCurr.MaxLength = 3
        Me.txtPenaltyCurr.Name = "txtPenaltyCurr"
        Me.txtPenaltyCurr.Size = New System.Drawing.Size(32, 20)
        Me.txtPenaltyCurr.TabIndex = 116
        Me.txtPenaltyCurr.Text = ""
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(12, 354)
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
        Me.txtPenalty.Location = New System.Drawing.Point(296, 352)
        Me.txtPenalty.MaxLength = 9
        Me.txtPenalty.Name = "txtPenalty"
        Me.txtPenalty.Size = New System.Drawing.Size(104, 20)
        Me.txtPenalty.TabIndex = 118
        Me.txtPenalty.Text = ""
        Me.txtPenalty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(116, 354)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(40, 16)
        Me.Label43.TabIndex = 138
        Me.Label43.Text = "Roe(S)"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenaltyProvider
        '
        Me.txtPenaltyProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenaltyProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyProvider.Location = New System.Drawing.Point(296, 380)
        Me.txtPenaltyProvider.MaxLength = 9
        Me.txtPenaltyProvider.Name = "txtPenaltyProvider"
        Me.txtPenaltyProvider.Size = New System.Drawing.Size(104, 20)
        Me.txtPenaltyProvider.TabIndex = 119
        Me.txtPenaltyProvider.Text = ""
        Me.txtPenaltyProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(278, 320)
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
        Me.Label31.Location = New System.Drawing.Point(237, 292)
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
        Me.txtChargeRoe.Location = New System.Drawing.Point(158, 290)
        Me.txtChargeRoe.MaxLength = 9
        Me.txtChargeRoe.Name = "txtChargeRoe"
        Me.txtChargeRoe.Size = New System.Drawing.Size(74, 20)
        Me.txtChargeRoe.TabIndex = 113
        Me.txtChargeRoe.Text = ""
        Me.txtChargeRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChargeCurr
        '
        Me.txtChargeCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChargeCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChargeCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeCurr.Location = New System.Drawing.Point(78, 290)
        Me.txtChargeCurr.MaxLength = 3
        Me.txtChargeCurr.Name = "txtChargeCurr"
        Me.txtChargeCurr.Size = New System.Drawing.Size(32, 20)
        Me.txtChargeCurr.TabIndex = 112
        Me.txtChargeCurr.Text = ""
        '
        'txtCharge
        '
        Me.txtCharge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCharge.BackColor = System.Drawing.SystemColors.Info
        Me.txtCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharge.Location = New System.Drawing.Point(296, 290)
        Me.txtCharge.MaxLength = 9
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Size = New System.Drawing.Size(104, 20)
        Me.txtCharge.TabIndex = 114
        Me.txtCharge.Text = ""
        Me.txtCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(116, 292)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 16)
        Me.Label33.TabIndex = 134
        Me.Label33.Text = "Roe(S)"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeProvider
        '
        Me.txtChargeProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChargeProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeProvider.Location = New System.Drawing.Point(296, 318)
        Me.txtChargeProvider.MaxLength = 9
        Me.txtChargeProvider.Name = "txtChargeProvider"
        Me.txtChargeProvider.Size = New System.Drawing.Size(104, 20)
        Me.txtChargeProvider.TabIndex = 115
        Me.txtChargeProvider.Text = ""
        Me.txtChargeProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(278, 258)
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
        Me.Label27.Location = New System.Drawing.Point(255, 232)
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
        Me.txtTaxRoe.Location = New System.Drawing.Point(158, 230)
        Me.txtTaxRoe.MaxLength = 9
        Me.txtTaxRoe.Name = "txtTaxRoe"
        Me.txtTaxRoe.Size = New System.Drawing.Size(74, 20)
        Me.txtTaxRoe.TabIndex = 108
        Me.txtTaxRoe.Text = ""
        Me.txtTaxRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxCurr
        '
        Me.txtTaxCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTaxCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCurr.Location = New System.Drawing.Point(78, 230)
        Me.txtTaxCurr.MaxLength = 3
        Me.txtTaxCurr.Name = "txtTaxCurr"
        Me.txtTaxCurr.Size = New System.Drawing.Size(32, 20)
        Me.txtTaxCurr.TabIndex = 106
        Me.txtTaxCurr.Text = ""
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(28, 232)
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
        Me.txtTAX.Location = New System.Drawing.Point(296, 228)
        Me.txtTAX.MaxLength = 9
        Me.txtTAX.Name = "txtTAX"
        Me.txtTAX.Size = New System.Drawing.Size(104, 20)
        Me.txtTAX.TabIndex = 110
        Me.txtTAX.Text = ""
        Me.txtTAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(116, 232)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 16)
        Me.Label29.TabIndex = 130
        Me.Label29.Text = "Roe(S)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTAXProvider
        '
        Me.txtTAXProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTAXProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtTAXProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAXProvider.Location = New System.Drawing.Point(296, 256)
        Me.txtTAXProvider.MaxLength = 9
        Me.txtTAXProvider.Name = "txtTAXProvider"
        Me.txtTAXProvider.Size = New System.Drawing.Size(104, 20)
        Me.txtTAXProvider.TabIndex = 111
        Me.txtTAXProvider.Text = ""
        Me.txtTAXProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(257, 170)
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
        Me.txtCommission.Location = New System.Drawing.Point(296, 108)
        Me.txtCommission.MaxLength = 9
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(104, 20)
        Me.txtCommission.TabIndex = 102
        Me.txtCommission.Text = ""
        Me.txtCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCommPercent
        '
        Me.txtCommPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommPercent.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCommPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommPercent.Location = New System.Drawing.Point(78, 108)
        Me.txtCommPercent.MaxLength = 5
        Me.txtCommPercent.Name = "txtCommPercent"
        Me.txtCommPercent.Size = New System.Drawing.Size(154, 20)
        Me.txtCommPercent.TabIndex = 101
        Me.txtCommPercent.Text = ""
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(24, 110)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 16)
        Me.Label23.TabIndex = 127
        Me.Label23.Text = "Comn(%)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVAT
        '
        Me.txtVAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVAT.BackColor = System.Drawing.SystemColors.Info
        Me.txtVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVAT.Location = New System.Drawing.Point(296, 168)
        Me.txtVAT.MaxLength = 9
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.Size = New System.Drawing.Size(104, 20)
        Me.txtVAT.TabIndex = 104
        Me.txtVAT.Text = ""
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(240, 112)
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
        Me.Label19.Location = New System.Drawing.Point(250, 50)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 16)
        Me.Label19.TabIndex = 123
        Me.Label19.Text = "Fare(S)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareCurr
        '
        Me.txtFareCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFareCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFareCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareCurr.Location = New System.Drawing.Point(78, 48)
        Me.txtFareCurr.MaxLength = 3
        Me.txtFareCurr.Name = "txtFareCurr"
        Me.txtFareCurr.Size = New System.Drawing.Size(32, 20)
        Me.txtFareCurr.TabIndex = 97
        Me.txtFareCurr.Text = ""
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(24, 50)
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
        Me.txtFareCal.Location = New System.Drawing.Point(78, 16)
        Me.txtFareCal.MaxLength = 250
        Me.txtFareCal.Name = "txtFareCal"
        Me.txtFareCal.Size = New System.Drawing.Size(322, 20)
        Me.txtFareCal.TabIndex = 96
        Me.txtFareCal.Text = ""
        '
        'txtFare
        '
        Me.txtFare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFare.BackColor = System.Drawing.SystemColors.Info
        Me.txtFare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFare.Location = New System.Drawing.Point(296, 48)
        Me.txtFare.MaxLength = 9
        Me.txtFare.Name = "txtFare"
        Me.txtFare.Size = New System.Drawing.Size(104, 20)
        Me.txtFare.TabIndex = 99
        Me.txtFare.Text = ""
        Me.txtFare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(114, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 16)
        Me.Label18.TabIndex = 120
        Me.Label18.Text = "Roe(S)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(278, 76)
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
        Me.txtFareProvider.Location = New System.Drawing.Point(296, 74)
        Me.txtFareProvider.MaxLength = 9
        Me.txtFareProvider.Name = "txtFareProvider"
        Me.txtFareProvider.Size = New System.Drawing.Size(104, 20)
        Me.txtFareProvider.TabIndex = 100
        Me.txtFareProvider.Text = ""
        Me.txtFareProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(278, 136)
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
        Me.txtVATProvider.Location = New System.Drawing.Point(296, 194)
        Me.txtVATProvider.MaxLength = 9
        Me.txtVATProvider.Name = "txtVATProvider"
        Me.txtVATProvider.Size = New System.Drawing.Size(104, 20)
        Me.txtVATProvider.TabIndex = 105
        Me.txtVATProvider.Text = ""
        Me.txtVATProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCommissionProvider
        '
        Me.txtCommissionProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommissionProvider.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommissionProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommissionProvider.Location = New System.Drawing.Point(296, 134)
        Me.txtCommissionProvider.MaxLength = 9
        Me.txtCommissionProvider.Name = "txtCommissionProvider"
        Me.txtCommissionProvider.Size = New System.Drawing.Size(104, 20)
        Me.txtCommissionProvider.TabIndex = 103
        Me.txtCommissionProvider.Text = ""
        Me.txtCommissionProvider.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(278, 196)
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
        Me.Label2.Location = New System.Drawing.Point(30, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "FareCal"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVATCurr
        '
        Me.txtVATCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVATCurr.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVATCurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATCurr.Location = New System.Drawing.Point(78, 168)
        Me.txtVATCurr.MaxLength = 3
        Me.txtVATCurr.Name = "txtVATCurr"
        Me.txtVATCurr.Size = New System.Drawing.Size(32, 20)
        Me.txtVATCurr.TabIndex = 107
        Me.txtVATCurr.Text = ""
        '
        'txtVATRoe
        '
        Me.txtVATRoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVATRoe.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATRoe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATRoe.Location = New System.Drawing.Point(158, 168)
        Me.txtVATRoe.MaxLength = 9
        Me.txtVATRoe.Name = "txtVATRoe"
        Me.txtVATRoe.Size = New System.Drawing.Size(74, 20)
        Me.txtVATRoe.TabIndex = 109
        Me.txtVATRoe.Text = ""
        Me.txtVATRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(68, 426)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 16)
        Me.Label49.TabIndex = 96
        Me.Label49.Text = "Net VND(S)"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(22, 452)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(109, 16)
        Me.Label50.TabIndex = 98
        Me.Label50.Text = "Net Provider VND(B)"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 292)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 139
        Me.Label7.Text = "Charge Curr"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareRoe
        '
        Me.txtFareRoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFareRoe.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareRoe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareRoe.Location = New System.Drawing.Point(158, 48)
        Me.txtFareRoe.MaxLength = 9
        Me.txtFareRoe.Name = "txtFareRoe"
        Me.txtFareRoe.Size = New System.Drawing.Size(74, 20)
        Me.txtFareRoe.TabIndex = 99
        Me.txtFareRoe.Text = ""
        Me.txtFareRoe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFareRoeB
        '
        Me.txtFareRoeB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFareRoeB.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareRoeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareRoeB.Location = New System.Drawing.Point(158, 74)
        Me.txtFareRoeB.MaxLength = 9
        Me.txtFareRoeB.Name = "txtFareRoeB"
        Me.txtFareRoeB.Size = New System.Drawing.Size(74, 20)
        Me.txtFareRoeB.TabIndex = 99
        Me.txtFareRoeB.Text = ""
        Me.txtFareRoeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(141, 76)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(15, 16)
        Me.Label40.TabIndex = 120
        Me.Label40.Text = "-B"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.cboDaily1)
        Me.GroupBox2.Controls.Add(Me.dtNgay)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.txtSTA_PORTS)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.txtCust_Code)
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
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtProv_Code)
        Me.GroupBox2.Controls.Add(Me.txtReceipt_Nbr)
        Me.GroupBox2.Controls.Add(Me.txtR_UserPost)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.txtA_UserPost)
        Me.GroupBox2.Controls.Add(Me.txtA_Post)
        Me.GroupBox2.Controls.Add(Me.txtProv)
        Me.GroupBox2.Controls.Add(Me.txtCust)
        Me.GroupBox2.Controls.Add(Me.txtRDatePost)
        Me.GroupBox2.Controls.Add(Me.txtADatePost)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.txtFFPCode)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(196, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(817, 142)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "General Information"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(652, 114)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 16)
        Me.Label37.TabIndex = 97
        Me.Label37.Text = "A_DatePost"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(652, 84)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 16)
        Me.Label36.TabIndex = 95
        Me.Label36.Text = "R_DatePost"
        '
        'cboDaily1
        '
        Me.cboDaily1.BackColor = System.Drawing.SystemColors.Info
        Me.cboDaily1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaily1.Location = New System.Drawing.Point(54, 51)
        Me.cboDaily1.Name = "cboDaily1"
        Me.cboDaily1.Size = New System.Drawing.Size(212, 21)
        Me.cboDaily1.TabIndex = 94
        '
        'dtNgay
        '
        Me.dtNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgay.Location = New System.Drawing.Point(328, 52)
        Me.dtNgay.Name = "dtNgay"
        Me.dtNgay.Size = New System.Drawing.Size(82, 20)
        Me.dtNgay.TabIndex = 93
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(276, 56)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(49, 16)
        Me.Label47.TabIndex = 90
        Me.Label47.Text = "ISS Date"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(440, 86)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(41, 16)
        Me.Label48.TabIndex = 89
        Me.Label48.Text = "R_Post"
        '
        'txtSTA_PORTS
        '
        Me.txtSTA_PORTS.BackColor = System.Drawing.SystemColors.Info
        Me.txtSTA_PORTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTA_PORTS.ForeColor = System.Drawing.Color.Red
        Me.txtSTA_PORTS.Location = New System.Drawing.Point(486, 82)
        Me.txtSTA_PORTS.MaxLength = 2
        Me.txtSTA_PORTS.Name = "txtSTA_PORTS"
        Me.txtSTA_PORTS.Size = New System.Drawing.Size(24, 20)
        Me.txtSTA_PORTS.TabIndex = 92
        Me.txtSTA_PORTS.Text = ""
        Me.txtSTA_PORTS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(22, 114)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(30, 16)
        Me.Label44.TabIndex = 87
        Me.Label44.Text = "Cust "
        '
        'txtCust_Code
        '
        Me.txtCust_Code.BackColor = System.Drawing.SystemColors.Info
        Me.txtCust_Code.Location = New System.Drawing.Point(54, 112)
        Me.txtCust_Code.MaxLength = 5
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.txtCust_Code.Size = New System.Drawing.Size(50, 20)
        Me.txtCust_Code.TabIndex = 88
        Me.txtCust_Code.Text = ""
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(15, 56)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(37, 16)
        Me.Label46.TabIndex = 86
        Me.Label46.Text = "Agent "
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(438, 56)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(44, 16)
        Me.Label34.TabIndex = 84
        Me.Label34.Text = "Remark"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemark.BackColor = System.Drawing.SystemColors.Info
        Me.txtRemark.Location = New System.Drawing.Point(486, 52)
        Me.txtRemark.MaxLength = 100
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(322, 20)
        Me.txtRemark.TabIndex = 27
        Me.txtRemark.Text = ""
        '
        'txtRoute
        '
        Me.txtRoute.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoute.BackColor = System.Drawing.SystemColors.Info
        Me.txtRoute.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRoute.Location = New System.Drawing.Point(668, 20)
        Me.txtRoute.MaxLength = 200
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.Size = New System.Drawing.Size(140, 20)
        Me.txtRoute.TabIndex = 2
        Me.txtRoute.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(632, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 16)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "Route"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassenger
        '
        Me.txtPassenger.BackColor = System.Drawing.SystemColors.Info
        Me.txtPassenger.Location = New System.Drawing.Point(486, 22)
        Me.txtPassenger.MaxLength = 30
        Me.txtPassenger.Name = "txtPassenger"
        Me.txtPassenger.Size = New System.Drawing.Size(144, 20)
        Me.txtPassenger.TabIndex = 4
        Me.txtPassenger.Text = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(422, 26)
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
        Me.txtTKT_Type.Location = New System.Drawing.Point(188, 22)
        Me.txtTKT_Type.MaxLength = 1
        Me.txtTKT_Type.Name = "txtTKT_Type"
        Me.txtTKT_Type.Size = New System.Drawing.Size(20, 20)
        Me.txtTKT_Type.TabIndex = 1
        Me.txtTKT_Type.Text = ""
        Me.txtTKT_Type.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(156, 26)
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
        Me.txtTicketNo.Location = New System.Drawing.Point(54, 22)
        Me.txtTicketNo.MaxLength = 13
        Me.txtTicketNo.Name = "txtTicketNo"
        Me.txtTicketNo.Size = New System.Drawing.Size(98, 20)
        Me.txtTicketNo.TabIndex = 0
        Me.txtTicketNo.Text = "7382100123456"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(5, 26)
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
        Me.txtConJunction.Location = New System.Drawing.Point(240, 22)
        Me.txtConJunction.MaxLength = 5
        Me.txtConJunction.Name = "txtConJunction"
        Me.txtConJunction.Size = New System.Drawing.Size(24, 20)
        Me.txtConJunction.TabIndex = 29
        Me.txtConJunction.Text = ""
        Me.txtConJunction.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(210, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 16)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Conj"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(266, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 16)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "ReceiptNbr"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 16)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "Provider"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProv_Code
        '
        Me.txtProv_Code.BackColor = System.Drawing.SystemColors.Info
        Me.txtProv_Code.Location = New System.Drawing.Point(54, 82)
        Me.txtProv_Code.MaxLength = 5
        Me.txtProv_Code.Name = "txtProv_Code"
        Me.txtProv_Code.Size = New System.Drawing.Size(50, 20)
        Me.txtProv_Code.TabIndex = 27
        Me.txtProv_Code.Text = ""
        '
        'txtReceipt_Nbr
        '
        Me.txtReceipt_Nbr.BackColor = System.Drawing.SystemColors.Info
        Me.txtReceipt_Nbr.Location = New System.Drawing.Point(328, 22)
        Me.txtReceipt_Nbr.MaxLength = 6
        Me.txtReceipt_Nbr.Name = "txtReceipt_Nbr"
        Me.txtReceipt_Nbr.Size = New System.Drawing.Size(82, 20)
        Me.txtReceipt_Nbr.TabIndex = 4
        Me.txtReceipt_Nbr.Text = ""
        '
        'txtR_UserPost
        '
        Me.txtR_UserPost.BackColor = System.Drawing.SystemColors.Info
        Me.txtR_UserPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR_UserPost.ForeColor = System.Drawing.Color.Red
        Me.txtR_UserPost.Location = New System.Drawing.Point(556, 82)
        Me.txtR_UserPost.MaxLength = 2
        Me.txtR_UserPost.Name = "txtR_UserPost"
        Me.txtR_UserPost.Size = New System.Drawing.Size(94, 20)
        Me.txtR_UserPost.TabIndex = 92
        Me.txtR_UserPost.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(510, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 16)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "R_User"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(512, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 16)
        Me.Label11.TabIndex = 89
        Me.Label11.Text = "A_User"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(440, 114)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 16)
        Me.Label32.TabIndex = 89
        Me.Label32.Text = "A_Post"
        '
        'txtA_UserPost
        '
        Me.txtA_UserPost.BackColor = System.Drawing.SystemColors.Info
        Me.txtA_UserPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA_UserPost.ForeColor = System.Drawing.Color.Red
        Me.txtA_UserPost.Location = New System.Drawing.Point(556, 112)
        Me.txtA_UserPost.MaxLength = 2
        Me.txtA_UserPost.Name = "txtA_UserPost"
        Me.txtA_UserPost.Size = New System.Drawing.Size(94, 20)
        Me.txtA_UserPost.TabIndex = 92
        Me.txtA_UserPost.Text = ""
        '
        'txtA_Post
        '
        Me.txtA_Post.BackColor = System.Drawing.SystemColors.Info
        Me.txtA_Post.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtA_Post.ForeColor = System.Drawing.Color.Red
        Me.txtA_Post.Location = New System.Drawing.Point(486, 112)
        Me.txtA_Post.MaxLength = 2
        Me.txtA_Post.Name = "txtA_Post"
        Me.txtA_Post.Size = New System.Drawing.Size(24, 20)
        Me.txtA_Post.TabIndex = 92
        Me.txtA_Post.Text = ""
        Me.txtA_Post.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtProv
        '
        Me.txtProv.BackColor = System.Drawing.SystemColors.Info
        Me.txtProv.Location = New System.Drawing.Point(108, 82)
        Me.txtProv.MaxLength = 50
        Me.txtProv.Name = "txtProv"
        Me.txtProv.Size = New System.Drawing.Size(158, 20)
        Me.txtProv.TabIndex = 27
        Me.txtProv.Text = ""
        '
        'txtCust
        '
        Me.txtCust.BackColor = System.Drawing.SystemColors.Info
        Me.txtCust.Location = New System.Drawing.Point(108, 112)
        Me.txtCust.MaxLength = 5
        Me.txtCust.Name = "txtCust"
        Me.txtCust.Size = New System.Drawing.Size(302, 20)
        Me.txtCust.TabIndex = 88
        Me.txtCust.Text = ""
        '
        'txtRDatePost
        '
        Me.txtRDatePost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRDatePost.BackColor = System.Drawing.SystemColors.Info
        Me.txtRDatePost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRDatePost.ForeColor = System.Drawing.Color.Red
        Me.txtRDatePost.Location = New System.Drawing.Point(718, 82)
        Me.txtRDatePost.MaxLength = 2
        Me.txtRDatePost.Name = "txtRDatePost"
        Me.txtRDatePost.Size = New System.Drawing.Size(90, 20)
        Me.txtRDatePost.TabIndex = 92
        Me.txtRDatePost.Text = ""
        '
        'txtADatePost
        '
        Me.txtADatePost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtADatePost.BackColor = System.Drawing.SystemColors.Info
        Me.txtADatePost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtADatePost.ForeColor = System.Drawing.Color.Red
        Me.txtADatePost.Location = New System.Drawing.Point(718, 112)
        Me.txtADatePost.MaxLength = 2
        Me.txtADatePost.Name = "txtADatePost"
        Me.txtADatePost.Size = New System.Drawing.Size(90, 20)
        Me.txtADatePost.TabIndex = 92
        Me.txtADatePost.Text = ""
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.fps)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(193, 620)
        Me.Panel4.TabIndex = 37
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(189, 616)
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
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(102, 153, 153)
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(269, 86)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(56, 16)
        Me.Label55.TabIndex = 45
        Me.Label55.Text = "FFP Code"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFFPCode
        '
        Me.txtFFPCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtFFPCode.Location = New System.Drawing.Point(328, 84)
        Me.txtFFPCode.MaxLength = 6
        Me.txtFFPCode.Name = "txtFFPCode"
        Me.txtFFPCode.Size = New System.Drawing.Size(82, 20)
        Me.txtFFPCode.TabIndex = 4
        Me.txtFFPCode.Text = ""
        '
        'frmTicketInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 693)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "frmTicketInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tra cứu thông tin vé"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox3.ResumeLayout(False)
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
