<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThemSua
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCongViec As System.Windows.Forms.TextBox
    Friend WithEvents dtNgayBC As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtThoiGian As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnDSNhanVienNhan1 As PinkieControls.ButtonXP
    Friend WithEvents txtTenNguoiNhan1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMaNguoiNhan1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnDSNhanVienNhan2 As PinkieControls.ButtonXP
    Friend WithEvents txtTenNguoiNhan2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMaNguoiNhan2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtKetQua As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThemSua))
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnDSNhanVienNhan1 = New PinkieControls.ButtonXP
        Me.txtTenNguoiNhan1 = New System.Windows.Forms.TextBox
        Me.txtMaNguoiNhan1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCongViec = New System.Windows.Forms.TextBox
        Me.dtNgayBC = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtThoiGian = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtKetQua = New System.Windows.Forms.TextBox
        Me.btnDSNhanVienNhan2 = New PinkieControls.ButtonXP
        Me.txtTenNguoiNhan2 = New System.Windows.Forms.TextBox
        Me.txtMaNguoiNhan2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(426, 370)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 2
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(354, 370)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 1
        Me.btnGhi.Text = "&Ghi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnDSNhanVienNhan1)
        Me.GroupBox1.Controls.Add(Me.txtTenNguoiNhan1)
        Me.GroupBox1.Controls.Add(Me.txtMaNguoiNhan1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtCongViec)
        Me.GroupBox1.Controls.Add(Me.dtNgayBC)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboDaiLy)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtThoiGian)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtKetQua)
        Me.GroupBox1.Controls.Add(Me.btnDSNhanVienNhan2)
        Me.GroupBox1.Controls.Add(Me.txtTenNguoiNhan2)
        Me.GroupBox1.Controls.Add(Me.txtMaNguoiNhan2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 356)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnDSNhanVienNhan1
        '
        Me.btnDSNhanVienNhan1.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnDSNhanVienNhan1.DefaultScheme = True
        Me.btnDSNhanVienNhan1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnDSNhanVienNhan1.Hint = ""
        Me.btnDSNhanVienNhan1.Location = New System.Drawing.Point(152, 292)
        Me.btnDSNhanVienNhan1.Name = "btnDSNhanVienNhan1"
        Me.btnDSNhanVienNhan1.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnDSNhanVienNhan1.Size = New System.Drawing.Size(28, 24)
        Me.btnDSNhanVienNhan1.TabIndex = 28
        Me.btnDSNhanVienNhan1.Text = "..."
        '
        'txtTenNguoiNhan1
        '
        Me.txtTenNguoiNhan1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTenNguoiNhan1.Location = New System.Drawing.Point(182, 294)
        Me.txtTenNguoiNhan1.Name = "txtTenNguoiNhan1"
        Me.txtTenNguoiNhan1.ReadOnly = True
        Me.txtTenNguoiNhan1.Size = New System.Drawing.Size(294, 20)
        Me.txtTenNguoiNhan1.TabIndex = 6
        Me.txtTenNguoiNhan1.Text = ""
        '
        'txtMaNguoiNhan1
        '
        Me.txtMaNguoiNhan1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaNguoiNhan1.Location = New System.Drawing.Point(90, 294)
        Me.txtMaNguoiNhan1.MaxLength = 5
        Me.txtMaNguoiNhan1.Name = "txtMaNguoiNhan1"
        Me.txtMaNguoiNhan1.Size = New System.Drawing.Size(60, 20)
        Me.txtMaNguoiNhan1.TabIndex = 5
        Me.txtMaNguoiNhan1.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 296)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Người nhận 1"
        '
        'txtCongViec
        '
        Me.txtCongViec.Location = New System.Drawing.Point(90, 94)
        Me.txtCongViec.MaxLength = 3000
        Me.txtCongViec.Multiline = True
        Me.txtCongViec.Name = "txtCongViec"
        Me.txtCongViec.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCongViec.Size = New System.Drawing.Size(386, 116)
        Me.txtCongViec.TabIndex = 2
        Me.txtCongViec.Text = ""
        '
        'dtNgayBC
        '
        Me.dtNgayBC.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayBC.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayBC.Location = New System.Drawing.Point(90, 60)
        Me.dtNgayBC.Name = "dtNgayBC"
        Me.dtNgayBC.Size = New System.Drawing.Size(90, 20)
        Me.dtNgayBC.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(52, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Đại lý"
        '
        'cboDaiLy
        '
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(90, 26)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(386, 21)
        Me.cboDaiLy.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(32, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Công việc"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 228)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 16)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Thời gian TH"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(36, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 16)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Ngày BC"
        '
        'txtThoiGian
        '
        Me.txtThoiGian.Location = New System.Drawing.Point(90, 226)
        Me.txtThoiGian.Name = "txtThoiGian"
        Me.txtThoiGian.Size = New System.Drawing.Size(386, 20)
        Me.txtThoiGian.TabIndex = 3
        Me.txtThoiGian.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(42, 262)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Kết quả"
        '
        'txtKetQua
        '
        Me.txtKetQua.Location = New System.Drawing.Point(90, 260)
        Me.txtKetQua.Name = "txtKetQua"
        Me.txtKetQua.Size = New System.Drawing.Size(386, 20)
        Me.txtKetQua.TabIndex = 4
        Me.txtKetQua.Text = ""
        '
        'btnDSNhanVienNhan2
        '
        Me.btnDSNhanVienNhan2.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnDSNhanVienNhan2.DefaultScheme = True
        Me.btnDSNhanVienNhan2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnDSNhanVienNhan2.Hint = ""
        Me.btnDSNhanVienNhan2.Location = New System.Drawing.Point(152, 322)
        Me.btnDSNhanVienNhan2.Name = "btnDSNhanVienNhan2"
        Me.btnDSNhanVienNhan2.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnDSNhanVienNhan2.Size = New System.Drawing.Size(28, 24)
        Me.btnDSNhanVienNhan2.TabIndex = 28
        Me.btnDSNhanVienNhan2.Text = "..."
        '
        'txtTenNguoiNhan2
        '
        Me.txtTenNguoiNhan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTenNguoiNhan2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTenNguoiNhan2.Location = New System.Drawing.Point(182, 326)
        Me.txtTenNguoiNhan2.Name = "txtTenNguoiNhan2"
        Me.txtTenNguoiNhan2.ReadOnly = True
        Me.txtTenNguoiNhan2.Size = New System.Drawing.Size(294, 20)
        Me.txtTenNguoiNhan2.TabIndex = 8
        Me.txtTenNguoiNhan2.Text = ""
        '
        'txtMaNguoiNhan2
        '
        Me.txtMaNguoiNhan2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaNguoiNhan2.Location = New System.Drawing.Point(90, 326)
        Me.txtMaNguoiNhan2.MaxLength = 5
        Me.txtMaNguoiNhan2.Name = "txtMaNguoiNhan2"
        Me.txtMaNguoiNhan2.Size = New System.Drawing.Size(60, 20)
        Me.txtMaNguoiNhan2.TabIndex = 6
        Me.txtMaNguoiNhan2.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 328)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 16)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Người nhận 2"
        '
        'frmThemSua
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(508, 407)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnGhi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmThemSua"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmThemSua"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
