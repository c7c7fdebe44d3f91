Partial Class frmMainBaoGia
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

    Friend WithEvents PnlTop As System.Windows.Forms.Panel
    Friend WithEvents PnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlFill As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNo As System.Windows.Forms.TextBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents txtAttention As System.Windows.Forms.TextBox
    Friend WithEvents txtTelT As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxT As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxF As System.Windows.Forms.TextBox
    Friend WithEvents txtTKTo As System.Windows.Forms.TextBox
    Friend WithEvents txtTKNguoiLap As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalPax As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailT As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFare As System.Windows.Forms.TextBox
    Friend WithEvents txtPaxname As System.Windows.Forms.TextBox
    Friend WithEvents txtSender As System.Windows.Forms.TextBox
    Friend WithEvents txtTelF As System.Windows.Forms.TextBox
    Friend WithEvents txtTIUSD As System.Windows.Forms.TextBox
    Friend WithEvents txtRoute As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents txtROEX As System.Windows.Forms.TextBox
    Friend WithEvents txtTIVND As System.Windows.Forms.TextBox
    Friend WithEvents txtDieuKien As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As PinkieControls.ButtonXP
    Friend WithEvents txtThanhToan As System.Windows.Forms.TextBox
    Friend WithEvents txtNameST As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents rdbTA As System.Windows.Forms.RadioButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents rdbTV As System.Windows.Forms.RadioButton
    Friend WithEvents btnIn As PinkieControls.ButtonXP
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtEmailF As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTKNo As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainBaoGia))
        Me.PnlTop = New System.Windows.Forms.Panel
        Me.btnFind = New PinkieControls.ButtonXP
        Me.Label28 = New System.Windows.Forms.Label
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.txtTKNguoiLap = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtTKNo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTKTo = New System.Windows.Forms.TextBox
        Me.PnlBottom = New System.Windows.Forms.Panel
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnThem = New PinkieControls.ButtonXP
        Me.btnIn = New PinkieControls.ButtonXP
        Me.rdbTV = New System.Windows.Forms.RadioButton
        Me.rdbTA = New System.Windows.Forms.RadioButton
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlFill = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtTotalPax = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.dtDate = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtFare = New System.Windows.Forms.TextBox
        Me.txtPaxname = New System.Windows.Forms.TextBox
        Me.txtNo = New System.Windows.Forms.TextBox
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.txtTo = New System.Windows.Forms.TextBox
        Me.txtAttention = New System.Windows.Forms.TextBox
        Me.txtSender = New System.Windows.Forms.TextBox
        Me.txtTelT = New System.Windows.Forms.TextBox
        Me.txtTelF = New System.Windows.Forms.TextBox
        Me.txtFaxT = New System.Windows.Forms.TextBox
        Me.txtFaxF = New System.Windows.Forms.TextBox
        Me.txtEmailT = New System.Windows.Forms.TextBox
        Me.txtEmailF = New System.Windows.Forms.TextBox
        Me.txtRoute = New System.Windows.Forms.TextBox
        Me.txtTax = New System.Windows.Forms.TextBox
        Me.txtTIUSD = New System.Windows.Forms.TextBox
        Me.txtROEX = New System.Windows.Forms.TextBox
        Me.txtTIVND = New System.Windows.Forms.TextBox
        Me.txtDieuKien = New System.Windows.Forms.TextBox
        Me.txtThanhToan = New System.Windows.Forms.TextBox
        Me.txtNameST = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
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
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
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
        Me.PnlTop.Controls.Add(Me.btnFind)
        Me.PnlTop.Controls.Add(Me.Label28)
        Me.PnlTop.Controls.Add(Me.dtTuNgay)
        Me.PnlTop.Controls.Add(Me.Label26)
        Me.PnlTop.Controls.Add(Me.Label27)
        Me.PnlTop.Controls.Add(Me.dtDenNgay)
        Me.PnlTop.Controls.Add(Me.txtTKNguoiLap)
        Me.PnlTop.Controls.Add(Me.Label8)
        Me.PnlTop.Controls.Add(Me.txtTKNo)
        Me.PnlTop.Controls.Add(Me.Label11)
        Me.PnlTop.Controls.Add(Me.txtTKTo)
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(1016, 40)
        Me.PnlTop.TabIndex = 0
        '
        'btnFind
        '
        Me.btnFind.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(938, 5)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnFind.Size = New System.Drawing.Size(72, 27)
        Me.btnFind.TabIndex = 6
        Me.btnFind.Text = "&Find"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(416, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 16)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "Name staff"
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(692, 10)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.ShowCheckBox = True
        Me.dtTuNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtTuNgay.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(662, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 16)
        Me.Label26.TabIndex = 40
        Me.Label26.Text = "Date"
        '
        'Label27
        '
        Me.Label27.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(790, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(44, 16)
        Me.Label27.TabIndex = 41
        Me.Label27.Text = "To Date"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(836, 10)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.ShowCheckBox = True
        Me.dtDenNgay.Size = New System.Drawing.Size(94, 20)
        Me.dtDenNgay.TabIndex = 5
        '
        'txtTKNguoiLap
        '
        Me.txtTKNguoiLap.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtTKNguoiLap.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTKNguoiLap.Location = New System.Drawing.Point(478, 10)
        Me.txtTKNguoiLap.Name = "txtTKNguoiLap"
        Me.txtTKNguoiLap.Size = New System.Drawing.Size(176, 20)
        Me.txtTKNguoiLap.TabIndex = 3
        Me.txtTKNguoiLap.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(244, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "No"
        '
        'txtTKNo
        '
        Me.txtTKNo.Location = New System.Drawing.Point(266, 10)
        Me.txtTKNo.MaxLength = 20
        Me.txtTKNo.Name = "txtTKNo"
        Me.txtTKNo.Size = New System.Drawing.Size(142, 20)
        Me.txtTKNo.TabIndex = 2
        Me.txtTKNo.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 16)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "To"
        '
        'txtTKTo
        '
        Me.txtTKTo.Location = New System.Drawing.Point(28, 10)
        Me.txtTKTo.MaxLength = 100
        Me.txtTKTo.Name = "txtTKTo"
        Me.txtTKTo.Size = New System.Drawing.Size(208, 20)
        Me.txtTKTo.TabIndex = 1
        Me.txtTKTo.Text = ""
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
        Me.PnlBottom.Location = New System.Drawing.Point(0, 701)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(1016, 40)
        Me.PnlBottom.TabIndex = 1
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(864, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 5
        Me.btnXoa.Text = "&Xoá"
        '
        'btnSua
        '
        Me.btnSua.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(792, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 4
        Me.btnSua.Text = "&Sửa"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(720, 8)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 3
        Me.btnHuy.Text = "&Huỷ"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(936, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 7
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(648, 8)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 0
        Me.btnGhi.Text = "&Ghi"
        '
        'btnThem
        '
        Me.btnThem.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(576, 8)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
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
        Me.btnIn.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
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
        Me.pnlLeft.Size = New System.Drawing.Size(235, 661)
        Me.pnlLeft.TabIndex = 2
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(235, 661)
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
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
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
        Me.pnlFill.Size = New System.Drawing.Size(781, 661)
        Me.pnlFill.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTotalPax)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.cboDaiLy)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.dtDate)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtFare)
        Me.GroupBox1.Controls.Add(Me.txtPaxname)
        Me.GroupBox1.Controls.Add(Me.txtNo)
        Me.GroupBox1.Controls.Add(Me.txtFrom)
        Me.GroupBox1.Controls.Add(Me.txtTo)
        Me.GroupBox1.Controls.Add(Me.txtAttention)
        Me.GroupBox1.Controls.Add(Me.txtSender)
        Me.GroupBox1.Controls.Add(Me.txtTelT)
        Me.GroupBox1.Controls.Add(Me.txtTelF)
        Me.GroupBox1.Controls.Add(Me.txtFaxT)
        Me.GroupBox1.Controls.Add(Me.txtFaxF)
        Me.GroupBox1.Controls.Add(Me.txtEmailT)
        Me.GroupBox1.Controls.Add(Me.txtEmailF)
        Me.GroupBox1.Controls.Add(Me.txtRoute)
        Me.GroupBox1.Controls.Add(Me.txtTax)
        Me.GroupBox1.Controls.Add(Me.txtTIUSD)
        Me.GroupBox1.Controls.Add(Me.txtROEX)
        Me.GroupBox1.Controls.Add(Me.txtTIVND)
        Me.GroupBox1.Controls.Add(Me.txtDieuKien)
        Me.GroupBox1.Controls.Add(Me.txtThanhToan)
        Me.GroupBox1.Controls.Add(Me.txtNameST)
        Me.GroupBox1.Controls.Add(Me.txtName)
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
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(781, 661)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtTotalPax
        '
        Me.txtTotalPax.Location = New System.Drawing.Point(84, 236)
        Me.txtTotalPax.MaxLength = 4
        Me.txtTotalPax.Name = "txtTotalPax"
        Me.txtTotalPax.Size = New System.Drawing.Size(134, 20)
        Me.txtTotalPax.TabIndex = 14
        Me.txtTotalPax.Text = ""
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(30, 240)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 16)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "Total Pax"
        '
        'cboDaiLy
        '
        Me.cboDaiLy.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(468, 22)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(304, 21)
        Me.cboDaiLy.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(432, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 16)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "Agent"
        '
        'dtDate
        '
        Me.dtDate.CustomFormat = "dd/MM/yyyy"
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDate.Location = New System.Drawing.Point(264, 24)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(148, 20)
        Me.dtDate.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(62, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "No"
        '
        'txtFare
        '
        Me.txtFare.Location = New System.Drawing.Point(84, 430)
        Me.txtFare.MaxLength = 9
        Me.txtFare.Name = "txtFare"
        Me.txtFare.Size = New System.Drawing.Size(92, 20)
        Me.txtFare.TabIndex = 16
        Me.txtFare.Text = ""
        '
        'txtPaxname
        '
        Me.txtPaxname.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtPaxname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaxname.Location = New System.Drawing.Point(84, 206)
        Me.txtPaxname.MaxLength = 300
        Me.txtPaxname.Name = "txtPaxname"
        Me.txtPaxname.Size = New System.Drawing.Size(688, 20)
        Me.txtPaxname.TabIndex = 13
        Me.txtPaxname.Text = ""
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(84, 24)
        Me.txtNo.MaxLength = 20
        Me.txtNo.Name = "txtNo"
        Me.txtNo.ReadOnly = True
        Me.txtNo.Size = New System.Drawing.Size(134, 20)
        Me.txtNo.TabIndex = 0
        Me.txtNo.Text = ""
        '
        'txtFrom
        '
        Me.txtFrom.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtFrom.Location = New System.Drawing.Point(468, 54)
        Me.txtFrom.MaxLength = 100
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(304, 20)
        Me.txtFrom.TabIndex = 8
        Me.txtFrom.Text = ""
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(84, 54)
        Me.txtTo.MaxLength = 100
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(328, 20)
        Me.txtTo.TabIndex = 2
        Me.txtTo.Text = ""
        '
        'txtAttention
        '
        Me.txtAttention.Location = New System.Drawing.Point(84, 84)
        Me.txtAttention.MaxLength = 50
        Me.txtAttention.Name = "txtAttention"
        Me.txtAttention.Size = New System.Drawing.Size(328, 20)
        Me.txtAttention.TabIndex = 3
        Me.txtAttention.Text = ""
        '
        'txtSender
        '
        Me.txtSender.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtSender.Location = New System.Drawing.Point(468, 84)
        Me.txtSender.MaxLength = 50
        Me.txtSender.Name = "txtSender"
        Me.txtSender.Size = New System.Drawing.Size(304, 20)
        Me.txtSender.TabIndex = 9
        Me.txtSender.Text = ""
        '
        'txtTelT
        '
        Me.txtTelT.Location = New System.Drawing.Point(84, 114)
        Me.txtTelT.MaxLength = 50
        Me.txtTelT.Name = "txtTelT"
        Me.txtTelT.Size = New System.Drawing.Size(134, 20)
        Me.txtTelT.TabIndex = 4
        Me.txtTelT.Text = ""
        '
        'txtTelF
        '
        Me.txtTelF.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtTelF.Location = New System.Drawing.Point(468, 114)
        Me.txtTelF.MaxLength = 50
        Me.txtTelF.Name = "txtTelF"
        Me.txtTelF.Size = New System.Drawing.Size(134, 20)
        Me.txtTelF.TabIndex = 10
        Me.txtTelF.Text = ""
        '
        'txtFaxT
        '
        Me.txtFaxT.Location = New System.Drawing.Point(84, 144)
        Me.txtFaxT.MaxLength = 50
        Me.txtFaxT.Name = "txtFaxT"
        Me.txtFaxT.Size = New System.Drawing.Size(134, 20)
        Me.txtFaxT.TabIndex = 5
        Me.txtFaxT.Text = ""
        '
        'txtFaxF
        '
        Me.txtFaxF.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtFaxF.Location = New System.Drawing.Point(468, 144)
        Me.txtFaxF.MaxLength = 50
        Me.txtFaxF.Name = "txtFaxF"
        Me.txtFaxF.Size = New System.Drawing.Size(134, 20)
        Me.txtFaxF.TabIndex = 11
        Me.txtFaxF.Text = ""
        '
        'txtEmailT
        '
        Me.txtEmailT.Location = New System.Drawing.Point(84, 176)
        Me.txtEmailT.MaxLength = 50
        Me.txtEmailT.Name = "txtEmailT"
        Me.txtEmailT.Size = New System.Drawing.Size(328, 20)
        Me.txtEmailT.TabIndex = 6
        Me.txtEmailT.Text = ""
        '
        'txtEmailF
        '
        Me.txtEmailF.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtEmailF.Location = New System.Drawing.Point(468, 174)
        Me.txtEmailF.MaxLength = 50
        Me.txtEmailF.Name = "txtEmailF"
        Me.txtEmailF.Size = New System.Drawing.Size(304, 20)
        Me.txtEmailF.TabIndex = 12
        Me.txtEmailF.Text = ""
        '
        'txtRoute
        '
        Me.txtRoute.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtRoute.Location = New System.Drawing.Point(84, 268)
        Me.txtRoute.MaxLength = 3000
        Me.txtRoute.Multiline = True
        Me.txtRoute.Name = "txtRoute"
        Me.txtRoute.Size = New System.Drawing.Size(688, 148)
        Me.txtRoute.TabIndex = 15
        Me.txtRoute.Text = ""
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(232, 430)
        Me.txtTax.MaxLength = 9
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(92, 20)
        Me.txtTax.TabIndex = 17
        Me.txtTax.Text = ""
        '
        'txtTIUSD
        '
        Me.txtTIUSD.Location = New System.Drawing.Point(382, 430)
        Me.txtTIUSD.MaxLength = 9
        Me.txtTIUSD.Name = "txtTIUSD"
        Me.txtTIUSD.Size = New System.Drawing.Size(72, 20)
        Me.txtTIUSD.TabIndex = 18
        Me.txtTIUSD.Text = ""
        '
        'txtROEX
        '
        Me.txtROEX.Location = New System.Drawing.Point(510, 430)
        Me.txtROEX.MaxLength = 9
        Me.txtROEX.Name = "txtROEX"
        Me.txtROEX.Size = New System.Drawing.Size(68, 20)
        Me.txtROEX.TabIndex = 19
        Me.txtROEX.Text = ""
        '
        'txtTIVND
        '
        Me.txtTIVND.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtTIVND.Location = New System.Drawing.Point(636, 430)
        Me.txtTIVND.MaxLength = 9
        Me.txtTIVND.Name = "txtTIVND"
        Me.txtTIVND.Size = New System.Drawing.Size(136, 20)
        Me.txtTIVND.TabIndex = 20
        Me.txtTIVND.Text = ""
        '
        'txtDieuKien
        '
        Me.txtDieuKien.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtDieuKien.Location = New System.Drawing.Point(84, 462)
        Me.txtDieuKien.MaxLength = 2000
        Me.txtDieuKien.Multiline = True
        Me.txtDieuKien.Name = "txtDieuKien"
        Me.txtDieuKien.Size = New System.Drawing.Size(688, 82)
        Me.txtDieuKien.TabIndex = 21
        Me.txtDieuKien.Text = ""
        '
        'txtThanhToan
        '
        Me.txtThanhToan.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtThanhToan.Location = New System.Drawing.Point(84, 558)
        Me.txtThanhToan.MaxLength = 2000
        Me.txtThanhToan.Multiline = True
        Me.txtThanhToan.Name = "txtThanhToan"
        Me.txtThanhToan.Size = New System.Drawing.Size(688, 68)
        Me.txtThanhToan.TabIndex = 22
        Me.txtThanhToan.Text = ""
        '
        'txtNameST
        '
        Me.txtNameST.Location = New System.Drawing.Point(84, 640)
        Me.txtNameST.MaxLength = 50
        Me.txtNameST.Name = "txtNameST"
        Me.txtNameST.Size = New System.Drawing.Size(312, 20)
        Me.txtNameST.TabIndex = 23
        Me.txtNameST.Text = ""
        '
        'txtName
        '
        Me.txtName.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtName.Location = New System.Drawing.Point(494, 640)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(278, 20)
        Me.txtName.TabIndex = 24
        Me.txtName.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(234, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(65, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "To"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Attention"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(62, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Tel"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(59, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Fax"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(49, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Email"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(433, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Email"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(446, 118)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 16)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Tel"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(443, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 16)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Fax"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 210)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 16)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Name of Pax"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(48, 270)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Route"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(32, 432)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 16)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Fare/Pax"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(184, 432)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 16)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Tax/Pax"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(332, 432)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 16)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "T.I_USD"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(462, 432)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 16)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "R.O_EX"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(586, 432)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 16)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "T.I_VND"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(30, 462)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 16)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Condition"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 562)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(74, 16)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "T.O_Payment"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(23, 642)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 16)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "Name staff"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(412, 642)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 16)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "Name Manager"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(425, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(41, 16)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Sender"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(435, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 16)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "From"
        '
        'frmMainBaoGia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.pnlFill)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.PnlBottom)
        Me.Controls.Add(Me.PnlTop)
        Me.Name = "frmMainBaoGia"
        Me.Text = "Thông tin bảng báo giá"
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
