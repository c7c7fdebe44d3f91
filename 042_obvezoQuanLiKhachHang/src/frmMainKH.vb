' Declares a Windows Forms window: its constructor, its cleanup logic and the control fields it
' owns. The constructor runs the base constructor and then InitializeComponent, and only after
' that stores the caller's user name, function code and agent code text in private string fields.
' A group of private Boolean fields holds mode flags. All of them start False except blnPrint,
' which starts True. Dispose frees the components container only when disposing is True, and in
' every case passes the call on to the base form.
Imports System.Data.SqlClient
Imports obvezo.DAL.Functions
Imports obvezo.QuanLiKhachHang.Functions
Partial Public Class frmMainKH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Together with the next two fields, this is set once in the constructor from its arguments,
    ''' so it holds the optional default whenever a caller leaves that argument out.
    ''' </summary>
    Private strFunctionCode As String
    Private strUserName As String
    ''' <summary>
    ''' Stores AgentCodeQuerry exactly as passed. With the default, it holds the literal text
    ''' ('STA'), parentheses and single quotes included, because nothing here adds or strips that
    ''' wrapping.
    ''' </summary>
    Private strAgentCode As String
    ''' <summary>
    ''' blnPrint is the only flag in this group that starts True; each of the others starts False.
    ''' </summary>
    Private blnPrint As Boolean = True
    ''' <summary>
    ''' blnThem, blnSua and blnXoa have no initializer, so Visual Basic gives them the Boolean
    ''' default False. They therefore start in the same state as the flags that are set to False
    ''' explicitly.
    ''' </summary>
    Private blnThem As Boolean
    Private blnGhi As Boolean = False
    Private blnHuy As Boolean = False
    Private blnSua As Boolean
    Private blnXoa As Boolean
    Private bLoad As Boolean = False
    Private blnCoThem As Boolean = False
    Private blnCoSua As Boolean = False
    Private bCellDoubleClick As Boolean = False

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Every parameter is Optional, so New() with no arguments gives UserName "OBVEZO",
    ''' FunctionCode "08.04" and AgentCodeQuerry "('STA')". A caller can override any of them by
    ''' name, for example New(FunctionCode:="X"), and the other two keep their defaults.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "OBVEZO", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCodeQuerry As String = "('STA')")
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCodeQuerry
    End Sub

    ''' <summary>
    ''' Follows the standard Dispose(Boolean) pattern. When disposing is True, the call came from
    ''' Dispose(), and managed objects such as the components container may be released. When it is
    ''' False, the call came from finalization, and managed objects are left alone.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing unless it is assigned, so this check stops a
            ' NullReferenceException when the form holds no container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whatever the value of disposing is, so the base Form always releases its own
        ' handles and child controls, even when components was Nothing.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Container for the form's non-visual components. It is the only object this form's own
    ''' Dispose frees directly; controls are left to the base form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets event handlers attach to these controls through Handles clauses, and
    ''' gives them Friend access within the assembly. This holds for every control field declared
    ''' after this line.
    ''' </summary>
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents btnPrint As PinkieControls.ButtonXP
    Friend WithEvents btnShow As PinkieControls.ButtonXP
    ''' <summary>
    ''' The FpSpread control and the SheetView declared after it form a pair: the sheet holds the
    ''' rows and cells that fps shows. The pairs fps_HoaHong, fpsHHDaiLy and fpsFee follow the same
    ''' pattern.
    ''' </summary>
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDaili1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnNVPhuTrach As PinkieControls.ButtonXP
    ''' <summary>
    ''' A DateTimePicker, so it supplies its value as a DateTime rather than as free text.
    ''' </summary>
    Friend WithEvents dtNgaySinh1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnMaNhomCha As PinkieControls.ButtonXP
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtMaSoThue1 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtSoTaiKhoan1 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTenGiaoDich1 As System.Windows.Forms.TextBox
    Friend WithEvents chkNhaCC As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDienThoaiCQ1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtDienThoaiNR1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtSoFax1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtEmail1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtWebsite1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNganHang1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSNCuoi As System.Windows.Forms.TextBox
    Friend WithEvents txtMaNhomCha1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSNDau As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtNVPhuTrach As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlDuoiTop As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboHuyen As System.Windows.Forms.ComboBox
    Friend WithEvents txtNVPhuTrach1 As System.Windows.Forms.TextBox
    Friend WithEvents cboTinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtSoDienThoai As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTenKH As System.Windows.Forms.TextBox
    Friend WithEvents txtMaKH As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txtGhichu1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtMaNVPhuTrach1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlTrenTop As System.Windows.Forms.Panel
    Friend WithEvents txtDiaChi1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboHuyen1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtMaCha1 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtTKTenKH As System.Windows.Forms.TextBox
    Friend WithEvents cboTinh1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboNhomKH As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtMaKH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboTKDaili As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtTenKH1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTKDienThoai As System.Windows.Forms.TextBox
    Friend WithEvents pnlFill As System.Windows.Forms.Panel
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtTKNVChamSoc As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboTKTinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboTKHuyen As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtTKDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents zzz As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents chkTTSuDung As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cboTKNhomKH As System.Windows.Forms.ComboBox
    Friend WithEvents cboTTSuDung As System.Windows.Forms.ComboBox
    Friend WithEvents cboIn As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtNguoiDaiDien As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtDienThoaiNDD As System.Windows.Forms.TextBox
    Friend WithEvents cboHoaHong As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As PinkieControls.ButtonXP
    ''' <summary>
    ''' A second spread grid paired with fps_HoaHong_Sheet1. It is declared near btnAdd and
    ''' btnRemove, which are separate ButtonXP controls.
    ''' </summary>
    Friend WithEvents fps_HoaHong As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_HoaHong_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnRemove As PinkieControls.ButtonXP
    Friend WithEvents grb3 As System.Windows.Forms.GroupBox
    Friend WithEvents grb2 As System.Windows.Forms.GroupBox
    Friend WithEvents grb1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHoaHong As System.Windows.Forms.CheckBox
    Friend WithEvents btnTKTimKiem As PinkieControls.ButtonXP
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents grbTop As System.Windows.Forms.GroupBox
    Friend WithEvents chkGetAll As System.Windows.Forms.CheckBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    ''' <summary>
    ''' txtTKSNTu and txtTKSNDen are DateTimePicker controls, despite the txt prefix that the
    ''' TextBox fields use, so they return DateTime values and not strings.
    ''' </summary>
    Friend WithEvents txtTKSNTu As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTKSNDen As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Another FpSpread with its own SheetView, fpsHHDaiLy_Sheet1, declared on the next line.
    ''' </summary>
    Friend WithEvents fpsHHDaiLy As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpsHHDaiLy_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' Here the SheetView is declared before the FpSpread that owns it, which reverses the order
    ''' used for the other spread pairs. Declaration order has no effect on how they are linked.
    ''' </summary>
    Friend WithEvents fpsFee_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsFee As FarPoint.Win.Spread.FpSpread
#End Region

End Class
