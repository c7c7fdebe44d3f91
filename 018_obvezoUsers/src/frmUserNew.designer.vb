<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserNew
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

    Friend WithEvents btnSave As PinkieControls.ButtonXP
    Friend WithEvents btnExit As PinkieControls.ButtonXP
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMoTa As System.Windows.Forms.TextBox
    Friend WithEvents txtTen As System.Windows.Forms.TextBox
    Friend WithEvents chkTrangThai As System.Windows.Forms.CheckBox
    Friend WithEvents txtHoTen As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMaNhanVien As System.Windows.Forms.TextBox
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkIsSupervisor As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUserNew))
        Me.btnSave = New PinkieControls.ButtonXP
        Me.btnExit = New PinkieControls.ButtonXP
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.txtHoTen = New System.Windows.Forms.TextBox
        Me.txtMaNhanVien = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkTrangThai = New System.Windows.Forms.CheckBox
        Me.grp1 = New System.Windows.Forms.GroupBox
        Me.txtMoTa = New System.Windows.Forms.TextBox
        Me.txtTen = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPass2 = New System.Windows.Forms.TextBox
        Me.txtPass1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkIsSupervisor = New System.Windows.Forms.CheckBox
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnSave.DefaultScheme = True
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSave.Hint = ""
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(246, 350)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSave.Size = New System.Drawing.Size(72, 27)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Ghi"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnExit.DefaultScheme = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Hint = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(318, 350)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnExit.Size = New System.Drawing.Size(72, 27)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "&Thoát"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboDaiLy)
        Me.GroupBox3.Controls.Add(Me.txtHoTen)
        Me.GroupBox3.Controls.Add(Me.txtMaNhanVien)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.chkTrangThai)
        Me.GroupBox3.Controls.Add(Me.grp1)
        Me.GroupBox3.Controls.Add(Me.txtMoTa)
        Me.GroupBox3.Controls.Add(Me.txtTen)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtPass2)
        Me.GroupBox3.Controls.Add(Me.txtPass1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.chkIsSupervisor)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(374, 310)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'cboDaiLy
        '
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(112, 58)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(238, 21)
        Me.cboDaiLy.TabIndex = 2
        '
        'txtHoTen
        '
        Me.txtHoTen.Location = New System.Drawing.Point(164, 26)
        Me.txtHoTen.MaxLength = 30
        Me.txtHoTen.Name = "txtHoTen"
        Me.txtHoTen.Size = New System.Drawing.Size(186, 20)
        Me.txtHoTen.TabIndex = 1
        Me.txtHoTen.Text = ""
        '
        'txtMaNhanVien
        '
        Me.txtMaNhanVien.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaNhanVien.Enabled = False
        Me.txtMaNhanVien.Location = New System.Drawing.Point(112, 26)
        Me.txtMaNhanVien.MaxLength = 20
        Me.txtMaNhanVien.Name = "txtMaNhanVien"
        Me.txtMaNhanVien.Size = New System.Drawing.Size(50, 20)
        Me.txtMaNhanVien.TabIndex = 0
        Me.txtMaNhanVien.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 16)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Họ và tên"
        '
        'chkTrangThai
        '
        Me.chkTrangThai.Location = New System.Drawing.Point(112, 260)
        Me.chkTrangThai.Name = "chkTrangThai"
        Me.chkTrangThai.Size = New System.Drawing.Size(206, 28)
        Me.chkTrangThai.TabIndex = 7
        Me.chkTrangThai.Text = "Không cho phép sử dụng"
        '
        'grp1
        '
        Me.grp1.Location = New System.Drawing.Point(24, 156)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(320, 2)
        Me.grp1.TabIndex = 31
        Me.grp1.TabStop = False
        '
        'txtMoTa
        '
        Me.txtMoTa.Location = New System.Drawing.Point(112, 120)
        Me.txtMoTa.MaxLength = 200
        Me.txtMoTa.Name = "txtMoTa"
        Me.txtMoTa.Size = New System.Drawing.Size(238, 20)
        Me.txtMoTa.TabIndex = 4
        Me.txtMoTa.Text = ""
        '
        'txtTen
        '
        Me.txtTen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTen.Location = New System.Drawing.Point(112, 90)
        Me.txtTen.MaxLength = 20
        Me.txtTen.Name = "txtTen"
        Me.txtTen.Size = New System.Drawing.Size(238, 20)
        Me.txtTen.TabIndex = 3
        Me.txtTen.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Miêu tả:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Tên đăng nhập:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Mật khẩu:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 202)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 16)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Nhập lại"
        '
        'txtPass2
        '
        Me.txtPass2.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtPass2.Location = New System.Drawing.Point(112, 200)
        Me.txtPass2.MaxLength = 20
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(238, 20)
        Me.txtPass2.TabIndex = 6
        Me.txtPass2.Text = ""
        '
        'txtPass1
        '
        Me.txtPass1.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtPass1.Location = New System.Drawing.Point(112, 170)
        Me.txtPass1.MaxLength = 20
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(238, 20)
        Me.txtPass1.TabIndex = 5
        Me.txtPass1.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Đại lý"
        '
        'chkIsSupervisor
        '
        Me.chkIsSupervisor.Location = New System.Drawing.Point(112, 226)
        Me.chkIsSupervisor.Name = "chkIsSupervisor"
        Me.chkIsSupervisor.Size = New System.Drawing.Size(206, 28)
        Me.chkIsSupervisor.TabIndex = 7
        Me.chkIsSupervisor.Text = "Là Supervisor"
        '
        'frmUserNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(412, 385)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thêm mới người dùng"
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
