Partial Class frmCurrenciesView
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
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents chkShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnChon As PinkieControls.ButtonXP
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMa As System.Windows.Forms.TextBox
    Friend WithEvents txtTen As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCurrenciesView))
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.chkShowAll = New System.Windows.Forms.CheckBox
        Me.btnChon = New PinkieControls.ButtonXP
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMa = New System.Windows.Forms.TextBox
        Me.txtTen = New System.Windows.Forms.TextBox
        Me.pnlBottom.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnThoat)
        Me.pnlBottom.Controls.Add(Me.chkShowAll)
        Me.pnlBottom.Controls.Add(Me.btnChon)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 260)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(422, 42)
        Me.pnlBottom.TabIndex = 0
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(334, 8)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 34
        Me.btnThoat.Text = "&Thoat"
        '
        'chkShowAll
        '
        Me.chkShowAll.Location = New System.Drawing.Point(4, 12)
        Me.chkShowAll.Name = "chkShowAll"
        Me.chkShowAll.Size = New System.Drawing.Size(92, 22)
        Me.chkShowAll.TabIndex = 33
        Me.chkShowAll.Text = "ShowAll"
        '
        'btnChon
        '
        Me.btnChon.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnChon.DefaultScheme = True
        Me.btnChon.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnChon.Hint = ""
        Me.btnChon.Image = CType(resources.GetObject("btnChon.Image"), System.Drawing.Image)
        Me.btnChon.Location = New System.Drawing.Point(262, 8)
        Me.btnChon.Name = "btnChon"
        Me.btnChon.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnChon.Size = New System.Drawing.Size(72, 27)
        Me.btnChon.TabIndex = 34
        Me.btnChon.Text = "&Chọn"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.GroupBox1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(422, 36)
        Me.pnlTop.TabIndex = 1
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fps.Location = New System.Drawing.Point(0, 36)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(422, 224)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTen)
        Me.GroupBox1.Controls.Add(Me.txtMa)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(422, 36)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(3, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 17)
        Me.Label1.TabIndex = 0
        '
        'txtMa
        '
        Me.txtMa.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtMa.Location = New System.Drawing.Point(38, 16)
        Me.txtMa.Name = "txtMa"
        Me.txtMa.Size = New System.Drawing.Size(60, 20)
        Me.txtMa.TabIndex = 1
        Me.txtMa.Text = ""
        '
        'txtTen
        '
        Me.txtTen.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtTen.Location = New System.Drawing.Point(98, 16)
        Me.txtTen.Name = "txtTen"
        Me.txtTen.Size = New System.Drawing.Size(304, 20)
        Me.txtTen.TabIndex = 2
        Me.txtTen.Text = ""
        '
        'frmCurrenciesView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(422, 302)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCurrenciesView"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Danh sách tiền tệ"
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
