<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThemSua
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlButtom As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNguoiNhan As System.Windows.Forms.TextBox
    Friend WithEvents txtDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtNgaySinh As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSoCMND As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDT As System.Windows.Forms.TextBox
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboDaiLy1 As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThemSua))
        Me.pnlButtom = New System.Windows.Forms.Panel
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.dtNgaySinh = New System.Windows.Forms.DateTimePicker
        Me.txtNguoiNhan = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNo = New System.Windows.Forms.TextBox
        Me.txtDiaChi = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSoCMND = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDT = New System.Windows.Forms.TextBox
        Me.cboDaiLy1 = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.pnlButtom.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtom
        '
        Me.pnlButtom.Controls.Add(Me.btnThoat)
        Me.pnlButtom.Controls.Add(Me.btnGhi)
        Me.pnlButtom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtom.Location = New System.Drawing.Point(0, 227)
        Me.pnlButtom.Name = "pnlButtom"
        Me.pnlButtom.Size = New System.Drawing.Size(416, 40)
        Me.pnlButtom.TabIndex = 0
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(332, 7)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 4
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(260, 7)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 3
        Me.btnGhi.Text = "&Ghi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboDaiLy1)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.dtTuNgay)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.dtDenNgay)
        Me.GroupBox1.Controls.Add(Me.dtNgaySinh)
        Me.GroupBox1.Controls.Add(Me.txtNguoiNhan)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtNo)
        Me.GroupBox1.Controls.Add(Me.txtDiaChi)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtSoCMND)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtDT)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 227)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtTuNgay.Checked = False
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(68, 196)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Size = New System.Drawing.Size(134, 20)
        Me.dtTuNgay.TabIndex = 46
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(20, 200)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 16)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "Từ ngày"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(214, 200)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 16)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "Đến ngày"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(270, 196)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Size = New System.Drawing.Size(134, 20)
        Me.dtDenNgay.TabIndex = 47
        '
        'dtNgaySinh
        '
        Me.dtNgaySinh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtNgaySinh.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtNgaySinh.CustomFormat = "dd/MM/yyyy"
        Me.dtNgaySinh.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgaySinh.Location = New System.Drawing.Point(70, 106)
        Me.dtNgaySinh.Name = "dtNgaySinh"
        Me.dtNgaySinh.Size = New System.Drawing.Size(134, 20)
        Me.dtNgaySinh.TabIndex = 43
        '
        'txtNguoiNhan
        '
        Me.txtNguoiNhan.Location = New System.Drawing.Point(70, 76)
        Me.txtNguoiNhan.MaxLength = 50
        Me.txtNguoiNhan.Name = "txtNguoiNhan"
        Me.txtNguoiNhan.Size = New System.Drawing.Size(336, 20)
        Me.txtNguoiNhan.TabIndex = 3
        Me.txtNguoiNhan.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Số BG"
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(70, 46)
        Me.txtNo.MaxLength = 20
        Me.txtNo.Name = "txtNo"
        Me.txtNo.ReadOnly = True
        Me.txtNo.Size = New System.Drawing.Size(134, 20)
        Me.txtNo.TabIndex = 1
        Me.txtNo.Text = ""
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Location = New System.Drawing.Point(68, 136)
        Me.txtDiaChi.MaxLength = 100
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(336, 20)
        Me.txtDiaChi.TabIndex = 3
        Me.txtDiaChi.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Người nhận"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Địa chỉ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Ngày sinh"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Số CMND"
        '
        'txtSoCMND
        '
        Me.txtSoCMND.Location = New System.Drawing.Point(68, 166)
        Me.txtSoCMND.MaxLength = 20
        Me.txtSoCMND.Name = "txtSoCMND"
        Me.txtSoCMND.Size = New System.Drawing.Size(134, 20)
        Me.txtSoCMND.TabIndex = 3
        Me.txtSoCMND.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(212, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Điện thoại"
        '
        'txtDT
        '
        Me.txtDT.Location = New System.Drawing.Point(270, 166)
        Me.txtDT.MaxLength = 50
        Me.txtDT.Name = "txtDT"
        Me.txtDT.Size = New System.Drawing.Size(134, 20)
        Me.txtDT.TabIndex = 3
        Me.txtDT.Text = ""
        '
        'cboDaiLy1
        '
        Me.cboDaiLy1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaiLy1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy1.Location = New System.Drawing.Point(70, 16)
        Me.cboDaiLy1.Name = "cboDaiLy1"
        Me.cboDaiLy1.Size = New System.Drawing.Size(336, 21)
        Me.cboDaiLy1.TabIndex = 50
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(36, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 16)
        Me.Label29.TabIndex = 51
        Me.Label29.Text = "Đại lý"
        '
        'frmThemSua
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 267)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlButtom)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmThemSua"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thêm thông tin chi tiết báo giá bảo hiểm"
        Me.pnlButtom.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
