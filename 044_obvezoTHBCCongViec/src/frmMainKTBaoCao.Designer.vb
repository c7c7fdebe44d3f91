Partial Class frmMainKTBaoCao
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlFill As System.Windows.Forms.Panel
    Friend WithEvents pnlLeftBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlFillBottom As System.Windows.Forms.Panel
    Friend WithEvents fps1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fps2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFind As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnIn As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnUnpost As PinkieControls.ButtonXP
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents txtNoiDungCongViec As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainKTBaoCao))
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.fps1 = New FarPoint.Win.Spread.FpSpread
        Me.fps1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlLeftBottom = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnFind = New PinkieControls.ButtonXP
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlFill = New System.Windows.Forms.Panel
        Me.txtNoiDungCongViec = New System.Windows.Forms.TextBox
        Me.fps2 = New FarPoint.Win.Spread.FpSpread
        Me.fps2_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.pnlFillBottom = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnUnpost = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnIn = New PinkieControls.ButtonXP
        Me.pnlLeft.SuspendLayout()
        CType(Me.fps1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeftBottom.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlFill.SuspendLayout()
        CType(Me.fps2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFillBottom.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.fps1)
        Me.pnlLeft.Controls.Add(Me.pnlLeftBottom)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(270, 477)
        Me.pnlLeft.TabIndex = 0
        '
        'fps1
        '
        Me.fps1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps1.Location = New System.Drawing.Point(0, 0)
        Me.fps1.Name = "fps1"
        Me.fps1.Sheets.Add(Me.fps1_Sheet1)
        Me.fps1.Size = New System.Drawing.Size(270, 365)
        Me.fps1.TabIndex = 1
        '
        'fps1_Sheet1
        '
        Me.fps1_Sheet1.ActiveSkin = CType(resources.GetObject("fps1_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps1_Sheet1.DataAutoCellTypes = False
        Me.fps1_Sheet1.DataAutoHeadings = False
        Me.fps1_Sheet1.DataAutoSizeColumns = False
        Me.fps1_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps1_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps1_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps1_Sheet1.Models = CType(resources.GetObject("fps1_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps1_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps1_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps1_Sheet1.SheetName = "Sheet1"
        Me.fps1_Sheet1.VerticalGridLine = CType(resources.GetObject("fps1_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'pnlLeftBottom
        '
        Me.pnlLeftBottom.Controls.Add(Me.GroupBox1)
        Me.pnlLeftBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLeftBottom.Location = New System.Drawing.Point(0, 365)
        Me.pnlLeftBottom.Name = "pnlLeftBottom"
        Me.pnlLeftBottom.Size = New System.Drawing.Size(270, 112)
        Me.pnlLeftBottom.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtTuNgay)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btnFind)
        Me.GroupBox1.Controls.Add(Me.dtDenNgay)
        Me.GroupBox1.Controls.Add(Me.cboDaiLy)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 112)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(48, 42)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.ShowCheckBox = True
        Me.dtTuNgay.Size = New System.Drawing.Size(96, 20)
        Me.dtTuNgay.TabIndex = 25
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 16)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Từ ngày"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(146, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 16)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "đến"
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(182, 74)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnFind.Size = New System.Drawing.Size(84, 27)
        Me.btnFind.TabIndex = 28
        Me.btnFind.Text = "Tìm &kiếm"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(170, 42)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.ShowCheckBox = True
        Me.dtDenNgay.Size = New System.Drawing.Size(96, 20)
        Me.dtDenNgay.TabIndex = 25
        '
        'cboDaiLy
        '
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(48, 14)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(218, 21)
        Me.cboDaiLy.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Đại lý"
        '
        'pnlFill
        '
        Me.pnlFill.Controls.Add(Me.txtNoiDungCongViec)
        Me.pnlFill.Controls.Add(Me.fps2)
        Me.pnlFill.Controls.Add(Me.pnlFillBottom)
        Me.pnlFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFill.Location = New System.Drawing.Point(270, 0)
        Me.pnlFill.Name = "pnlFill"
        Me.pnlFill.Size = New System.Drawing.Size(554, 477)
        Me.pnlFill.TabIndex = 1
        '
        'txtNoiDungCongViec
        '
        Me.txtNoiDungCongViec.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtNoiDungCongViec.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoiDungCongViec.Location = New System.Drawing.Point(0, 291)
        Me.txtNoiDungCongViec.Multiline = True
        Me.txtNoiDungCongViec.Name = "txtNoiDungCongViec"
        Me.txtNoiDungCongViec.Size = New System.Drawing.Size(554, 136)
        Me.txtNoiDungCongViec.TabIndex = 2
        Me.txtNoiDungCongViec.Text = ""
        '
        'fps2
        '
        Me.fps2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps2.Location = New System.Drawing.Point(0, 0)
        Me.fps2.Name = "fps2"
        Me.fps2.Sheets.Add(Me.fps2_Sheet1)
        Me.fps2.Size = New System.Drawing.Size(554, 427)
        Me.fps2.TabIndex = 1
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
        Me.fps2_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps2_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps2_Sheet1.SheetName = "Sheet1"
        Me.fps2_Sheet1.VerticalGridLine = CType(resources.GetObject("fps2_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'pnlFillBottom
        '
        Me.pnlFillBottom.Controls.Add(Me.GroupBox2)
        Me.pnlFillBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFillBottom.Location = New System.Drawing.Point(0, 427)
        Me.pnlFillBottom.Name = "pnlFillBottom"
        Me.pnlFillBottom.Size = New System.Drawing.Size(554, 50)
        Me.pnlFillBottom.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnUnpost)
        Me.GroupBox2.Controls.Add(Me.btnThoat)
        Me.GroupBox2.Controls.Add(Me.btnIn)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(554, 50)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'btnUnpost
        '
        Me.btnUnpost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnpost.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnUnpost.DefaultScheme = True
        Me.btnUnpost.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnUnpost.Hint = ""
        Me.btnUnpost.Image = CType(resources.GetObject("btnUnpost.Image"), System.Drawing.Image)
        Me.btnUnpost.Location = New System.Drawing.Point(382, 12)
        Me.btnUnpost.Name = "btnUnpost"
        Me.btnUnpost.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnUnpost.Size = New System.Drawing.Size(82, 27)
        Me.btnUnpost.TabIndex = 10
        Me.btnUnpost.Text = "T&rả lại"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(466, 12)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 9
        Me.btnThoat.Text = "&Thoát"
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnIn.DefaultScheme = True
        Me.btnIn.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIn.Hint = ""
        Me.btnIn.Image = CType(resources.GetObject("btnIn.Image"), System.Drawing.Image)
        Me.btnIn.Location = New System.Drawing.Point(308, 12)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnIn.Size = New System.Drawing.Size(72, 27)
        Me.btnIn.TabIndex = 2
        Me.btnIn.Text = "&In"
        '
        'frmMainKTBaoCao
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(824, 477)
        Me.Controls.Add(Me.pnlFill)
        Me.Controls.Add(Me.pnlLeft)
        Me.Name = "frmMainKTBaoCao"
        Me.Text = "Kiểm tra báo cáo nhân viên"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.fps1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeftBottom.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlFill.ResumeLayout(False)
        CType(Me.fps2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFillBottom.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
