Partial Class frmDM_Xe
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

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents dtNgay As System.Windows.Forms.DateTimePicker
  Friend WithEvents txtTen As System.Windows.Forms.TextBox
  Friend WithEvents btnTimKiem As PinkieControls.ButtonXP
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents cboTKDaiLy As System.Windows.Forms.ComboBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents txtGhiChu As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents btnSua As PinkieControls.ButtonXP
  Friend WithEvents btnThem As PinkieControls.ButtonXP
  Friend WithEvents btnThoat As PinkieControls.ButtonXP
  Friend WithEvents btnXoa As PinkieControls.ButtonXP
  Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
  Friend WithEvents txtLoaiXe As System.Windows.Forms.TextBox
  Friend WithEvents txtSoGhe As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtGiaTu As System.Windows.Forms.TextBox
  Friend WithEvents txtGiaDen As System.Windows.Forms.TextBox
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDM_Xe))
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.dtNgay = New System.Windows.Forms.DateTimePicker()
    Me.txtTen = New System.Windows.Forms.TextBox()
    Me.btnTimKiem = New PinkieControls.ButtonXP()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.cboTKDaiLy = New System.Windows.Forms.ComboBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.txtLoaiXe = New System.Windows.Forms.TextBox()
    Me.txtGiaTu = New System.Windows.Forms.TextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.txtGhiChu = New System.Windows.Forms.TextBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.txtSoGhe = New System.Windows.Forms.TextBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.txtGiaDen = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.btnSua = New PinkieControls.ButtonXP()
    Me.btnThem = New PinkieControls.ButtonXP()
    Me.btnThoat = New PinkieControls.ButtonXP()
    Me.btnXoa = New PinkieControls.ButtonXP()
    Me.fps = New FarPoint.Win.Spread.FpSpread()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.Panel2.SuspendLayout()
    CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.SuspendLayout()
    CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel3.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.dtNgay)
    Me.Panel2.Controls.Add(Me.txtTen)
    Me.Panel2.Controls.Add(Me.btnTimKiem)
    Me.Panel2.Controls.Add(Me.Label6)
    Me.Panel2.Controls.Add(Me.cboTKDaiLy)
    Me.Panel2.Controls.Add(Me.Label1)
    Me.Panel2.Controls.Add(Me.Label4)
    Me.Panel2.Controls.Add(Me.txtLoaiXe)
    Me.Panel2.Controls.Add(Me.txtGiaTu)
    Me.Panel2.Controls.Add(Me.Label5)
    Me.Panel2.Controls.Add(Me.txtGhiChu)
    Me.Panel2.Controls.Add(Me.Label7)
    Me.Panel2.Controls.Add(Me.Label8)
    Me.Panel2.Controls.Add(Me.txtSoGhe)
    Me.Panel2.Controls.Add(Me.Label9)
    Me.Panel2.Controls.Add(Me.txtGiaDen)
    Me.Panel2.Controls.Add(Me.Label2)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel2.Location = New System.Drawing.Point(0, 0)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(894, 62)
    Me.Panel2.TabIndex = 9
    '
    'dtNgay
    '
    Me.dtNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dtNgay.CustomFormat = "dd/MM/yyyy"
    Me.dtNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtNgay.Location = New System.Drawing.Point(658, 8)
    Me.dtNgay.Name = "dtNgay"
    Me.dtNgay.ShowCheckBox = True
    Me.dtNgay.Size = New System.Drawing.Size(128, 20)
    Me.dtNgay.TabIndex = 13
    '
    'txtTen
    '
    Me.txtTen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtTen.Location = New System.Drawing.Point(298, 8)
    Me.txtTen.MaxLength = 100
    Me.txtTen.Name = "txtTen"
    Me.txtTen.Size = New System.Drawing.Size(128, 20)
    Me.txtTen.TabIndex = 12
    Me.txtTen.Text = ""
    '
    'btnTimKiem
    '
    Me.btnTimKiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnTimKiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
    Me.btnTimKiem.DefaultScheme = True
    Me.btnTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnTimKiem.Hint = ""
    Me.btnTimKiem.Image = CType(resources.GetObject("btnTimKiem.Image"), System.Drawing.Image)
    Me.btnTimKiem.Location = New System.Drawing.Point(796, 28)
    Me.btnTimKiem.Name = "btnTimKiem"
    Me.btnTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
    Me.btnTimKiem.Size = New System.Drawing.Size(82, 27)
    Me.btnTimKiem.TabIndex = 11
    Me.btnTimKiem.Text = "Tìm &kiếm"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(14, 10)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(32, 16)
    Me.Label6.TabIndex = 10
    Me.Label6.Text = "Đại lý"
    '
    'cboTKDaiLy
    '
    Me.cboTKDaiLy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cboTKDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboTKDaiLy.Location = New System.Drawing.Point(46, 6)
    Me.cboTKDaiLy.Name = "cboTKDaiLy"
    Me.cboTKDaiLy.Size = New System.Drawing.Size(202, 21)
    Me.cboTKDaiLy.TabIndex = 9
    '
    'Label1
    '
    Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(272, 10)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(24, 16)
    Me.Label1.TabIndex = 10
    Me.Label1.Text = "Tên"
    '
    'Label4
    '
    Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(254, 34)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(41, 16)
    Me.Label4.TabIndex = 10
    Me.Label4.Text = "Loại xe"
    '
    'txtLoaiXe
    '
    Me.txtLoaiXe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtLoaiXe.Location = New System.Drawing.Point(298, 32)
    Me.txtLoaiXe.MaxLength = 100
    Me.txtLoaiXe.Name = "txtLoaiXe"
    Me.txtLoaiXe.Size = New System.Drawing.Size(128, 20)
    Me.txtLoaiXe.TabIndex = 12
    Me.txtLoaiXe.Text = ""
    '
    'txtGiaTu
    '
    Me.txtGiaTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtGiaTu.Location = New System.Drawing.Point(480, 32)
    Me.txtGiaTu.MaxLength = 19
    Me.txtGiaTu.Name = "txtGiaTu"
    Me.txtGiaTu.Size = New System.Drawing.Size(128, 20)
    Me.txtGiaTu.TabIndex = 12
    Me.txtGiaTu.Text = ""
    '
    'Label5
    '
    Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(444, 34)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(34, 16)
    Me.Label5.TabIndex = 10
    Me.Label5.Text = "Giá từ"
    '
    'txtGhiChu
    '
    Me.txtGhiChu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtGhiChu.Location = New System.Drawing.Point(46, 32)
    Me.txtGhiChu.MaxLength = 200
    Me.txtGhiChu.Name = "txtGhiChu"
    Me.txtGhiChu.Size = New System.Drawing.Size(200, 20)
    Me.txtGhiChu.TabIndex = 12
    Me.txtGhiChu.Text = ""
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(2, 34)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(43, 16)
    Me.Label7.TabIndex = 10
    Me.Label7.Text = "Ghi chú"
    '
    'Label8
    '
    Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(438, 10)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(40, 16)
    Me.Label8.TabIndex = 10
    Me.Label8.Text = "Số ghế"
    '
    'txtSoGhe
    '
    Me.txtSoGhe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSoGhe.Location = New System.Drawing.Point(480, 8)
    Me.txtSoGhe.MaxLength = 100
    Me.txtSoGhe.Name = "txtSoGhe"
    Me.txtSoGhe.Size = New System.Drawing.Size(128, 20)
    Me.txtSoGhe.TabIndex = 12
    Me.txtSoGhe.Text = ""
    '
    'Label9
    '
    Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(624, 10)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(31, 16)
    Me.Label9.TabIndex = 10
    Me.Label9.Text = "Ngày"
    '
    'txtGiaDen
    '
    Me.txtGiaDen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtGiaDen.Location = New System.Drawing.Point(658, 32)
    Me.txtGiaDen.MaxLength = 19
    Me.txtGiaDen.Name = "txtGiaDen"
    Me.txtGiaDen.Size = New System.Drawing.Size(128, 20)
    Me.txtGiaDen.TabIndex = 12
    Me.txtGiaDen.Text = ""
    '
    'Label2
    '
    Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(630, 34)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(25, 16)
    Me.Label2.TabIndex = 10
    Me.Label2.Text = "Đến"
    '
    'fps_Sheet1
    '
    Me.fps_Sheet1.DataAutoCellTypes = False
    Me.fps_Sheet1.DataAutoHeadings = False
    Me.fps_Sheet1.DataAutoSizeColumns = False
    Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
    Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
    Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
    Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
    Me.fps_Sheet1.SheetName = "Sheet1"
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.btnSua)
    Me.Panel1.Controls.Add(Me.btnThem)
    Me.Panel1.Controls.Add(Me.btnThoat)
    Me.Panel1.Controls.Add(Me.btnXoa)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(0, 563)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(894, 42)
    Me.Panel1.TabIndex = 8
    '
    'btnSua
    '
    Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
    Me.btnSua.DefaultScheme = True
    Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnSua.Hint = ""
    Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
    Me.btnSua.Location = New System.Drawing.Point(664, 9)
    Me.btnSua.Name = "btnSua"
    Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Silver
    Me.btnSua.Size = New System.Drawing.Size(72, 27)
    Me.btnSua.TabIndex = 1
    Me.btnSua.Text = "&Sửa"
    '
    'btnThem
    '
    Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
    Me.btnThem.DefaultScheme = True
    Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnThem.Hint = ""
    Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
    Me.btnThem.Location = New System.Drawing.Point(592, 9)
    Me.btnThem.Name = "btnThem"
    Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Silver
    Me.btnThem.Size = New System.Drawing.Size(72, 27)
    Me.btnThem.TabIndex = 2
    Me.btnThem.Text = "&Thêm"
    '
    'btnThoat
    '
    Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
    Me.btnThoat.DefaultScheme = True
    Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnThoat.Hint = ""
    Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
    Me.btnThoat.Location = New System.Drawing.Point(808, 9)
    Me.btnThoat.Name = "btnThoat"
    Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
    Me.btnThoat.Size = New System.Drawing.Size(72, 27)
    Me.btnThoat.TabIndex = 3
    Me.btnThoat.Text = "&Thoát"
    '
    'btnXoa
    '
    Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
    Me.btnXoa.DefaultScheme = True
    Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
    Me.btnXoa.Hint = ""
    Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
    Me.btnXoa.Location = New System.Drawing.Point(736, 9)
    Me.btnXoa.Name = "btnXoa"
    Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
    Me.btnXoa.Size = New System.Drawing.Size(72, 27)
    Me.btnXoa.TabIndex = 4
    Me.btnXoa.Text = "&Xóa"
    '
    'fps
    '
    Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
    Me.fps.Location = New System.Drawing.Point(0, 0)
    Me.fps.Name = "fps"
    Me.fps.Sheets.Add(Me.fps_Sheet1)
    Me.fps.Size = New System.Drawing.Size(894, 501)
    Me.fps.TabIndex = 10
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.fps)
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel3.Location = New System.Drawing.Point(0, 62)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(894, 501)
    Me.Panel3.TabIndex = 11
    '
    'frmDM_Xe
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(894, 605)
    Me.Controls.Add(Me.Panel3)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Panel2)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Name = "frmDM_Xe"
    Me.ShowInTaskbar = False
    Me.Text = "Danh mục xe"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.Panel2.ResumeLayout(False)
    CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)
    CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel3.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
