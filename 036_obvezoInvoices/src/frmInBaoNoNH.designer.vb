Imports PinkieControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInBaoNoNH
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
    Friend WithEvents txtTinhTpN As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtChiNhanhN As System.Windows.Forms.TextBox
    Friend WithEvents lblSoCMNDG As System.Windows.Forms.Label
    Friend WithEvents lblNgayCapG As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblNoiCapG As System.Windows.Forms.Label
    Friend WithEvents lblNgayCapN As System.Windows.Forms.Label
    Friend WithEvents lblNoiCapN As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDoiviG As System.Windows.Forms.TextBox
    Friend WithEvents txtSoCMNDG As System.Windows.Forms.TextBox
    Friend WithEvents txtTinhTpG As System.Windows.Forms.TextBox
    Friend WithEvents txtNoiCapG As System.Windows.Forms.TextBox
    Friend WithEvents txtSoTaiKhoanG As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtNgayCapG As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtNgayCapN As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDonViN As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSoCMNDN As System.Windows.Forms.TextBox
    Friend WithEvents txtNoiCapN As System.Windows.Forms.TextBox
    Friend WithEvents txtSoTaiKhoanN As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtNganHangN As System.Windows.Forms.TextBox
    Friend WithEvents lblSoCMNDN As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboLoaiNganHang As System.Windows.Forms.ComboBox
    Friend WithEvents txtChinhNhanhG As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNganHangG As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInBaoNoNH))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtNgayCapG = New System.Windows.Forms.DateTimePicker
        Me.txtDoiviG = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblSoCMNDN = New System.Windows.Forms.Label
        Me.txtSoCMNDG = New System.Windows.Forms.TextBox
        Me.lblNgayCapG = New System.Windows.Forms.Label
        Me.lblNoiCapG = New System.Windows.Forms.Label
        Me.txtNoiCapG = New System.Windows.Forms.TextBox
        Me.txtSoTaiKhoanG = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtChinhNhanhG = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNganHangG = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTinhTpG = New System.Windows.Forms.TextBox
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtChiNhanhN = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTinhTpN = New System.Windows.Forms.TextBox
        Me.dtNgayCapN = New System.Windows.Forms.DateTimePicker
        Me.txtDonViN = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblSoCMNDG = New System.Windows.Forms.Label
        Me.txtSoCMNDN = New System.Windows.Forms.TextBox
        Me.lblNgayCapN = New System.Windows.Forms.Label
        Me.lblNoiCapN = New System.Windows.Forms.Label
        Me.txtNoiCapN = New System.Windows.Forms.TextBox
        Me.txtSoTaiKhoanN = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtNganHangN = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboLoaiNganHang = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtNgayCapG)
        Me.GroupBox1.Controls.Add(Me.txtDoiviG)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblSoCMNDN)
        Me.GroupBox1.Controls.Add(Me.txtSoCMNDG)
        Me.GroupBox1.Controls.Add(Me.lblNgayCapG)
        Me.GroupBox1.Controls.Add(Me.lblNoiCapG)
        Me.GroupBox1.Controls.Add(Me.txtNoiCapG)
        Me.GroupBox1.Controls.Add(Me.txtSoTaiKhoanG)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtChinhNhanhG)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtNganHangG)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtTinhTpG)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(14, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(512, 186)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thông tin bên gửi tiền"
        '
        'dtNgayCapG
        '
        Me.dtNgayCapG.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayCapG.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayCapG.Location = New System.Drawing.Point(102, 156)
        Me.dtNgayCapG.Name = "dtNgayCapG"
        Me.dtNgayCapG.Size = New System.Drawing.Size(98, 20)
        Me.dtNgayCapG.TabIndex = 2
        '
        'txtDoiviG
        '
        Me.txtDoiviG.Location = New System.Drawing.Point(102, 26)
        Me.txtDoiviG.Name = "txtDoiviG"
        Me.txtDoiviG.Size = New System.Drawing.Size(388, 20)
        Me.txtDoiviG.TabIndex = 0
        Me.txtDoiviG.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(20, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Đơn vị yêu cầu"
        '
        'lblSoCMNDN
        '
        Me.lblSoCMNDN.AutoSize = True
        Me.lblSoCMNDN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoCMNDN.Location = New System.Drawing.Point(44, 132)
        Me.lblSoCMNDN.Name = "lblSoCMNDN"
        Me.lblSoCMNDN.Size = New System.Drawing.Size(55, 16)
        Me.lblSoCMNDN.TabIndex = 0
        Me.lblSoCMNDN.Text = "Số CMND"
        '
        'txtSoCMNDG
        '
        Me.txtSoCMNDG.Location = New System.Drawing.Point(102, 130)
        Me.txtSoCMNDG.Name = "txtSoCMNDG"
        Me.txtSoCMNDG.Size = New System.Drawing.Size(388, 20)
        Me.txtSoCMNDG.TabIndex = 1
        Me.txtSoCMNDG.Text = ""
        '
        'lblNgayCapG
        '
        Me.lblNgayCapG.AutoSize = True
        Me.lblNgayCapG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNgayCapG.Location = New System.Drawing.Point(47, 158)
        Me.lblNgayCapG.Name = "lblNgayCapG"
        Me.lblNgayCapG.Size = New System.Drawing.Size(52, 16)
        Me.lblNgayCapG.TabIndex = 0
        Me.lblNgayCapG.Text = "Ngày cấp"
        '
        'lblNoiCapG
        '
        Me.lblNoiCapG.AutoSize = True
        Me.lblNoiCapG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoiCapG.Location = New System.Drawing.Point(208, 158)
        Me.lblNoiCapG.Name = "lblNoiCapG"
        Me.lblNoiCapG.Size = New System.Drawing.Size(43, 16)
        Me.lblNoiCapG.TabIndex = 0
        Me.lblNoiCapG.Text = "Nơi cấp"
        '
        'txtNoiCapG
        '
        Me.txtNoiCapG.Location = New System.Drawing.Point(254, 156)
        Me.txtNoiCapG.Name = "txtNoiCapG"
        Me.txtNoiCapG.Size = New System.Drawing.Size(236, 20)
        Me.txtNoiCapG.TabIndex = 3
        Me.txtNoiCapG.Text = ""
        '
        'txtSoTaiKhoanG
        '
        Me.txtSoTaiKhoanG.Location = New System.Drawing.Point(102, 52)
        Me.txtSoTaiKhoanG.Name = "txtSoTaiKhoanG"
        Me.txtSoTaiKhoanG.Size = New System.Drawing.Size(388, 20)
        Me.txtSoTaiKhoanG.TabIndex = 4
        Me.txtSoTaiKhoanG.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(28, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Số Tài khoản"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(43, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Chi nhánh"
        '
        'txtChinhNhanhG
        '
        Me.txtChinhNhanhG.Location = New System.Drawing.Point(102, 104)
        Me.txtChinhNhanhG.Name = "txtChinhNhanhG"
        Me.txtChinhNhanhG.Size = New System.Drawing.Size(190, 20)
        Me.txtChinhNhanhG.TabIndex = 5
        Me.txtChinhNhanhG.Text = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(21, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Tại Ngân hàng"
        '
        'txtNganHangG
        '
        Me.txtNganHangG.Location = New System.Drawing.Point(102, 78)
        Me.txtNganHangG.Name = "txtNganHangG"
        Me.txtNganHangG.Size = New System.Drawing.Size(388, 20)
        Me.txtNganHangG.TabIndex = 5
        Me.txtNganHangG.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(296, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Tỉnh/ TP"
        '
        'txtTinhTpG
        '
        Me.txtTinhTpG.Location = New System.Drawing.Point(346, 104)
        Me.txtTinhTpG.Name = "txtTinhTpG"
        Me.txtTinhTpG.Size = New System.Drawing.Size(144, 20)
        Me.txtTinhTpG.TabIndex = 5
        Me.txtTinhTpG.Text = ""
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(380, 454)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 2
        Me.btnXoa.Text = "&Đồng ý"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(452, 454)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 3
        Me.btnThoat.Text = "&Thoát"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtChiNhanhN)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtTinhTpN)
        Me.GroupBox2.Controls.Add(Me.dtNgayCapN)
        Me.GroupBox2.Controls.Add(Me.txtDonViN)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblSoCMNDG)
        Me.GroupBox2.Controls.Add(Me.txtSoCMNDN)
        Me.GroupBox2.Controls.Add(Me.lblNgayCapN)
        Me.GroupBox2.Controls.Add(Me.lblNoiCapN)
        Me.GroupBox2.Controls.Add(Me.txtNoiCapN)
        Me.GroupBox2.Controls.Add(Me.txtSoTaiKhoanN)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtNganHangN)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(14, 256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(512, 186)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin bên nhận tiền"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(43, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Chi nhánh"
        '
        'txtChiNhanhN
        '
        Me.txtChiNhanhN.Location = New System.Drawing.Point(102, 103)
        Me.txtChiNhanhN.Name = "txtChiNhanhN"
        Me.txtChiNhanhN.Size = New System.Drawing.Size(190, 20)
        Me.txtChiNhanhN.TabIndex = 9
        Me.txtChiNhanhN.Text = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(296, 105)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Tỉnh/ TP"
        '
        'txtTinhTpN
        '
        Me.txtTinhTpN.Location = New System.Drawing.Point(346, 103)
        Me.txtTinhTpN.Name = "txtTinhTpN"
        Me.txtTinhTpN.Size = New System.Drawing.Size(144, 20)
        Me.txtTinhTpN.TabIndex = 8
        Me.txtTinhTpN.Text = ""
        '
        'dtNgayCapN
        '
        Me.dtNgayCapN.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayCapN.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayCapN.Location = New System.Drawing.Point(102, 154)
        Me.dtNgayCapN.Name = "dtNgayCapN"
        Me.dtNgayCapN.Size = New System.Drawing.Size(98, 20)
        Me.dtNgayCapN.TabIndex = 2
        '
        'txtDonViN
        '
        Me.txtDonViN.Location = New System.Drawing.Point(102, 26)
        Me.txtDonViN.Name = "txtDonViN"
        Me.txtDonViN.Size = New System.Drawing.Size(388, 20)
        Me.txtDonViN.TabIndex = 0
        Me.txtDonViN.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(13, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Đơn vị nhận tiền"
        '
        'lblSoCMNDG
        '
        Me.lblSoCMNDG.AutoSize = True
        Me.lblSoCMNDG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoCMNDG.Location = New System.Drawing.Point(44, 132)
        Me.lblSoCMNDG.Name = "lblSoCMNDG"
        Me.lblSoCMNDG.Size = New System.Drawing.Size(55, 16)
        Me.lblSoCMNDG.TabIndex = 0
        Me.lblSoCMNDG.Text = "Số CMND"
        '
        'txtSoCMNDN
        '
        Me.txtSoCMNDN.Location = New System.Drawing.Point(102, 130)
        Me.txtSoCMNDN.Name = "txtSoCMNDN"
        Me.txtSoCMNDN.Size = New System.Drawing.Size(388, 20)
        Me.txtSoCMNDN.TabIndex = 1
        Me.txtSoCMNDN.Text = ""
        '
        'lblNgayCapN
        '
        Me.lblNgayCapN.AutoSize = True
        Me.lblNgayCapN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNgayCapN.Location = New System.Drawing.Point(47, 156)
        Me.lblNgayCapN.Name = "lblNgayCapN"
        Me.lblNgayCapN.Size = New System.Drawing.Size(52, 16)
        Me.lblNgayCapN.TabIndex = 0
        Me.lblNgayCapN.Text = "Ngày cấp"
        '
        'lblNoiCapN
        '
        Me.lblNoiCapN.AutoSize = True
        Me.lblNoiCapN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNoiCapN.Location = New System.Drawing.Point(210, 156)
        Me.lblNoiCapN.Name = "lblNoiCapN"
        Me.lblNoiCapN.Size = New System.Drawing.Size(43, 16)
        Me.lblNoiCapN.TabIndex = 0
        Me.lblNoiCapN.Text = "Nơi cấp"
        '
        'txtNoiCapN
        '
        Me.txtNoiCapN.Location = New System.Drawing.Point(254, 154)
        Me.txtNoiCapN.Name = "txtNoiCapN"
        Me.txtNoiCapN.Size = New System.Drawing.Size(236, 20)
        Me.txtNoiCapN.TabIndex = 3
        Me.txtNoiCapN.Text = ""
        '
        'txtSoTaiKhoanN
        '
        Me.txtSoTaiKhoanN.Location = New System.Drawing.Point(102, 52)
        Me.txtSoTaiKhoanN.Name = "txtSoTaiKhoanN"
        Me.txtSoTaiKhoanN.Size = New System.Drawing.Size(388, 20)
        Me.txtSoTaiKhoanN.TabIndex = 4
        Me.txtSoTaiKhoanN.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(28, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Số Tài khoản"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(21, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Tại Ngân hàng"
        '
        'txtNganHangN
        '
        Me.txtNganHangN.Location = New System.Drawing.Point(102, 78)
        Me.txtNganHangN.Name = "txtNganHangN"
        Me.txtNganHangN.Size = New System.Drawing.Size(388, 20)
        Me.txtNganHangN.TabIndex = 5
        Me.txtNganHangN.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 16)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Mẫu của Ngân hàng"
        '
        'cboLoaiNganHang
        '
        Me.cboLoaiNganHang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoaiNganHang.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLoaiNganHang.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboLoaiNganHang.Items.AddRange(New Object() {"Ngân hàng Công thương Việt Nam (TechcomBank)", "Ngân hàng Nông nghiệp Việt Nam (AgriBank)"})
        Me.cboLoaiNganHang.Location = New System.Drawing.Point(118, 20)
        Me.cboLoaiNganHang.Name = "cboLoaiNganHang"
        Me.cboLoaiNganHang.Size = New System.Drawing.Size(388, 21)
        Me.cboLoaiNganHang.TabIndex = 5
        '
        'frmInBaoNoNH
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(540, 489)
        Me.Controls.Add(Me.cboLoaiNganHang)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInBaoNoNH"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thông tin in phiếu Ủy nhiệm chi"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
