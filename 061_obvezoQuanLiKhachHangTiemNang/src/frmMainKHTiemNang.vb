' Holds the fields, constructor, disposal and control declarations for a Windows Forms form whose
' controls are declared WithEvents. The constructor calls InitializeComponent first and then
' stores the three optional arguments in private fields. The controls fall into three groups:
' search inputs with a search button, a bottom panel with action buttons and combo boxes, and a
' top group box.
Imports obvezo.Dal.Tools.ToExcel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmMainKHTiemNang
    Inherits System.Windows.Forms.Form

#Region "Fields"
    Private strFunctionCode As String
    Private strUserName As String
    Private strAgentCode As String
    ''' <summary>
    ''' blnPrint starts True; every other Boolean flag here starts False, either explicitly or by
    ''' default.
    ''' </summary>
    Private blnPrint As Boolean = True
    Private blnThem, blnGhi As Boolean
    Private blnHuy As Boolean = False
    Private blnSua As Boolean
    Private blnXoa As Boolean
    Private blnChuyen As Boolean
#End Region
#Region "Properties"
    ''' <summary>
    ''' Dim at class level makes these Private, the same as the fields above, despite the region
    ''' name.
    ''' </summary>
    Dim bLoad As Boolean = False
    Dim blnCoThem As Boolean = False
    Dim blnCoSua As Boolean = False
    Dim bCellDoubleClick As Boolean = False
#End Region
#Region "Constructor"
    ''' <summary>
    ''' Every parameter is optional, so New() with no arguments uses the defaults. The
    ''' AgentCodeQuerry default is a parenthesized list of quoted codes, stored unchanged.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "NTH", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCodeQuerry As String = "('HYV','STA')")
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCodeQuerry
    End Sub
#End Region

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose call, where disposing is True.
        If disposing Then
            ' This check avoids a NullReferenceException if the container was never created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and it rebinds them if a field is
    ''' reassigned.
    ''' </summary>
    Friend WithEvents grb1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnTKTimKiem As PinkieControls.ButtonXP
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtTKNVChamSoc As System.Windows.Forms.TextBox
    Friend WithEvents txtTKDienThoai As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtTKDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents cboTKHuyen As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label

#Region "Control"
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents cboIn As System.Windows.Forms.ComboBox
    Friend WithEvents cboTTSuDung As System.Windows.Forms.ComboBox
    Friend WithEvents btnShow As PinkieControls.ButtonXP
    Friend WithEvents btnPrint As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents grbTop As System.Windows.Forms.GroupBox
#End Region

    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboTKDaili As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboTKNhomKH As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtTKTenKH As System.Windows.Forms.TextBox
    Friend WithEvents cboTKTinh As System.Windows.Forms.ComboBox
End Class
