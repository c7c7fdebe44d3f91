Partial Class frmThemSua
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTenTK As System.Windows.Forms.TextBox
    Friend WithEvents txtBacTK As System.Windows.Forms.TextBox
    Friend WithEvents txtTKGoc As System.Windows.Forms.TextBox
    Friend WithEvents txtTKThuChi As System.Windows.Forms.TextBox
    Friend WithEvents txtTKCongNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTKNgoaiTe As System.Windows.Forms.TextBox
    Friend WithEvents txtTKGiaThanh As System.Windows.Forms.TextBox
    Friend WithEvents txtSoCai As System.Windows.Forms.TextBox
    Friend WithEvents txtMaTK As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThemSua))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTenTK = New System.Windows.Forms.TextBox()
        Me.btnThoat = New PinkieControls.ButtonXP()
        Me.btnGhi = New PinkieControls.ButtonXP()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtMaTK = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBacTK = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTKGoc = New System.Windows.Forms.TextBox()
        Me.txtTKThuChi = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTKCongNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTKNgoaiTe = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSoCai = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTKGiaThanh = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.Location = New System.Drawing.Point(14, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tên tài khoản"
        '
        'txtTenTK
        '
        Me.txtTenTK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTenTK.Location = New System.Drawing.Point(94, 48)
        Me.txtTenTK.MaxLength = 100
        Me.txtTenTK.Name = "txtTenTK"
        Me.txtTenTK.Size = New System.Drawing.Size(206, 20)
        Me.txtTenTK.TabIndex = 1
        Me.txtTenTK.Tag = ""
        Me.txtTenTK.Text = ""
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(262, 210)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(70, 27)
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
        Me.btnGhi.Location = New System.Drawing.Point(190, 210)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(70, 27)
        Me.btnGhi.TabIndex = 1
        Me.btnGhi.Text = "&Ghi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.txtMaTK)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtTenTK)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtBacTK)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtTKGoc)
        Me.GroupBox1.Controls.Add(Me.txtTKThuChi)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtTKCongNo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtTKNgoaiTe)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtSoCai)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtTKGiaThanh)
        Me.GroupBox1.Location = New System.Drawing.Point(12, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 206)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtMaTK
        '
        Me.txtMaTK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMaTK.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaTK.Location = New System.Drawing.Point(94, 18)
        Me.txtMaTK.MaxLength = 6
        Me.txtMaTK.Name = "txtMaTK"
        Me.txtMaTK.Size = New System.Drawing.Size(58, 20)
        Me.txtMaTK.TabIndex = 0
        Me.txtMaTK.Text = ""
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.Location = New System.Drawing.Point(14, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Mã tài khoản"
        '
        'txtBacTK
        '
        Me.txtBacTK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtBacTK.Location = New System.Drawing.Point(94, 78)
        Me.txtBacTK.MaxLength = 1
        Me.txtBacTK.Name = "txtBacTK"
        Me.txtBacTK.Size = New System.Drawing.Size(206, 20)
        Me.txtBacTK.TabIndex = 2
        Me.txtBacTK.Text = ""
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Location = New System.Drawing.Point(14, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Bậc tài khoản"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.Location = New System.Drawing.Point(14, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Tài khoản gốc"
        '
        'txtTKGoc
        '
        Me.txtTKGoc.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTKGoc.Location = New System.Drawing.Point(94, 110)
        Me.txtTKGoc.MaxLength = 6
        Me.txtTKGoc.Name = "txtTKGoc"
        Me.txtTKGoc.Size = New System.Drawing.Size(58, 20)
        Me.txtTKGoc.TabIndex = 3
        Me.txtTKGoc.Text = ""
        '
        'txtTKThuChi
        '
        Me.txtTKThuChi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTKThuChi.Location = New System.Drawing.Point(94, 144)
        Me.txtTKThuChi.MaxLength = 1
        Me.txtTKThuChi.Name = "txtTKThuChi"
        Me.txtTKThuChi.Size = New System.Drawing.Size(58, 20)
        Me.txtTKThuChi.TabIndex = 5
        Me.txtTKThuChi.Text = ""
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.Location = New System.Drawing.Point(14, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "TK thu chi"
        '
        'txtTKCongNo
        '
        Me.txtTKCongNo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTKCongNo.Location = New System.Drawing.Point(94, 178)
        Me.txtTKCongNo.MaxLength = 1
        Me.txtTKCongNo.Name = "txtTKCongNo"
        Me.txtTKCongNo.Size = New System.Drawing.Size(58, 20)
        Me.txtTKCongNo.TabIndex = 7
        Me.txtTKCongNo.Text = ""
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.Location = New System.Drawing.Point(14, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "TK công nợ"
        '
        'txtTKNgoaiTe
        '
        Me.txtTKNgoaiTe.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTKNgoaiTe.Location = New System.Drawing.Point(242, 144)
        Me.txtTKNgoaiTe.MaxLength = 1
        Me.txtTKNgoaiTe.Name = "txtTKNgoaiTe"
        Me.txtTKNgoaiTe.Size = New System.Drawing.Size(58, 20)
        Me.txtTKNgoaiTe.TabIndex = 6
        Me.txtTKNgoaiTe.Text = ""
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.Location = New System.Drawing.Point(172, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "TK ngoại tệ"
        '
        'txtSoCai
        '
        Me.txtSoCai.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtSoCai.Location = New System.Drawing.Point(242, 110)
        Me.txtSoCai.MaxLength = 1
        Me.txtSoCai.Name = "txtSoCai"
        Me.txtSoCai.Size = New System.Drawing.Size(58, 20)
        Me.txtSoCai.TabIndex = 4
        Me.txtSoCai.Text = ""
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.Location = New System.Drawing.Point(172, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "TK sổ cái"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.Location = New System.Drawing.Point(172, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "TK giá thành"
        '
        'txtTKGiaThanh
        '
        Me.txtTKGiaThanh.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTKGiaThanh.Location = New System.Drawing.Point(242, 178)
        Me.txtTKGiaThanh.MaxLength = 1
        Me.txtTKGiaThanh.Name = "txtTKGiaThanh"
        Me.txtTKGiaThanh.Size = New System.Drawing.Size(58, 20)
        Me.txtTKGiaThanh.TabIndex = 8
        Me.txtTKGiaThanh.Text = ""
        '
        'frmThemSua
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(346, 241)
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
