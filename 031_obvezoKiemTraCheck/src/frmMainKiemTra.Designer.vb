Partial Class frmMainKiemTra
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDaily As System.Windows.Forms.ComboBox
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNguoiBan As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptNbr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTKT_NO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFind As PinkieControls.ButtonXP
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPAXName As System.Windows.Forms.TextBox
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnCustomerFind As PinkieControls.ButtonXP
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents btnUnpost As PinkieControls.ButtonXP
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMainKiemTra))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label40 = New System.Windows.Forms.Label
        Me.btnFind = New PinkieControls.ButtonXP
        Me.txtTKT_NO = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtReceiptNbr = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNguoiBan = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCustomerFind = New PinkieControls.ButtonXP
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.txtCustomerCode = New System.Windows.Forms.TextBox
        Me.dtTuNgay = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtDenNgay = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboDaily = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPAXName = New System.Windows.Forms.TextBox
        Me.btnUnpost = New PinkieControls.ButtonXP
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel1.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.btnFind)
        Me.Panel1.Controls.Add(Me.txtTKT_NO)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtReceiptNbr)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtNguoiBan)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnCustomerFind)
        Me.Panel1.Controls.Add(Me.txtCustomerName)
        Me.Panel1.Controls.Add(Me.txtCustomerCode)
        Me.Panel1.Controls.Add(Me.dtTuNgay)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.dtDenNgay)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cboDaily)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtPAXName)
        Me.Panel1.Controls.Add(Me.btnUnpost)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 64)
        Me.Panel1.TabIndex = 0
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(6, 38)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 16)
        Me.Label40.TabIndex = 28
        Me.Label40.Text = "Khách hàng"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(926, 32)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.NotSet
        Me.btnFind.Size = New System.Drawing.Size(81, 27)
        Me.btnFind.TabIndex = 27
        Me.btnFind.Text = "Tìm &kiếm"
        '
        'txtTKT_NO
        '
        Me.txtTKT_NO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTKT_NO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTKT_NO.Location = New System.Drawing.Point(590, 36)
        Me.txtTKT_NO.MaxLength = 13
        Me.txtTKT_NO.Name = "txtTKT_NO"
        Me.txtTKT_NO.Size = New System.Drawing.Size(98, 20)
        Me.txtTKT_NO.TabIndex = 24
        Me.txtTKT_NO.Text = ""
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(554, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Số vé"
        '
        'txtReceiptNbr
        '
        Me.txtReceiptNbr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReceiptNbr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReceiptNbr.Location = New System.Drawing.Point(452, 36)
        Me.txtReceiptNbr.MaxLength = 6
        Me.txtReceiptNbr.Name = "txtReceiptNbr"
        Me.txtReceiptNbr.Size = New System.Drawing.Size(98, 20)
        Me.txtReceiptNbr.TabIndex = 22
        Me.txtReceiptNbr.Text = ""
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(388, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Số Receipt"
        '
        'txtNguoiBan
        '
        Me.txtNguoiBan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNguoiBan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNguoiBan.Location = New System.Drawing.Point(770, 36)
        Me.txtNguoiBan.MaxLength = 0
        Me.txtNguoiBan.Name = "txtNguoiBan"
        Me.txtNguoiBan.Size = New System.Drawing.Size(150, 20)
        Me.txtNguoiBan.TabIndex = 20
        Me.txtNguoiBan.Text = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(709, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Mã NV bán"
        '
        'btnCustomerFind
        '
        Me.btnCustomerFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnCustomerFind.DefaultScheme = True
        Me.btnCustomerFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustomerFind.Hint = ""
        Me.btnCustomerFind.Location = New System.Drawing.Point(126, 34)
        Me.btnCustomerFind.Name = "btnCustomerFind"
        Me.btnCustomerFind.Scheme = PinkieControls.ButtonXP.Schemes.NotSet
        Me.btnCustomerFind.Size = New System.Drawing.Size(28, 24)
        Me.btnCustomerFind.TabIndex = 18
        Me.btnCustomerFind.Text = "..."
        '
        'txtCustomerName
        '
        Me.txtCustomerName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustomerName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCustomerName.Location = New System.Drawing.Point(156, 36)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(228, 20)
        Me.txtCustomerName.TabIndex = 17
        Me.txtCustomerName.Text = ""
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustomerCode.Location = New System.Drawing.Point(74, 36)
        Me.txtCustomerCode.MaxLength = 5
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(50, 20)
        Me.txtCustomerCode.TabIndex = 16
        Me.txtCustomerCode.Text = ""
        '
        'dtTuNgay
        '
        Me.dtTuNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtTuNgay.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtTuNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtTuNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTuNgay.Location = New System.Drawing.Point(452, 8)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.ShowCheckBox = True
        Me.dtTuNgay.Size = New System.Drawing.Size(98, 20)
        Me.dtTuNgay.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(404, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Từ ngày"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(564, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "đến"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDenNgay.CustomFormat = "dd/MM/yyyy"
        Me.dtDenNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDenNgay.Location = New System.Drawing.Point(590, 8)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.ShowCheckBox = True
        Me.dtDenNgay.Size = New System.Drawing.Size(98, 20)
        Me.dtDenNgay.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Đại lý"
        '
        'cboDaily
        '
        Me.cboDaily.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDaily.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cboDaily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaily.Location = New System.Drawing.Point(74, 6)
        Me.cboDaily.Name = "cboDaily"
        Me.cboDaily.Size = New System.Drawing.Size(310, 21)
        Me.cboDaily.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(692, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 16)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Tên khách bay"
        '
        'txtPAXName
        '
        Me.txtPAXName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPAXName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPAXName.Location = New System.Drawing.Point(770, 8)
        Me.txtPAXName.MaxLength = 50
        Me.txtPAXName.Name = "txtPAXName"
        Me.txtPAXName.Size = New System.Drawing.Size(150, 20)
        Me.txtPAXName.TabIndex = 26
        Me.txtPAXName.Text = ""
        '
        'btnUnpost
        '
        Me.btnUnpost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnpost.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnUnpost.DefaultScheme = True
        Me.btnUnpost.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnUnpost.Hint = ""
        Me.btnUnpost.Image = CType(resources.GetObject("btnUnpost.Image"), System.Drawing.Image)
        Me.btnUnpost.Location = New System.Drawing.Point(926, 4)
        Me.btnUnpost.Name = "btnUnpost"
        Me.btnUnpost.Scheme = PinkieControls.ButtonXP.Schemes.NotSet
        Me.btnUnpost.Size = New System.Drawing.Size(81, 27)
        Me.btnUnpost.TabIndex = 27
        Me.btnUnpost.Text = "&Unpost"
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 64)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(1016, 469)
        Me.fps.TabIndex = 1
        Me.fps.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.AsNeeded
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
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        '
        'frmMainKiemTra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 533)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmMainKiemTra"
        Me.Text = "Kiểm tra trạng thái"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
