<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainlKetChuyen
#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainlKetChuyen))
        Me.PnlBottom = New System.Windows.Forms.Panel
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnHuy = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnThem = New PinkieControls.ButtonXP
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.fps1 = New FarPoint.Win.Spread.FpSpread
        Me.fps1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.fps2 = New FarPoint.Win.Spread.FpSpread
        Me.fps2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDuongTKCo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAmTKCo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDuongTKNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAmTKNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCT = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTenKC = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLoaiKC = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Labe = New System.Windows.Forms.Label
        Me.cboDaily = New System.Windows.Forms.ComboBox
        Me.txtPre = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.PnlBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.fps1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fps2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBottom
        '
        Me.PnlBottom.Controls.Add(Me.btnXoa)
        Me.PnlBottom.Controls.Add(Me.btnSua)
        Me.PnlBottom.Controls.Add(Me.btnHuy)
        Me.PnlBottom.Controls.Add(Me.btnThoat)
        Me.PnlBottom.Controls.Add(Me.btnGhi)
        Me.PnlBottom.Controls.Add(Me.btnThem)
        Me.PnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottom.Location = New System.Drawing.Point(0, 381)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(672, 40)
        Me.PnlBottom.TabIndex = 2
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(520, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 4
        Me.btnXoa.Text = "&Xoá"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(448, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 3
        Me.btnSua.Text = "&Sửa"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnHuy.DefaultScheme = True
        Me.btnHuy.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnHuy.Hint = ""
        Me.btnHuy.Image = CType(resources.GetObject("btnHuy.Image"), System.Drawing.Image)
        Me.btnHuy.Location = New System.Drawing.Point(376, 8)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnHuy.Size = New System.Drawing.Size(72, 27)
        Me.btnHuy.TabIndex = 2
        Me.btnHuy.Text = "&Huỷ"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(592, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 5
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(304, 8)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 1
        Me.btnGhi.Text = "&Ghi"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(232, 8)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 0
        Me.btnThem.Text = "Thê&m"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.fps1)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 201)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(672, 180)
        Me.Panel1.TabIndex = 3
        '
        'fps1
        '
        Me.fps1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fps1.Location = New System.Drawing.Point(274, 0)
        Me.fps1.Name = "fps1"
        Me.fps1.Sheets.Add(Me.fps1_Sheet1)
        Me.fps1.Size = New System.Drawing.Size(398, 180)
        Me.fps1.TabIndex = 1
        '
        'fps1_Sheet1
        '
        Me.fps1_Sheet1.ActiveSkin = CType(resources.GetObject("fps1_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps1_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps1_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps1_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps1_Sheet1.Models = CType(resources.GetObject("fps1_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps1_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps1_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps1_Sheet1.SheetName = "Sheet1"
        Me.fps1_Sheet1.VerticalGridLine = CType(resources.GetObject("fps1_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RichTextBox1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(274, 180)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'fps2
        '
        Me.fps2.Dock = System.Windows.Forms.DockStyle.Left
        Me.fps2.Location = New System.Drawing.Point(0, 0)
        Me.fps2.Name = "fps2"
        Me.fps2.Sheets.Add(Me.fps2_Sheet1)
        Me.fps2.Size = New System.Drawing.Size(274, 201)
        Me.fps2.TabIndex = 4
        '
        'fps2_Sheet1
        '
        Me.fps2_Sheet1.ActiveSkin = CType(resources.GetObject("fps2_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps2_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps2_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps2_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps2_Sheet1.Models = CType(resources.GetObject("fps2_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps2_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps2_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps2_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps2_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.[Single]
        Me.fps2_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps2_Sheet1.SheetName = "Sheet1"
        Me.fps2_Sheet1.VerticalGridLine = CType(resources.GetObject("fps2_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDuongTKCo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtAmTKCo)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtDuongTKNo)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtAmTKNo)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtCT)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtTenKC)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtLoaiKC)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Labe)
        Me.GroupBox2.Controls.Add(Me.cboDaily)
        Me.GroupBox2.Controls.Add(Me.txtPre)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(274, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(398, 201)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'txtDuongTKCo
        '
        Me.txtDuongTKCo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDuongTKCo.Location = New System.Drawing.Point(280, 168)
        Me.txtDuongTKCo.MaxLength = 6
        Me.txtDuongTKCo.Name = "txtDuongTKCo"
        Me.txtDuongTKCo.Size = New System.Drawing.Size(110, 20)
        Me.txtDuongTKCo.TabIndex = 8
        Me.txtDuongTKCo.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Dương TK có"
        '
        'txtAmTKCo
        '
        Me.txtAmTKCo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAmTKCo.Location = New System.Drawing.Point(280, 138)
        Me.txtAmTKCo.MaxLength = 6
        Me.txtAmTKCo.Name = "txtAmTKCo"
        Me.txtAmTKCo.Size = New System.Drawing.Size(110, 20)
        Me.txtAmTKCo.TabIndex = 6
        Me.txtAmTKCo.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(224, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 16)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "Âm TK có"
        '
        'txtDuongTKNo
        '
        Me.txtDuongTKNo.Location = New System.Drawing.Point(82, 168)
        Me.txtDuongTKNo.MaxLength = 6
        Me.txtDuongTKNo.Name = "txtDuongTKNo"
        Me.txtDuongTKNo.Size = New System.Drawing.Size(110, 20)
        Me.txtDuongTKNo.TabIndex = 7
        Me.txtDuongTKNo.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Dương TK nợ"
        '
        'txtAmTKNo
        '
        Me.txtAmTKNo.Location = New System.Drawing.Point(82, 138)
        Me.txtAmTKNo.MaxLength = 6
        Me.txtAmTKNo.Name = "txtAmTKNo"
        Me.txtAmTKNo.Size = New System.Drawing.Size(110, 20)
        Me.txtAmTKNo.TabIndex = 5
        Me.txtAmTKNo.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 16)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Âm TK nợ"
        '
        'txtCT
        '
        Me.txtCT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCT.Location = New System.Drawing.Point(82, 108)
        Me.txtCT.MaxLength = 50
        Me.txtCT.Name = "txtCT"
        Me.txtCT.Size = New System.Drawing.Size(308, 20)
        Me.txtCT.TabIndex = 4
        Me.txtCT.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Công thức"
        '
        'txtTenKC
        '
        Me.txtTenKC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTenKC.Location = New System.Drawing.Point(82, 78)
        Me.txtTenKC.MaxLength = 100
        Me.txtTenKC.Name = "txtTenKC"
        Me.txtTenKC.Size = New System.Drawing.Size(308, 20)
        Me.txtTenKC.TabIndex = 3
        Me.txtTenKC.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Tên KC"
        '
        'txtLoaiKC
        '
        Me.txtLoaiKC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoaiKC.Location = New System.Drawing.Point(82, 48)
        Me.txtLoaiKC.MaxLength = 20
        Me.txtLoaiKC.Name = "txtLoaiKC"
        Me.txtLoaiKC.Size = New System.Drawing.Size(110, 20)
        Me.txtLoaiKC.TabIndex = 1
        Me.txtLoaiKC.Text = ""
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(35, 50)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 16)
        Me.Label32.TabIndex = 47
        Me.Label32.Text = "Loại KC"
        '
        'Labe
        '
        Me.Labe.AutoSize = True
        Me.Labe.Location = New System.Drawing.Point(45, 18)
        Me.Labe.Name = "Labe"
        Me.Labe.Size = New System.Drawing.Size(32, 16)
        Me.Labe.TabIndex = 45
        Me.Labe.Text = "Đại ly"
        '
        'cboDaily
        '
        Me.cboDaily.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaily.Location = New System.Drawing.Point(82, 16)
        Me.cboDaily.Name = "cboDaily"
        Me.cboDaily.Size = New System.Drawing.Size(308, 21)
        Me.cboDaily.TabIndex = 0
        '
        'txtPre
        '
        Me.txtPre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPre.Location = New System.Drawing.Point(280, 48)
        Me.txtPre.MaxLength = 3
        Me.txtPre.Name = "txtPre"
        Me.txtPre.Size = New System.Drawing.Size(110, 20)
        Me.txtPre.TabIndex = 2
        Me.txtPre.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(245, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 16)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Prefix"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 16)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(268, 161)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'frmMainlKetChuyen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(672, 421)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.fps2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PnlBottom)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMainlKetChuyen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bảng kết chuyển Para"
        Me.PnlBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.fps1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.fps2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
    Friend WithEvents Labe As System.Windows.Forms.Label
    Friend WithEvents txtLoaiKC As System.Windows.Forms.TextBox
    Friend WithEvents txtTenKC As System.Windows.Forms.TextBox
    Friend WithEvents txtCT As System.Windows.Forms.TextBox
    Friend WithEvents txtAmTKNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAmTKCo As System.Windows.Forms.TextBox
    Friend WithEvents txtPre As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDuongTKCo As System.Windows.Forms.TextBox
    Friend WithEvents txtDuongTKNo As System.Windows.Forms.TextBox
    Friend WithEvents cboDaily As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PnlBottom As System.Windows.Forms.Panel
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents fps1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fps2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
End Class
