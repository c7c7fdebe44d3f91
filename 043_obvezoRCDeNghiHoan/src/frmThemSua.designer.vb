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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNguoiDeNghi As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSoVe As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents txtSoDeNghi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKH As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTenKH As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOLD_NET As System.Windows.Forms.TextBox
    Friend WithEvents txtOLD_COMM As System.Windows.Forms.TextBox
    Friend WithEvents txtOLD_TAX As System.Windows.Forms.TextBox
    Friend WithEvents txtOLD_VAT As System.Windows.Forms.TextBox
    Friend WithEvents txtOLD_ROUTE As System.Windows.Forms.TextBox
    Friend WithEvents txtOLD_FARE As System.Windows.Forms.TextBox
    Friend WithEvents txtREF_VAT As System.Windows.Forms.TextBox
    Friend WithEvents txtREF_ROUTE As System.Windows.Forms.TextBox
    Friend WithEvents txtREF_FARE As System.Windows.Forms.TextBox
    Friend WithEvents txtREF_NET As System.Windows.Forms.TextBox
    Friend WithEvents txtREF_COMM As System.Windows.Forms.TextBox
    Friend WithEvents txtREF_TAX As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTienPhaiTra As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPhiHoan As System.Windows.Forms.TextBox
    Friend WithEvents txtTiGia As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThemSua))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtNguoiDeNghi = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSoVe = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.txtSoDeNghi = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtKH = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTenKH = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtOLD_NET = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtOLD_COMM = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtOLD_TAX = New System.Windows.Forms.TextBox
        Me.txtOLD_VAT = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtOLD_ROUTE = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtOLD_FARE = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtREF_VAT = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtREF_ROUTE = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtREF_FARE = New System.Windows.Forms.TextBox
        Me.txtREF_NET = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtREF_COMM = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtREF_TAX = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTienPhaiTra = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtPhiHoan = New System.Windows.Forms.TextBox
        Me.txtTiGia = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 405)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 44)
        Me.Panel1.TabIndex = 8
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnGhi)
        Me.GroupBox4.Controls.Add(Me.btnThoat)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(470, 44)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'btnGhi
        '
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(318, 12)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 0
        Me.btnGhi.Text = "&Ghi"
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(390, 12)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 1
        Me.btnThoat.Text = "&Thoát"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNguoiDeNghi)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtSoVe)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboDaiLy)
        Me.GroupBox1.Controls.Add(Me.txtSoDeNghi)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtKH)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtTenKH)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 120)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thông tin chung"
        '
        'txtNguoiDeNghi
        '
        Me.txtNguoiDeNghi.Location = New System.Drawing.Point(254, 70)
        Me.txtNguoiDeNghi.MaxLength = 50
        Me.txtNguoiDeNghi.Name = "txtNguoiDeNghi"
        Me.txtNguoiDeNghi.Size = New System.Drawing.Size(206, 20)
        Me.txtNguoiDeNghi.TabIndex = 1
        Me.txtNguoiDeNghi.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(198, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Người DN"
        '
        'txtSoVe
        '
        Me.txtSoVe.Location = New System.Drawing.Point(74, 46)
        Me.txtSoVe.MaxLength = 13
        Me.txtSoVe.Name = "txtSoVe"
        Me.txtSoVe.Size = New System.Drawing.Size(106, 20)
        Me.txtSoVe.TabIndex = 2
        Me.txtSoVe.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Tag = ""
        Me.Label4.Text = "Số vé"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Đại lý"
        '
        'cboDaiLy
        '
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(74, 20)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(386, 21)
        Me.cboDaiLy.TabIndex = 0
        '
        'txtSoDeNghi
        '
        Me.txtSoDeNghi.Location = New System.Drawing.Point(74, 70)
        Me.txtSoDeNghi.MaxLength = 10
        Me.txtSoDeNghi.Name = "txtSoDeNghi"
        Me.txtSoDeNghi.Size = New System.Drawing.Size(106, 20)
        Me.txtSoDeNghi.TabIndex = 4
        Me.txtSoDeNghi.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Số đề nghị"
        '
        'txtKH
        '
        Me.txtKH.Location = New System.Drawing.Point(74, 94)
        Me.txtKH.MaxLength = 200
        Me.txtKH.Name = "txtKH"
        Me.txtKH.Size = New System.Drawing.Size(386, 20)
        Me.txtKH.TabIndex = 5
        Me.txtKH.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Khách Hàng"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(208, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Tên KH"
        '
        'txtTenKH
        '
        Me.txtTenKH.Location = New System.Drawing.Point(254, 46)
        Me.txtTenKH.MaxLength = 100
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Size = New System.Drawing.Size(206, 20)
        Me.txtTenKH.TabIndex = 3
        Me.txtTenKH.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtOLD_NET)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtOLD_COMM)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtOLD_TAX)
        Me.GroupBox2.Controls.Add(Me.txtOLD_VAT)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtOLD_ROUTE)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtOLD_FARE)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(470, 114)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Hành trình"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 16)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "FARE"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(248, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 16)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "NET_VND"
        '
        'txtOLD_NET
        '
        Me.txtOLD_NET.Location = New System.Drawing.Point(308, 66)
        Me.txtOLD_NET.MaxLength = 20
        Me.txtOLD_NET.Name = "txtOLD_NET"
        Me.txtOLD_NET.Size = New System.Drawing.Size(152, 20)
        Me.txtOLD_NET.TabIndex = 5
        Me.txtOLD_NET.Text = ""
        Me.txtOLD_NET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 16)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "TAX"
        '
        'txtOLD_COMM
        '
        Me.txtOLD_COMM.Location = New System.Drawing.Point(308, 42)
        Me.txtOLD_COMM.MaxLength = 20
        Me.txtOLD_COMM.Name = "txtOLD_COMM"
        Me.txtOLD_COMM.Size = New System.Drawing.Size(152, 20)
        Me.txtOLD_COMM.TabIndex = 4
        Me.txtOLD_COMM.Text = ""
        Me.txtOLD_COMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(266, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 16)
        Me.Label16.TabIndex = 6
        Me.Label16.Tag = ""
        Me.Label16.Text = "COMM"
        '
        'txtOLD_TAX
        '
        Me.txtOLD_TAX.Location = New System.Drawing.Point(74, 90)
        Me.txtOLD_TAX.MaxLength = 20
        Me.txtOLD_TAX.Name = "txtOLD_TAX"
        Me.txtOLD_TAX.Size = New System.Drawing.Size(152, 20)
        Me.txtOLD_TAX.TabIndex = 3
        Me.txtOLD_TAX.Text = ""
        Me.txtOLD_TAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOLD_VAT
        '
        Me.txtOLD_VAT.Location = New System.Drawing.Point(74, 66)
        Me.txtOLD_VAT.MaxLength = 20
        Me.txtOLD_VAT.Name = "txtOLD_VAT"
        Me.txtOLD_VAT.Size = New System.Drawing.Size(152, 20)
        Me.txtOLD_VAT.TabIndex = 2
        Me.txtOLD_VAT.Text = ""
        Me.txtOLD_VAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Tag = ""
        Me.Label17.Text = "VAT"
        '
        'txtOLD_ROUTE
        '
        Me.txtOLD_ROUTE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOLD_ROUTE.Location = New System.Drawing.Point(74, 14)
        Me.txtOLD_ROUTE.MaxLength = 100
        Me.txtOLD_ROUTE.Name = "txtOLD_ROUTE"
        Me.txtOLD_ROUTE.Size = New System.Drawing.Size(386, 20)
        Me.txtOLD_ROUTE.TabIndex = 0
        Me.txtOLD_ROUTE.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 16)
        Me.Label18.TabIndex = 6
        Me.Label18.Tag = ""
        Me.Label18.Text = "ROUTE"
        '
        'txtOLD_FARE
        '
        Me.txtOLD_FARE.Location = New System.Drawing.Point(74, 42)
        Me.txtOLD_FARE.MaxLength = 20
        Me.txtOLD_FARE.Name = "txtOLD_FARE"
        Me.txtOLD_FARE.Size = New System.Drawing.Size(152, 20)
        Me.txtOLD_FARE.TabIndex = 1
        Me.txtOLD_FARE.Text = ""
        Me.txtOLD_FARE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtREF_VAT)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtREF_ROUTE)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtREF_FARE)
        Me.GroupBox3.Controls.Add(Me.txtREF_NET)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtREF_COMM)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtREF_TAX)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 234)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(470, 116)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hành trình hoàn"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "FARE"
        '
        'txtREF_VAT
        '
        Me.txtREF_VAT.Location = New System.Drawing.Point(74, 68)
        Me.txtREF_VAT.MaxLength = 20
        Me.txtREF_VAT.Name = "txtREF_VAT"
        Me.txtREF_VAT.Size = New System.Drawing.Size(152, 20)
        Me.txtREF_VAT.TabIndex = 2
        Me.txtREF_VAT.Text = ""
        Me.txtREF_VAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Tag = ""
        Me.Label9.Text = "VAT"
        '
        'txtREF_ROUTE
        '
        Me.txtREF_ROUTE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtREF_ROUTE.Location = New System.Drawing.Point(74, 20)
        Me.txtREF_ROUTE.MaxLength = 100
        Me.txtREF_ROUTE.Name = "txtREF_ROUTE"
        Me.txtREF_ROUTE.Size = New System.Drawing.Size(386, 20)
        Me.txtREF_ROUTE.TabIndex = 0
        Me.txtREF_ROUTE.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Tag = ""
        Me.Label7.Text = "ROUTE"
        '
        'txtREF_FARE
        '
        Me.txtREF_FARE.Location = New System.Drawing.Point(74, 44)
        Me.txtREF_FARE.MaxLength = 20
        Me.txtREF_FARE.Name = "txtREF_FARE"
        Me.txtREF_FARE.Size = New System.Drawing.Size(152, 20)
        Me.txtREF_FARE.TabIndex = 1
        Me.txtREF_FARE.Text = ""
        Me.txtREF_FARE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtREF_NET
        '
        Me.txtREF_NET.Location = New System.Drawing.Point(308, 68)
        Me.txtREF_NET.MaxLength = 20
        Me.txtREF_NET.Name = "txtREF_NET"
        Me.txtREF_NET.Size = New System.Drawing.Size(152, 20)
        Me.txtREF_NET.TabIndex = 5
        Me.txtREF_NET.Text = ""
        Me.txtREF_NET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "TAX"
        '
        'txtREF_COMM
        '
        Me.txtREF_COMM.Location = New System.Drawing.Point(308, 44)
        Me.txtREF_COMM.MaxLength = 20
        Me.txtREF_COMM.Name = "txtREF_COMM"
        Me.txtREF_COMM.Size = New System.Drawing.Size(152, 20)
        Me.txtREF_COMM.TabIndex = 4
        Me.txtREF_COMM.Text = ""
        Me.txtREF_COMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(266, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 6
        Me.Label12.Tag = ""
        Me.Label12.Text = "COMM"
        '
        'txtREF_TAX
        '
        Me.txtREF_TAX.Location = New System.Drawing.Point(74, 92)
        Me.txtREF_TAX.MaxLength = 20
        Me.txtREF_TAX.Name = "txtREF_TAX"
        Me.txtREF_TAX.Size = New System.Drawing.Size(152, 20)
        Me.txtREF_TAX.TabIndex = 3
        Me.txtREF_TAX.Text = ""
        Me.txtREF_TAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(278, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "NET"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txtTienPhaiTra)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.txtPhiHoan)
        Me.Panel2.Controls.Add(Me.txtTiGia)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 350)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(470, 55)
        Me.Panel2.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(68, 16)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "Tiền phải trả"
        '
        'txtTienPhaiTra
        '
        Me.txtTienPhaiTra.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.txtTienPhaiTra.Location = New System.Drawing.Point(74, 31)
        Me.txtTienPhaiTra.MaxLength = 20
        Me.txtTienPhaiTra.Name = "txtTienPhaiTra"
        Me.txtTienPhaiTra.Size = New System.Drawing.Size(386, 20)
        Me.txtTienPhaiTra.TabIndex = 2
        Me.txtTienPhaiTra.Text = ""
        Me.txtTienPhaiTra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(270, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(36, 16)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "Tỉ giá"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 16)
        Me.Label20.TabIndex = 45
        Me.Label20.Tag = ""
        Me.Label20.Text = "Phí hoàn"
        '
        'txtPhiHoan
        '
        Me.txtPhiHoan.Location = New System.Drawing.Point(74, 7)
        Me.txtPhiHoan.MaxLength = 20
        Me.txtPhiHoan.Name = "txtPhiHoan"
        Me.txtPhiHoan.Size = New System.Drawing.Size(152, 20)
        Me.txtPhiHoan.TabIndex = 0
        Me.txtPhiHoan.Text = ""
        Me.txtPhiHoan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTiGia
        '
        Me.txtTiGia.Location = New System.Drawing.Point(308, 7)
        Me.txtTiGia.MaxLength = 20
        Me.txtTiGia.Name = "txtTiGia"
        Me.txtTiGia.Size = New System.Drawing.Size(152, 20)
        Me.txtTiGia.TabIndex = 1
        Me.txtTiGia.Text = ""
        Me.txtTiGia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmThemSua
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(470, 449)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmThemSua"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ThemSua"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
