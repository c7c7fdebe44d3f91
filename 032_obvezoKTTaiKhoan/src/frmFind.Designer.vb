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
    Friend WithEvents txtMaTK As System.Windows.Forms.TextBox
    Friend WithEvents txtTenTK As System.Windows.Forms.TextBox
    Friend WithEvents txtBacTK As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFind))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMaTK = New System.Windows.Forms.TextBox
        Me.txtTenTK = New System.Windows.Forms.TextBox
        Me.txtBacTK = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnDongY = New PinkieControls.ButtonXP
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtMaTK)
        Me.GroupBox1.Controls.Add(Me.txtTenTK)
        Me.GroupBox1.Controls.Add(Me.txtBacTK)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 110)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Mã TK"
        '
        'txtMaTK
        '
        Me.txtMaTK.Location = New System.Drawing.Point(62, 16)
        Me.txtMaTK.MaxLength = 6
        Me.txtMaTK.Name = "txtMaTK"
        Me.txtMaTK.Size = New System.Drawing.Size(54, 20)
        Me.txtMaTK.TabIndex = 1
        Me.txtMaTK.Text = ""
        '
        'txtTenTK
        '
        Me.txtTenTK.Location = New System.Drawing.Point(62, 84)
        Me.txtTenTK.MaxLength = 100
        Me.txtTenTK.Name = "txtTenTK"
        Me.txtTenTK.Size = New System.Drawing.Size(202, 20)
        Me.txtTenTK.TabIndex = 1
        Me.txtTenTK.Text = ""
        '
        'txtBacTK
        '
        Me.txtBacTK.Location = New System.Drawing.Point(62, 50)
        Me.txtBacTK.MaxLength = 1
        Me.txtBacTK.Name = "txtBacTK"
        Me.txtBacTK.Size = New System.Drawing.Size(54, 20)
        Me.txtBacTK.TabIndex = 1
        Me.txtBacTK.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Tên TK"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Bậc TK"
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(218, 118)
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
        Me.btnDongY.Location = New System.Drawing.Point(146, 118)
        Me.btnDongY.Name = "btnDongY"
        Me.btnDongY.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnDongY.Size = New System.Drawing.Size(72, 27)
        Me.btnDongY.TabIndex = 3
        Me.btnDongY.Text = "&Đồng ý"
        '
        'frmFind
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(298, 151)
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
