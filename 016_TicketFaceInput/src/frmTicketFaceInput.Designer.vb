Partial Class frmTicketFaceInput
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents dtNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnTim As PinkieControls.ButtonXP
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTicketNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtTicketFace As System.Windows.Forms.TextBox
    Friend WithEvents chkVeQT As System.Windows.Forms.CheckBox
    Friend WithEvents btnMoi As PinkieControls.ButtonXP

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTicketFaceInput))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtNgay = New System.Windows.Forms.DateTimePicker
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnTim = New PinkieControls.ButtonXP
        Me.btnMoi = New PinkieControls.ButtonXP
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkVeQT = New System.Windows.Forms.CheckBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTicketNo = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtTicketFace = New System.Windows.Forms.TextBox
        Me.Panel2.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.dtNgay)
        Me.Panel2.Controls.Add(Me.btnThoat)
        Me.Panel2.Controls.Add(Me.btnGhi)
        Me.Panel2.Controls.Add(Me.btnTim)
        Me.Panel2.Controls.Add(Me.btnMoi)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 477)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(742, 46)
        Me.Panel2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Ngày"
        '
        'dtNgay
        '
        Me.dtNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNgay.Location = New System.Drawing.Point(40, 14)
        Me.dtNgay.Name = "dtNgay"
        Me.dtNgay.Size = New System.Drawing.Size(98, 20)
        Me.dtNgay.TabIndex = 1
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(656, 10)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 1
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(584, 10)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.TabIndex = 0
        Me.btnGhi.Text = "&Ghi"
        '
        'btnTim
        '
        Me.btnTim.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnTim.DefaultScheme = True
        Me.btnTim.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTim.Hint = ""
        Me.btnTim.Image = CType(resources.GetObject("btnTim.Image"), System.Drawing.Image)
        Me.btnTim.Location = New System.Drawing.Point(142, 10)
        Me.btnTim.Name = "btnTim"
        Me.btnTim.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnTim.Size = New System.Drawing.Size(72, 27)
        Me.btnTim.TabIndex = 0
        Me.btnTim.Text = "&Tìm"
        '
        'btnMoi
        '
        Me.btnMoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoi.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnMoi.DefaultScheme = True
        Me.btnMoi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMoi.Hint = ""
        Me.btnMoi.Image = CType(resources.GetObject("btnMoi.Image"), System.Drawing.Image)
        Me.btnMoi.Location = New System.Drawing.Point(512, 10)
        Me.btnMoi.Name = "btnMoi"
        Me.btnMoi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnMoi.Size = New System.Drawing.Size(72, 27)
        Me.btnMoi.TabIndex = 0
        Me.btnMoi.Text = "&Mới"
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Left
        Me.fps.Location = New System.Drawing.Point(0, 0)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(180, 477)
        Me.fps.TabIndex = 2
        '
        'fps_Sheet1
        '
        Me.fps_Sheet1.ActiveSkin = CType(resources.GetObject("fps_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps_Sheet1.DataAutoCellTypes = False
        Me.fps_Sheet1.DataAutoHeadings = False
        Me.fps_Sheet1.DataAutoSizeColumns = False
        Me.fps_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.GhostWhite
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.MediumAquamarine
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.chkVeQT)
        Me.Panel1.Controls.Add(Me.cboType)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtTicketNo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(180, 435)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 42)
        Me.Panel1.TabIndex = 5
        '
        'chkVeQT
        '
        Me.chkVeQT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVeQT.ForeColor = System.Drawing.Color.Black
        Me.chkVeQT.Location = New System.Drawing.Point(316, 8)
        Me.chkVeQT.Name = "chkVeQT"
        Me.chkVeQT.Size = New System.Drawing.Size(138, 26)
        Me.chkVeQT.TabIndex = 2
        Me.chkVeQT.Text = "Là vé quốc tế"
        '
        'cboType
        '
        Me.cboType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.Items.AddRange(New Object() {"S - Bán", "R - Hoàn", "V - Hủy"})
        Me.cboType.Location = New System.Drawing.Point(186, 5)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(116, 28)
        Me.cboType.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(134, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 22)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Kiểu"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTicketNo
        '
        Me.txtTicketNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTicketNo.BackColor = System.Drawing.Color.White
        Me.txtTicketNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketNo.ForeColor = System.Drawing.Color.Black
        Me.txtTicketNo.Location = New System.Drawing.Point(6, 3)
        Me.txtTicketNo.MaxLength = 10
        Me.txtTicketNo.Name = "txtTicketNo"
        Me.txtTicketNo.Size = New System.Drawing.Size(124, 29)
        Me.txtTicketNo.TabIndex = 0
        Me.txtTicketNo.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtTicketFace)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(180, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(562, 435)
        Me.Panel3.TabIndex = 6
        '
        'txtTicketFace
        '
        Me.txtTicketFace.BackColor = System.Drawing.Color.White
        Me.txtTicketFace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTicketFace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketFace.Location = New System.Drawing.Point(0, 0)
        Me.txtTicketFace.Multiline = True
        Me.txtTicketFace.Name = "txtTicketFace"
        Me.txtTicketFace.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTicketFace.Size = New System.Drawing.Size(562, 435)
        Me.txtTicketFace.TabIndex = 0
        Me.txtTicketFace.Text = ""
        '
        'frmTicketFaceInput
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(742, 523)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmTicketFaceInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cập nhật vé (mặt vé)"
        Me.Panel2.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
