<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainDMTinh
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents fpsDMTinh As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnTimkiem As PinkieControls.ButtonXP
    Friend WithEvents fpsDMTinh_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboLoc As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
      Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainDMTinh))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnTimkiem = New PinkieControls.ButtonXP
        Me.cboLoc = New System.Windows.Forms.ComboBox
        Me.btnThem = New PinkieControls.ButtonXP
        Me.btnSua = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.fpsDMTinh = New FarPoint.Win.Spread.FpSpread
        Me.fpsDMTinh_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel1.SuspendLayout()
        CType(Me.fpsDMTinh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsDMTinh_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTimkiem)
        Me.Panel1.Controls.Add(Me.cboLoc)
        Me.Panel1.Controls.Add(Me.btnThem)
        Me.Panel1.Controls.Add(Me.btnSua)
        Me.Panel1.Controls.Add(Me.btnXoa)
        Me.Panel1.Controls.Add(Me.btnThoat)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 397)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(704, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnTimkiem
        '
        Me.btnTimkiem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTimkiem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTimkiem.DefaultScheme = True
        Me.btnTimkiem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTimkiem.Hint = ""
        Me.btnTimkiem.Image = CType(resources.GetObject("btnTimkiem.Image"), System.Drawing.Image)
        Me.btnTimkiem.Location = New System.Drawing.Point(18, 8)
        Me.btnTimkiem.Name = "btnTimkiem"
        Me.btnTimkiem.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnTimkiem.Size = New System.Drawing.Size(80, 27)
        Me.btnTimkiem.TabIndex = 2
        Me.btnTimkiem.Text = "Tìm &kiếm"
        '
        'cboLoc
        '
        Me.cboLoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoc.Items.AddRange(New Object() {"Tất cả", "Đang sử dụng", "Không sủ dụng"})
        Me.cboLoc.Location = New System.Drawing.Point(106, 12)
        Me.cboLoc.Name = "cboLoc"
        Me.cboLoc.Size = New System.Drawing.Size(122, 21)
        Me.cboLoc.TabIndex = 1
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThem.DefaultScheme = True
        Me.btnThem.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThem.Hint = ""
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(398, 8)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThem.Size = New System.Drawing.Size(72, 27)
        Me.btnThem.TabIndex = 0
        Me.btnThem.Text = "Thê&m"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnSua.DefaultScheme = True
        Me.btnSua.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSua.Hint = ""
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(470, 8)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnSua.Size = New System.Drawing.Size(72, 27)
        Me.btnSua.TabIndex = 0
        Me.btnSua.Text = "&Sửa"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnXoa.Hint = ""
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.Location = New System.Drawing.Point(542, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.TabIndex = 0
        Me.btnXoa.Text = "&Xóa"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(614, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 0
        Me.btnThoat.Text = "&Thoát"
        '
        'fpsDMTinh
        '
        Me.fpsDMTinh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fpsDMTinh.Location = New System.Drawing.Point(0, 0)
        Me.fpsDMTinh.Name = "fpsDMTinh"
        Me.fpsDMTinh.Sheets.Add(Me.fpsDMTinh_Sheet1)
        Me.fpsDMTinh.Size = New System.Drawing.Size(704, 397)
        Me.fpsDMTinh.TabIndex = 1
        '
        'fpsDMTinh_Sheet1
        '
        Me.fpsDMTinh_Sheet1.DataAutoCellTypes = False
        Me.fpsDMTinh_Sheet1.DataAutoHeadings = False
        Me.fpsDMTinh_Sheet1.DataAutoSizeColumns = False
        Me.fpsDMTinh_Sheet1.Models = CType(resources.GetObject("fpsDMTinh_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsDMTinh_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fpsDMTinh_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsDMTinh_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsDMTinh_Sheet1.SheetName = "Sheet1"
        '
        'frmMainDMTinh
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(704, 437)
        Me.Controls.Add(Me.fpsDMTinh)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmMainDMTinh"
        Me.ShowInTaskbar = False
        Me.Text = "Danh mục Tỉnh/Thành phố"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.fpsDMTinh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsDMTinh_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
