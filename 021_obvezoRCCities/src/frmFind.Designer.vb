<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFind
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnDongY As PinkieControls.ButtonXP
    Friend WithEvents cboTenQuocGia As System.Windows.Forms.ComboBox
    Friend WithEvents T As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTenTP As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFind))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboTenQuocGia = New System.Windows.Forms.ComboBox()
        Me.T = New System.Windows.Forms.Label()
        Me.txtTenTP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnThoat = New PinkieControls.ButtonXP()
        Me.btnDongY = New PinkieControls.ButtonXP()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboTenQuocGia)
        Me.GroupBox1.Controls.Add(Me.T)
        Me.GroupBox1.Controls.Add(Me.txtTenTP)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 100)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'cboTenQuocGia
        '
        Me.cboTenQuocGia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenQuocGia.Location = New System.Drawing.Point(94, 64)
        Me.cboTenQuocGia.Name = "cboTenQuocGia"
        Me.cboTenQuocGia.Size = New System.Drawing.Size(212, 21)
        Me.cboTenQuocGia.TabIndex = 3
        '
        'T
        '
        Me.T.Location = New System.Drawing.Point(10, 32)
        Me.T.Name = "T"
        Me.T.Size = New System.Drawing.Size(78, 15)
        Me.T.TabIndex = 2
        Me.T.Text = "Tên thành phố"
        '
        'txtTenTP
        '
        Me.txtTenTP.Location = New System.Drawing.Point(94, 30)
        Me.txtTenTP.MaxLength = 100
        Me.txtTenTP.Name = "txtTenTP"
        Me.txtTenTP.Size = New System.Drawing.Size(212, 20)
        Me.txtTenTP.TabIndex = 1
        Me.txtTenTP.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Tên quốc gia"
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(254, 112)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 4
        Me.btnThoat.Text = "&Thoát"
        '
        'btnDongY
        '
        Me.btnDongY.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnDongY.DefaultScheme = True
        Me.btnDongY.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDongY.Hint = ""
        Me.btnDongY.Image = CType(resources.GetObject("btnDongY.Image"), System.Drawing.Image)
        Me.btnDongY.Location = New System.Drawing.Point(182, 112)
        Me.btnDongY.Name = "btnDongY"
        Me.btnDongY.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnDongY.Size = New System.Drawing.Size(72, 27)
        Me.btnDongY.TabIndex = 3
        Me.btnDongY.Text = "&Đồng ý"
        '
        'frmFind
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 149)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnDongY)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Điều kiện tìm kiếm"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
