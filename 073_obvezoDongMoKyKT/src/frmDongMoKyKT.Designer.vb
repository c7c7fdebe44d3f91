Partial Class frmDongMoKyKT
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents cboNam As System.Windows.Forms.ComboBox
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnKhoaSo As PinkieControls.ButtonXP
    Friend WithEvents btnMoSo As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboDaiLy = New System.Windows.Forms.ComboBox
        Me.cboNam = New System.Windows.Forms.ComboBox
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnKhoaSo = New PinkieControls.ButtonXP
        Me.btnMoSo = New PinkieControls.ButtonXP
        Me.btnThoat = New PinkieControls.ButtonXP
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Đại lý"
        Me.cboDaiLy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaiLy.Location = New System.Drawing.Point(60, 12)
        Me.cboDaiLy.Name = "cboDaiLy"
        Me.cboDaiLy.Size = New System.Drawing.Size(220, 21)
        Me.cboDaiLy.TabIndex = 0
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(292, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Năm"
        Me.cboNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNam.Location = New System.Drawing.Point(324, 12)
        Me.cboNam.Name = "cboNam"
        Me.cboNam.Size = New System.Drawing.Size(76, 21)
        Me.cboNam.TabIndex = 1
        Me.fps.Location = New System.Drawing.Point(20, 44)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(380, 300)
        Me.fps.TabIndex = 2
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.btnKhoaSo.DefaultScheme = True
        Me.btnKhoaSo.Location = New System.Drawing.Point(148, 356)
        Me.btnKhoaSo.Name = "btnKhoaSo"
        Me.btnKhoaSo.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnKhoaSo.Size = New System.Drawing.Size(84, 28)
        Me.btnKhoaSo.TabIndex = 3
        Me.btnKhoaSo.Text = "&Khóa sổ"
        Me.btnMoSo.DefaultScheme = True
        Me.btnMoSo.Location = New System.Drawing.Point(232, 356)
        Me.btnMoSo.Name = "btnMoSo"
        Me.btnMoSo.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnMoSo.Size = New System.Drawing.Size(84, 28)
        Me.btnMoSo.TabIndex = 4
        Me.btnMoSo.Text = "&Mở sổ"
        Me.btnThoat.DefaultScheme = True
        Me.btnThoat.Location = New System.Drawing.Point(316, 356)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnThoat.Size = New System.Drawing.Size(84, 28)
        Me.btnThoat.TabIndex = 5
        Me.btnThoat.Text = "&Thoát"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(420, 396)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboDaiLy)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboNam)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.btnKhoaSo)
        Me.Controls.Add(Me.btnMoSo)
        Me.Controls.Add(Me.btnThoat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDongMoKyKT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đóng mở kỳ kế toán"
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
