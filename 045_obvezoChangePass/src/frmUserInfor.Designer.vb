Partial Class frmUserInfor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtmkmoilai As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtmkmoi As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents txtmatkhau As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUserInfor))
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtmkmoilai = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtmkmoi = New System.Windows.Forms.TextBox
        Me.txtmatkhau = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'btnGhi
        '
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(152, 274)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 3
        Me.btnGhi.Text = "&Ghi"
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(223, 274)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 4
        Me.btnThoat.Text = "&Thoát"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(18, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 16)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Gõ lại mật khẩu"
        '
        'txtmkmoilai
        '
        Me.txtmkmoilai.Font = New System.Drawing.Font("Wingdings", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtmkmoilai.ForeColor = System.Drawing.Color.Red
        Me.txtmkmoilai.Location = New System.Drawing.Point(108, 172)
        Me.txtmkmoilai.Name = "txtmkmoilai"
        Me.txtmkmoilai.PasswordChar = Global.Microsoft.VisualBasic.ChrW(108)
        Me.txtmkmoilai.Size = New System.Drawing.Size(190, 19)
        Me.txtmkmoilai.TabIndex = 2
        Me.txtmkmoilai.Text = ""
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(18, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 16)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Mật khẩu mới"
        '
        'txtmkmoi
        '
        Me.txtmkmoi.Font = New System.Drawing.Font("Wingdings", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtmkmoi.ForeColor = System.Drawing.Color.Red
        Me.txtmkmoi.Location = New System.Drawing.Point(108, 134)
        Me.txtmkmoi.Name = "txtmkmoi"
        Me.txtmkmoi.PasswordChar = Global.Microsoft.VisualBasic.ChrW(108)
        Me.txtmkmoi.Size = New System.Drawing.Size(190, 19)
        Me.txtmkmoi.TabIndex = 1
        Me.txtmkmoi.Text = ""
        '
        'txtmatkhau
        '
        Me.txtmatkhau.Font = New System.Drawing.Font("Wingdings", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtmatkhau.ForeColor = System.Drawing.Color.Red
        Me.txtmatkhau.Location = New System.Drawing.Point(108, 96)
        Me.txtmatkhau.Name = "txtmatkhau"
        Me.txtmatkhau.PasswordChar = Global.Microsoft.VisualBasic.ChrW(108)
        Me.txtmatkhau.Size = New System.Drawing.Size(190, 19)
        Me.txtmatkhau.TabIndex = 0
        Me.txtmatkhau.Text = ""
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(18, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Mật khẩu cũ"
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.Black
        Me.lblUser.Location = New System.Drawing.Point(58, 26)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(154, 16)
        Me.lblUser.TabIndex = 47
        Me.lblUser.Text = "DEMOUSER"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(20, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(278, 2)
        Me.Label7.TabIndex = 50
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(20, 258)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(278, 2)
        Me.Label8.TabIndex = 50
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(20, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'frmUserInfor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(316, 319)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtmkmoilai)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtmkmoi)
        Me.Controls.Add(Me.txtmatkhau)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnGhi)
        Me.Controls.Add(Me.Label8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserInfor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đổi mật khẩu"
        Me.ResumeLayout(False)

    End Sub

End Class
