<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimKiem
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
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSoCT As System.Windows.Forms.TextBox
    Friend WithEvents cboLoaiCT As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents dtNgayCTFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtNgayCTTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnCustomerFind As PinkieControls.ButtonXP
    Friend WithEvents txtMaDT As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLoaiTien As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTKNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTKCo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTimKiem))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnCustomerFind = New PinkieControls.ButtonXP
        Me.txtMaDT = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtNgayCTFrom = New System.Windows.Forms.DateTimePicker
        Me.txtSoCT = New System.Windows.Forms.TextBox
        Me.cboLoaiCT = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtNgayCTTo = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLoaiTien = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTKNo = New System.Windows.Forms.TextBox
        Me.txtTKCo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCustomerFind)
        Me.GroupBox1.Controls.Add(Me.txtMaDT)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.txtCustomerName)
        Me.GroupBox1.Controls.Add(Me.cboDaiLy)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtNgayCTFrom)
        Me.GroupBox1.Controls.Add(Me.txtSoCT)
        Me.GroupBox1.Controls.Add(Me.cboLoaiCT)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dtNgayCTTo)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtLoaiTien)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtTKNo)
        Me.GroupBox1.Controls.Add(Me.txtTKCo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(432, 240)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Điều kiện tìm kiếm"
        '
        'btnCustomerFind
        '
        Me.btnCustomerFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnCustomerFind.DefaultScheme = True
        Me.btnCustomerFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustomerFind.Hint = ""
        Me.btnCustomerFind.Location = New System.Drawing.Point(136, 160)
        Me.btnCustomerFind.Name = "btnCustomerFind"
        Me.btnCustomerFind.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnCustomerFind.Size = New System.Drawing.Size(32, 22)
        Me.btnCustomerFind.TabIndex = 56
        Me.btnCustomerFind.Text = "..."
        '
        'txtMaDT
        '
        Me.txtMaDT.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaDT.Location = New System.Drawing.Point(82, 160)
        Me.txtMaDT.MaxLength = 5
        Me.txtMaDT.Name = "txtMaDT"
        Me.txtMaDT.Size = New System.Drawing.Size(52, 20)
        Me.txtMaDT.TabIndex = 6
        Me.txtMaDT.Text = ""
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(26, 162)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 16)
        Me.Label40.TabIndex = 55
        Me.Label40.Text = "Đối tượng"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCustomerName.Location = New System.Drawing.Point(170, 160)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(250, 20)
        Me.txtCustomerName.TabIndex = 54
        Me.txtCustomerName.Text = ""
        '
        'cboDaiLy
        '
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDaiLy.Location = New System.Drawing.Point(82, 32)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(340, 21)
        Me.cboDaiLy.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(48, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Đại lý"
        '
        'dtNgayCTFrom
        '
        Me.dtNgayCTFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayCTFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayCTFrom.Location = New System.Drawing.Point(82, 128)
        Me.dtNgayCTFrom.Name = "dtNgayCTFrom"
        Me.dtNgayCTFrom.Size = New System.Drawing.Size(136, 20)
        Me.dtNgayCTFrom.TabIndex = 4
        '
        'txtSoCT
        '
        Me.txtSoCT.Location = New System.Drawing.Point(268, 96)
        Me.txtSoCT.MaxLength = 15
        Me.txtSoCT.Name = "txtSoCT"
        Me.txtSoCT.Size = New System.Drawing.Size(152, 20)
        Me.txtSoCT.TabIndex = 3
        Me.txtSoCT.Text = ""
        '
        'cboLoaiCT
        '
        Me.cboLoaiCT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoaiCT.Location = New System.Drawing.Point(82, 64)
        Me.cboLoaiCT.Name = "cboLoaiCT"
        Me.cboLoaiCT.Size = New System.Drawing.Size(338, 21)
        Me.cboLoaiCT.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Loại chứng từ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(35, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Từ ngày"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(229, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Số CT"
        '
        'dtNgayCTTo
        '
        Me.dtNgayCTTo.CustomFormat = "dd/MM/yyyy"
        Me.dtNgayCTTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgayCTTo.Location = New System.Drawing.Point(268, 128)
        Me.dtNgayCTTo.Name = "dtNgayCTTo"
        Me.dtNgayCTTo.Size = New System.Drawing.Size(152, 20)
        Me.dtNgayCTTo.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(242, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 16)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "đến"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(302, 268)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 0
        Me.btnXoa.Text = "&Đồng ý"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(374, 268)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 1
        Me.btnThoat.Text = "&Thoát"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(33, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 16)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Loại tiền"
        '
        'txtLoaiTien
        '
        Me.txtLoaiTien.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoaiTien.Location = New System.Drawing.Point(82, 96)
        Me.txtLoaiTien.MaxLength = 3
        Me.txtLoaiTien.Name = "txtLoaiTien"
        Me.txtLoaiTien.Size = New System.Drawing.Size(136, 20)
        Me.txtLoaiTien.TabIndex = 2
        Me.txtLoaiTien.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(228, 196)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 16)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "TK có"
        '
        'txtTKNo
        '
        Me.txtTKNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTKNo.Location = New System.Drawing.Point(82, 194)
        Me.txtTKNo.MaxLength = 6
        Me.txtTKNo.Name = "txtTKNo"
        Me.txtTKNo.Size = New System.Drawing.Size(136, 20)
        Me.txtTKNo.TabIndex = 7
        Me.txtTKNo.Text = ""
        '
        'txtTKCo
        '
        Me.txtTKCo.Location = New System.Drawing.Point(268, 194)
        Me.txtTKCo.MaxLength = 6
        Me.txtTKCo.Name = "txtTKCo"
        Me.txtTKCo.Size = New System.Drawing.Size(152, 20)
        Me.txtTKCo.TabIndex = 8
        Me.txtTKCo.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(10, 196)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 16)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Tài khoản nợ"
        '
        'frmTimKiem
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(462, 305)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTimKiem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tìm chứng từ"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
