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
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents g As System.Windows.Forms.GroupBox
    Friend WithEvents txtMaBaoCao As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddNew))
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.g = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTenBaoCao = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMoTa = New System.Windows.Forms.TextBox
        Me.btnOpenFile = New PinkieControls.ButtonXP
        Me.txtMaBaoCao = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTenFile = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.g.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(254, 202)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 0
        Me.btnGhi.Text = "&Ghi"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(326, 202)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 1
        Me.btnHuy.Text = "&Thoát"
        '
        'g
        '
        Me.g.Controls.Add(Me.Label3)
        Me.g.Controls.Add(Me.txtTenBaoCao)
        Me.g.Controls.Add(Me.Label4)
        Me.g.Controls.Add(Me.txtMoTa)
        Me.g.Controls.Add(Me.btnOpenFile)
        Me.g.Controls.Add(Me.txtMaBaoCao)
        Me.g.Controls.Add(Me.Label2)
        Me.g.Controls.Add(Me.Label5)
        Me.g.Controls.Add(Me.txtTenFile)
        Me.g.Dock = System.Windows.Forms.DockStyle.Top
        Me.g.Location = New System.Drawing.Point(0, 0)
        Me.g.Name = "g"
        Me.g.Size = New System.Drawing.Size(416, 196)
        Me.g.TabIndex = 3
        Me.g.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Tên báo cáo"
        '
        'txtTenBaoCao
        '
        Me.txtTenBaoCao.Location = New System.Drawing.Point(92, 54)
        Me.txtTenBaoCao.MaxLength = 300
        Me.txtTenBaoCao.Name = "txtTenBaoCao"
        Me.txtTenBaoCao.Size = New System.Drawing.Size(304, 20)
        Me.txtTenBaoCao.TabIndex = 1
        Me.txtTenBaoCao.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Mô tả"
        '
        'txtMoTa
        '
        Me.txtMoTa.Location = New System.Drawing.Point(92, 114)
        Me.txtMoTa.MaxLength = 300
        Me.txtMoTa.Multiline = True
        Me.txtMoTa.Name = "txtMoTa"
        Me.txtMoTa.Size = New System.Drawing.Size(304, 66)
        Me.txtMoTa.TabIndex = 5
        Me.txtMoTa.Text = ""
        '
        'btnOpenFile
        '
        Me.btnOpenFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnOpenFile.DefaultScheme = True
        Me.btnOpenFile.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnOpenFile.Hint = ""
        Me.btnOpenFile.Image = CType(resources.GetObject("btnOpenFile.Image"), System.Drawing.Image)
        Me.btnOpenFile.Location = New System.Drawing.Point(324, 80)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnOpenFile.Size = New System.Drawing.Size(72, 27)
        Me.btnOpenFile.TabIndex = 3
        Me.btnOpenFile.Text = "&Browse"
        '
        'txtMaBaoCao
        '
        Me.txtMaBaoCao.Location = New System.Drawing.Point(92, 26)
        Me.txtMaBaoCao.MaxLength = 10
        Me.txtMaBaoCao.Name = "txtMaBaoCao"
        Me.txtMaBaoCao.Size = New System.Drawing.Size(116, 20)
        Me.txtMaBaoCao.TabIndex = 0
        Me.txtMaBaoCao.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Mã báo cáo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Tên File DLL"
        '
        'txtTenFile
        '
        Me.txtTenFile.Location = New System.Drawing.Point(92, 84)
        Me.txtTenFile.MaxLength = 30
        Me.txtTenFile.Name = "txtTenFile"
        Me.txtTenFile.Size = New System.Drawing.Size(230, 20)
        Me.txtTenFile.TabIndex = 2
        Me.txtTenFile.Text = ""
        '
        'frmAddNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 234)
        Me.Controls.Add(Me.g)
        Me.Controls.Add(Me.btnGhi)
        Me.Controls.Add(Me.btnHuy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thông tin báo cáo"
        Me.g.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTenFile As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenFile As PinkieControls.ButtonXP
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTenBaoCao As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMoTa As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
