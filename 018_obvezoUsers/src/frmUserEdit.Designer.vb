Partial Public Class frmUserEdit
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
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnSave As PinkieControls.ButtonXP
    Friend WithEvents btnExit As PinkieControls.ButtonXP
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fpsIN As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsIN_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnAddUser As PinkieControls.ButtonXP
    Friend WithEvents btnRemoveUser As PinkieControls.ButtonXP
    Friend WithEvents chkTrangThai As System.Windows.Forms.CheckBox
    Friend WithEvents txtMoTa As System.Windows.Forms.TextBox
    Friend WithEvents txtHoTen As System.Windows.Forms.TextBox
    Friend WithEvents lblTen As System.Windows.Forms.Label
    Friend WithEvents fpsOUT As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsOUT_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkIsSupervisor As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUserEdit))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkTrangThai = New System.Windows.Forms.CheckBox
        Me.grp1 = New System.Windows.Forms.GroupBox
        Me.txtMoTa = New System.Windows.Forms.TextBox
        Me.txtHoTen = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTen = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnAddUser = New PinkieControls.ButtonXP
        Me.btnRemoveUser = New PinkieControls.ButtonXP
        Me.fpsOUT = New FarPoint.Win.Spread.FpSpread
        Me.fpsOUT_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpsIN = New FarPoint.Win.Spread.FpSpread
        Me.fpsIN_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnSave = New PinkieControls.ButtonXP
        Me.btnExit = New PinkieControls.ButtonXP
        Me.chkIsSupervisor = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.fpsOUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsOUT_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsIN_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(16, 14)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(390, 416)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.chkTrangThai)
        Me.TabPage1.Controls.Add(Me.grp1)
        Me.TabPage1.Controls.Add(Me.txtMoTa)
        Me.TabPage1.Controls.Add(Me.txtHoTen)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.lblTen)
        Me.TabPage1.Controls.Add(Me.chkIsSupervisor)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(382, 390)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Thông tin chung"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(44, 52)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 42
        Me.PictureBox1.TabStop = False
        '
        'chkTrangThai
        '
        Me.chkTrangThai.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.chkTrangThai.Location = New System.Drawing.Point(104, 238)
        Me.chkTrangThai.Name = "chkTrangThai"
        Me.chkTrangThai.Size = New System.Drawing.Size(242, 28)
        Me.chkTrangThai.TabIndex = 41
        Me.chkTrangThai.Text = "Không cho phép sử dụng"
        '
        'grp1
        '
        Me.grp1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.grp1.Location = New System.Drawing.Point(32, 98)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(316, 3)
        Me.grp1.TabIndex = 36
        Me.grp1.TabStop = False
        '
        'txtMoTa
        '
        Me.txtMoTa.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtMoTa.Location = New System.Drawing.Point(104, 168)
        Me.txtMoTa.MaxLength = 200
        Me.txtMoTa.Name = "txtMoTa"
        Me.txtMoTa.Size = New System.Drawing.Size(244, 20)
        Me.txtMoTa.TabIndex = 40
        Me.txtMoTa.Text = ""
        '
        'txtHoTen
        '
        Me.txtHoTen.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtHoTen.Location = New System.Drawing.Point(104, 134)
        Me.txtHoTen.MaxLength = 30
        Me.txtHoTen.Name = "txtHoTen"
        Me.txtHoTen.Size = New System.Drawing.Size(244, 20)
        Me.txtHoTen.TabIndex = 38
        Me.txtHoTen.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 170)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Miêu tả:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Tên đầy đủ:"
        '
        'lblTen
        '
        Me.lblTen.AutoSize = True
        Me.lblTen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTen.Location = New System.Drawing.Point(108, 62)
        Me.lblTen.Name = "lblTen"
        Me.lblTen.Size = New System.Drawing.Size(56, 16)
        Me.lblTen.TabIndex = 35
        Me.lblTen.Text = "USERNAME"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnAddUser)
        Me.TabPage2.Controls.Add(Me.btnRemoveUser)
        Me.TabPage2.Controls.Add(Me.fpsOUT)
        Me.TabPage2.Controls.Add(Me.fpsIN)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(382, 390)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Là thành viên của các nhóm"
        '
        'btnAddUser
        '
        Me.btnAddUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnAddUser.DefaultScheme = True
        Me.btnAddUser.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnAddUser.Hint = ""
        Me.btnAddUser.Image = CType(resources.GetObject("btnAddUser.Image"), System.Drawing.Image)
        Me.btnAddUser.Location = New System.Drawing.Point(212, 190)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnAddUser.Size = New System.Drawing.Size(30, 28)
        Me.btnAddUser.TabIndex = 13
        '
        'btnRemoveUser
        '
        Me.btnRemoveUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnRemoveUser.DefaultScheme = True
        Me.btnRemoveUser.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRemoveUser.Hint = ""
        Me.btnRemoveUser.Image = CType(resources.GetObject("btnRemoveUser.Image"), System.Drawing.Image)
        Me.btnRemoveUser.Location = New System.Drawing.Point(180, 190)
        Me.btnRemoveUser.Name = "btnRemoveUser"
        Me.btnRemoveUser.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnRemoveUser.Size = New System.Drawing.Size(30, 28)
        Me.btnRemoveUser.TabIndex = 12
        '
        'fpsOUT
        '
        Me.fpsOUT.Location = New System.Drawing.Point(14, 32)
        Me.fpsOUT.Name = "fpsOUT"
        Me.fpsOUT.Sheets.Add(Me.fpsOUT_Sheet1)
        Me.fpsOUT.Size = New System.Drawing.Size(356, 140)
        Me.fpsOUT.TabIndex = 2
        '
        'fpsOUT_Sheet1
        '
        Me.fpsOUT_Sheet1.DataAutoCellTypes = False
        Me.fpsOUT_Sheet1.DataAutoHeadings = False
        Me.fpsOUT_Sheet1.DataAutoSizeColumns = False
        Me.fpsOUT_Sheet1.Models = CType(resources.GetObject("fpsOUT_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsOUT_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsOUT_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsOUT_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsOUT_Sheet1.SheetName = "Sheet1"
        '
        'fpsIN
        '
        Me.fpsIN.Location = New System.Drawing.Point(14, 240)
        Me.fpsIN.Name = "fpsIN"
        Me.fpsIN.Sheets.Add(Me.fpsIN_Sheet1)
        Me.fpsIN.Size = New System.Drawing.Size(356, 140)
        Me.fpsIN.TabIndex = 1
        '
        'fpsIN_Sheet1
        '
        Me.fpsIN_Sheet1.DataAutoCellTypes = False
        Me.fpsIN_Sheet1.DataAutoHeadings = False
        Me.fpsIN_Sheet1.DataAutoSizeColumns = False
        Me.fpsIN_Sheet1.Models = CType(resources.GetObject("fpsIN_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fpsIN_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsIN_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsIN_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsIN_Sheet1.SheetName = "Sheet1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 220)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Là thành viên của các nhóm"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Các nhóm chưa là thành viên"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnSave.DefaultScheme = True
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnSave.Hint = ""
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(258, 444)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Scheme = PinkieControls.ButtonXP.Schemes.XP
        Me.btnSave.Size = New System.Drawing.Size(72, 27)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "&Ghi"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.btnExit.DefaultScheme = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Hint = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(330, 444)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Scheme = PinkieControls.ButtonXP.Schemes.XP
        Me.btnExit.Size = New System.Drawing.Size(72, 27)
        Me.btnExit.TabIndex = 31
        Me.btnExit.Text = "&Thoát"
        '
        'chkIsSupervisor
        '
        Me.chkIsSupervisor.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.chkIsSupervisor.Location = New System.Drawing.Point(104, 206)
        Me.chkIsSupervisor.Name = "chkIsSupervisor"
        Me.chkIsSupervisor.Size = New System.Drawing.Size(242, 28)
        Me.chkIsSupervisor.TabIndex = 41
        Me.chkIsSupervisor.Text = "Là Supervisor"
        '
        'frmUserEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(422, 479)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sửa thông tin người dùng"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.fpsOUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsOUT_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsIN_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
