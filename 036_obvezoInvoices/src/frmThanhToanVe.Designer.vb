<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThanhToanVe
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents fpsTicketSale As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsTicketSale_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCustomerFind As PinkieControls.ButtonXP
    Friend WithEvents txtMaDT As System.Windows.Forms.TextBox
    Friend WithEvents txtHoTen As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents fpsHeader As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsHeader_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnLoc As PinkieControls.ButtonXP
    Friend WithEvents btnRemove As PinkieControls.ButtonXP
    Friend WithEvents btnAdd As PinkieControls.ButtonXP
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents fpsTicketPay_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsTicketPay As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTienTT As System.Windows.Forms.Label
    Friend WithEvents lblTienPhieu As System.Windows.Forms.Label
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtDenngay_tkt As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTungay_tkt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnFindTktSale As PinkieControls.ButtonXP
    Friend WithEvents txtTktNo As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptNbr As System.Windows.Forms.TextBox
    Friend WithEvents txtFareCurr As System.Windows.Forms.TextBox
    Friend WithEvents txtSoCT As System.Windows.Forms.TextBox
    Friend WithEvents cboLoaiCT As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLoaiTien As System.Windows.Forms.TextBox
    Friend WithEvents cboTinhTrangTT As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnPay As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThanhToanVe))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboTinhTrangTT = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtSoCT = New System.Windows.Forms.TextBox
        Me.cboLoaiCT = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtLoaiTien = New System.Windows.Forms.TextBox
        Me.btnLoc = New PinkieControls.ButtonXP
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCustomerFind = New PinkieControls.ButtonXP
        Me.txtMaDT = New System.Windows.Forms.TextBox
        Me.txtHoTen = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.fpsHeader = New FarPoint.Win.Spread.FpSpread
        Me.fpsHeader_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnFindTktSale = New PinkieControls.ButtonXP
        Me.dtDenngay_tkt = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTktNo = New System.Windows.Forms.TextBox
        Me.fpsTicketSale = New FarPoint.Win.Spread.FpSpread
        Me.fpsTicketSale_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtReceiptNbr = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFareCurr = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtTungay_tkt = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnRemove = New PinkieControls.ButtonXP
        Me.btnAdd = New PinkieControls.ButtonXP
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.fpsTicketPay = New FarPoint.Win.Spread.FpSpread
        Me.fpsTicketPay_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTienTT = New System.Windows.Forms.Label
        Me.lblTienPhieu = New System.Windows.Forms.Label
        Me.btnPay = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fpsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsHeader_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.fpsTicketSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsTicketSale_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.fpsTicketPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsTicketPay_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboTinhTrangTT)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtSoCT)
        Me.Panel1.Controls.Add(Me.cboLoaiCT)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtLoaiTien)
        Me.Panel1.Controls.Add(Me.btnLoc)
        Me.Panel1.Controls.Add(Me.cboDaiLy)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnCustomerFind)
        Me.Panel1.Controls.Add(Me.txtMaDT)
        Me.Panel1.Controls.Add(Me.txtHoTen)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.dtTuNgay)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.dtDenNgay)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 70)
        Me.Panel1.TabIndex = 0
        '
        'cboTinhTrangTT
        '
        Me.cboTinhTrangTT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTinhTrangTT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTinhTrangTT.Items.AddRange(New Object() {".Tất cả", "1. Chưa thanh toán hết", "2. Đã thanh toán hết"})
        Me.cboTinhTrangTT.Location = New System.Drawing.Point(648, 40)
        Me.cboTinhTrangTT.Name = "cboTinhTrangTT"
        Me.cboTinhTrangTT.Size = New System.Drawing.Size(282, 21)
        Me.cboTinhTrangTT.TabIndex = 52
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(590, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 16)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Tình trạng"
        '
        'txtSoCT
        '
        Me.txtSoCT.Location = New System.Drawing.Point(488, 40)
        Me.txtSoCT.MaxLength = 15
        Me.txtSoCT.Name = "txtSoCT"
        Me.txtSoCT.Size = New System.Drawing.Size(94, 20)
        Me.txtSoCT.TabIndex = 48
        Me.txtSoCT.Text = ""
        '
        'cboLoaiCT
        '
        Me.cboLoaiCT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoaiCT.Location = New System.Drawing.Point(56, 38)
        Me.cboLoaiCT.Name = "cboLoaiCT"
        Me.cboLoaiCT.Size = New System.Drawing.Size(228, 21)
        Me.cboLoaiCT.TabIndex = 46
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 16)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Loại CT"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(449, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 16)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Số CT"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(288, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 16)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Loại tiền"
        '
        'txtLoaiTien
        '
        Me.txtLoaiTien.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoaiTien.Location = New System.Drawing.Point(336, 38)
        Me.txtLoaiTien.MaxLength = 3
        Me.txtLoaiTien.Name = "txtLoaiTien"
        Me.txtLoaiTien.Size = New System.Drawing.Size(94, 20)
        Me.txtLoaiTien.TabIndex = 47
        Me.txtLoaiTien.Text = ""
        '
        'btnLoc
        '
        Me.btnLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoc.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnLoc.DefaultScheme = True
        Me.btnLoc.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnLoc.Hint = ""
        Me.btnLoc.Image = CType(resources.GetObject("btnLoc.Image"), System.Drawing.Image)
        Me.btnLoc.Location = New System.Drawing.Point(934, 36)
        Me.btnLoc.Name = "btnLoc"
        Me.btnLoc.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnLoc.Size = New System.Drawing.Size(72, 27)
        Me.btnLoc.TabIndex = 43
        Me.btnLoc.Text = "&Lọc"
        '
        'cboDaiLy
        '
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDaiLy.Location = New System.Drawing.Point(56, 10)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(228, 21)
        Me.cboDaiLy.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Đại lý"
        '
        'btnCustomerFind
        '
        Me.btnCustomerFind.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnCustomerFind.DefaultScheme = True
        Me.btnCustomerFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustomerFind.Hint = ""
        Me.btnCustomerFind.Location = New System.Drawing.Point(702, 9)
        Me.btnCustomerFind.Name = "btnCustomerFind"
        Me.btnCustomerFind.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnCustomerFind.Size = New System.Drawing.Size(32, 22)
        Me.btnCustomerFind.TabIndex = 41
        Me.btnCustomerFind.Text = "..."
        '
        'txtMaDT
        '
        Me.txtMaDT.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaDT.Location = New System.Drawing.Point(648, 11)
        Me.txtMaDT.MaxLength = 5
        Me.txtMaDT.Name = "txtMaDT"
        Me.txtMaDT.Size = New System.Drawing.Size(52, 20)
        Me.txtMaDT.TabIndex = 38
        Me.txtMaDT.Text = ""
        '
        'txtHoTen
        '
        Me.txtHoTen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHoTen.BackColor = System.Drawing.SystemColors.Window
        Me.txtHoTen.Location = New System.Drawing.Point(736, 11)
        Me.txtHoTen.Name = "txtHoTen"
        Me.txtHoTen.Size = New System.Drawing.Size(192, 20)
        Me.txtHoTen.TabIndex = 39
        Me.txtHoTen.Text = ""
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(592, 14)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 16)
        Me.Label40.TabIndex = 40
        Me.Label40.Text = "Đối tượng"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtTuNgay
        '
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(336, 11)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtTuNgay.TabIndex = 36
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(288, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Từ ngày"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(488, 11)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtDenNgay.TabIndex = 37
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(434, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 16)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "đến ngày"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 136)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.fpsHeader)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 136)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Danh sách phiếu thu chi"
        '
        'fpsHeader
        '
        Me.fpsHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsHeader.Location = New System.Drawing.Point(3, 16)
        Me.fpsHeader.Name = "fpsHeader"
        Me.fpsHeader.Sheets.Add(Me.fpsHeader_Sheet1)
        Me.fpsHeader.Size = New System.Drawing.Size(1010, 117)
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
        Me.fpsHeader_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(102, Byte), CType(153, Byte), CType(153, Byte))
        Me.fpsHeader_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsHeader_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsHeader_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsHeader_Sheet1.SheetName = "Sheet1"
        Me.fpsHeader_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsHeader_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 206)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(504, 367)
        Me.Panel3.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnFindTktSale)
        Me.GroupBox2.Controls.Add(Me.dtDenngay_tkt)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtTktNo)
        Me.GroupBox2.Controls.Add(Me.fpsTicketSale)
        Me.GroupBox2.Controls.Add(Me.txtReceiptNbr)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtFareCurr)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.dtTungay_tkt)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(504, 367)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Các vé chưa thanh toán"
        '
        'btnFindTktSale
        '
        Me.btnFindTktSale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFindTktSale.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnFindTktSale.DefaultScheme = True
        Me.btnFindTktSale.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFindTktSale.Hint = ""
        Me.btnFindTktSale.Image = CType(resources.GetObject("btnFindTktSale.Image"), System.Drawing.Image)
        Me.btnFindTktSale.Location = New System.Drawing.Point(6, 332)
        Me.btnFindTktSale.Name = "btnFindTktSale"
        Me.btnFindTktSale.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnFindTktSale.Size = New System.Drawing.Size(30, 27)
        Me.btnFindTktSale.TabIndex = 18
        '
        'dtDenngay_tkt
        '
        Me.dtDenngay_tkt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtDenngay_tkt.CustomFormat = "dd/MM/yyyy"
        Me.dtDenngay_tkt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenngay_tkt.Location = New System.Drawing.Point(418, 336)
        Me.dtDenngay_tkt.Name = "dtDenngay_tkt"
        Me.dtDenngay_tkt.Size = New System.Drawing.Size(82, 20)
        Me.dtDenngay_tkt.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(36, 338)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Tkt_no"
        '
        'txtTktNo
        '
        Me.txtTktNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTktNo.Location = New System.Drawing.Point(76, 336)
        Me.txtTktNo.MaxLength = 13
        Me.txtTktNo.Name = "txtTktNo"
        Me.txtTktNo.Size = New System.Drawing.Size(88, 20)
        Me.txtTktNo.TabIndex = 1
        Me.txtTktNo.Text = ""
        '
        'fpsTicketSale
        '
        Me.fpsTicketSale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpsTicketSale.Location = New System.Drawing.Point(3, 16)
        Me.fpsTicketSale.Name = "fpsTicketSale"
        Me.fpsTicketSale.Sheets.Add(Me.fpsTicketSale_Sheet1)
        Me.fpsTicketSale.Size = New System.Drawing.Size(499, 312)
        Me.fpsTicketSale.TabIndex = 0
        '
        'fpsTicketSale_Sheet1
        '
        Me.fpsTicketSale_Sheet1.ActiveSkin = CType(resources.GetObject("fpsTicketSale_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsTicketSale_Sheet1.DataAutoCellTypes = False
        Me.fpsTicketSale_Sheet1.DataAutoHeadings = False
        Me.fpsTicketSale_Sheet1.DataAutoSizeColumns = False
        Me.fpsTicketSale_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsTicketSale_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsTicketSale_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsTicketSale_Sheet1.Models = CType(resources.GetObject("fpsTicketSale_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsTicketSale_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.fpsTicketSale_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(102, Byte), CType(153, Byte), CType(153, Byte))
        Me.fpsTicketSale_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsTicketSale_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.fpsTicketSale_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsTicketSale_Sheet1.SheetName = "Sheet1"
        Me.fpsTicketSale_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsTicketSale_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'txtReceiptNbr
        '
        Me.txtReceiptNbr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtReceiptNbr.Location = New System.Drawing.Point(182, 336)
        Me.txtReceiptNbr.MaxLength = 6
        Me.txtReceiptNbr.Name = "txtReceiptNbr"
        Me.txtReceiptNbr.Size = New System.Drawing.Size(44, 20)
        Me.txtReceiptNbr.TabIndex = 1
        Me.txtReceiptNbr.Text = ""
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(164, 338)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Re"
        '
        'txtFareCurr
        '
        Me.txtFareCurr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFareCurr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFareCurr.Location = New System.Drawing.Point(260, 336)
        Me.txtFareCurr.MaxLength = 3
        Me.txtFareCurr.Name = "txtFareCurr"
        Me.txtFareCurr.Size = New System.Drawing.Size(28, 20)
        Me.txtFareCurr.TabIndex = 1
        Me.txtFareCurr.Text = ""
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(226, 338)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "FCurr"
        '
        'dtTungay_tkt
        '
        Me.dtTungay_tkt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtTungay_tkt.CustomFormat = "dd/MM/yyyy"
        Me.dtTungay_tkt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTungay_tkt.Location = New System.Drawing.Point(322, 336)
        Me.dtTungay_tkt.Name = "dtTungay_tkt"
        Me.dtTungay_tkt.Size = New System.Drawing.Size(84, 20)
        Me.dtTungay_tkt.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(290, 338)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "From"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(404, 338)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "to"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnRemove)
        Me.Panel4.Controls.Add(Me.btnAdd)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(504, 206)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(30, 367)
        Me.Panel4.TabIndex = 3
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnRemove.DefaultScheme = True
        Me.btnRemove.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRemove.Hint = ""
        Me.btnRemove.Image = CType(resources.GetObject("btnRemove.Image"), System.Drawing.Image)
        Me.btnRemove.Location = New System.Drawing.Point(0, 68)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnRemove.Size = New System.Drawing.Size(28, 27)
        Me.btnRemove.TabIndex = 17
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnAdd.DefaultScheme = True
        Me.btnAdd.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAdd.Hint = ""
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(0, 36)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnAdd.Size = New System.Drawing.Size(28, 27)
        Me.btnAdd.TabIndex = 17
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(534, 206)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(482, 367)
        Me.Panel5.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.fpsTicketPay)
        Me.GroupBox3.Controls.Add(Me.Panel6)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(482, 367)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Vé được thanh toán"
        '
        'fpsTicketPay
        '
        Me.fpsTicketPay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsTicketPay.Location = New System.Drawing.Point(3, 16)
        Me.fpsTicketPay.Name = "fpsTicketPay"
        Me.fpsTicketPay.Sheets.Add(Me.fpsTicketPay_Sheet1)
        Me.fpsTicketPay.Size = New System.Drawing.Size(476, 288)
        Me.fpsTicketPay.TabIndex = 3
        '
        'fpsTicketPay_Sheet1
        '
        Me.fpsTicketPay_Sheet1.ActiveSkin = CType(resources.GetObject("fpsTicketPay_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fpsTicketPay_Sheet1.DataAutoCellTypes = False
        Me.fpsTicketPay_Sheet1.DataAutoHeadings = False
        Me.fpsTicketPay_Sheet1.DataAutoSizeColumns = False
        Me.fpsTicketPay_Sheet1.FrozenColumnCount = 1
        Me.fpsTicketPay_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fpsTicketPay_Sheet1.HorizontalGridLine = CType(resources.GetObject("fpsTicketPay_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fpsTicketPay_Sheet1.Models = CType(resources.GetObject("fpsTicketPay_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsTicketPay_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(102, Byte), CType(153, Byte), CType(153, Byte))
        Me.fpsTicketPay_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fpsTicketPay_Sheet1.SheetName = "Sheet1"
        Me.fpsTicketPay_Sheet1.VerticalGridLine = CType(resources.GetObject("fpsTicketPay_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnThoat)
        Me.Panel6.Controls.Add(Me.btnHuy)
        Me.Panel6.Controls.Add(Me.btnPay)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.lblTienTT)
        Me.Panel6.Controls.Add(Me.lblTienPhieu)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 304)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(476, 60)
        Me.Panel6.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(214, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tổng tiền thanh toán:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(214, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Tổng tiền trên phiếu:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTienTT
        '
        Me.lblTienTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTienTT.BackColor = System.Drawing.Color.LightGreen
        Me.lblTienTT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTienTT.ForeColor = System.Drawing.Color.Red
        Me.lblTienTT.Location = New System.Drawing.Point(330, 8)
        Me.lblTienTT.Name = "lblTienTT"
        Me.lblTienTT.Size = New System.Drawing.Size(128, 20)
        Me.lblTienTT.TabIndex = 0
        Me.lblTienTT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTienPhieu
        '
        Me.lblTienPhieu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTienPhieu.BackColor = System.Drawing.Color.LightGreen
        Me.lblTienPhieu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTienPhieu.ForeColor = System.Drawing.Color.Red
        Me.lblTienPhieu.Location = New System.Drawing.Point(330, 34)
        Me.lblTienPhieu.Name = "lblTienPhieu"
        Me.lblTienPhieu.Size = New System.Drawing.Size(128, 20)
        Me.lblTienPhieu.TabIndex = 0
        Me.lblTienPhieu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPay
        '
        Me.btnPay.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnPay.DefaultScheme = True
        Me.btnPay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnPay.Hint = ""
        Me.btnPay.Image = CType(resources.GetObject("btnPay.Image"), System.Drawing.Image)
        Me.btnPay.Location = New System.Drawing.Point(4, 26)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnPay.Size = New System.Drawing.Size(66, 27)
        Me.btnPay.TabIndex = 18
        Me.btnPay.Text = "&Trả"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(70, 26)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHuy.Size = New System.Drawing.Size(66, 27)
        Me.btnHuy.TabIndex = 19
        Me.btnHuy.Text = "&Hủy"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(136, 26)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(66, 27)
        Me.btnThoat.TabIndex = 20
        Me.btnThoat.Text = "&Thoát"
        '
        'frmThanhToanVe
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 573)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmThanhToanVe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thanh toán vé trên Phiếu thu"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.fpsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsHeader_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.fpsTicketSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsTicketSale_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.fpsTicketPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsTicketPay_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
