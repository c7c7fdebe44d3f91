Partial Class frmDM_KhachSan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnTimKiem As PinkieControls.ButtonXP
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTKDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTen As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtHang As System.Windows.Forms.TextBox
    Friend WithEvents txtLoaiPhong As System.Windows.Forms.TextBox
    Friend WithEvents txtGia As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtGhiChu As System.Windows.Forms.TextBox
    Friend WithEvents txtKhuVuc As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDM_KhachSan))
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnThem = New PinkieControls.ButtonXP
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.dtNgay = New System.Windows.Forms.DateTimePicker
        Me.txtTen = New System.Windows.Forms.TextBox
        Me.btnTimKiem = New PinkieControls.ButtonXP
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboTKDaiLy = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDiaChi = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHang = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLoaiPhong = New System.Windows.Forms.TextBox
        Me.txtGia = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtGhiChu = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtKhuVuc = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(858, 9)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 3
        Me.btnThoat.Text = "&Thoát"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(786, 9)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 4
        Me.btnXoa.Text = "&Xóa"
        '
        'btnSua
        '
        Me.btnSua.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(714, 9)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 1
        Me.btnSua.Text = "&Sửa"
        '
        'btnThem
        '
        Me.btnThem.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(642, 9)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 2
        Me.btnThem.Text = "&Thêm"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSua)
        Me.Panel1.Controls.Add(Me.btnThem)
        Me.Panel1.Controls.Add(Me.btnThoat)
        Me.Panel1.Controls.Add(Me.btnXoa)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 551)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 42)
        Me.Panel1.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dtNgay)
        Me.Panel2.Controls.Add(Me.txtTen)
        Me.Panel2.Controls.Add(Me.btnTimKiem)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.cboTKDaiLy)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txtDiaChi)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtHang)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtLoaiPhong)
        Me.Panel2.Controls.Add(Me.txtGia)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtGhiChu)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtKhuVuc)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(944, 62)
        Me.Panel2.TabIndex = 6
        '
        'dtNgay
        '
        Me.dtNgay.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgay.Location = New System.Drawing.Point(726, 6)
        Me.dtNgay.Name = "dtNgay"
        Me.dtNgay.ShowCheckBox = True
        Me.dtNgay.Size = New System.Drawing.Size(114, 20)
        Me.dtNgay.TabIndex = 13
        '
        'txtTen
        '
        Me.txtTen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.txtTen.Location = New System.Drawing.Point(332, 6)
        Me.txtTen.MaxLength = 100
        Me.txtTen.Name = "txtTen"
        Me.txtTen.Size = New System.Drawing.Size(180, 20)
        Me.txtTen.TabIndex = 12
        Me.txtTen.Text = ""
        '
        'btnTimKiem
        '
        Me.btnTimKiem.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnTimKiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTimKiem.DefaultScheme = True
        Me.btnTimKiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimKiem.Hint = ""
        Me.btnTimKiem.Image = CType(resources.GetObject("btnTimKiem.Image"), System.Drawing.Image)
        Me.btnTimKiem.Location = New System.Drawing.Point(846, 26)
        Me.btnTimKiem.Name = "btnTimKiem"
        Me.btnTimKiem.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnTimKiem.Size = New System.Drawing.Size(82, 27)
        Me.btnTimKiem.TabIndex = 11
        Me.btnTimKiem.Text = "Tìm &kiếm"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Đại lý"
        '
        'cboTKDaiLy
        '
        Me.cboTKDaiLy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTKDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTKDaiLy.Location = New System.Drawing.Point(42, 6)
        Me.cboTKDaiLy.Name = "cboTKDaiLy"
        Me.cboTKDaiLy.Size = New System.Drawing.Size(252, 21)
        Me.cboTKDaiLy.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(306, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Tên"
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiaChi.Location = New System.Drawing.Point(42, 34)
        Me.txtDiaChi.MaxLength = 150
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(252, 20)
        Me.txtDiaChi.TabIndex = 12
        Me.txtDiaChi.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Địa chỉ"
        '
        'txtHang
        '
        Me.txtHang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHang.Location = New System.Drawing.Point(332, 32)
        Me.txtHang.MaxLength = 100
        Me.txtHang.Name = "txtHang"
        Me.txtHang.Size = New System.Drawing.Size(50, 20)
        Me.txtHang.TabIndex = 12
        Me.txtHang.Text = ""
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(298, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Hạng"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(384, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Loại Phòng"
        '
        'txtLoaiPhong
        '
        Me.txtLoaiPhong.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLoaiPhong.Location = New System.Drawing.Point(446, 32)
        Me.txtLoaiPhong.MaxLength = 100
        Me.txtLoaiPhong.Name = "txtLoaiPhong"
        Me.txtLoaiPhong.Size = New System.Drawing.Size(66, 20)
        Me.txtLoaiPhong.TabIndex = 12
        Me.txtLoaiPhong.Text = ""
        '
        'txtGia
        '
        Me.txtGia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGia.Location = New System.Drawing.Point(572, 32)
        Me.txtGia.MaxLength = 100
        Me.txtGia.Name = "txtGia"
        Me.txtGia.Size = New System.Drawing.Size(106, 20)
        Me.txtGia.TabIndex = 12
        Me.txtGia.Text = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(543, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Giá"
        '
        'txtGhiChu
        '
        Me.txtGhiChu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGhiChu.Location = New System.Drawing.Point(726, 32)
        Me.txtGhiChu.MaxLength = 200
        Me.txtGhiChu.Name = "txtGhiChu"
        Me.txtGhiChu.Size = New System.Drawing.Size(114, 20)
        Me.txtGhiChu.TabIndex = 12
        Me.txtGhiChu.Text = ""
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(680, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Ghi chú"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(520, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 16)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Khu vực"
        '
        'txtKhuVuc
        '
        Me.txtKhuVuc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKhuVuc.Location = New System.Drawing.Point(572, 6)
        Me.txtKhuVuc.MaxLength = 100
        Me.txtKhuVuc.Name = "txtKhuVuc"
        Me.txtKhuVuc.Size = New System.Drawing.Size(106, 20)
        Me.txtKhuVuc.TabIndex = 12
        Me.txtKhuVuc.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(692, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 16)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Ngày"
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.fps.Location = New System.Drawing.Point(0, 62)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(944, 489)
        Me.fps.TabIndex = 7
        '
        'fps_Sheet1
        '
        Me.fps_Sheet1.DataAutoCellTypes = False
        Me.fps_Sheet1.DataAutoHeadings = False
        Me.fps_Sheet1.DataAutoSizeColumns = False
        Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_Sheet1.SheetName = "Sheet1"
        '
        'frmDM_KhachSan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(944, 593)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDM_KhachSan"
        Me.ShowInTaskbar = False
        Me.Text = "Danh mục khách sạn"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
