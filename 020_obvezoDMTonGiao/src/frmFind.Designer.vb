Partial Public Class frmFind
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnDongY As PinkieControls.ButtonXP
    Friend WithEvents txtTenTonGiao As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFind))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtTenTonGiao = New System.Windows.Forms.TextBox
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnDongY = New PinkieControls.ButtonXP
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTenTonGiao)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 74)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tên tôn giáo"
        '
        'txtTenTonGiao
        '
        Me.txtTenTonGiao.Location = New System.Drawing.Point(12, 30)
        Me.txtTenTonGiao.MaxLength = 50
        Me.txtTenTonGiao.Name = "txtTenTonGiao"
        Me.txtTenTonGiao.Size = New System.Drawing.Size(288, 20)
        Me.txtTenTonGiao.TabIndex = 1
        Me.txtTenTonGiao.Text = ""
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(254, 110)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.XP
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 4
        Me.btnThoat.Text = "&Thoát"
        '
        'btnDongY
        '
        Me.btnDongY.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnDongY.DefaultScheme = True
        Me.btnDongY.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDongY.Hint = ""
        Me.btnDongY.Image = CType(resources.GetObject("btnDongY.Image"), System.Drawing.Image)
        Me.btnDongY.Location = New System.Drawing.Point(182, 110)
        Me.btnDongY.Name = "btnDongY"
        Me.btnDongY.Scheme = PinkieControls.ButtonXP.Schemes.XP
        Me.btnDongY.Size = New System.Drawing.Size(72, 27)
        Me.btnDongY.TabIndex = 3
        Me.btnDongY.Text = "&Đồng ý"
        '
        'frmFind
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 143)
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
