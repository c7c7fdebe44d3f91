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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboTenTP As System.Windows.Forms.ComboBox
    Friend WithEvents txtTenSanBay As System.Windows.Forms.TextBox
    Friend WithEvents txtQTQN As System.Windows.Forms.TextBox
    Friend WithEvents txtKVVN As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThemSua))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboTenTP = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTenSanBay = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtQTQN = New System.Windows.Forms.TextBox
        Me.txtKVVN = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.Location = New System.Drawing.Point(14, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mã sân bay"
        '
        'txtCode
        '
        Me.txtCode.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCode.Location = New System.Drawing.Point(100, 17)
        Me.txtCode.MaxLength = 3
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(44, 20)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Text = ""
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(258, 156)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(78, 27)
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
        Me.btnGhi.Location = New System.Drawing.Point(180, 156)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(78, 27)
        Me.btnGhi.TabIndex = 1
        Me.btnGhi.Text = "&Ghi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboTenTP)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTenSanBay)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtQTQN)
        Me.GroupBox1.Controls.Add(Me.txtKVVN)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(314, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cboTenTP
        '
        Me.cboTenTP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenTP.Location = New System.Drawing.Point(100, 84)
        Me.cboTenTP.Name = "cboTenTP"
        Me.cboTenTP.Size = New System.Drawing.Size(200, 21)
        Me.cboTenTP.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.Location = New System.Drawing.Point(14, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tên thành phố"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Location = New System.Drawing.Point(14, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Tên sân bay"
        '
        'txtTenSanBay
        '
        Me.txtTenSanBay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTenSanBay.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTenSanBay.Location = New System.Drawing.Point(100, 51)
        Me.txtTenSanBay.MaxLength = 60
        Me.txtTenSanBay.Name = "txtTenSanBay"
        Me.txtTenSanBay.Size = New System.Drawing.Size(200, 20)
        Me.txtTenSanBay.TabIndex = 0
        Me.txtTenSanBay.Text = ""
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.Location = New System.Drawing.Point(14, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "QTQN"
        '
        'txtQTQN
        '
        Me.txtQTQN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtQTQN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQTQN.Location = New System.Drawing.Point(100, 119)
        Me.txtQTQN.MaxLength = 2
        Me.txtQTQN.Name = "txtQTQN"
        Me.txtQTQN.Size = New System.Drawing.Size(46, 20)
        Me.txtQTQN.TabIndex = 0
        Me.txtQTQN.Text = ""
        '
        'txtKVVN
        '
        Me.txtKVVN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKVVN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKVVN.Location = New System.Drawing.Point(256, 119)
        Me.txtKVVN.MaxLength = 1
        Me.txtKVVN.Name = "txtKVVN"
        Me.txtKVVN.Size = New System.Drawing.Size(44, 20)
        Me.txtKVVN.TabIndex = 0
        Me.txtKVVN.Text = ""
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.Location = New System.Drawing.Point(168, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "KHU_VUC_VN"
        '
        'frmThemSua
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(346, 187)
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
