Option Strict Off
Option Explicit On 

Partial Class frmCustomerViewer
#Region "Windows Form Designer generated code "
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCustomerViewer))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtDienThoai = New System.Windows.Forms.TextBox
        Me.txtDiaChi = New System.Windows.Forms.TextBox
        Me.txtTenKhachHang = New System.Windows.Forms.TextBox
        Me.txtMaKhachHang = New System.Windows.Forms.TextBox
        Me.lblFree = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSelect = New PinkieControls.ButtonXP
        Me.btnExit = New PinkieControls.ButtonXP
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDienThoai)
        Me.GroupBox1.Controls.Add(Me.txtDiaChi)
        Me.GroupBox1.Controls.Add(Me.txtTenKhachHang)
        Me.GroupBox1.Controls.Add(Me.txtMaKhachHang)
        Me.GroupBox1.Controls.Add(Me.lblFree)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(618, 42)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txtDienThoai
        '
        Me.txtDienThoai.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDienThoai.Location = New System.Drawing.Point(436, 16)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Size = New System.Drawing.Size(160, 20)
        Me.txtDienThoai.TabIndex = 4
        Me.txtDienThoai.Text = ""
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtDiaChi.Location = New System.Drawing.Point(276, 16)
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(160, 20)
        Me.txtDiaChi.TabIndex = 3
        Me.txtDiaChi.Text = ""
        '
        'txtTenKhachHang
        '
        Me.txtTenKhachHang.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtTenKhachHang.Location = New System.Drawing.Point(116, 16)
        Me.txtTenKhachHang.Name = "txtTenKhachHang"
        Me.txtTenKhachHang.Size = New System.Drawing.Size(160, 20)
        Me.txtTenKhachHang.TabIndex = 2
        Me.txtTenKhachHang.Text = ""
        '
        'txtMaKhachHang
        '
        Me.txtMaKhachHang.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtMaKhachHang.Location = New System.Drawing.Point(38, 16)
        Me.txtMaKhachHang.Name = "txtMaKhachHang"
        Me.txtMaKhachHang.Size = New System.Drawing.Size(78, 20)
        Me.txtMaKhachHang.TabIndex = 1
        Me.txtMaKhachHang.Text = ""
        '
        'lblFree
        '
        Me.lblFree.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFree.Location = New System.Drawing.Point(3, 16)
        Me.lblFree.Name = "lblFree"
        Me.lblFree.Size = New System.Drawing.Size(35, 23)
        Me.lblFree.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSelect)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 491)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(618, 48)
        Me.Panel1.TabIndex = 1
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnSelect.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnSelect.DefaultScheme = True
        Me.btnSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelect.Hint = ""
        Me.btnSelect.Image = CType(resources.GetObject("btnSelect.Image"), System.Drawing.Image)
        Me.btnSelect.Location = New System.Drawing.Point(456, 14)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnSelect.Size = New System.Drawing.Size(72, 27)
        Me.btnSelect.TabIndex = 30
        Me.btnSelect.Text = "&Chọn"
        '
        'btnExit
        '
        Me.btnExit.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnExit.DefaultScheme = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Hint = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(530, 14)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnExit.Size = New System.Drawing.Size(72, 27)
        Me.btnExit.TabIndex = 31
        Me.btnExit.Text = "&Thoát"
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fps.Location = New System.Drawing.Point(0, 42)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(618, 449)
        Me.fps.TabIndex = 2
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
        'frmCustomerViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(618, 539)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.Name = "frmCustomerViewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Danh sách khách hàng"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblFree As System.Windows.Forms.Label
    Friend WithEvents btnSelect As PinkieControls.ButtonXP
    Friend WithEvents btnExit As PinkieControls.ButtonXP
    Friend WithEvents txtDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents txtTenKhachHang As System.Windows.Forms.TextBox
    Friend WithEvents txtMaKhachHang As System.Windows.Forms.TextBox
    Friend WithEvents txtDienThoai As System.Windows.Forms.TextBox

#End Region

End Class
