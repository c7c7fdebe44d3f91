' Declares the shared part of a Windows Forms invoice form: the constructor, disposal, the
' designer-held controls and the fields that hold form state. The constructor builds the controls
' through InitializeComponent first, and only then stores the user name, function code and agent
' code given by the caller. The controls include two FarPoint spreads, each with a sheet view,
' plus text boxes, date pickers, combo boxes, check boxes and XP-style buttons. Every state field
' starts as an empty string, False, zero or the date at construction, except bCheckTK, which
' starts True.
Imports obvezo.DAL
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports obvezo.AccountViewer
Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code"

    ''' <summary>
    ''' All three arguments are optional, so a call with no arguments gives user DEMOUSER, function
    ''' code 03.07 and agent list ('ALS').
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEMOUSER", Optional ByVal FunctionCode As String = "03.07", Optional ByVal AgentCode As String = "('ALS')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.strUserName = UserName
        ' These lines run after the field initializers, so strAgentCode ends up holding the
        ' caller's value or ('ALS'), never the field's own ('STA','ALS').
        Me.strFunctionCode = FunctionCode
        Me.strAgentCode = AgentCode
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, only the base class cleanup runs. The Nothing check covers a
        ' form whose designer added no components.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtNgayCTGS As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSoCTGS As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As PinkieControls.ButtonXP
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTienNT As System.Windows.Forms.TextBox
    Friend WithEvents txtDienGiai As System.Windows.Forms.TextBox
    Friend WithEvents txtTienVND As System.Windows.Forms.TextBox
    Friend WithEvents fpsLine_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtHoTen As System.Windows.Forms.TextBox
    Friend WithEvents txtMaDT As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents txtTyGia As System.Windows.Forms.TextBox
    Friend WithEvents txtMaTT As System.Windows.Forms.TextBox
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtNgayCT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSoCT As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboLoaiCT As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnHachToan As PinkieControls.ButtonXP
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents fpsHeader_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnTimKiem As PinkieControls.ButtonXP
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnCustomerFind As PinkieControls.ButtonXP
    Friend WithEvents txtKemTheo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHopDong As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnThanhToan As PinkieControls.ButtonXP
    Friend WithEvents chkThanhToan As System.Windows.Forms.CheckBox
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkInNhieuPhieu As System.Windows.Forms.CheckBox
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents chkCheckAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnMoi As PinkieControls.ButtonXP
    Friend WithEvents fpsLine As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents fpsHeader As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents Panel3 As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' blnFromReceipt starts False and m_ReceiptID starts at 0.
    ''' </summary>
    Dim blnFromReceipt As Boolean
    Dim m_ReceiptID As Long

    Dim m_LoaiCT As String = ""
    ''' <summary>
    ''' Today is read once, when the form is built, and its time is midnight. It does not move
    ''' forward if the form stays open past midnight, and DateAddNew below works the same way.
    ''' </summary>
    Dim m_NgayCT As Date = Today
    Dim m_SoCT As String = ""
    Dim m_MaDT As String = ""
    Dim m_TenDT As String = ""
    Dim m_DiaChi As String = ""
    Dim m_MaTT As String = ""
    ''' <summary>
    ''' m_TyGia is held as a string, like the other m_ fields, not as a number.
    ''' </summary>
    Dim m_TyGia As String = ""
    Dim m_NguyenTe As String = ""
    Dim m_DaiDien As String = ""
    Dim m_DienGiai As String = ""
    Private strAgentCode As String = "('STA','ALS')"
    Private strFunctionCode As String
    Private strUserName As String
    Dim bLoad As Boolean = False
    Dim blnThemMoiChungTu As Boolean = False, bCheckTK As Boolean = True
    Private strSoCTGhi As String = ""
    ''' <summary>
    ''' All four permission flags start False, so each right is off until code sets it.
    ''' </summary>
    Private blnQuyenThemMoi As Boolean, blnQuyenSua As Boolean, blnQuyenXoa As Boolean, blnQuyenPrint As Boolean
    ''' <summary>
    ''' The format always shows two decimals and groups the digits in threes. With a culture that
    ''' uses comma and point, 1234567.5 gives 1,234,567.50. The 0 before the point forces a leading
    ''' digit, so 0 gives 0.00.
    ''' </summary>
    Private Const NUMBER_FORMAT_STRING As String = "###,###,###,##0.00"
    Private Const HEADERS_TABLE_NAME As String = "tblKT_HEADERS"
    Private Const LINES_TABLE_NAME As String = "tblKT_LINES"
    ''' <summary>
    ''' strDieuKien starts empty, as does strSoCTGhi above.
    ''' </summary>
    Private strDieuKien As String = ""
    Private DateAddNew As Date = Today
#End Region
End Class
