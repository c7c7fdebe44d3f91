<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TongHop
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAgent_Code As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnExit As PinkieControls.ButtonXP
    Friend WithEvents btnTongHop As PinkieControls.ButtonXP
    Friend WithEvents proSBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFirstDate As System.Windows.Forms.DateTimePicker

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Frm_TongHop))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtFirstDate = New System.Windows.Forms.DateTimePicker
        Me.txtEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboAgent_Code = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.proSBar = New System.Windows.Forms.ProgressBar
        Me.btnExit = New PinkieControls.ButtonXP
        Me.btnTongHop = New PinkieControls.ButtonXP
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtFirstDate)
        Me.Panel1.Controls.Add(Me.txtEndDate)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cboAgent_Code)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 108)
        Me.Panel1.TabIndex = 0
        '
        'txtFirstDate
        '
        Me.txtFirstDate.CustomFormat = "dd/MM/yyyy"
        Me.txtFirstDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtFirstDate.Location = New System.Drawing.Point(92, 60)
        Me.txtFirstDate.Name = "txtFirstDate"
        Me.txtFirstDate.Size = New System.Drawing.Size(96, 20)
        Me.txtFirstDate.TabIndex = 6
        '
        'txtEndDate
        '
        Me.txtEndDate.CustomFormat = "dd/MM/yyyy"
        Me.txtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtEndDate.Location = New System.Drawing.Point(254, 60)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Size = New System.Drawing.Size(96, 20)
        Me.txtEndDate.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(194, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "đến ngày"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(36, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Từ ngày"
        '
        'cboAgent_Code
        '
        Me.cboAgent_Code.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgent_Code.Location = New System.Drawing.Point(92, 26)
        Me.cboAgent_Code.Name = "cboAgent_Code"
        Me.cboAgent_Code.Size = New System.Drawing.Size(258, 21)
        Me.cboAgent_Code.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(46, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Đại lý"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.proSBar)
        Me.Panel2.Controls.Add(Me.btnExit)
        Me.Panel2.Controls.Add(Me.btnTongHop)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 108)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(368, 61)
        Me.Panel2.TabIndex = 3
        '
        'proSBar
        '
        Me.proSBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.proSBar.Location = New System.Drawing.Point(0, 43)
        Me.proSBar.Maximum = 366
        Me.proSBar.Name = "proSBar"
        Me.proSBar.Size = New System.Drawing.Size(368, 18)
        Me.proSBar.TabIndex = 5
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnExit.DefaultScheme = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnExit.Hint = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(278, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnExit.Size = New System.Drawing.Size(72, 27)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "&Thoát"
        '
        'btnTongHop
        '
        Me.btnTongHop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnTongHop.DefaultScheme = True
        Me.btnTongHop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTongHop.Hint = ""
        Me.btnTongHop.Image = CType(resources.GetObject("btnTongHop.Image"), System.Drawing.Image)
        Me.btnTongHop.Location = New System.Drawing.Point(192, 4)
        Me.btnTongHop.Name = "btnTongHop"
        Me.btnTongHop.Scheme = CType(2, PinkieControls.ButtonXP.Schemes)
        Me.btnTongHop.Size = New System.Drawing.Size(86, 27)
        Me.btnTongHop.TabIndex = 3
        Me.btnTongHop.Text = "Tổng &hợp"
        '
        'Frm_TongHop
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(368, 169)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_TongHop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tổng hợp dữ liệu bán vé."
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
