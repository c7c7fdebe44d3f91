Partial Class frmUpdate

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
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTTSuDung As System.Windows.Forms.CheckBox
    Friend WithEvents txtTenHuyen As System.Windows.Forms.TextBox
    Friend WithEvents cboTinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdate))
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboTinh = New System.Windows.Forms.ComboBox
        Me.txtTenHuyen = New System.Windows.Forms.TextBox
        Me.chkTTSuDung = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(306, 172)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 1
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(234, 172)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 0
        Me.btnGhi.Text = "&Ghi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboTinh)
        Me.GroupBox1.Controls.Add(Me.txtTenHuyen)
        Me.GroupBox1.Controls.Add(Me.chkTTSuDung)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 148)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 23)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Tên Quận/Huyện/Thị xã"
        '
        'cboTinh
        '
        Me.cboTinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTinh.Location = New System.Drawing.Point(162, 76)
        Me.cboTinh.Name = "cboTinh"
        Me.cboTinh.Size = New System.Drawing.Size(182, 21)
        Me.cboTinh.TabIndex = 1
        '
        'txtTenHuyen
        '
        Me.txtTenHuyen.Location = New System.Drawing.Point(162, 34)
        Me.txtTenHuyen.Name = "txtTenHuyen"
        Me.txtTenHuyen.Size = New System.Drawing.Size(182, 20)
        Me.txtTenHuyen.TabIndex = 0
        Me.txtTenHuyen.Text = ""
        '
        'chkTTSuDung
        '
        Me.chkTTSuDung.Location = New System.Drawing.Point(162, 116)
        Me.chkTTSuDung.Name = "chkTTSuDung"
        Me.chkTTSuDung.Size = New System.Drawing.Size(176, 16)
        Me.chkTTSuDung.TabIndex = 2
        Me.chkTTSuDung.Text = "Cho phép sử dụng"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Tên Tỉnh/Thành phố"
        '
        'frmUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(398, 207)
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
