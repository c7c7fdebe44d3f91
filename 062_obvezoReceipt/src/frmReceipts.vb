' Holds one part of a partial Windows Forms class: the constructor, disposal, the WithEvents
' control fields and form-level state. The imports bring in ADO.NET SQL client, Crystal Reports
' and FarPoint Spread types, and shared helper modules, for the rest of the class to use. The
' constructor builds the controls first and then stores three caller-supplied strings. Constants
' give FarPoint column indexes and a numeric format pattern. Boolean flags start False, so any
' mode they stand for has to be switched on after construction.
Imports System.Data.SqlClient
Imports obvezo.DAL.SqlHelper
Imports obvezo.CurrenciesView.frmCurrenciesView
Imports obvezo.CustomerViewer.frmCustomerViewer
Imports obvezo.DAL.DataHelper

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.CrystalReports.Engine.ReportDocument

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Farpoint.Win.Spread.Model

Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three fields are assigned only in the constructor within this part of the class.
    ''' </summary>
    Private strUserName As String
    Private strFunctionCode As String
    Private strAgentCode As String

    'Xet moi duoc phep them moi
    Private blnAddNew_Receipt As Boolean = False
    ''' <summary>
    ''' Like the flag above it, this starts False and stays so until code elsewhere in the class
    ''' changes it.
    ''' </summary>
    Private blnAddNew_ReceiptDetail As Boolean = False
    Private blnLoad As Boolean = False
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string comparisons on it do not need a
    ''' null check.
    ''' </summary>
    Private strTicketNo As String = ""
    ''' <summary>
    ''' Declared together without initializers, so each of the four Booleans defaults to False.
    ''' </summary>
    Private blnQuyenThemMoi, blnQuyenSua, blnQuyenXoa, blnQuyenPrint As Boolean

    ''' <summary>
    ''' Standard .NET custom format with a thousands separator and two fixed decimals. For example,
    ''' 1234567.5 gives "1,234,567.50" and 0 gives "0.00" under an en-US culture. Extra integer
    ''' digits beyond the placeholders are still printed.
    ''' </summary>
    Private Const NUMBER_FORMAT_STRING As String = "###,###,###,##0.00"
    ''' <summary>
    ''' Receipt and payment column constants reuse indexes 0 and 1, so the two sets only stay
    ''' distinct when each is applied to a different sheet.
    ''' </summary>
    Private Const COL_Receipt_Number As Integer = 0, COL_Receipt_ID As Integer = 1
    ''' <summary>
    ''' Payment columns run 0 to 5 without gaps, continued on the next line; inserting a column
    ''' means shifting every later index.
    ''' </summary>
    Private Const COL_Payment_FOP As Integer = 0, COL_Payment_Currency As Integer = 1, COL_Payment_ROE As Integer = 2
    Private Const COL_Payment_Amount As Integer = 3, COL_Payment_AmountCutomer As Integer = 4, COL_Payment_AmountProvider As Integer = 5

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Defaults apply when a caller omits an argument. The agent default is a parenthesised,
    ''' single-quoted string rather than a bare code.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USR", _
                    Optional ByVal FunctionCode As String = "07.04", _
                Optional ByVal AgentCode As String = "('ALS')")
        ' The base Form must be constructed before InitializeComponent creates and adds child
        ' controls.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        ' These are assigned after InitializeComponent, so designer code running inside it still
        ' sees these fields as Nothing.
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not on the finalizer path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Form is always disposed, whichever branch ran above.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses, and the
    ''' designer assigns the instances.
    ''' </summary>
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents btnManual As PinkieControls.ButtonXP
    Friend WithEvents btnGAB As PinkieControls.ButtonXP
    Friend WithEvents txtTicketNoProcess As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerVatCode As System.Windows.Forms.TextBox
    Friend WithEvents txtPayerID As System.Windows.Forms.TextBox
    Friend WithEvents dtPayerIDDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPayerAdd As System.Windows.Forms.TextBox
    Friend WithEvents btnMoi As PinkieControls.ButtonXP
    Friend WithEvents btnPrint As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents txtPayer As System.Windows.Forms.TextBox
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The sheet view holds the rows and columns that are shown inside the fpsTicket spread control
    ''' declared next.
    ''' </summary>
    Friend WithEvents fpsTicket_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsTicket As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtTicketFace As System.Windows.Forms.TextBox
    Friend WithEvents cboPrintType As System.Windows.Forms.ComboBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents dtIssueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSTAPost As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnCustomerFind As PinkieControls.ButtonXP
    Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cboAgent As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtReCeiptNbr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
#End Region

#Region " Code do nguoi dung viet "

#End Region


#Region " Biến toàn cục"
    ''' <summary>
    ''' Class-level Dim fields are Private. These strings start empty, and Count starts at zero.
    ''' </summary>
    Dim A_strFace As String = ""
    Dim A_strTicketNo As String = ""
    Dim Count As Integer = 0
#End Region

End Class
