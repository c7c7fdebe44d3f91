<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThemSuaCha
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTKDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMaSoKiemSoat As System.Windows.Forms.TextBox
    Friend WithEvents txtHoaHong As System.Windows.Forms.TextBox
    Friend WithEvents txtDKKhac As System.Windows.Forms.TextBox
    Friend WithEvents txtMa As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMaTien As System.Windows.Forms.TextBox
    Friend WithEvents txtLoaiTien As System.Windows.Forms.TextBox
    Friend WithEvents btnTien As PinkieControls.ButtonXP

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThemSuaCha))
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboTKDaiLy = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnTien = New PinkieControls.ButtonXP
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMaSoKiemSoat = New System.Windows.Forms.TextBox
        Me.txtMaTien = New System.Windows.Forms.TextBox
        Me.txtHoaHong = New System.Windows.Forms.TextBox
        Me.txtDKKhac = New System.Windows.Forms.TextBox
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.txtMa = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLoaiTien = New System.Windows.Forms.TextBox
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Đại lý"
        '
        'cboTKDaiLy
        '
        Me.cboTKDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaiLy.Location = New System.Drawing.Point(44, 26)
        Me.cboTKDaiLy.Name = "cboTKDaiLy"
        Me.cboTKDaiLy.Size = New System.Drawing.Size(268, 21)
        Me.cboTKDaiLy.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnTien)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtMaSoKiemSoat)
        Me.GroupBox1.Controls.Add(Me.txtMaTien)
        Me.GroupBox1.Controls.Add(Me.txtHoaHong)
        Me.GroupBox1.Controls.Add(Me.txtDKKhac)
        Me.GroupBox1.Controls.Add(Me.dtTuNgay)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtDenNgay)
        Me.GroupBox1.Controls.Add(Me.cboTKDaiLy)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtMa)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtLoaiTien)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(744, 486)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'btnTien
        '
        Me.btnTien.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnTien.DefaultScheme = True
        Me.btnTien.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTien.Hint = ""
        Me.btnTien.Location = New System.Drawing.Point(408, 24)
        Me.btnTien.Name = "btnTien"
        Me.btnTien.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnTien.Size = New System.Drawing.Size(24, 24)
        Me.btnTien.TabIndex = 4
        Me.btnTien.Text = "..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(166, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "MãKS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(328, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 16)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Mã tiền"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(316, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 16)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Hoa hồng"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(42, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 16)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Điều kiện khác"
        '
        'txtMaSoKiemSoat
        '
        Me.txtMaSoKiemSoat.Location = New System.Drawing.Point(204, 56)
        Me.txtMaSoKiemSoat.MaxLength = 50
        Me.txtMaSoKiemSoat.Name = "txtMaSoKiemSoat"
        Me.txtMaSoKiemSoat.Size = New System.Drawing.Size(108, 20)
        Me.txtMaSoKiemSoat.TabIndex = 2
        Me.txtMaSoKiemSoat.Text = ""
        '
        'txtMaTien
        '
        Me.txtMaTien.Location = New System.Drawing.Point(372, 26)
        Me.txtMaTien.MaxLength = 3
        Me.txtMaTien.Name = "txtMaTien"
        Me.txtMaTien.Size = New System.Drawing.Size(36, 20)
        Me.txtMaTien.TabIndex = 3
        Me.txtMaTien.Text = ""
        '
        'txtHoaHong
        '
        Me.txtHoaHong.Location = New System.Drawing.Point(372, 56)
        Me.txtHoaHong.MaxLength = 10
        Me.txtHoaHong.Name = "txtHoaHong"
        Me.txtHoaHong.Size = New System.Drawing.Size(172, 20)
        Me.txtHoaHong.TabIndex = 5
        Me.txtHoaHong.Text = ""
        '
        'txtDKKhac
        '
        Me.txtDKKhac.Location = New System.Drawing.Point(40, 114)
        Me.txtDKKhac.MaxLength = 4000
        Me.txtDKKhac.Multiline = True
        Me.txtDKKhac.Name = "txtDKKhac"
        Me.txtDKKhac.Size = New System.Drawing.Size(676, 350)
        Me.txtDKKhac.TabIndex = 8
        Me.txtDKKhac.Text = ""
        '
        'dtTuNgay
        '
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(608, 26)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Size = New System.Drawing.Size(108, 20)
        Me.dtTuNgay.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(558, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Từ Ngày"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(552, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Đến ngày"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(608, 56)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Size = New System.Drawing.Size(108, 20)
        Me.dtDenNgay.TabIndex = 7
        '
        'txtMa
        '
        Me.txtMa.Location = New System.Drawing.Point(44, 56)
        Me.txtMa.MaxLength = 50
        Me.txtMa.Name = "txtMa"
        Me.txtMa.Size = New System.Drawing.Size(108, 20)
        Me.txtMa.TabIndex = 1
        Me.txtMa.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Mã"
        '
        'txtLoaiTien
        '
        Me.txtLoaiTien.Location = New System.Drawing.Point(436, 26)
        Me.txtLoaiTien.MaxLength = 100
        Me.txtLoaiTien.Name = "txtLoaiTien"
        Me.txtLoaiTien.Size = New System.Drawing.Size(108, 20)
        Me.txtLoaiTien.TabIndex = 27
        Me.txtLoaiTien.Text = ""
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(580, 496)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 0
        Me.btnGhi.Text = "&Ghi"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(652, 496)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 1
        Me.btnHuy.Text = "&Thoát"
        '
        'frmThemSuaCha
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(744, 529)
        Me.Controls.Add(Me.btnGhi)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmThemSuaCha"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thêm/sửa Cha"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
