Partial Class frmThemSua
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
	Friend WithEvents dtNgay As System.Windows.Forms.DateTimePicker
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents btnGhi As PinkieControls.ButtonXP
	Friend WithEvents btnThoat As PinkieControls.ButtonXP
	Friend WithEvents txtORI_POINT As System.Windows.Forms.TextBox
	Friend WithEvents txtIN_CLASS As System.Windows.Forms.TextBox
	Friend WithEvents cboLoaihh As System.Windows.Forms.ComboBox
	Friend WithEvents txtDES_POINT As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtPAX_TYPE As System.Windows.Forms.TextBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtADL As System.Windows.Forms.TextBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtCHD As System.Windows.Forms.TextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents txtINF As System.Windows.Forms.TextBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents txtNET_ADL As System.Windows.Forms.TextBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents txtNET_CHD As System.Windows.Forms.TextBox
	Friend WithEvents txtNET_INF As System.Windows.Forms.TextBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThemSua))
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.btnGhi = New PinkieControls.ButtonXP()
		Me.btnThoat = New PinkieControls.ButtonXP()
		Me.txtORI_POINT = New System.Windows.Forms.TextBox()
		Me.dtNgay = New System.Windows.Forms.DateTimePicker()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.txtIN_CLASS = New System.Windows.Forms.TextBox()
		Me.cboLoaihh = New System.Windows.Forms.ComboBox()
		Me.txtDES_POINT = New System.Windows.Forms.TextBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.txtPAX_TYPE = New System.Windows.Forms.TextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.txtADL = New System.Windows.Forms.TextBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.txtCHD = New System.Windows.Forms.TextBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.txtINF = New System.Windows.Forms.TextBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.txtNET_ADL = New System.Windows.Forms.TextBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.txtNET_CHD = New System.Windows.Forms.TextBox()
		Me.txtNET_INF = New System.Windows.Forms.TextBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.Panel1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.GroupBox1)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 193)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(426, 50)
		Me.Panel1.TabIndex = 0
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.btnGhi)
		Me.GroupBox1.Controls.Add(Me.btnThoat)
		Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(426, 50)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		'
		'btnGhi
		'
		Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
		Me.btnGhi.DefaultScheme = True
		Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnGhi.Hint = ""
		Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
		Me.btnGhi.Location = New System.Drawing.Point(276, 16)
		Me.btnGhi.Name = "btnGhi"
		Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnGhi.Size = New System.Drawing.Size(72, 27)
		Me.btnGhi.TabIndex = 0
		Me.btnGhi.Text = "&Ghi"
		'
		'btnThoat
		'
		Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(0, 212, 208, 200)
		Me.btnThoat.DefaultScheme = True
		Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
		Me.btnThoat.Hint = ""
		Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
		Me.btnThoat.Location = New System.Drawing.Point(348, 16)
		Me.btnThoat.Name = "btnThoat"
		Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
		Me.btnThoat.Size = New System.Drawing.Size(72, 27)
		Me.btnThoat.TabIndex = 1
		Me.btnThoat.Text = "&Thoát"
		'
		'txtORI_POINT
		'
		Me.txtORI_POINT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtORI_POINT.Location = New System.Drawing.Point(86, 42)
		Me.txtORI_POINT.MaxLength = 3
		Me.txtORI_POINT.Name = "txtORI_POINT"
		Me.txtORI_POINT.Size = New System.Drawing.Size(120, 20)
		Me.txtORI_POINT.TabIndex = 2
		Me.txtORI_POINT.Text = ""
		'
		'dtNgay
		'
		Me.dtNgay.CustomFormat = "dd/MM/yyyy"
		Me.dtNgay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtNgay.Location = New System.Drawing.Point(298, 14)
		Me.dtNgay.Name = "dtNgay"
		Me.dtNgay.Size = New System.Drawing.Size(120, 20)
		Me.dtNgay.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(6, 12)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(76, 16)
		Me.Label1.TabIndex = 14
		Me.Label1.Text = "COMM_TYPE"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(14, 42)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(68, 16)
		Me.Label2.TabIndex = 13
		Me.Label2.Text = "ORI_POINT"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(22, 72)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(60, 16)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = "IN_CLASS"
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(214, 14)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(78, 16)
		Me.Label4.TabIndex = 12
		Me.Label4.Text = "APPLY_DATE"
		'
		'txtIN_CLASS
		'
		Me.txtIN_CLASS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtIN_CLASS.Location = New System.Drawing.Point(86, 70)
		Me.txtIN_CLASS.MaxLength = 1
		Me.txtIN_CLASS.Name = "txtIN_CLASS"
		Me.txtIN_CLASS.Size = New System.Drawing.Size(26, 20)
		Me.txtIN_CLASS.TabIndex = 4
		Me.txtIN_CLASS.Text = ""
		'
		'cboLoaihh
		'
		Me.cboLoaihh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboLoaihh.ItemHeight = 13
		Me.cboLoaihh.Items.AddRange(New Object() {"Đại lý hưởng", "Khách hàng hưởng"})
		Me.cboLoaihh.Location = New System.Drawing.Point(84, 10)
		Me.cboLoaihh.Name = "cboLoaihh"
		Me.cboLoaihh.Size = New System.Drawing.Size(120, 21)
		Me.cboLoaihh.TabIndex = 0
		'
		'txtDES_POINT
		'
		Me.txtDES_POINT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtDES_POINT.Location = New System.Drawing.Point(298, 42)
		Me.txtDES_POINT.MaxLength = 3
		Me.txtDES_POINT.Name = "txtDES_POINT"
		Me.txtDES_POINT.Size = New System.Drawing.Size(120, 20)
		Me.txtDES_POINT.TabIndex = 3
		Me.txtDES_POINT.Text = ""
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(224, 44)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(68, 16)
		Me.Label6.TabIndex = 13
		Me.Label6.Text = "DES_POINT"
		'
		'txtPAX_TYPE
		'
		Me.txtPAX_TYPE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtPAX_TYPE.Location = New System.Drawing.Point(298, 72)
		Me.txtPAX_TYPE.MaxLength = 3
		Me.txtPAX_TYPE.Name = "txtPAX_TYPE"
		Me.txtPAX_TYPE.Size = New System.Drawing.Size(60, 20)
		Me.txtPAX_TYPE.TabIndex = 5
		Me.txtPAX_TYPE.Text = ""
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(228, 74)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(64, 16)
		Me.Label7.TabIndex = 10
		Me.Label7.Text = "PAX_TYPE"
		'
		'txtADL
		'
		Me.txtADL.Location = New System.Drawing.Point(86, 102)
		Me.txtADL.MaxLength = 9
		Me.txtADL.Name = "txtADL"
		Me.txtADL.Size = New System.Drawing.Size(120, 20)
		Me.txtADL.TabIndex = 6
		Me.txtADL.Text = ""
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(52, 102)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(30, 16)
		Me.Label8.TabIndex = 10
		Me.Label8.Text = "ADL"
		'
		'txtCHD
		'
		Me.txtCHD.Location = New System.Drawing.Point(86, 132)
		Me.txtCHD.MaxLength = 9
		Me.txtCHD.Name = "txtCHD"
		Me.txtCHD.Size = New System.Drawing.Size(120, 20)
		Me.txtCHD.TabIndex = 7
		Me.txtCHD.Text = ""
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(52, 132)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(30, 16)
		Me.Label9.TabIndex = 10
		Me.Label9.Text = "CHD"
		'
		'txtINF
		'
		Me.txtINF.Location = New System.Drawing.Point(86, 162)
		Me.txtINF.MaxLength = 9
		Me.txtINF.Name = "txtINF"
		Me.txtINF.Size = New System.Drawing.Size(120, 20)
		Me.txtINF.TabIndex = 8
		Me.txtINF.Text = ""
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(52, 162)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(30, 16)
		Me.Label10.TabIndex = 10
		Me.Label10.Text = "INF"
		'
		'txtNET_ADL
		'
		Me.txtNET_ADL.Location = New System.Drawing.Point(298, 102)
		Me.txtNET_ADL.MaxLength = 9
		Me.txtNET_ADL.Name = "txtNET_ADL"
		Me.txtNET_ADL.Size = New System.Drawing.Size(120, 20)
		Me.txtNET_ADL.TabIndex = 9
		Me.txtNET_ADL.Text = ""
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(234, 164)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(58, 16)
		Me.Label11.TabIndex = 10
		Me.Label11.Text = "NET_INF"
		'
		'txtNET_CHD
		'
		Me.txtNET_CHD.Location = New System.Drawing.Point(298, 132)
		Me.txtNET_CHD.Name = "txtNET_CHD"
		Me.txtNET_CHD.Size = New System.Drawing.Size(120, 20)
		Me.txtNET_CHD.TabIndex = 10
		Me.txtNET_CHD.Text = ""
		'
		'txtNET_INF
		'
		Me.txtNET_INF.Location = New System.Drawing.Point(298, 162)
		Me.txtNET_INF.Name = "txtNET_INF"
		Me.txtNET_INF.Size = New System.Drawing.Size(120, 20)
		Me.txtNET_INF.TabIndex = 11
		Me.txtNET_INF.Text = ""
		'
		'Label12
		'
		Me.Label12.Location = New System.Drawing.Point(234, 134)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(58, 16)
		Me.Label12.TabIndex = 10
		Me.Label12.Text = "NET_CHD"
		'
		'Label13
		'
		Me.Label13.Location = New System.Drawing.Point(236, 104)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(56, 16)
		Me.Label13.TabIndex = 10
		Me.Label13.Text = "NET_ADL"
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.txtIN_CLASS)
		Me.Panel2.Controls.Add(Me.Label9)
		Me.Panel2.Controls.Add(Me.txtADL)
		Me.Panel2.Controls.Add(Me.Label13)
		Me.Panel2.Controls.Add(Me.Label12)
		Me.Panel2.Controls.Add(Me.txtNET_INF)
		Me.Panel2.Controls.Add(Me.txtNET_CHD)
		Me.Panel2.Controls.Add(Me.Label11)
		Me.Panel2.Controls.Add(Me.txtNET_ADL)
		Me.Panel2.Controls.Add(Me.Label10)
		Me.Panel2.Controls.Add(Me.txtDES_POINT)
		Me.Panel2.Controls.Add(Me.txtINF)
		Me.Panel2.Controls.Add(Me.txtORI_POINT)
		Me.Panel2.Controls.Add(Me.txtCHD)
		Me.Panel2.Controls.Add(Me.Label8)
		Me.Panel2.Controls.Add(Me.dtNgay)
		Me.Panel2.Controls.Add(Me.Label7)
		Me.Panel2.Controls.Add(Me.txtPAX_TYPE)
		Me.Panel2.Controls.Add(Me.Label6)
		Me.Panel2.Controls.Add(Me.Label1)
		Me.Panel2.Controls.Add(Me.Label2)
		Me.Panel2.Controls.Add(Me.Label3)
		Me.Panel2.Controls.Add(Me.cboLoaihh)
		Me.Panel2.Controls.Add(Me.Label4)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel2.Location = New System.Drawing.Point(0, 0)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(426, 193)
		Me.Panel2.TabIndex = 1
		'
		'frmThemSua
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(426, 243)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Panel1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmThemSua"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "frmThemSua"
		Me.Panel1.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.Panel2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
