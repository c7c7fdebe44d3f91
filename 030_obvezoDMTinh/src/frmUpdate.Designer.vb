Partial Class frmUpdate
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

    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTTSuDung As System.Windows.Forms.CheckBox
    Friend WithEvents txtTenTinh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdate))
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkTTSuDung = New System.Windows.Forms.CheckBox
        Me.txtTenTinh = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(214, 142)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 2
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(142, 142)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 1
        Me.btnGhi.Text = "&Ghi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkTTSuDung)
        Me.GroupBox1.Controls.Add(Me.txtTenTinh)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 106)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkTTSuDung
        '
        Me.chkTTSuDung.Location = New System.Drawing.Point(79, 66)
        Me.chkTTSuDung.Name = "chkTTSuDung"
        Me.chkTTSuDung.Size = New System.Drawing.Size(176, 16)
        Me.chkTTSuDung.TabIndex = 2
        Me.chkTTSuDung.Text = "Cho phép sử dụng"
        '
        'txtTenTinh
        '
        Me.txtTenTinh.Location = New System.Drawing.Point(83, 28)
        Me.txtTenTinh.MaxLength = 100
        Me.txtTenTinh.Name = "txtTenTinh"
        Me.txtTenTinh.Size = New System.Drawing.Size(176, 20)
        Me.txtTenTinh.TabIndex = 0
        Me.txtTenTinh.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tên Tỉnh"
        '
        'frmUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(306, 177)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnGhi)
        Me.ForeColor = System.Drawing.SystemColors.MenuText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cập nhật dữ liệu"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
