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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTenTP As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLOCAL_TIME As System.Windows.Forms.TextBox
    Friend WithEvents txtAREA As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAREA_IN As System.Windows.Forms.TextBox
    Friend WithEvents txtAREA_OUT As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtIATA_AREA As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboTenQG As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmThemSua))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboTenQG = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTenTP = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLOCAL_TIME = New System.Windows.Forms.TextBox
        Me.txtAREA = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAREA_IN = New System.Windows.Forms.TextBox
        Me.txtAREA_OUT = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtIATA_AREA = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.Location = New System.Drawing.Point(14, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mã thành phố"
        '
        'txtCode
        '
        Me.txtCode.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCode.Location = New System.Drawing.Point(100, 18)
        Me.txtCode.MaxLength = 3
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(44, 20)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Text = ""
        '
        'btnThoat
        '
        Me.btnThoat.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnThoat.Hint = ""
        Me.btnThoat.Image = CType(resources.GetObject("btnThoat.Image"), System.Drawing.Image)
        Me.btnThoat.Location = New System.Drawing.Point(256, 232)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(78, 27)
        Me.btnThoat.TabIndex = 2
        Me.btnThoat.Text = "&Thoát"
        '
        'btnGhi
        '
        Me.btnGhi.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnGhi.Hint = ""
        Me.btnGhi.Image = CType(resources.GetObject("btnGhi.Image"), System.Drawing.Image)
        Me.btnGhi.Location = New System.Drawing.Point(178, 232)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(78, 27)
        Me.btnGhi.TabIndex = 1
        Me.btnGhi.Text = "&Ghi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboTenQG)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTenTP)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtLOCAL_TIME)
        Me.GroupBox1.Controls.Add(Me.txtAREA)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtAREA_IN)
        Me.GroupBox1.Controls.Add(Me.txtAREA_OUT)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtIATA_AREA)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(314, 220)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cboTenQG
        '
        Me.cboTenQG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenQG.Location = New System.Drawing.Point(100, 90)
        Me.cboTenQG.Name = "cboTenQG"
        Me.cboTenQG.Size = New System.Drawing.Size(200, 21)
        Me.cboTenQG.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.Location = New System.Drawing.Point(14, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tên quốc gia"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Location = New System.Drawing.Point(14, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Tên thành phố"
        '
        'txtTenTP
        '
        Me.txtTenTP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTenTP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTenTP.Location = New System.Drawing.Point(100, 52)
        Me.txtTenTP.MaxLength = 100
        Me.txtTenTP.Name = "txtTenTP"
        Me.txtTenTP.Size = New System.Drawing.Size(200, 20)
        Me.txtTenTP.TabIndex = 1
        Me.txtTenTP.Text = ""
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.Location = New System.Drawing.Point(14, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "LOCAL_TIME"
        '
        'txtLOCAL_TIME
        '
        Me.txtLOCAL_TIME.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLOCAL_TIME.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLOCAL_TIME.Location = New System.Drawing.Point(100, 120)
        Me.txtLOCAL_TIME.MaxLength = 4
        Me.txtLOCAL_TIME.Name = "txtLOCAL_TIME"
        Me.txtLOCAL_TIME.Size = New System.Drawing.Size(200, 20)
        Me.txtLOCAL_TIME.TabIndex = 3
        Me.txtLOCAL_TIME.Text = ""
        '
        'txtAREA
        '
        Me.txtAREA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtAREA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAREA.Location = New System.Drawing.Point(100, 156)
        Me.txtAREA.MaxLength = 3
        Me.txtAREA.Name = "txtAREA"
        Me.txtAREA.Size = New System.Drawing.Size(44, 20)
        Me.txtAREA.TabIndex = 4
        Me.txtAREA.Text = ""
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.Location = New System.Drawing.Point(14, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "AREA"
        '
        'txtAREA_IN
        '
        Me.txtAREA_IN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtAREA_IN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAREA_IN.Location = New System.Drawing.Point(256, 154)
        Me.txtAREA_IN.MaxLength = 3
        Me.txtAREA_IN.Name = "txtAREA_IN"
        Me.txtAREA_IN.Size = New System.Drawing.Size(44, 20)
        Me.txtAREA_IN.TabIndex = 5
        Me.txtAREA_IN.Text = ""
        '
        'txtAREA_OUT
        '
        Me.txtAREA_OUT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtAREA_OUT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAREA_OUT.Location = New System.Drawing.Point(100, 190)
        Me.txtAREA_OUT.MaxLength = 3
        Me.txtAREA_OUT.Name = "txtAREA_OUT"
        Me.txtAREA_OUT.Size = New System.Drawing.Size(44, 20)
        Me.txtAREA_OUT.TabIndex = 6
        Me.txtAREA_OUT.Text = ""
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.Location = New System.Drawing.Point(14, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "AREA_OUT"
        '
        'txtIATA_AREA
        '
        Me.txtIATA_AREA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtIATA_AREA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIATA_AREA.Location = New System.Drawing.Point(256, 190)
        Me.txtIATA_AREA.MaxLength = 3
        Me.txtIATA_AREA.Name = "txtIATA_AREA"
        Me.txtIATA_AREA.Size = New System.Drawing.Size(44, 20)
        Me.txtIATA_AREA.TabIndex = 7
        Me.txtIATA_AREA.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.Location = New System.Drawing.Point(180, 194)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "IATA_AREA"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.Location = New System.Drawing.Point(180, 158)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "AREA_IN"
        '
        'frmThemSua
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(346, 263)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnGhi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmThemSua"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmThemSua"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
