Imports obvezo.Libs
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint
Imports System.Data.SqlClient
Partial Class frmMain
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboDaily As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnhienthi As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents DTPKenddate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPKFirst As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtkhachhang As System.Windows.Forms.TextBox
    Friend WithEvents btnloc As PinkieControls.ButtonXP
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents chkS As System.Windows.Forms.CheckBox
    Friend WithEvents chkV As System.Windows.Forms.CheckBox
    Friend WithEvents chkR As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckALL As System.Windows.Forms.CheckBox
    Friend WithEvents txtTKT_NO As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnloc = New PinkieControls.ButtonXP
        Me.txtkhachhang = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboDaily = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTKT_NO = New System.Windows.Forms.TextBox
        Me.chkR = New System.Windows.Forms.CheckBox
        Me.chkV = New System.Windows.Forms.CheckBox
        Me.chkS = New System.Windows.Forms.CheckBox
        Me.btnhienthi = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.DTPKenddate = New System.Windows.Forms.DateTimePicker
        Me.DTPKFirst = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkCheckALL = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnloc)
        Me.Panel2.Controls.Add(Me.txtkhachhang)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cboDaily)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(740, 42)
        Me.Panel2.TabIndex = 37
        '
        'btnloc
        '
        Me.btnloc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnloc.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnloc.DefaultScheme = True
        Me.btnloc.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnloc.Hint = ""
        Me.btnloc.Image = CType(resources.GetObject("btnloc.Image"), System.Drawing.Image)
        Me.btnloc.Location = New System.Drawing.Point(654, 6)
        Me.btnloc.Name = "btnloc"
        Me.btnloc.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnloc.Size = New System.Drawing.Size(72, 27)
        Me.btnloc.TabIndex = 29
        Me.btnloc.Text = "&Lọc"
        '
        'txtkhachhang
        '
        Me.txtkhachhang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtkhachhang.Location = New System.Drawing.Point(382, 10)
        Me.txtkhachhang.Name = "txtkhachhang"
        Me.txtkhachhang.Size = New System.Drawing.Size(268, 20)
        Me.txtkhachhang.TabIndex = 25
        Me.txtkhachhang.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(314, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Khách hàng"
        '
        'cboDaily
        '
        Me.cboDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaily.Location = New System.Drawing.Point(40, 10)
        Me.cboDaily.Name = "cboDaily"
        Me.cboDaily.Size = New System.Drawing.Size(270, 21)
        Me.cboDaily.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Đại lý"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtTKT_NO)
        Me.Panel3.Controls.Add(Me.chkR)
        Me.Panel3.Controls.Add(Me.chkV)
        Me.Panel3.Controls.Add(Me.chkS)
        Me.Panel3.Controls.Add(Me.btnhienthi)
        Me.Panel3.Controls.Add(Me.btnThoat)
        Me.Panel3.Controls.Add(Me.DTPKenddate)
        Me.Panel3.Controls.Add(Me.DTPKFirst)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.chkCheckALL)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 462)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(740, 40)
        Me.Panel3.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(244, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Đầu vé"
        '
        'txtTKT_NO
        '
        Me.txtTKT_NO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTKT_NO.Location = New System.Drawing.Point(284, 10)
        Me.txtTKT_NO.MaxLength = 13
        Me.txtTKT_NO.Name = "txtTKT_NO"
        Me.txtTKT_NO.Size = New System.Drawing.Size(68, 20)
        Me.txtTKT_NO.TabIndex = 37
        Me.txtTKT_NO.Text = ""
        '
        'chkR
        '
        Me.chkR.ForeColor = System.Drawing.Color.Red
        Me.chkR.Location = New System.Drawing.Point(120, 12)
        Me.chkR.Name = "chkR"
        Me.chkR.Size = New System.Drawing.Size(66, 16)
        Me.chkR.TabIndex = 36
        Me.chkR.Text = "Vé hoàn"
        '
        'chkV
        '
        Me.chkV.ForeColor = System.Drawing.Color.Red
        Me.chkV.Location = New System.Drawing.Point(186, 12)
        Me.chkV.Name = "chkV"
        Me.chkV.Size = New System.Drawing.Size(58, 16)
        Me.chkV.TabIndex = 35
        Me.chkV.Text = "Vé hủy"
        '
        'chkS
        '
        Me.chkS.ForeColor = System.Drawing.Color.Red
        Me.chkS.Location = New System.Drawing.Point(60, 12)
        Me.chkS.Name = "chkS"
        Me.chkS.Size = New System.Drawing.Size(60, 16)
        Me.chkS.TabIndex = 34
        Me.chkS.Text = "Vé bán"
        '
        'btnhienthi
        '
        Me.btnhienthi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnhienthi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnhienthi.DefaultScheme = True
        Me.btnhienthi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnhienthi.Hint = ""
        Me.btnhienthi.Image = CType(resources.GetObject("btnhienthi.Image"), System.Drawing.Image)
        Me.btnhienthi.Location = New System.Drawing.Point(592, 6)
        Me.btnhienthi.Name = "btnhienthi"
        Me.btnhienthi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnhienthi.Size = New System.Drawing.Size(72, 27)
        Me.btnhienthi.TabIndex = 28
        Me.btnhienthi.Text = "&Hiển thị"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(664, 6)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 27
        Me.btnThoat.Text = "&Thoát"
        '
        'DTPKenddate
        '
        Me.DTPKenddate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DTPKenddate.CustomFormat = "dd/MM/yyyy"
        Me.DTPKenddate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPKenddate.Location = New System.Drawing.Point(508, 10)
        Me.DTPKenddate.Name = "DTPKenddate"
        Me.DTPKenddate.Size = New System.Drawing.Size(82, 20)
        Me.DTPKenddate.TabIndex = 26
        '
        'DTPKFirst
        '
        Me.DTPKFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DTPKFirst.CustomFormat = "dd/MM/yyyy"
        Me.DTPKFirst.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPKFirst.Location = New System.Drawing.Point(400, 10)
        Me.DTPKFirst.Name = "DTPKFirst"
        Me.DTPKFirst.Size = New System.Drawing.Size(82, 20)
        Me.DTPKFirst.TabIndex = 25
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(484, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 16)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "đến"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(354, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Từ ngày"
        '
        'chkCheckALL
        '
        Me.chkCheckALL.ForeColor = System.Drawing.Color.Red
        Me.chkCheckALL.Location = New System.Drawing.Point(4, 12)
        Me.chkCheckALL.Name = "chkCheckALL"
        Me.chkCheckALL.Size = New System.Drawing.Size(56, 16)
        Me.chkCheckALL.TabIndex = 34
        Me.chkCheckALL.Text = "Tất cả"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.fps)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 42)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(740, 420)
        Me.Panel4.TabIndex = 40
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(740, 420)
        Me.fps.TabIndex = 1
        '
        'fps_Sheet1
        '
        Me.fps_Sheet1.ActiveSkin = CType(resources.GetObject("fps_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(740, 502)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Báo cáo chi tiết bán vé hàng không"
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
