' This partial form class declares the controls for a data-entry and search screen. It has input
' boxes and combo boxes for one record, a filter panel with its own text, combo and date fields,
' two spreadsheet grids, and a row of action buttons. The constructor runs InitializeComponent
' first and only then stores the caller's user name, function code and agent filter. Boolean
' fields hold the screen's mode and loading state for the class's handlers to read and set.
' Dispose frees the designer's component container before handing off to the base form.
Imports System.Data.SqlClient
Imports obvezo.DAL
#Region "NAMESPACE QuanLiKhachHangVip"
Partial Public Class frmMainKHVip
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each control is declared WithEvents, so any method in the class that names one in a Handles
    ''' clause is hooked up when the field is assigned. Friend lets other code in the same assembly
    ''' reach the control directly.
    ''' </summary>
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cboNhomKH As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDiaChi1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMaKH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboTinh1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtTenKH1 As System.Windows.Forms.TextBox
    Friend WithEvents grb1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' The fps grid and its first sheet are declared as a pair; cell reads and writes go through
    ''' the SheetView.
    ''' </summary>
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboTKNhomKH As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboHuyen1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTKDaili As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents dtNgaySinh1 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Both filter fields with the txtTKSN prefix are DateTimePicker controls, not text boxes, so
    ''' code reads their Value rather than Text.
    ''' </summary>
    Friend WithEvents txtTKSNDen As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnTKTimKiem As PinkieControls.ButtonXP
    Friend WithEvents grb2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtTKNVChamSoc As System.Windows.Forms.TextBox
    Friend WithEvents txtTenGiaoDich1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTKDienThoai As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtNganHang1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTKDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents txtNguoiDaiDien As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtDienThoaiNDD As System.Windows.Forms.TextBox
    Friend WithEvents cboTKHuyen As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cboTKTinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtTKTenKH As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtSoFax1 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTKSNTu As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtWebsite1 As System.Windows.Forms.TextBox
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents txtDienThoaiCQ1 As System.Windows.Forms.TextBox
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtDienThoaiNR1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents txtMaSoThue1 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As PinkieControls.ButtonXP
    Friend WithEvents txtSoTaiKhoan1 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents chkNhaCC As System.Windows.Forms.CheckBox
    Friend WithEvents btnShow As PinkieControls.ButtonXP
    Friend WithEvents chkTTSuDung As System.Windows.Forms.CheckBox
    Friend WithEvents cboTTSuDung As System.Windows.Forms.ComboBox
    Friend WithEvents cboIn As System.Windows.Forms.ComboBox
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As PinkieControls.ButtonXP
    Friend WithEvents btnRemove As PinkieControls.ButtonXP
    Friend WithEvents chkHoaHong As System.Windows.Forms.CheckBox
    Friend WithEvents chkGetAll As System.Windows.Forms.CheckBox
    Friend WithEvents grb3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMaNhomCha As PinkieControls.ButtonXP
    Friend WithEvents txtMaNhomCha1 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtMaNVPhuTrach1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtGhichu1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtNVPhuTrach1 As System.Windows.Forms.TextBox
    Friend WithEvents cboDaili1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtMaCha1 As System.Windows.Forms.TextBox
    Friend WithEvents btnNVPhuTrach As PinkieControls.ButtonXP
    ''' <summary>
    ''' A second grid with its own sheet, separate from fps, so the two can be filled and cleared
    ''' independently.
    ''' </summary>
    Friend WithEvents fpsCard As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsCard_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cboProvider As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Holds the non-visual components the designer creates; Dispose below frees it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#Region "Khai báo"

    ''' <summary>
    ''' These three strings are set only in the constructor in the code here.
    ''' </summary>
    Dim strFunctionCode, strUserName, strAgentCode As String
    ''' <summary>
    ''' Starts True, unlike the other flags.
    ''' </summary>
    Dim blnPrint As Boolean = True
    ''' <summary>
    ''' Flags declared without an initializer start False by Visual Basic default. In "blnSua,
    ''' blnXoa As Boolean" the type applies to both names.
    ''' </summary>
    Dim blnThem As Boolean, blnGhi As Boolean = False, blnHuy As Boolean = False, blnSua, blnXoa As Boolean
        ''' <summary>
        ''' All of these start False, so a handler that checks them sees the initial state until
        ''' code in the class sets them.
        ''' </summary>
        Dim bLoad As Boolean = False
        Dim blnCoThem As Boolean = False, blnCoSua As Boolean = False
        Dim bCellDoubleClick As Boolean = False
#End Region
#Region "Thu tuc khoi tao"
    ''' <summary>
    ''' Calling New with no arguments gives UserName "user01", FunctionCode "08.04" and the agent
    ''' text "('HYV')". That agent text is a parenthesized, quoted list kept as a single string.
    ''' </summary>
    Sub New(Optional ByVal UserName As String = "user01", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCodeQuerry As String = "('HYV')")
        ' The base Form must be built before InitializeComponent adds controls to it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This runs after InitializeComponent, so any handler fired during control setup still
        ' sees these strings as Nothing.
        strUserName = UserName : strFunctionCode = FunctionCode : strAgentCode = AgentCodeQuerry
    End Sub 'New
#End Region

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' True only on an explicit Dispose call. When the finalizer calls with False, managed
        ' components are left alone.
        If disposing Then
            ' The container can be Nothing if the designer never created one, so it is tested
            ' before disposing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
#End Region
