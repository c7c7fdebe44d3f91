<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddNew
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents txtBANK As System.Windows.Forms.TextBox
    Friend WithEvents txtSuperiorName As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSuperiorVATCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDirector As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAGEType As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtIATACode As System.Windows.Forms.TextBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtGhiSo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFunction As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents cboParent As System.Windows.Forms.ComboBox
    Friend WithEvents chkParent As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAccountUSD As System.Windows.Forms.TextBox
    Friend WithEvents txtNHTinhTP As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNHChiNhanh As System.Windows.Forms.TextBox
    Friend WithEvents txtBankAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtkeToanTruong As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnAnh As PinkieControls.ButtonXP
    Friend WithEvents btnXoaAnh As PinkieControls.ButtonXP
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtMasothue As System.Windows.Forms.TextBox
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtChuTK As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddNew))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnAnh = New PinkieControls.ButtonXP
        Me.btnXoaAnh = New PinkieControls.ButtonXP
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.chkParent = New System.Windows.Forms.CheckBox
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBANK = New System.Windows.Forms.TextBox
        Me.txtSuperiorName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSuperiorVATCode = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAGEType = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtIATACode = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtFunction = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.cboParent = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAccountUSD = New System.Windows.Forms.TextBox
        Me.txtNHTinhTP = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtNHChiNhanh = New System.Windows.Forms.TextBox
        Me.txtBankAddress = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtkeToanTruong = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtMasothue = New System.Windows.Forms.TextBox
        Me.txtChuTK = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtGhiSo = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtDirector = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnGhi)
        Me.GroupBox1.Controls.Add(Me.btnThoat)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.chkParent)
        Me.GroupBox1.Controls.Add(Me.cboCity)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtAccount)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtBANK)
        Me.GroupBox1.Controls.Add(Me.txtSuperiorName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtSuperiorVATCode)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtAGEType)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtIATACode)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtFunction)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtRemark)
        Me.GroupBox1.Controls.Add(Me.cboParent)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtAccountUSD)
        Me.GroupBox1.Controls.Add(Me.txtNHTinhTP)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtNHChiNhanh)
        Me.GroupBox1.Controls.Add(Me.txtBankAddress)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtTel)
        Me.GroupBox1.Controls.Add(Me.txtFax)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtWebsite)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtkeToanTruong)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtMasothue)
        Me.GroupBox1.Controls.Add(Me.txtChuTK)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtGhiSo)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtDirector)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(882, 499)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(728, 460)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 27
        Me.btnGhi.Text = "&Ghi"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(800, 460)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 28
        Me.btnThoat.Text = "&Thoát"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnAnh)
        Me.GroupBox2.Controls.Add(Me.btnXoaAnh)
        Me.GroupBox2.Controls.Add(Me.picLogo)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(538, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(332, 382)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Logo của Đại lý"
        '
        'btnAnh
        '
        Me.btnAnh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnh.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnAnh.DefaultScheme = True
        Me.btnAnh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAnh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnh.Hint = ""
        Me.btnAnh.Image = CType(resources.GetObject("btnAnh.Image"), System.Drawing.Image)
        Me.btnAnh.Location = New System.Drawing.Point(140, 340)
        Me.btnAnh.Name = "btnAnh"
        Me.btnAnh.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnAnh.Size = New System.Drawing.Size(92, 27)
        Me.btnAnh.TabIndex = 21
        Me.btnAnh.Text = "&Chèn Logo"
        '
        'btnXoaAnh
        '
        Me.btnXoaAnh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoaAnh.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnXoaAnh.DefaultScheme = True
        Me.btnXoaAnh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoaAnh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnXoaAnh.Hint = ""
        Me.btnXoaAnh.Image = CType(resources.GetObject("btnXoaAnh.Image"), System.Drawing.Image)
        Me.btnXoaAnh.Location = New System.Drawing.Point(232, 340)
        Me.btnXoaAnh.Name = "btnXoaAnh"
        Me.btnXoaAnh.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoaAnh.Size = New System.Drawing.Size(92, 27)
        Me.btnXoaAnh.TabIndex = 20
        Me.btnXoaAnh.Text = "&Xoá Logo"
        '
        'picLogo
        '
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLogo.Location = New System.Drawing.Point(6, 32)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(322, 289)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 19
        Me.picLogo.TabStop = False
        '
        'chkParent
        '
        Me.chkParent.Location = New System.Drawing.Point(466, 174)
        Me.chkParent.Name = "chkParent"
        Me.chkParent.Size = New System.Drawing.Size(60, 21)
        Me.chkParent.TabIndex = 10
        Me.chkParent.Text = "Enable"
        '
        'cboCity
        '
        Me.cboCity.BackColor = System.Drawing.SystemColors.Info
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.Location = New System.Drawing.Point(362, 410)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(164, 21)
        Me.cboCity.TabIndex = 24
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCode.Location = New System.Drawing.Point(116, 18)
        Me.txtCode.MaxLength = 3
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(52, 20)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(94, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mã"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Info
        Me.txtName.Location = New System.Drawing.Point(116, 44)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(410, 20)
        Me.txtName.TabIndex = 2
        Me.txtName.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(90, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tên"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.SystemColors.Info
        Me.txtAddress.Location = New System.Drawing.Point(116, 70)
        Me.txtAddress.MaxLength = 200
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(410, 20)
        Me.txtAddress.TabIndex = 3
        Me.txtAddress.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(75, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Địa chỉ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(33, 202)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Tài khoản VND"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAccount
        '
        Me.txtAccount.BackColor = System.Drawing.SystemColors.Info
        Me.txtAccount.Location = New System.Drawing.Point(116, 201)
        Me.txtAccount.MaxLength = 20
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(154, 20)
        Me.txtAccount.TabIndex = 11
        Me.txtAccount.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Tại ngân hàng"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBANK
        '
        Me.txtBANK.BackColor = System.Drawing.SystemColors.Info
        Me.txtBANK.Location = New System.Drawing.Point(116, 254)
        Me.txtBANK.MaxLength = 200
        Me.txtBANK.Name = "txtBANK"
        Me.txtBANK.Size = New System.Drawing.Size(410, 20)
        Me.txtBANK.TabIndex = 14
        Me.txtBANK.Text = ""
        '
        'txtSuperiorName
        '
        Me.txtSuperiorName.BackColor = System.Drawing.SystemColors.Info
        Me.txtSuperiorName.Location = New System.Drawing.Point(116, 358)
        Me.txtSuperiorName.MaxLength = 200
        Me.txtSuperiorName.Name = "txtSuperiorName"
        Me.txtSuperiorName.Size = New System.Drawing.Size(410, 20)
        Me.txtSuperiorName.TabIndex = 20
        Me.txtSuperiorName.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 360)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Tên hãng HK"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(54, 386)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Mã số thuế"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuperiorVATCode
        '
        Me.txtSuperiorVATCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtSuperiorVATCode.Location = New System.Drawing.Point(116, 384)
        Me.txtSuperiorVATCode.MaxLength = 50
        Me.txtSuperiorVATCode.Name = "txtSuperiorVATCode"
        Me.txtSuperiorVATCode.Size = New System.Drawing.Size(212, 20)
        Me.txtSuperiorVATCode.TabIndex = 21
        Me.txtSuperiorVATCode.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(73, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Mã cha"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAGEType
        '
        Me.txtAGEType.BackColor = System.Drawing.SystemColors.Info
        Me.txtAGEType.Location = New System.Drawing.Point(116, 410)
        Me.txtAGEType.MaxLength = 3
        Me.txtAGEType.Name = "txtAGEType"
        Me.txtAGEType.Size = New System.Drawing.Size(52, 20)
        Me.txtAGEType.TabIndex = 22
        Me.txtAGEType.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(70, 412)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Kiểu ĐL"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(172, 414)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Mã IATA"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIATACode
        '
        Me.txtIATACode.BackColor = System.Drawing.SystemColors.Info
        Me.txtIATACode.Location = New System.Drawing.Point(224, 410)
        Me.txtIATACode.MaxLength = 9
        Me.txtIATACode.Name = "txtIATACode"
        Me.txtIATACode.Size = New System.Drawing.Size(78, 20)
        Me.txtIATACode.TabIndex = 23
        Me.txtIATACode.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(302, 414)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Thành phố"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(55, 438)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Chức năng"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFunction
        '
        Me.txtFunction.BackColor = System.Drawing.SystemColors.Info
        Me.txtFunction.Location = New System.Drawing.Point(116, 436)
        Me.txtFunction.MaxLength = 3
        Me.txtFunction.Name = "txtFunction"
        Me.txtFunction.Size = New System.Drawing.Size(410, 20)
        Me.txtFunction.TabIndex = 25
        Me.txtFunction.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(71, 466)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 16)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Ghi chú"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.BackColor = System.Drawing.SystemColors.Info
        Me.txtRemark.Location = New System.Drawing.Point(116, 464)
        Me.txtRemark.MaxLength = 250
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(410, 20)
        Me.txtRemark.TabIndex = 26
        Me.txtRemark.Text = ""
        '
        'cboParent
        '
        Me.cboParent.BackColor = System.Drawing.SystemColors.Info
        Me.cboParent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParent.Location = New System.Drawing.Point(116, 174)
        Me.cboParent.Name = "cboParent"
        Me.cboParent.Size = New System.Drawing.Size(346, 21)
        Me.cboParent.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(278, 204)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Tài khoản USD"
        '
        'txtAccountUSD
        '
        Me.txtAccountUSD.BackColor = System.Drawing.SystemColors.Info
        Me.txtAccountUSD.Location = New System.Drawing.Point(362, 201)
        Me.txtAccountUSD.MaxLength = 20
        Me.txtAccountUSD.Name = "txtAccountUSD"
        Me.txtAccountUSD.Size = New System.Drawing.Size(164, 20)
        Me.txtAccountUSD.TabIndex = 12
        Me.txtAccountUSD.Text = ""
        '
        'txtNHTinhTP
        '
        Me.txtNHTinhTP.BackColor = System.Drawing.SystemColors.Info
        Me.txtNHTinhTP.Location = New System.Drawing.Point(396, 280)
        Me.txtNHTinhTP.MaxLength = 200
        Me.txtNHTinhTP.Name = "txtNHTinhTP"
        Me.txtNHTinhTP.Size = New System.Drawing.Size(130, 20)
        Me.txtNHTinhTP.TabIndex = 16
        Me.txtNHTinhTP.Text = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(58, 282)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Chi nhánh"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(350, 286)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Tỉnh Tp"
        '
        'txtNHChiNhanh
        '
        Me.txtNHChiNhanh.BackColor = System.Drawing.SystemColors.Info
        Me.txtNHChiNhanh.Location = New System.Drawing.Point(116, 280)
        Me.txtNHChiNhanh.MaxLength = 200
        Me.txtNHChiNhanh.Name = "txtNHChiNhanh"
        Me.txtNHChiNhanh.Size = New System.Drawing.Size(212, 20)
        Me.txtNHChiNhanh.TabIndex = 15
        Me.txtNHChiNhanh.Text = ""
        '
        'txtBankAddress
        '
        Me.txtBankAddress.BackColor = System.Drawing.SystemColors.Info
        Me.txtBankAddress.Location = New System.Drawing.Point(116, 306)
        Me.txtBankAddress.MaxLength = 200
        Me.txtBankAddress.Name = "txtBankAddress"
        Me.txtBankAddress.Size = New System.Drawing.Size(410, 20)
        Me.txtBankAddress.TabIndex = 17
        Me.txtBankAddress.Text = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(56, 308)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Địa chỉ NH"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(59, 150)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 16)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Điện thoại"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTel
        '
        Me.txtTel.BackColor = System.Drawing.SystemColors.Info
        Me.txtTel.Location = New System.Drawing.Point(116, 148)
        Me.txtTel.MaxLength = 200
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(206, 20)
        Me.txtTel.TabIndex = 7
        Me.txtTel.Text = ""
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.SystemColors.Info
        Me.txtFax.Location = New System.Drawing.Point(362, 148)
        Me.txtFax.MaxLength = 200
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(164, 20)
        Me.txtFax.TabIndex = 8
        Me.txtFax.Text = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(336, 150)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 16)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Fax"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Info
        Me.txtEmail.Location = New System.Drawing.Point(362, 122)
        Me.txtEmail.MaxLength = 200
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(164, 20)
        Me.txtEmail.TabIndex = 6
        Me.txtEmail.Text = ""
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(69, 124)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Website"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWebsite
        '
        Me.txtWebsite.BackColor = System.Drawing.SystemColors.Info
        Me.txtWebsite.Location = New System.Drawing.Point(116, 122)
        Me.txtWebsite.MaxLength = 200
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(206, 20)
        Me.txtWebsite.TabIndex = 5
        Me.txtWebsite.Text = ""
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(326, 124)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 16)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Email"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(36, 334)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 16)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Kế toán trưởng"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtkeToanTruong
        '
        Me.txtkeToanTruong.BackColor = System.Drawing.SystemColors.Info
        Me.txtkeToanTruong.Location = New System.Drawing.Point(116, 332)
        Me.txtkeToanTruong.MaxLength = 200
        Me.txtkeToanTruong.Name = "txtkeToanTruong"
        Me.txtkeToanTruong.Size = New System.Drawing.Size(182, 20)
        Me.txtkeToanTruong.TabIndex = 18
        Me.txtkeToanTruong.Text = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(196, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 16)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Mã số thuế"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMasothue
        '
        Me.txtMasothue.BackColor = System.Drawing.SystemColors.Info
        Me.txtMasothue.Location = New System.Drawing.Point(258, 18)
        Me.txtMasothue.MaxLength = 20
        Me.txtMasothue.Name = "txtMasothue"
        Me.txtMasothue.Size = New System.Drawing.Size(268, 20)
        Me.txtMasothue.TabIndex = 1
        Me.txtMasothue.Text = ""
        '
        'txtChuTK
        '
        Me.txtChuTK.BackColor = System.Drawing.SystemColors.Info
        Me.txtChuTK.Location = New System.Drawing.Point(116, 228)
        Me.txtChuTK.MaxLength = 200
        Me.txtChuTK.Name = "txtChuTK"
        Me.txtChuTK.Size = New System.Drawing.Size(410, 20)
        Me.txtChuTK.TabIndex = 13
        Me.txtChuTK.Text = ""
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(20, 230)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 16)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Tên chủ tài khoản"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGhiSo
        '
        Me.txtGhiSo.BackColor = System.Drawing.SystemColors.Info
        Me.txtGhiSo.Location = New System.Drawing.Point(342, 332)
        Me.txtGhiSo.MaxLength = 200
        Me.txtGhiSo.Name = "txtGhiSo"
        Me.txtGhiSo.Size = New System.Drawing.Size(184, 20)
        Me.txtGhiSo.TabIndex = 19
        Me.txtGhiSo.Text = ""
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(302, 334)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 16)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Ghi sổ"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDirector
        '
        Me.txtDirector.BackColor = System.Drawing.SystemColors.Info
        Me.txtDirector.Location = New System.Drawing.Point(116, 96)
        Me.txtDirector.MaxLength = 200
        Me.txtDirector.Name = "txtDirector"
        Me.txtDirector.Size = New System.Drawing.Size(410, 20)
        Me.txtDirector.TabIndex = 4
        Me.txtDirector.Text = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(61, 96)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 16)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Giám đốc"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmAddNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(882, 499)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add NewAgent"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
