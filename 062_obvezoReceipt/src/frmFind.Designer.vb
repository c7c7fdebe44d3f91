Partial Class frmFind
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCustomerFind As PinkieControls.ButtonXP
    Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cboAgent As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtReCeiptNbr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtIssueDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtIssueDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnFind As PinkieControls.ButtonXP
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTicketNo As System.Windows.Forms.TextBox
    Friend WithEvents cboPostStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUser_Sale As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPaxName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboTicketType As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFind))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboPostStatus = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTicketNo = New System.Windows.Forms.TextBox
        Me.btnCustomerFind = New PinkieControls.ButtonXP
        Me.txtCustomerCode = New System.Windows.Forms.TextBox
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.cboAgent = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtIssueDateTo = New System.Windows.Forms.DateTimePicker
        Me.dtIssueDateFrom = New System.Windows.Forms.DateTimePicker
        Me.txtReCeiptNbr = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtUser_Sale = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboTicketType = New System.Windows.Forms.ComboBox
        Me.txtPaxName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnFind = New PinkieControls.ButtonXP
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboPostStatus)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtTicketNo)
        Me.GroupBox1.Controls.Add(Me.btnCustomerFind)
        Me.GroupBox1.Controls.Add(Me.txtCustomerCode)
        Me.GroupBox1.Controls.Add(Me.txtCustomerName)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.cboAgent)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.dtIssueDateTo)
        Me.GroupBox1.Controls.Add(Me.dtIssueDateFrom)
        Me.GroupBox1.Controls.Add(Me.txtReCeiptNbr)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtUser_Sale)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cboTicketType)
        Me.GroupBox1.Controls.Add(Me.txtPaxName)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(14, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 232)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search conditions"
        '
        'cboPostStatus
        '
        Me.cboPostStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPostStatus.Items.AddRange(New Object() {"1. Tất cả", "2. Đã post", "3. Chưa post"})
        Me.cboPostStatus.Location = New System.Drawing.Point(230, 160)
        Me.cboPostStatus.Name = "cboPostStatus"
        Me.cboPostStatus.Size = New System.Drawing.Size(174, 21)
        Me.cboPostStatus.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(176, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 16)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Ticket No"
        '
        'txtTicketNo
        '
        Me.txtTicketNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtTicketNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketNo.Location = New System.Drawing.Point(230, 128)
        Me.txtTicketNo.MaxLength = 13
        Me.txtTicketNo.Name = "txtTicketNo"
        Me.txtTicketNo.Size = New System.Drawing.Size(174, 20)
        Me.txtTicketNo.TabIndex = 6
        Me.txtTicketNo.Text = ""
        '
        'btnCustomerFind
        '
        Me.btnCustomerFind.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnCustomerFind.DefaultScheme = True
        Me.btnCustomerFind.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnCustomerFind.Hint = ""
        Me.btnCustomerFind.Location = New System.Drawing.Point(138, 94)
        Me.btnCustomerFind.Name = "btnCustomerFind"
        Me.btnCustomerFind.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnCustomerFind.Size = New System.Drawing.Size(32, 22)
        Me.btnCustomerFind.TabIndex = 11
        Me.btnCustomerFind.Text = "..."
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustomerCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerCode.Location = New System.Drawing.Point(86, 96)
        Me.txtCustomerCode.MaxLength = 5
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(52, 20)
        Me.txtCustomerCode.TabIndex = 3
        Me.txtCustomerCode.Text = ""
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.SystemColors.Info
        Me.txtCustomerName.Location = New System.Drawing.Point(170, 96)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Size = New System.Drawing.Size(234, 20)
        Me.txtCustomerName.TabIndex = 4
        Me.txtCustomerName.Text = ""
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(32, 98)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 16)
        Me.Label40.TabIndex = 24
        Me.Label40.Text = "Customer"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgent
        '
        Me.cboAgent.BackColor = System.Drawing.SystemColors.Info
        Me.cboAgent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAgent.Location = New System.Drawing.Point(86, 30)
        Me.cboAgent.Name = "cboAgent"
        Me.cboAgent.Size = New System.Drawing.Size(320, 21)
        Me.cboAgent.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(20, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Receipt Nbr"
        '
        'dtIssueDateTo
        '
        Me.dtIssueDateTo.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtIssueDateTo.Checked = False
        Me.dtIssueDateTo.CustomFormat = "dd/MM/yyyy"
        Me.dtIssueDateTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtIssueDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtIssueDateTo.Location = New System.Drawing.Point(300, 64)
        Me.dtIssueDateTo.Name = "dtIssueDateTo"
        Me.dtIssueDateTo.ShowCheckBox = True
        Me.dtIssueDateTo.Size = New System.Drawing.Size(104, 20)
        Me.dtIssueDateTo.TabIndex = 2
        '
        'dtIssueDateFrom
        '
        Me.dtIssueDateFrom.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtIssueDateFrom.Checked = False
        Me.dtIssueDateFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtIssueDateFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtIssueDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtIssueDateFrom.Location = New System.Drawing.Point(86, 64)
        Me.dtIssueDateFrom.Name = "dtIssueDateFrom"
        Me.dtIssueDateFrom.ShowCheckBox = True
        Me.dtIssueDateFrom.Size = New System.Drawing.Size(106, 20)
        Me.dtIssueDateFrom.TabIndex = 1
        '
        'txtReCeiptNbr
        '
        Me.txtReCeiptNbr.BackColor = System.Drawing.SystemColors.Info
        Me.txtReCeiptNbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReCeiptNbr.Location = New System.Drawing.Point(86, 128)
        Me.txtReCeiptNbr.MaxLength = 100
        Me.txtReCeiptNbr.Name = "txtReCeiptNbr"
        Me.txtReCeiptNbr.Size = New System.Drawing.Size(86, 20)
        Me.txtReCeiptNbr.TabIndex = 5
        Me.txtReCeiptNbr.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(28, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "From date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(50, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Agent"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(256, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 16)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "To date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(192, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 16)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Status"
        '
        'txtUser_Sale
        '
        Me.txtUser_Sale.BackColor = System.Drawing.SystemColors.Info
        Me.txtUser_Sale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUser_Sale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser_Sale.Location = New System.Drawing.Point(86, 161)
        Me.txtUser_Sale.MaxLength = 100
        Me.txtUser_Sale.Name = "txtUser_Sale"
        Me.txtUser_Sale.Size = New System.Drawing.Size(86, 20)
        Me.txtUser_Sale.TabIndex = 7
        Me.txtUser_Sale.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(53, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 16)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Saler"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(18, 196)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 16)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Ticket Type"
        '
        'cboTicketType
        '
        Me.cboTicketType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTicketType.Items.AddRange(New Object() {"1. Tất cả", "2. Sale", "3. Refund", "4. Void"})
        Me.cboTicketType.Location = New System.Drawing.Point(84, 193)
        Me.cboTicketType.Name = "cboTicketType"
        Me.cboTicketType.Size = New System.Drawing.Size(90, 21)
        Me.cboTicketType.TabIndex = 9
        '
        'txtPaxName
        '
        Me.txtPaxName.BackColor = System.Drawing.SystemColors.Info
        Me.txtPaxName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaxName.Location = New System.Drawing.Point(230, 194)
        Me.txtPaxName.MaxLength = 100
        Me.txtPaxName.Name = "txtPaxName"
        Me.txtPaxName.Size = New System.Drawing.Size(174, 20)
        Me.txtPaxName.TabIndex = 10
        Me.txtPaxName.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(171, 196)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 16)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Pax Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(366, 266)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.TabIndex = 2
        Me.btnThoat.Text = "E&xit"
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnFind.DefaultScheme = True
        Me.btnFind.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.Hint = ""
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.Location = New System.Drawing.Point(294, 266)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnFind.Size = New System.Drawing.Size(72, 27)
        Me.btnFind.TabIndex = 1
        Me.btnFind.Text = "Find"
        Me.btnFind.TextColor = System.Drawing.Color.Black
        '
        'frmFind
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(452, 301)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFind"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find receipts"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
