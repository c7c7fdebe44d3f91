#Region "Import Namespace"
Imports System.Data.OleDb
Imports obvezo.DAL.Clsdata
Imports obvezo.DAL.Clsfunc
Imports obvezo.EmployViewer
Imports obvezo.CustomerViewer
Imports ProviderViewer
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.cboAgents = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnUpdate = New PinkieControls.ButtonXP
        Me.btnExit = New PinkieControls.ButtonXP
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkCheckAll = New System.Windows.Forms.CheckBox
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.chkUnCheckAll = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtNetVND_B = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtChargeRoe_B = New System.Windows.Forms.TextBox
        Me.txtChargeCurr_B = New System.Windows.Forms.TextBox
        Me.txtCharge_B = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtTaxRoe_B = New System.Windows.Forms.TextBox
        Me.txtTaxCurr_B = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTAX_B = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtComm_B = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtVAT_B = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFareCurr_B = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtFare_B = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtVATCurr_B = New System.Windows.Forms.TextBox
        Me.txtVATRoe_B = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFareRoe_B = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCustCode_B = New System.Windows.Forms.TextBox
        Me.txtProCode_B = New System.Windows.Forms.TextBox
        Me.txtProName_B = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtCusName_B = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtTktType_B = New System.Windows.Forms.TextBox
        Me.txtFcal_B = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.txtPaxname_B = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtRoute_B = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTKT_NO_B = New System.Windows.Forms.TextBox
        Me.btnViewCus_B = New PinkieControls.ButtonXP
        Me.btnViewPro_B = New PinkieControls.ButtonXP
        Me.txtPenaltyROE_B = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtPenaltyCurr_B = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtPenalty_B = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.dtISSDate_B = New System.Windows.Forms.DateTimePicker
        Me.lblCommS = New System.Windows.Forms.Label
        Me.txtCommCust_B = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRemark_B = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtFcal_S = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.txtTktType_S = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.txtTKT_NO_S = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPenaltyRoe_S = New System.Windows.Forms.TextBox
        Me.txtpenaltyCurr_S = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtChargeRoe_S = New System.Windows.Forms.TextBox
        Me.txtChargeCurr_S = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtTaxRoe_S = New System.Windows.Forms.TextBox
        Me.txtTaxCurr_S = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtComm_S = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtFareCurr_S = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtVatCurr_S = New System.Windows.Forms.TextBox
        Me.txtVatRoe_S = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtFareRoe_S = New System.Windows.Forms.TextBox
        Me.txtNetVND_S = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPenalty_S = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCharge_S = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTax_S = New System.Windows.Forms.TextBox
        Me.txtVat_S = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtFare_s = New System.Windows.Forms.TextBox
        Me.txtRoute_S = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtProName_S = New System.Windows.Forms.TextBox
        Me.txtProCode_S = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtCustCode_S = New System.Windows.Forms.TextBox
        Me.txtCustName_S = New System.Windows.Forms.TextBox
        Me.txtPaxName_S = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.btnViewPro_S = New PinkieControls.ButtonXP
        Me.btnViewCus_S = New PinkieControls.ButtonXP
        Me.dtISSDate_S = New System.Windows.Forms.DateTimePicker
        Me.txtCommCust_S = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtRemark_S = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DTIssDateTo_F = New System.Windows.Forms.DateTimePicker
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtPaxName_F = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.btn_SeachPro = New PinkieControls.ButtonXP
        Me.DTIssDateFrom_F = New System.Windows.Forms.DateTimePicker
        Me.txtTktType_F = New System.Windows.Forms.TextBox
        Me.txtRoute_F = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtTKTNo_F = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnViewPro_F = New PinkieControls.ButtonXP
        Me.btnViewCus_F = New PinkieControls.ButtonXP
        Me.txtPro_Code_F = New System.Windows.Forms.TextBox
        Me.txtProName_F = New System.Windows.Forms.TextBox
        Me.txtCusCode_F = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCusName_F = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboAgents
        '
        Me.cboAgents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAgents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgents.Location = New System.Drawing.Point(62, 10)
        Me.cboAgents.Name = "cboAgents"
        Me.cboAgents.Size = New System.Drawing.Size(310, 21)
        Me.cboAgents.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Agents"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnUpdate)
        Me.GroupBox2.Controls.Add(Me.btnExit)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 631)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1018, 58)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnUpdate.DefaultScheme = True
        Me.btnUpdate.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnUpdate.Hint = ""
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.Location = New System.Drawing.Point(854, 18)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnUpdate.Size = New System.Drawing.Size(72, 27)
        Me.btnUpdate.TabIndex = 1
        Me.btnUpdate.Text = "&Update"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnExit.DefaultScheme = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnExit.Hint = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(926, 18)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnExit.Size = New System.Drawing.Size(72, 27)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "&Exit"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkCheckAll)
        Me.GroupBox3.Controls.Add(Me.fps)
        Me.GroupBox3.Controls.Add(Me.chkUnCheckAll)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(240, 631)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'chkCheckAll
        '
        Me.chkCheckAll.Location = New System.Drawing.Point(14, 606)
        Me.chkCheckAll.Name = "chkCheckAll"
        Me.chkCheckAll.Size = New System.Drawing.Size(90, 16)
        Me.chkCheckAll.TabIndex = 1
        Me.chkCheckAll.Text = "Check all"
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Top
        Me.fps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fps.Location = New System.Drawing.Point(3, 16)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(234, 584)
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
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(102, Byte), CType(153, Byte), CType(153, Byte))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'chkUnCheckAll
        '
        Me.chkUnCheckAll.Location = New System.Drawing.Point(114, 606)
        Me.chkUnCheckAll.Name = "chkUnCheckAll"
        Me.chkUnCheckAll.Size = New System.Drawing.Size(90, 16)
        Me.chkUnCheckAll.TabIndex = 1
        Me.chkUnCheckAll.Text = "Uncheck all"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.Controls.Add(Me.txtNetVND_B)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.txtChargeRoe_B)
        Me.GroupBox7.Controls.Add(Me.txtChargeCurr_B)
        Me.GroupBox7.Controls.Add(Me.txtCharge_B)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.txtTaxRoe_B)
        Me.GroupBox7.Controls.Add(Me.txtTaxCurr_B)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.txtTAX_B)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.txtComm_B)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.txtVAT_B)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.txtFareCurr_B)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.txtFare_B)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.txtVATCurr_B)
        Me.GroupBox7.Controls.Add(Me.txtVATRoe_B)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.txtFareRoe_B)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.txtCustCode_B)
        Me.GroupBox7.Controls.Add(Me.txtProCode_B)
        Me.GroupBox7.Controls.Add(Me.txtProName_B)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Controls.Add(Me.txtCusName_B)
        Me.GroupBox7.Controls.Add(Me.Label58)
        Me.GroupBox7.Controls.Add(Me.txtTktType_B)
        Me.GroupBox7.Controls.Add(Me.txtFcal_B)
        Me.GroupBox7.Controls.Add(Me.Label59)
        Me.GroupBox7.Controls.Add(Me.Label60)
        Me.GroupBox7.Controls.Add(Me.txtPaxname_B)
        Me.GroupBox7.Controls.Add(Me.Label63)
        Me.GroupBox7.Controls.Add(Me.txtRoute_B)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.txtTKT_NO_B)
        Me.GroupBox7.Controls.Add(Me.btnViewCus_B)
        Me.GroupBox7.Controls.Add(Me.btnViewPro_B)
        Me.GroupBox7.Controls.Add(Me.txtPenaltyROE_B)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.txtPenaltyCurr_B)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.txtPenalty_B)
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.dtISSDate_B)
        Me.GroupBox7.Controls.Add(Me.lblCommS)
        Me.GroupBox7.Controls.Add(Me.txtCommCust_B)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.txtRemark_B)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(0, 126)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(392, 505)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "AirLines"
        '
        'txtNetVND_B
        '
        Me.txtNetVND_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetVND_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetVND_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetVND_B.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.txtNetVND_B.Location = New System.Drawing.Point(266, 448)
        Me.txtNetVND_B.MaxLength = 19
        Me.txtNetVND_B.Name = "txtNetVND_B"
        Me.txtNetVND_B.ReadOnly = True
        Me.txtNetVND_B.Size = New System.Drawing.Size(108, 20)
        Me.txtNetVND_B.TabIndex = 21
        Me.txtNetVND_B.Text = ""
        Me.txtNetVND_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(16, 322)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(51, 16)
        Me.Label35.TabIndex = 196
        Me.Label35.Text = "VAT Curr"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(114, 354)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(12, 16)
        Me.Label20.TabIndex = 195
        Me.Label20.Text = "R"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(114, 386)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(12, 16)
        Me.Label43.TabIndex = 190
        Me.Label43.Text = "R"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(210, 386)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 16)
        Me.Label31.TabIndex = 188
        Me.Label31.Text = "Charge(B)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeRoe_B
        '
        Me.txtChargeRoe_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeRoe_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeRoe_B.Location = New System.Drawing.Point(128, 384)
        Me.txtChargeRoe_B.MaxLength = 20
        Me.txtChargeRoe_B.Name = "txtChargeRoe_B"
        Me.txtChargeRoe_B.Size = New System.Drawing.Size(78, 20)
        Me.txtChargeRoe_B.TabIndex = 19
        Me.txtChargeRoe_B.Text = ""
        Me.txtChargeRoe_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChargeCurr_B
        '
        Me.txtChargeCurr_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeCurr_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChargeCurr_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeCurr_B.Location = New System.Drawing.Point(70, 384)
        Me.txtChargeCurr_B.MaxLength = 3
        Me.txtChargeCurr_B.Name = "txtChargeCurr_B"
        Me.txtChargeCurr_B.Size = New System.Drawing.Size(40, 20)
        Me.txtChargeCurr_B.TabIndex = 18
        Me.txtChargeCurr_B.Text = ""
        '
        'txtCharge_B
        '
        Me.txtCharge_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCharge_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtCharge_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharge_B.Location = New System.Drawing.Point(266, 384)
        Me.txtCharge_B.MaxLength = 20
        Me.txtCharge_B.Name = "txtCharge_B"
        Me.txtCharge_B.Size = New System.Drawing.Size(108, 20)
        Me.txtCharge_B.TabIndex = 20
        Me.txtCharge_B.Text = ""
        Me.txtCharge_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(228, 354)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 16)
        Me.Label27.TabIndex = 185
        Me.Label27.Text = "Tax(B)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxRoe_B
        '
        Me.txtTaxRoe_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxRoe_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRoe_B.Location = New System.Drawing.Point(128, 352)
        Me.txtTaxRoe_B.MaxLength = 20
        Me.txtTaxRoe_B.Name = "txtTaxRoe_B"
        Me.txtTaxRoe_B.Size = New System.Drawing.Size(78, 20)
        Me.txtTaxRoe_B.TabIndex = 16
        Me.txtTaxRoe_B.Text = ""
        Me.txtTaxRoe_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxCurr_B
        '
        Me.txtTaxCurr_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxCurr_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTaxCurr_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCurr_B.Location = New System.Drawing.Point(70, 352)
        Me.txtTaxCurr_B.MaxLength = 3
        Me.txtTaxCurr_B.Name = "txtTaxCurr_B"
        Me.txtTaxCurr_B.Size = New System.Drawing.Size(40, 20)
        Me.txtTaxCurr_B.TabIndex = 15
        Me.txtTaxCurr_B.Text = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(20, 354)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 16)
        Me.Label28.TabIndex = 184
        Me.Label28.Text = "Tax Curr"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTAX_B
        '
        Me.txtTAX_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTAX_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtTAX_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAX_B.Location = New System.Drawing.Point(266, 352)
        Me.txtTAX_B.MaxLength = 20
        Me.txtTAX_B.Name = "txtTAX_B"
        Me.txtTAX_B.Size = New System.Drawing.Size(108, 20)
        Me.txtTAX_B.TabIndex = 17
        Me.txtTAX_B.Text = ""
        Me.txtTAX_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(112, 218)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(12, 16)
        Me.Label29.TabIndex = 183
        Me.Label29.Text = "R"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(228, 322)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 16)
        Me.Label22.TabIndex = 182
        Me.Label22.Text = "Vat(B)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComm_B
        '
        Me.txtComm_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComm_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtComm_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComm_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComm_B.Location = New System.Drawing.Point(70, 250)
        Me.txtComm_B.MaxLength = 20
        Me.txtComm_B.Name = "txtComm_B"
        Me.txtComm_B.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComm_B.Size = New System.Drawing.Size(304, 20)
        Me.txtComm_B.TabIndex = 11
        Me.txtComm_B.Text = ""
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(2, 252)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 16)
        Me.Label23.TabIndex = 180
        Me.Label23.Text = "ComAMT(B)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVAT_B
        '
        Me.txtVAT_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVAT_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtVAT_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVAT_B.Location = New System.Drawing.Point(266, 320)
        Me.txtVAT_B.MaxLength = 20
        Me.txtVAT_B.Name = "txtVAT_B"
        Me.txtVAT_B.Size = New System.Drawing.Size(108, 20)
        Me.txtVAT_B.TabIndex = 14
        Me.txtVAT_B.Text = ""
        Me.txtVAT_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(220, 218)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 16)
        Me.Label19.TabIndex = 176
        Me.Label19.Text = "Fare(B)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareCurr_B
        '
        Me.txtFareCurr_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareCurr_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFareCurr_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareCurr_B.Location = New System.Drawing.Point(70, 216)
        Me.txtFareCurr_B.MaxLength = 3
        Me.txtFareCurr_B.Name = "txtFareCurr_B"
        Me.txtFareCurr_B.Size = New System.Drawing.Size(40, 20)
        Me.txtFareCurr_B.TabIndex = 8
        Me.txtFareCurr_B.Text = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(16, 218)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 16)
        Me.Label17.TabIndex = 175
        Me.Label17.Text = "Fare Curr"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFare_B
        '
        Me.txtFare_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFare_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtFare_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFare_B.Location = New System.Drawing.Point(266, 216)
        Me.txtFare_B.MaxLength = 20
        Me.txtFare_B.Name = "txtFare_B"
        Me.txtFare_B.Size = New System.Drawing.Size(108, 20)
        Me.txtFare_B.TabIndex = 10
        Me.txtFare_B.Text = ""
        Me.txtFare_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(113, 322)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 16)
        Me.Label18.TabIndex = 173
        Me.Label18.Text = "R"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVATCurr_B
        '
        Me.txtVATCurr_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATCurr_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVATCurr_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATCurr_B.Location = New System.Drawing.Point(70, 320)
        Me.txtVATCurr_B.MaxLength = 3
        Me.txtVATCurr_B.Name = "txtVATCurr_B"
        Me.txtVATCurr_B.Size = New System.Drawing.Size(40, 20)
        Me.txtVATCurr_B.TabIndex = 12
        Me.txtVATCurr_B.Text = ""
        '
        'txtVATRoe_B
        '
        Me.txtVATRoe_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtVATRoe_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVATRoe_B.Location = New System.Drawing.Point(128, 320)
        Me.txtVATRoe_B.MaxLength = 20
        Me.txtVATRoe_B.Name = "txtVATRoe_B"
        Me.txtVATRoe_B.Size = New System.Drawing.Size(78, 20)
        Me.txtVATRoe_B.TabIndex = 13
        Me.txtVATRoe_B.Text = ""
        Me.txtVATRoe_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(156, 450)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(109, 16)
        Me.Label50.TabIndex = 150
        Me.Label50.Text = "Net Provider VND(B)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(2, 386)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 191
        Me.Label7.Text = "Charge Curr"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareRoe_B
        '
        Me.txtFareRoe_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareRoe_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareRoe_B.Location = New System.Drawing.Point(127, 216)
        Me.txtFareRoe_B.MaxLength = 20
        Me.txtFareRoe_B.Name = "txtFareRoe_B"
        Me.txtFareRoe_B.Size = New System.Drawing.Size(79, 20)
        Me.txtFareRoe_B.TabIndex = 9
        Me.txtFareRoe_B.Text = ""
        Me.txtFareRoe_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(14, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 16)
        Me.Label12.TabIndex = 174
        Me.Label12.Text = "Customer"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustCode_B
        '
        Me.txtCustCode_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustCode_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustCode_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustCode_B.Location = New System.Drawing.Point(70, 56)
        Me.txtCustCode_B.MaxLength = 5
        Me.txtCustCode_B.Name = "txtCustCode_B"
        Me.txtCustCode_B.Size = New System.Drawing.Size(58, 20)
        Me.txtCustCode_B.TabIndex = 1
        Me.txtCustCode_B.Text = ""
        '
        'txtProCode_B
        '
        Me.txtProCode_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtProCode_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProCode_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProCode_B.Location = New System.Drawing.Point(70, 24)
        Me.txtProCode_B.MaxLength = 5
        Me.txtProCode_B.Name = "txtProCode_B"
        Me.txtProCode_B.Size = New System.Drawing.Size(58, 20)
        Me.txtProCode_B.TabIndex = 0
        Me.txtProCode_B.Text = ""
        '
        'txtProName_B
        '
        Me.txtProName_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProName_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtProName_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProName_B.Location = New System.Drawing.Point(168, 24)
        Me.txtProName_B.MaxLength = 200
        Me.txtProName_B.Name = "txtProName_B"
        Me.txtProName_B.ReadOnly = True
        Me.txtProName_B.Size = New System.Drawing.Size(206, 20)
        Me.txtProName_B.TabIndex = 162
        Me.txtProName_B.Text = ""
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(22, 26)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(46, 16)
        Me.Label53.TabIndex = 174
        Me.Label53.Text = "Provider"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCusName_B
        '
        Me.txtCusName_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCusName_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtCusName_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusName_B.Location = New System.Drawing.Point(168, 56)
        Me.txtCusName_B.MaxLength = 200
        Me.txtCusName_B.Name = "txtCusName_B"
        Me.txtCusName_B.ReadOnly = True
        Me.txtCusName_B.Size = New System.Drawing.Size(206, 20)
        Me.txtCusName_B.TabIndex = 162
        Me.txtCusName_B.Text = ""
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(270, 90)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(54, 16)
        Me.Label58.TabIndex = 174
        Me.Label58.Text = "TKT Type"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTktType_B
        '
        Me.txtTktType_B.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTktType_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtTktType_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTktType_B.Location = New System.Drawing.Point(326, 88)
        Me.txtTktType_B.MaxLength = 1
        Me.txtTktType_B.Name = "txtTktType_B"
        Me.txtTktType_B.ReadOnly = True
        Me.txtTktType_B.Size = New System.Drawing.Size(48, 20)
        Me.txtTktType_B.TabIndex = 3
        Me.txtTktType_B.Text = ""
        Me.txtTktType_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFcal_B
        '
        Me.txtFcal_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtFcal_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFcal_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFcal_B.Location = New System.Drawing.Point(70, 184)
        Me.txtFcal_B.MaxLength = 250
        Me.txtFcal_B.Name = "txtFcal_B"
        Me.txtFcal_B.ReadOnly = True
        Me.txtFcal_B.Size = New System.Drawing.Size(136, 20)
        Me.txtFcal_B.TabIndex = 6
        Me.txtFcal_B.Text = ""
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(10, 184)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(58, 16)
        Me.Label59.TabIndex = 174
        Me.Label59.Text = "Fare Basis"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(206, 186)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(58, 16)
        Me.Label60.TabIndex = 176
        Me.Label60.Text = "IssDate(B)"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaxname_B
        '
        Me.txtPaxname_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaxname_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtPaxname_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaxname_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaxname_B.Location = New System.Drawing.Point(70, 152)
        Me.txtPaxname_B.MaxLength = 200
        Me.txtPaxname_B.Name = "txtPaxname_B"
        Me.txtPaxname_B.ReadOnly = True
        Me.txtPaxname_B.Size = New System.Drawing.Size(304, 20)
        Me.txtPaxname_B.TabIndex = 5
        Me.txtPaxname_B.Text = ""
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(12, 154)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(55, 16)
        Me.Label63.TabIndex = 174
        Me.Label63.Text = "Pax name"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRoute_B
        '
        Me.txtRoute_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoute_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtRoute_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRoute_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoute_B.Location = New System.Drawing.Point(70, 120)
        Me.txtRoute_B.MaxLength = 250
        Me.txtRoute_B.Name = "txtRoute_B"
        Me.txtRoute_B.ReadOnly = True
        Me.txtRoute_B.Size = New System.Drawing.Size(304, 20)
        Me.txtRoute_B.TabIndex = 4
        Me.txtRoute_B.Text = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(34, 122)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 16)
        Me.Label33.TabIndex = 174
        Me.Label33.Text = "Route"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 16)
        Me.Label6.TabIndex = 174
        Me.Label6.Text = "TKT No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTKT_NO_B
        '
        Me.txtTKT_NO_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKT_NO_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtTKT_NO_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTKT_NO_B.Location = New System.Drawing.Point(70, 88)
        Me.txtTKT_NO_B.MaxLength = 20
        Me.txtTKT_NO_B.Name = "txtTKT_NO_B"
        Me.txtTKT_NO_B.ReadOnly = True
        Me.txtTKT_NO_B.Size = New System.Drawing.Size(194, 20)
        Me.txtTKT_NO_B.TabIndex = 2
        Me.txtTKT_NO_B.Text = ""
        '
        'btnViewCus_B
        '
        Me.btnViewCus_B.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnViewCus_B.DefaultScheme = True
        Me.btnViewCus_B.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnViewCus_B.Hint = ""
        Me.btnViewCus_B.Location = New System.Drawing.Point(130, 56)
        Me.btnViewCus_B.Name = "btnViewCus_B"
        Me.btnViewCus_B.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnViewCus_B.Size = New System.Drawing.Size(36, 22)
        Me.btnViewCus_B.TabIndex = 29
        Me.btnViewCus_B.Text = "..."
        '
        'btnViewPro_B
        '
        Me.btnViewPro_B.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnViewPro_B.DefaultScheme = True
        Me.btnViewPro_B.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnViewPro_B.Hint = ""
        Me.btnViewPro_B.Location = New System.Drawing.Point(130, 24)
        Me.btnViewPro_B.Name = "btnViewPro_B"
        Me.btnViewPro_B.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnViewPro_B.Size = New System.Drawing.Size(36, 22)
        Me.btnViewPro_B.TabIndex = 29
        Me.btnViewPro_B.Text = "..."
        '
        'txtPenaltyROE_B
        '
        Me.txtPenaltyROE_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyROE_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyROE_B.Location = New System.Drawing.Point(128, 416)
        Me.txtPenaltyROE_B.MaxLength = 20
        Me.txtPenaltyROE_B.Name = "txtPenaltyROE_B"
        Me.txtPenaltyROE_B.Size = New System.Drawing.Size(78, 20)
        Me.txtPenaltyROE_B.TabIndex = 22
        Me.txtPenaltyROE_B.Text = ""
        Me.txtPenaltyROE_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(208, 418)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(57, 16)
        Me.Label41.TabIndex = 203
        Me.Label41.Text = "Penalty(B)"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenaltyCurr_B
        '
        Me.txtPenaltyCurr_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyCurr_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPenaltyCurr_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyCurr_B.Location = New System.Drawing.Point(70, 416)
        Me.txtPenaltyCurr_B.MaxLength = 3
        Me.txtPenaltyCurr_B.Name = "txtPenaltyCurr_B"
        Me.txtPenaltyCurr_B.Size = New System.Drawing.Size(40, 20)
        Me.txtPenaltyCurr_B.TabIndex = 21
        Me.txtPenaltyCurr_B.Text = ""
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(2, 418)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(67, 16)
        Me.Label42.TabIndex = 225
        Me.Label42.Text = "Penalty Curr"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenalty_B
        '
        Me.txtPenalty_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenalty_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenalty_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenalty_B.Location = New System.Drawing.Point(266, 416)
        Me.txtPenalty_B.MaxLength = 20
        Me.txtPenalty_B.Name = "txtPenalty_B"
        Me.txtPenalty_B.Size = New System.Drawing.Size(108, 20)
        Me.txtPenalty_B.TabIndex = 23
        Me.txtPenalty_B.Text = ""
        Me.txtPenalty_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(114, 418)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(12, 16)
        Me.Label47.TabIndex = 223
        Me.Label47.Text = "R"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtISSDate_B
        '
        Me.dtISSDate_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtISSDate_B.CustomFormat = "dd/MM/yyyy"
        Me.dtISSDate_B.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtISSDate_B.Location = New System.Drawing.Point(266, 184)
        Me.dtISSDate_B.Name = "dtISSDate_B"
        Me.dtISSDate_B.Size = New System.Drawing.Size(110, 20)
        Me.dtISSDate_B.TabIndex = 6
        '
        'lblCommS
        '
        Me.lblCommS.AutoSize = True
        Me.lblCommS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCommS.Location = New System.Drawing.Point(6, 286)
        Me.lblCommS.Name = "lblCommS"
        Me.lblCommS.Size = New System.Drawing.Size(63, 16)
        Me.lblCommS.TabIndex = 180
        Me.lblCommS.Text = "ComCus(S)"
        Me.lblCommS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCommCust_B
        '
        Me.txtCommCust_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommCust_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommCust_B.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCommCust_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommCust_B.Location = New System.Drawing.Point(70, 284)
        Me.txtCommCust_B.MaxLength = 20
        Me.txtCommCust_B.Name = "txtCommCust_B"
        Me.txtCommCust_B.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCommCust_B.Size = New System.Drawing.Size(304, 20)
        Me.txtCommCust_B.TabIndex = 11
        Me.txtCommCust_B.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(25, 482)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 16)
        Me.Label2.TabIndex = 180
        Me.Label2.Text = "Remark"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark_B
        '
        Me.txtRemark_B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemark_B.BackColor = System.Drawing.SystemColors.Info
        Me.txtRemark_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark_B.Location = New System.Drawing.Point(70, 480)
        Me.txtRemark_B.MaxLength = 500
        Me.txtRemark_B.Name = "txtRemark_B"
        Me.txtRemark_B.Size = New System.Drawing.Size(304, 20)
        Me.txtRemark_B.TabIndex = 11
        Me.txtRemark_B.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me.txtFcal_S)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Controls.Add(Me.txtTktType_S)
        Me.GroupBox6.Controls.Add(Me.Label69)
        Me.GroupBox6.Controls.Add(Me.txtTKT_NO_S)
        Me.GroupBox6.Controls.Add(Me.Label62)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.txtPenaltyRoe_S)
        Me.GroupBox6.Controls.Add(Me.txtpenaltyCurr_S)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.txtChargeRoe_S)
        Me.GroupBox6.Controls.Add(Me.txtChargeCurr_S)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.txtTaxRoe_S)
        Me.GroupBox6.Controls.Add(Me.txtTaxCurr_S)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.txtComm_S)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.txtFareCurr_S)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.txtVatCurr_S)
        Me.GroupBox6.Controls.Add(Me.txtVatRoe_S)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.txtFareRoe_S)
        Me.GroupBox6.Controls.Add(Me.txtNetVND_S)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.txtPenalty_S)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.txtCharge_S)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.txtTax_S)
        Me.GroupBox6.Controls.Add(Me.txtVat_S)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.txtFare_s)
        Me.GroupBox6.Controls.Add(Me.txtRoute_S)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label52)
        Me.GroupBox6.Controls.Add(Me.txtProName_S)
        Me.GroupBox6.Controls.Add(Me.txtProCode_S)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.txtCustCode_S)
        Me.GroupBox6.Controls.Add(Me.txtCustName_S)
        Me.GroupBox6.Controls.Add(Me.txtPaxName_S)
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.btnViewPro_S)
        Me.GroupBox6.Controls.Add(Me.btnViewCus_S)
        Me.GroupBox6.Controls.Add(Me.dtISSDate_S)
        Me.GroupBox6.Controls.Add(Me.txtCommCust_S)
        Me.GroupBox6.Controls.Add(Me.Label54)
        Me.GroupBox6.Controls.Add(Me.txtRemark_S)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox6.Location = New System.Drawing.Point(392, 126)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(386, 505)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Agents"
        '
        'txtFcal_S
        '
        Me.txtFcal_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtFcal_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFcal_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFcal_S.Location = New System.Drawing.Point(76, 184)
        Me.txtFcal_S.MaxLength = 250
        Me.txtFcal_S.Name = "txtFcal_S"
        Me.txtFcal_S.ReadOnly = True
        Me.txtFcal_S.Size = New System.Drawing.Size(132, 20)
        Me.txtFcal_S.TabIndex = 6
        Me.txtFcal_S.Text = ""
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(16, 188)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 16)
        Me.Label24.TabIndex = 239
        Me.Label24.Text = "Fare Basis"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.AutoSize = True
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(270, 90)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(54, 16)
        Me.Label68.TabIndex = 236
        Me.Label68.Text = "TKT Type"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTktType_S
        '
        Me.txtTktType_S.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTktType_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtTktType_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTktType_S.Location = New System.Drawing.Point(324, 88)
        Me.txtTktType_S.MaxLength = 1
        Me.txtTktType_S.Name = "txtTktType_S"
        Me.txtTktType_S.ReadOnly = True
        Me.txtTktType_S.Size = New System.Drawing.Size(44, 20)
        Me.txtTktType_S.TabIndex = 3
        Me.txtTktType_S.Text = ""
        Me.txtTktType_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(32, 90)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 16)
        Me.Label69.TabIndex = 237
        Me.Label69.Text = "TKT No"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTKT_NO_S
        '
        Me.txtTKT_NO_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKT_NO_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtTKT_NO_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTKT_NO_S.Location = New System.Drawing.Point(76, 88)
        Me.txtTKT_NO_S.MaxLength = 20
        Me.txtTKT_NO_S.Name = "txtTKT_NO_S"
        Me.txtTKT_NO_S.ReadOnly = True
        Me.txtTKT_NO_S.Size = New System.Drawing.Size(193, 20)
        Me.txtTKT_NO_S.TabIndex = 2
        Me.txtTKT_NO_S.Text = ""
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(210, 188)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(58, 16)
        Me.Label62.TabIndex = 233
        Me.Label62.Text = "IssDate(B)"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(24, 320)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 16)
        Me.Label14.TabIndex = 227
        Me.Label14.Text = "VAT Curr"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(118, 320)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 16)
        Me.Label15.TabIndex = 226
        Me.Label15.Text = "R"
        '
        'txtPenaltyRoe_S
        '
        Me.txtPenaltyRoe_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenaltyRoe_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyRoe_S.Location = New System.Drawing.Point(130, 414)
        Me.txtPenaltyRoe_S.MaxLength = 9
        Me.txtPenaltyRoe_S.Name = "txtPenaltyRoe_S"
        Me.txtPenaltyRoe_S.ReadOnly = True
        Me.txtPenaltyRoe_S.Size = New System.Drawing.Size(79, 20)
        Me.txtPenaltyRoe_S.TabIndex = 22
        Me.txtPenaltyRoe_S.Text = ""
        Me.txtPenaltyRoe_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpenaltyCurr_S
        '
        Me.txtpenaltyCurr_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtpenaltyCurr_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpenaltyCurr_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpenaltyCurr_S.Location = New System.Drawing.Point(76, 414)
        Me.txtpenaltyCurr_S.MaxLength = 3
        Me.txtpenaltyCurr_S.Name = "txtpenaltyCurr_S"
        Me.txtpenaltyCurr_S.ReadOnly = True
        Me.txtpenaltyCurr_S.Size = New System.Drawing.Size(40, 20)
        Me.txtpenaltyCurr_S.TabIndex = 21
        Me.txtpenaltyCurr_S.Text = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 416)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 16)
        Me.Label16.TabIndex = 225
        Me.Label16.Text = "Penalty Curr"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(118, 416)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(12, 16)
        Me.Label25.TabIndex = 223
        Me.Label25.Text = "R"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtChargeRoe_S
        '
        Me.txtChargeRoe_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeRoe_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeRoe_S.Location = New System.Drawing.Point(130, 382)
        Me.txtChargeRoe_S.MaxLength = 9
        Me.txtChargeRoe_S.Name = "txtChargeRoe_S"
        Me.txtChargeRoe_S.ReadOnly = True
        Me.txtChargeRoe_S.Size = New System.Drawing.Size(79, 20)
        Me.txtChargeRoe_S.TabIndex = 19
        Me.txtChargeRoe_S.Text = ""
        Me.txtChargeRoe_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChargeCurr_S
        '
        Me.txtChargeCurr_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtChargeCurr_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChargeCurr_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargeCurr_S.Location = New System.Drawing.Point(76, 382)
        Me.txtChargeCurr_S.MaxLength = 3
        Me.txtChargeCurr_S.Name = "txtChargeCurr_S"
        Me.txtChargeCurr_S.ReadOnly = True
        Me.txtChargeCurr_S.Size = New System.Drawing.Size(40, 20)
        Me.txtChargeCurr_S.TabIndex = 18
        Me.txtChargeCurr_S.Text = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(118, 384)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(12, 16)
        Me.Label26.TabIndex = 222
        Me.Label26.Text = "R"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTaxRoe_S
        '
        Me.txtTaxRoe_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxRoe_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxRoe_S.Location = New System.Drawing.Point(130, 350)
        Me.txtTaxRoe_S.MaxLength = 9
        Me.txtTaxRoe_S.Name = "txtTaxRoe_S"
        Me.txtTaxRoe_S.ReadOnly = True
        Me.txtTaxRoe_S.Size = New System.Drawing.Size(79, 20)
        Me.txtTaxRoe_S.TabIndex = 16
        Me.txtTaxRoe_S.Text = ""
        Me.txtTaxRoe_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxCurr_S
        '
        Me.txtTaxCurr_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxCurr_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTaxCurr_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCurr_S.Location = New System.Drawing.Point(76, 350)
        Me.txtTaxCurr_S.MaxLength = 3
        Me.txtTaxCurr_S.Name = "txtTaxCurr_S"
        Me.txtTaxCurr_S.ReadOnly = True
        Me.txtTaxCurr_S.Size = New System.Drawing.Size(40, 20)
        Me.txtTaxCurr_S.TabIndex = 15
        Me.txtTaxCurr_S.Text = ""
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(26, 352)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 16)
        Me.Label30.TabIndex = 221
        Me.Label30.Text = "Tax Curr"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(118, 352)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(12, 16)
        Me.Label32.TabIndex = 220
        Me.Label32.Text = "R"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComm_S
        '
        Me.txtComm_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComm_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtComm_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComm_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComm_S.Location = New System.Drawing.Point(76, 250)
        Me.txtComm_S.MaxLength = 5
        Me.txtComm_S.Name = "txtComm_S"
        Me.txtComm_S.ReadOnly = True
        Me.txtComm_S.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtComm_S.Size = New System.Drawing.Size(291, 20)
        Me.txtComm_S.TabIndex = 11
        Me.txtComm_S.Text = ""
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 252)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 16)
        Me.Label34.TabIndex = 219
        Me.Label34.Text = "ComAMT(B)"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareCurr_S
        '
        Me.txtFareCurr_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareCurr_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFareCurr_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareCurr_S.Location = New System.Drawing.Point(76, 216)
        Me.txtFareCurr_S.MaxLength = 3
        Me.txtFareCurr_S.Name = "txtFareCurr_S"
        Me.txtFareCurr_S.ReadOnly = True
        Me.txtFareCurr_S.Size = New System.Drawing.Size(40, 20)
        Me.txtFareCurr_S.TabIndex = 8
        Me.txtFareCurr_S.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(22, 218)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 16)
        Me.Label36.TabIndex = 218
        Me.Label36.Text = "Fare Curr"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(118, 218)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(12, 16)
        Me.Label37.TabIndex = 217
        Me.Label37.Text = "R"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVatCurr_S
        '
        Me.txtVatCurr_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtVatCurr_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVatCurr_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVatCurr_S.Location = New System.Drawing.Point(76, 318)
        Me.txtVatCurr_S.MaxLength = 3
        Me.txtVatCurr_S.Name = "txtVatCurr_S"
        Me.txtVatCurr_S.ReadOnly = True
        Me.txtVatCurr_S.Size = New System.Drawing.Size(40, 20)
        Me.txtVatCurr_S.TabIndex = 12
        Me.txtVatCurr_S.Text = ""
        '
        'txtVatRoe_S
        '
        Me.txtVatRoe_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtVatRoe_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVatRoe_S.Location = New System.Drawing.Point(130, 318)
        Me.txtVatRoe_S.MaxLength = 9
        Me.txtVatRoe_S.Name = "txtVatRoe_S"
        Me.txtVatRoe_S.ReadOnly = True
        Me.txtVatRoe_S.Size = New System.Drawing.Size(79, 20)
        Me.txtVatRoe_S.TabIndex = 13
        Me.txtVatRoe_S.Text = ""
        Me.txtVatRoe_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(8, 384)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 16)
        Me.Label38.TabIndex = 224
        Me.Label38.Text = "Charge Curr"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFareRoe_S
        '
        Me.txtFareRoe_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtFareRoe_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFareRoe_S.Location = New System.Drawing.Point(130, 216)
        Me.txtFareRoe_S.MaxLength = 9
        Me.txtFareRoe_S.Name = "txtFareRoe_S"
        Me.txtFareRoe_S.ReadOnly = True
        Me.txtFareRoe_S.Size = New System.Drawing.Size(79, 20)
        Me.txtFareRoe_S.TabIndex = 9
        Me.txtFareRoe_S.Text = ""
        Me.txtFareRoe_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNetVND_S
        '
        Me.txtNetVND_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetVND_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetVND_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetVND_S.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.txtNetVND_S.Location = New System.Drawing.Point(270, 448)
        Me.txtNetVND_S.MaxLength = 19
        Me.txtNetVND_S.Name = "txtNetVND_S"
        Me.txtNetVND_S.ReadOnly = True
        Me.txtNetVND_S.Size = New System.Drawing.Size(97, 20)
        Me.txtNetVND_S.TabIndex = 24
        Me.txtNetVND_S.Text = ""
        Me.txtNetVND_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(203, 450)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 16)
        Me.Label49.TabIndex = 204
        Me.Label49.Text = "Net VND(S)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(210, 416)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 16)
        Me.Label13.TabIndex = 203
        Me.Label13.Text = "Panelty(S)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPenalty_S
        '
        Me.txtPenalty_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPenalty_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtPenalty_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenalty_S.Location = New System.Drawing.Point(270, 414)
        Me.txtPenalty_S.MaxLength = 9
        Me.txtPenalty_S.Name = "txtPenalty_S"
        Me.txtPenalty_S.ReadOnly = True
        Me.txtPenalty_S.Size = New System.Drawing.Size(97, 20)
        Me.txtPenalty_S.TabIndex = 23
        Me.txtPenalty_S.Text = ""
        Me.txtPenalty_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(212, 384)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 190
        Me.Label11.Text = "Charge(S)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCharge_S
        '
        Me.txtCharge_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCharge_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtCharge_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCharge_S.Location = New System.Drawing.Point(270, 382)
        Me.txtCharge_S.MaxLength = 9
        Me.txtCharge_S.Name = "txtCharge_S"
        Me.txtCharge_S.ReadOnly = True
        Me.txtCharge_S.Size = New System.Drawing.Size(97, 20)
        Me.txtCharge_S.TabIndex = 20
        Me.txtCharge_S.Text = ""
        Me.txtCharge_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(228, 352)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 16)
        Me.Label10.TabIndex = 187
        Me.Label10.Text = "Tax(S)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTax_S
        '
        Me.txtTax_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTax_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtTax_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTax_S.Location = New System.Drawing.Point(268, 350)
        Me.txtTax_S.MaxLength = 9
        Me.txtTax_S.Name = "txtTax_S"
        Me.txtTax_S.ReadOnly = True
        Me.txtTax_S.Size = New System.Drawing.Size(99, 20)
        Me.txtTax_S.TabIndex = 17
        Me.txtTax_S.Text = ""
        Me.txtTax_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVat_S
        '
        Me.txtVat_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVat_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtVat_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVat_S.Location = New System.Drawing.Point(268, 318)
        Me.txtVat_S.MaxLength = 9
        Me.txtVat_S.Name = "txtVat_S"
        Me.txtVat_S.ReadOnly = True
        Me.txtVat_S.Size = New System.Drawing.Size(99, 20)
        Me.txtVat_S.TabIndex = 14
        Me.txtVat_S.Text = ""
        Me.txtVat_S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(230, 320)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 16)
        Me.Label9.TabIndex = 183
        Me.Label9.Text = "Vat(S)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(220, 218)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 16)
        Me.Label21.TabIndex = 179
        Me.Label21.Text = "Fare (S)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFare_s
        '
        Me.txtFare_s.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFare_s.BackColor = System.Drawing.SystemColors.Info
        Me.txtFare_s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFare_s.Location = New System.Drawing.Point(268, 216)
        Me.txtFare_s.MaxLength = 9
        Me.txtFare_s.Name = "txtFare_s"
        Me.txtFare_s.ReadOnly = True
        Me.txtFare_s.Size = New System.Drawing.Size(99, 20)
        Me.txtFare_s.TabIndex = 10
        Me.txtFare_s.Text = ""
        Me.txtFare_s.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRoute_S
        '
        Me.txtRoute_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoute_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtRoute_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRoute_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoute_S.Location = New System.Drawing.Point(76, 120)
        Me.txtRoute_S.MaxLength = 250
        Me.txtRoute_S.Name = "txtRoute_S"
        Me.txtRoute_S.ReadOnly = True
        Me.txtRoute_S.Size = New System.Drawing.Size(291, 20)
        Me.txtRoute_S.TabIndex = 4
        Me.txtRoute_S.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(40, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 16)
        Me.Label8.TabIndex = 176
        Me.Label8.Text = "Route"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(28, 28)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(46, 16)
        Me.Label52.TabIndex = 176
        Me.Label52.Text = "Provider"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProName_S
        '
        Me.txtProName_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProName_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtProName_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProName_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProName_S.Location = New System.Drawing.Point(176, 24)
        Me.txtProName_S.MaxLength = 200
        Me.txtProName_S.Name = "txtProName_S"
        Me.txtProName_S.ReadOnly = True
        Me.txtProName_S.Size = New System.Drawing.Size(191, 20)
        Me.txtProName_S.TabIndex = 175
        Me.txtProName_S.Text = ""
        '
        'txtProCode_S
        '
        Me.txtProCode_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtProCode_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProCode_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProCode_S.Location = New System.Drawing.Point(76, 24)
        Me.txtProCode_S.MaxLength = 5
        Me.txtProCode_S.Name = "txtProCode_S"
        Me.txtProCode_S.Size = New System.Drawing.Size(54, 20)
        Me.txtProCode_S.TabIndex = 0
        Me.txtProCode_S.Text = ""
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(22, 58)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(53, 16)
        Me.Label56.TabIndex = 176
        Me.Label56.Text = "Customer"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustCode_S
        '
        Me.txtCustCode_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustCode_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustCode_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustCode_S.Location = New System.Drawing.Point(76, 56)
        Me.txtCustCode_S.MaxLength = 5
        Me.txtCustCode_S.Name = "txtCustCode_S"
        Me.txtCustCode_S.Size = New System.Drawing.Size(54, 20)
        Me.txtCustCode_S.TabIndex = 1
        Me.txtCustCode_S.Text = ""
        '
        'txtCustName_S
        '
        Me.txtCustName_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustName_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustName_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustName_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName_S.Location = New System.Drawing.Point(176, 56)
        Me.txtCustName_S.MaxLength = 200
        Me.txtCustName_S.Name = "txtCustName_S"
        Me.txtCustName_S.ReadOnly = True
        Me.txtCustName_S.Size = New System.Drawing.Size(191, 20)
        Me.txtCustName_S.TabIndex = 175
        Me.txtCustName_S.Text = ""
        '
        'txtPaxName_S
        '
        Me.txtPaxName_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaxName_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtPaxName_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaxName_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaxName_S.Location = New System.Drawing.Point(76, 152)
        Me.txtPaxName_S.MaxLength = 200
        Me.txtPaxName_S.Name = "txtPaxName_S"
        Me.txtPaxName_S.ReadOnly = True
        Me.txtPaxName_S.Size = New System.Drawing.Size(291, 20)
        Me.txtPaxName_S.TabIndex = 5
        Me.txtPaxName_S.Text = ""
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(20, 156)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(55, 16)
        Me.Label64.TabIndex = 176
        Me.Label64.Text = "Pax name"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnViewPro_S
        '
        Me.btnViewPro_S.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnViewPro_S.DefaultScheme = True
        Me.btnViewPro_S.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnViewPro_S.Hint = ""
        Me.btnViewPro_S.Location = New System.Drawing.Point(136, 24)
        Me.btnViewPro_S.Name = "btnViewPro_S"
        Me.btnViewPro_S.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnViewPro_S.Size = New System.Drawing.Size(36, 22)
        Me.btnViewPro_S.TabIndex = 29
        Me.btnViewPro_S.Text = "..."
        '
        'btnViewCus_S
        '
        Me.btnViewCus_S.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnViewCus_S.DefaultScheme = True
        Me.btnViewCus_S.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnViewCus_S.Hint = ""
        Me.btnViewCus_S.Location = New System.Drawing.Point(136, 56)
        Me.btnViewCus_S.Name = "btnViewCus_S"
        Me.btnViewCus_S.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnViewCus_S.Size = New System.Drawing.Size(36, 22)
        Me.btnViewCus_S.TabIndex = 29
        Me.btnViewCus_S.Text = "..."
        '
        'dtISSDate_S
        '
        Me.dtISSDate_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtISSDate_S.CustomFormat = "dd/MM/yyyy"
        Me.dtISSDate_S.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtISSDate_S.Location = New System.Drawing.Point(268, 184)
        Me.dtISSDate_S.Name = "dtISSDate_S"
        Me.dtISSDate_S.Size = New System.Drawing.Size(101, 20)
        Me.dtISSDate_S.TabIndex = 6
        '
        'txtCommCust_S
        '
        Me.txtCommCust_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommCust_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtCommCust_S.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCommCust_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommCust_S.Location = New System.Drawing.Point(76, 284)
        Me.txtCommCust_S.MaxLength = 5
        Me.txtCommCust_S.Name = "txtCommCust_S"
        Me.txtCommCust_S.ReadOnly = True
        Me.txtCommCust_S.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCommCust_S.Size = New System.Drawing.Size(291, 20)
        Me.txtCommCust_S.TabIndex = 11
        Me.txtCommCust_S.Text = ""
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(12, 286)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(63, 16)
        Me.Label54.TabIndex = 219
        Me.Label54.Text = "ComCus(S)"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark_S
        '
        Me.txtRemark_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemark_S.BackColor = System.Drawing.SystemColors.Info
        Me.txtRemark_S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark_S.Location = New System.Drawing.Point(76, 480)
        Me.txtRemark_S.MaxLength = 500
        Me.txtRemark_S.Name = "txtRemark_S"
        Me.txtRemark_S.ReadOnly = True
        Me.txtRemark_S.Size = New System.Drawing.Size(291, 20)
        Me.txtRemark_S.TabIndex = 11
        Me.txtRemark_S.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(31, 482)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 219
        Me.Label3.Text = "Remark"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.Panel2)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(778, 126)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Search Information"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DTIssDateTo_F)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.txtPaxName_F)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.btn_SeachPro)
        Me.Panel2.Controls.Add(Me.DTIssDateFrom_F)
        Me.Panel2.Controls.Add(Me.txtTktType_F)
        Me.Panel2.Controls.Add(Me.txtRoute_F)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.txtTKTNo_F)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(392, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(383, 107)
        Me.Panel2.TabIndex = 31
        '
        'DTIssDateTo_F
        '
        Me.DTIssDateTo_F.CustomFormat = "dd/MM/yyyy"
        Me.DTIssDateTo_F.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTIssDateTo_F.Location = New System.Drawing.Point(180, 78)
        Me.DTIssDateTo_F.Name = "DTIssDateTo_F"
        Me.DTIssDateTo_F.Size = New System.Drawing.Size(86, 20)
        Me.DTIssDateTo_F.TabIndex = 7
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(273, 14)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(29, 16)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "Type"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(12, 80)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(43, 16)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "IssDate"
        '
        'txtPaxName_F
        '
        Me.txtPaxName_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaxName_F.BackColor = System.Drawing.SystemColors.Info
        Me.txtPaxName_F.Location = New System.Drawing.Point(60, 46)
        Me.txtPaxName_F.MaxLength = 200
        Me.txtPaxName_F.Name = "txtPaxName_F"
        Me.txtPaxName_F.Size = New System.Drawing.Size(204, 20)
        Me.txtPaxName_F.TabIndex = 2
        Me.txtPaxName_F.Text = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(152, 80)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(17, 16)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "To"
        '
        'btn_SeachPro
        '
        Me.btn_SeachPro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SeachPro.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btn_SeachPro.DefaultScheme = True
        Me.btn_SeachPro.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btn_SeachPro.Hint = ""
        Me.btn_SeachPro.Image = CType(resources.GetObject("btn_SeachPro.Image"), System.Drawing.Image)
        Me.btn_SeachPro.Location = New System.Drawing.Point(281, 74)
        Me.btn_SeachPro.Name = "btn_SeachPro"
        Me.btn_SeachPro.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btn_SeachPro.Size = New System.Drawing.Size(82, 26)
        Me.btn_SeachPro.TabIndex = 8
        Me.btn_SeachPro.Text = "&Search"
        '
        'DTIssDateFrom_F
        '
        Me.DTIssDateFrom_F.CustomFormat = "dd/MM/yyyy"
        Me.DTIssDateFrom_F.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTIssDateFrom_F.Location = New System.Drawing.Point(60, 78)
        Me.DTIssDateFrom_F.Name = "DTIssDateFrom_F"
        Me.DTIssDateFrom_F.Size = New System.Drawing.Size(84, 20)
        Me.DTIssDateFrom_F.TabIndex = 6
        '
        'txtTktType_F
        '
        Me.txtTktType_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTktType_F.BackColor = System.Drawing.SystemColors.Info
        Me.txtTktType_F.Location = New System.Drawing.Point(303, 12)
        Me.txtTktType_F.MaxLength = 1
        Me.txtTktType_F.Name = "txtTktType_F"
        Me.txtTktType_F.Size = New System.Drawing.Size(58, 20)
        Me.txtTktType_F.TabIndex = 3
        Me.txtTktType_F.Text = ""
        '
        'txtRoute_F
        '
        Me.txtRoute_F.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoute_F.BackColor = System.Drawing.SystemColors.Info
        Me.txtRoute_F.Location = New System.Drawing.Point(303, 46)
        Me.txtRoute_F.MaxLength = 200
        Me.txtRoute_F.Name = "txtRoute_F"
        Me.txtRoute_F.Size = New System.Drawing.Size(58, 20)
        Me.txtRoute_F.TabIndex = 5
        Me.txtRoute_F.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "TKT No"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(-2, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(57, 16)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "Pax Name"
        '
        'txtTKTNo_F
        '
        Me.txtTKTNo_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKTNo_F.BackColor = System.Drawing.SystemColors.Info
        Me.txtTKTNo_F.Location = New System.Drawing.Point(60, 12)
        Me.txtTKTNo_F.MaxLength = 20
        Me.txtTKTNo_F.Name = "txtTKTNo_F"
        Me.txtTKTNo_F.Size = New System.Drawing.Size(204, 20)
        Me.txtTKTNo_F.TabIndex = 4
        Me.txtTKTNo_F.Text = ""
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(269, 48)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(34, 16)
        Me.Label44.TabIndex = 1
        Me.Label44.Text = "Route"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnViewPro_F)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboAgents)
        Me.Panel1.Controls.Add(Me.btnViewCus_F)
        Me.Panel1.Controls.Add(Me.txtPro_Code_F)
        Me.Panel1.Controls.Add(Me.txtProName_F)
        Me.Panel1.Controls.Add(Me.txtCusCode_F)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtCusName_F)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(389, 107)
        Me.Panel1.TabIndex = 30
        '
        'btnViewPro_F
        '
        Me.btnViewPro_F.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnViewPro_F.DefaultScheme = True
        Me.btnViewPro_F.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnViewPro_F.Hint = ""
        Me.btnViewPro_F.Location = New System.Drawing.Point(126, 44)
        Me.btnViewPro_F.Name = "btnViewPro_F"
        Me.btnViewPro_F.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnViewPro_F.Size = New System.Drawing.Size(36, 22)
        Me.btnViewPro_F.TabIndex = 29
        Me.btnViewPro_F.Text = "..."
        '
        'btnViewCus_F
        '
        Me.btnViewCus_F.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnViewCus_F.DefaultScheme = True
        Me.btnViewCus_F.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnViewCus_F.Hint = ""
        Me.btnViewCus_F.Location = New System.Drawing.Point(126, 78)
        Me.btnViewCus_F.Name = "btnViewCus_F"
        Me.btnViewCus_F.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnViewCus_F.Size = New System.Drawing.Size(36, 22)
        Me.btnViewCus_F.TabIndex = 29
        Me.btnViewCus_F.Text = "..."
        '
        'txtPro_Code_F
        '
        Me.txtPro_Code_F.BackColor = System.Drawing.SystemColors.Info
        Me.txtPro_Code_F.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPro_Code_F.Location = New System.Drawing.Point(64, 46)
        Me.txtPro_Code_F.MaxLength = 5
        Me.txtPro_Code_F.Name = "txtPro_Code_F"
        Me.txtPro_Code_F.Size = New System.Drawing.Size(58, 20)
        Me.txtPro_Code_F.TabIndex = 0
        Me.txtPro_Code_F.Text = ""
        '
        'txtProName_F
        '
        Me.txtProName_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProName_F.BackColor = System.Drawing.SystemColors.Info
        Me.txtProName_F.Location = New System.Drawing.Point(164, 46)
        Me.txtProName_F.MaxLength = 150
        Me.txtProName_F.Name = "txtProName_F"
        Me.txtProName_F.Size = New System.Drawing.Size(206, 20)
        Me.txtProName_F.TabIndex = 28
        Me.txtProName_F.Text = ""
        '
        'txtCusCode_F
        '
        Me.txtCusCode_F.BackColor = System.Drawing.SystemColors.Info
        Me.txtCusCode_F.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCusCode_F.Location = New System.Drawing.Point(64, 78)
        Me.txtCusCode_F.MaxLength = 5
        Me.txtCusCode_F.Name = "txtCusCode_F"
        Me.txtCusCode_F.Size = New System.Drawing.Size(58, 20)
        Me.txtCusCode_F.TabIndex = 1
        Me.txtCusCode_F.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Prov_Code"
        '
        'txtCusName_F
        '
        Me.txtCusName_F.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCusName_F.BackColor = System.Drawing.SystemColors.Info
        Me.txtCusName_F.Location = New System.Drawing.Point(164, 78)
        Me.txtCusName_F.MaxLength = 150
        Me.txtCusName_F.Name = "txtCusName_F"
        Me.txtCusName_F.Size = New System.Drawing.Size(206, 20)
        Me.txtCusName_F.TabIndex = 28
        Me.txtCusName_F.Text = ""
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(4, 80)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(58, 16)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "Cust Code"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox7)
        Me.Panel3.Controls.Add(Me.GroupBox6)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(240, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(778, 631)
        Me.Panel3.TabIndex = 5
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1018, 689)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.Text = "Cập nhật dữ liệu import"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
