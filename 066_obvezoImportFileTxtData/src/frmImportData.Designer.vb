Partial Class frmImportData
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnOpenFile As PinkieControls.ButtonXP
    Friend WithEvents btnExit As PinkieControls.ButtonXP
    Friend WithEvents btnImport As PinkieControls.ButtonXP
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFilePatch As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboAgent As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportData))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cboAgent = New System.Windows.Forms.ComboBox
        Me.txtFilePatch = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnExit = New PinkieControls.ButtonXP
        Me.btnOpenFile = New PinkieControls.ButtonXP
        Me.btnImport = New PinkieControls.ButtonXP
        Me.fps = New FarPoint.Win.Spread.FpSpread
        Me.fps_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.cboAgent)
        Me.GroupBox1.Controls.Add(Me.txtFilePatch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnExit)
        Me.GroupBox1.Controls.Add(Me.btnOpenFile)
        Me.GroupBox1.Controls.Add(Me.btnImport)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(992, 54)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(24, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(34, 16)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "Agent"
        '
        'cboAgent
        '
        Me.cboAgent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgent.Location = New System.Drawing.Point(58, 20)
        Me.cboAgent.Name = "cboAgent"
        Me.cboAgent.Size = New System.Drawing.Size(264, 21)
        Me.cboAgent.TabIndex = 8
        '
        'txtFilePatch
        '
        Me.txtFilePatch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePatch.Location = New System.Drawing.Point(380, 20)
        Me.txtFilePatch.Name = "txtFilePatch"
        Me.txtFilePatch.Size = New System.Drawing.Size(368, 20)
        Me.txtFilePatch.TabIndex = 7
        Me.txtFilePatch.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(328, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "FilePatch"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnExit.DefaultScheme = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnExit.Hint = ""
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(904, 16)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnExit.Size = New System.Drawing.Size(72, 27)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "E&xit"
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenFile.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnOpenFile.DefaultScheme = True
        Me.btnOpenFile.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnOpenFile.Hint = ""
        Me.btnOpenFile.Image = CType(resources.GetObject("btnOpenFile.Image"), System.Drawing.Image)
        Me.btnOpenFile.Location = New System.Drawing.Point(752, 16)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnOpenFile.Size = New System.Drawing.Size(76, 27)
        Me.btnOpenFile.TabIndex = 4
        Me.btnOpenFile.Text = "&Browse"
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(236, Byte), CType(233, Byte), CType(216, Byte))
        Me.btnImport.DefaultScheme = True
        Me.btnImport.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnImport.Hint = ""
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Location = New System.Drawing.Point(828, 16)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Scheme = PinkieControls.ButtonXP.Schemes.Silver
        Me.btnImport.Size = New System.Drawing.Size(76, 27)
        Me.btnImport.TabIndex = 4
        Me.btnImport.Text = "&Import"
        '
        'fps
        '
        Me.fps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps.Location = New System.Drawing.Point(0, 54)
        Me.fps.Name = "fps"
        Me.fps.Sheets.Add(Me.fps_Sheet1)
        Me.fps.Size = New System.Drawing.Size(992, 589)
        Me.fps.TabIndex = 1
        '
        'fps_Sheet1
        '
        Me.fps_Sheet1.ActiveSkin = CType(resources.GetObject("fps_Sheet1.ActiveSkin"), FarPoint.Win.Spread.SheetSkin)
        Me.fps_Sheet1.DataAutoCellTypes = False
        Me.fps_Sheet1.DataAutoHeadings = False
        Me.fps_Sheet1.DataAutoSizeColumns = False
        Me.fps_Sheet1.FrozenColumnCount = 2
        Me.fps_Sheet1.GrayAreaBackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fps_Sheet1.HorizontalGridLine = CType(resources.GetObject("fps_Sheet1.HorizontalGridLine"), FarPoint.Win.Spread.GridLine)
        Me.fps_Sheet1.Models = CType(resources.GetObject("fps_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.fps_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_Sheet1.SelectionForeColor = System.Drawing.Color.White
        Me.fps_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_Sheet1.SheetName = "Sheet1"
        Me.fps_Sheet1.VerticalGridLine = CType(resources.GetObject("fps_Sheet1.VerticalGridLine"), FarPoint.Win.Spread.GridLine)
        Dim i As Integer = 0
        For Each strCol As String In ("TKT_NO,TKT_TYPE,CUST_CODE,CUST_NAME,PROV_CODE,PROV_NAME,SALER,ISS_AGENT3,ISS_DATE,FLIGHT_DATE,ROUTE,PAX_NAME,IN_CLASS,PAX_TYPE,COUPON,TOUR_CODE,FAREBASIS,FARE,FARE_CURR,FARE_BSR,COMM_AMT,COMM_CUST," & _
                                      "VAT,VAT_CURR,VAT_BSR,TAX,TAX_CURR,TAX_BSR,CHARGE,CHA_CURR,CHARGE_BSR,PENALTY,PENALTY_CURR,PENALTY_BSR,ISS_AGENT8,REMARK").Split(","c)
            Me.fps_Sheet1.ColumnHeader.Cells(0, i).Text = strCol
            i += 1
        Next
        '
        'frmImportData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(992, 643)
        Me.Controls.Add(Me.fps)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmImportData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import txtdatafile"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
