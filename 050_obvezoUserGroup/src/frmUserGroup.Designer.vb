Partial Public Class frmUserGroup
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsRightNo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsRightNo_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsRightYes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsRightYes_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsUserOut As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsUserOut_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsUserIn As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsUserIn_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsReportNo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsReportNo_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsReportYes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsReportYes_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtMa As System.Windows.Forms.TextBox
    Friend WithEvents txtTen As System.Windows.Forms.TextBox
    Friend WithEvents txtMoTa As System.Windows.Forms.TextBox
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnAddRight As PinkieControls.ButtonXP
    Friend WithEvents btnRemoveRight As PinkieControls.ButtonXP
    Friend WithEvents btnAddUser As PinkieControls.ButtonXP
    Friend WithEvents btnRemoveUser As PinkieControls.ButtonXP
    Friend WithEvents btnAddReport As PinkieControls.ButtonXP
    Friend WithEvents btnRemoveReport As PinkieControls.ButtonXP
    Friend WithEvents btnMoi As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpsRightNo = New FarPoint.Win.Spread.FpSpread
        Me.fpsRightNo_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpsRightYes = New FarPoint.Win.Spread.FpSpread
        Me.fpsRightYes_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpsUserOut = New FarPoint.Win.Spread.FpSpread
        Me.fpsUserOut_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpsUserIn = New FarPoint.Win.Spread.FpSpread
        Me.fpsUserIn_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpsReportNo = New FarPoint.Win.Spread.FpSpread
        Me.fpsReportNo_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.fpsReportYes = New FarPoint.Win.Spread.FpSpread
        Me.fpsReportYes_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.txtMa = New System.Windows.Forms.TextBox
        Me.txtTen = New System.Windows.Forms.TextBox
        Me.txtMoTa = New System.Windows.Forms.TextBox
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnAddRight = New PinkieControls.ButtonXP
        Me.btnRemoveRight = New PinkieControls.ButtonXP
        Me.btnAddUser = New PinkieControls.ButtonXP
        Me.btnRemoveUser = New PinkieControls.ButtonXP
        Me.btnAddReport = New PinkieControls.ButtonXP
        Me.btnRemoveReport = New PinkieControls.ButtonXP
        Me.btnMoi = New PinkieControls.ButtonXP
        Me.btnGhi = New PinkieControls.ButtonXP
        Me.btnXoa = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fps
        '
        Me.fps.Location = New System.Drawing.Point(8, 8)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(330, 482)
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.Columns(4).Width = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(350, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.Text = "Mã nhóm:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(350, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.Text = "Tên nhóm:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(350, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 16)
        Me.Label3.Text = "Mô tả:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(350, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.Text = "Đại lý:"
        '
        'txtMa
        '
        Me.txtMa.Location = New System.Drawing.Point(424, 10)
        Me.txtMa.MaxLength = 20
        Me.txtMa.Name = "txtMa"
        Me.txtMa.Size = New System.Drawing.Size(364, 20)
        '
        'txtTen
        '
        Me.txtTen.Location = New System.Drawing.Point(424, 36)
        Me.txtTen.MaxLength = 100
        Me.txtTen.Name = "txtTen"
        Me.txtTen.Size = New System.Drawing.Size(364, 20)
        '
        'txtMoTa
        '
        Me.txtMoTa.Location = New System.Drawing.Point(424, 62)
        Me.txtMoTa.MaxLength = 200
        Me.txtMoTa.Name = "txtMoTa"
        Me.txtMoTa.Size = New System.Drawing.Size(364, 20)
        '
        'cboDaiLy
        '
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(424, 88)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(364, 21)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(346, 116)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(446, 374)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.fpsRightNo)
        Me.TabPage1.Controls.Add(Me.btnAddRight)
        Me.TabPage1.Controls.Add(Me.btnRemoveRight)
        Me.TabPage1.Controls.Add(Me.fpsRightYes)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Quyền sử dụng chức năng"
        '
        'fpsRightNo
        '
        Me.fpsRightNo.Location = New System.Drawing.Point(6, 6)
        Me.fpsRightNo.Name = "fpsRightNo"
        Me.fpsRightNo.Sheets.Add(Me.fpsRightNo_Sheet1)
        Me.fpsRightNo.Size = New System.Drawing.Size(426, 150)
        Me.fpsRightNo_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsRightNo_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsRightNo_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsRightNo_Sheet1.Columns(2).Width = 0
        '
        'fpsRightYes
        '
        Me.fpsRightYes.Location = New System.Drawing.Point(6, 194)
        Me.fpsRightYes.Name = "fpsRightYes"
        Me.fpsRightYes.Sheets.Add(Me.fpsRightYes_Sheet1)
        Me.fpsRightYes.Size = New System.Drawing.Size(426, 150)
        Me.fpsRightYes_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsRightYes_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsRightYes_Sheet1.Columns(6).Width = 0
        Me.fpsRightYes_Sheet1.Columns(2, 5).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Me.fpsRightYes_Sheet1.Columns(0, 1).Locked = True
        '
        'btnAddRight
        '
        Me.btnAddRight.DefaultScheme = True
        Me.btnAddRight.Location = New System.Drawing.Point(184, 160)
        Me.btnAddRight.Name = "btnAddRight"
        Me.btnAddRight.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnAddRight.Size = New System.Drawing.Size(30, 28)
        Me.btnAddRight.Text = "↓"
        '
        'btnRemoveRight
        '
        Me.btnRemoveRight.DefaultScheme = True
        Me.btnRemoveRight.Location = New System.Drawing.Point(222, 160)
        Me.btnRemoveRight.Name = "btnRemoveRight"
        Me.btnRemoveRight.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnRemoveRight.Size = New System.Drawing.Size(30, 28)
        Me.btnRemoveRight.Text = "↑"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.fpsUserOut)
        Me.TabPage2.Controls.Add(Me.btnAddUser)
        Me.TabPage2.Controls.Add(Me.btnRemoveUser)
        Me.TabPage2.Controls.Add(Me.fpsUserIn)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Người dùng trong nhóm"
        '
        'fpsUserOut
        '
        Me.fpsUserOut.Location = New System.Drawing.Point(6, 6)
        Me.fpsUserOut.Name = "fpsUserOut"
        Me.fpsUserOut.Sheets.Add(Me.fpsUserOut_Sheet1)
        Me.fpsUserOut.Size = New System.Drawing.Size(426, 150)
        Me.fpsUserOut_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsUserOut_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsUserOut_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsUserOut_Sheet1.Columns(3).Width = 0
        '
        'fpsUserIn
        '
        Me.fpsUserIn.Location = New System.Drawing.Point(6, 194)
        Me.fpsUserIn.Name = "fpsUserIn"
        Me.fpsUserIn.Sheets.Add(Me.fpsUserIn_Sheet1)
        Me.fpsUserIn.Size = New System.Drawing.Size(426, 150)
        Me.fpsUserIn_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsUserIn_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsUserIn_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsUserIn_Sheet1.Columns(3).Width = 0
        '
        'btnAddUser
        '
        Me.btnAddUser.DefaultScheme = True
        Me.btnAddUser.Location = New System.Drawing.Point(184, 160)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnAddUser.Size = New System.Drawing.Size(30, 28)
        Me.btnAddUser.Text = "↓"
        '
        'btnRemoveUser
        '
        Me.btnRemoveUser.DefaultScheme = True
        Me.btnRemoveUser.Location = New System.Drawing.Point(222, 160)
        Me.btnRemoveUser.Name = "btnRemoveUser"
        Me.btnRemoveUser.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnRemoveUser.Size = New System.Drawing.Size(30, 28)
        Me.btnRemoveUser.Text = "↑"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.fpsReportNo)
        Me.TabPage3.Controls.Add(Me.btnAddReport)
        Me.TabPage3.Controls.Add(Me.btnRemoveReport)
        Me.TabPage3.Controls.Add(Me.fpsReportYes)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Báo cáo"
        '
        'fpsReportNo
        '
        Me.fpsReportNo.Location = New System.Drawing.Point(6, 6)
        Me.fpsReportNo.Name = "fpsReportNo"
        Me.fpsReportNo.Sheets.Add(Me.fpsReportNo_Sheet1)
        Me.fpsReportNo.Size = New System.Drawing.Size(426, 150)
        Me.fpsReportNo_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsReportNo_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsReportNo_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsReportNo_Sheet1.Columns(2).Width = 0
        '
        'fpsReportYes
        '
        Me.fpsReportYes.Location = New System.Drawing.Point(6, 194)
        Me.fpsReportYes.Name = "fpsReportYes"
        Me.fpsReportYes.Sheets.Add(Me.fpsReportYes_Sheet1)
        Me.fpsReportYes.Size = New System.Drawing.Size(426, 150)
        Me.fpsReportYes_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fpsReportYes_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpsReportYes_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpsReportYes_Sheet1.Columns(2).Width = 0
        '
        'btnAddReport
        '
        Me.btnAddReport.DefaultScheme = True
        Me.btnAddReport.Location = New System.Drawing.Point(184, 160)
        Me.btnAddReport.Name = "btnAddReport"
        Me.btnAddReport.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnAddReport.Size = New System.Drawing.Size(30, 28)
        Me.btnAddReport.Text = "↓"
        '
        'btnRemoveReport
        '
        Me.btnRemoveReport.DefaultScheme = True
        Me.btnRemoveReport.Location = New System.Drawing.Point(222, 160)
        Me.btnRemoveReport.Name = "btnRemoveReport"
        Me.btnRemoveReport.Scheme = PinkieControls.ButtonXP.Schemes.Blue
        Me.btnRemoveReport.Size = New System.Drawing.Size(30, 28)
        Me.btnRemoveReport.Text = "↑"
        '
        'btnMoi
        '
        Me.btnMoi.DefaultScheme = True
        Me.btnMoi.Location = New System.Drawing.Point(490, 500)
        Me.btnMoi.Name = "btnMoi"
        Me.btnMoi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnMoi.Size = New System.Drawing.Size(72, 27)
        Me.btnMoi.Text = "&Mới"
        '
        'btnGhi
        '
        Me.btnGhi.DefaultScheme = True
        Me.btnGhi.Location = New System.Drawing.Point(562, 500)
        Me.btnGhi.Name = "btnGhi"
        Me.btnGhi.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnGhi.Size = New System.Drawing.Size(72, 27)
        Me.btnGhi.Text = "&Ghi"
        '
        'btnXoa
        '
        Me.btnXoa.DefaultScheme = True
        Me.btnXoa.Location = New System.Drawing.Point(634, 500)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnXoa.Size = New System.Drawing.Size(72, 27)
        Me.btnXoa.Text = "&Xóa"
        '
        'btnThoat
        '
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.Location = New System.Drawing.Point(706, 500)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(72, 27)
        Me.btnThoat.Text = "&Thoát"
        '
        'frmUserGroup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(800, 535)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMa)
        Me.Controls.Add(Me.txtTen)
        Me.Controls.Add(Me.txtMoTa)
        Me.Controls.Add(Me.cboDaiLy)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnMoi)
        Me.Controls.Add(Me.btnGhi)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnThoat)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmUserGroup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nhóm người dùng và phân quyền"
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
