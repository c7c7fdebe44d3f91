' Declares the shared state of a Windows Forms window: the controls it references, a Save event,
' and private fields holding the caller's user name, function code and agent code, plus six
' Boolean flags, a Boolean new-record marker, a serial-number string and a load flag. The
' constructor runs the base Form constructor, then InitializeComponent, then copies its three
' optional arguments into those fields, so any code reached during InitializeComponent still sees
' Nothing for them. Two table-name constants and a numeric format constant fix values in one
' place. Dispose releases the designer container before the base form tears itself down.
Imports obvezo.DAL
Imports obvezo.CustomerViewer
Imports obvezo.EmployViewer
Imports obvezo.CommonLibs
Imports System.Drawing.Printing
Imports System.Resources
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Namespace ExchangeOrde
Partial Public Class frmMainEX_ORDER
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Friend WithEvents lets event handlers in the class attach through Handles clauses;
    ''' reassigning any of these fields moves those handlers to the new control, and setting one to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents fpsLine_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlFill As System.Windows.Forms.Panel
    Friend WithEvents txtFare As System.Windows.Forms.TextBox
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents PnlBottom As System.Windows.Forms.Panel
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents PnlTop As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' Public event that other code subscribes to with AddHandler or through a WithEvents
    ''' reference; its parameters come from the SaveEventHandler delegate, and raising it with no
    ''' subscribers does nothing.
    ''' </summary>
    Public Event Save As SaveEventHandler
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtThanhToan As System.Windows.Forms.TextBox
    Friend WithEvents txtNettfare As System.Windows.Forms.TextBox
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsiteTo As System.Windows.Forms.TextBox
    Friend WithEvents txtCom As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents fpsLine As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtTKSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents fpsHeader_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsHeader As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtALSManager As System.Windows.Forms.TextBox
    Friend WithEvents txtTelTo As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents txtTKTNo As System.Windows.Forms.TextBox
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents txtRoe As System.Windows.Forms.TextBox
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIssue As System.Windows.Forms.TextBox
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents txtPreparedBy As System.Windows.Forms.TextBox
    Friend WithEvents txtReceivedBy As System.Windows.Forms.TextBox
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtTKProvider As System.Windows.Forms.TextBox
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents btnIn As PinkieControls.ButtonXP
    Friend WithEvents cboTKDaily As System.Windows.Forms.ComboBox
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtNetVND As System.Windows.Forms.TextBox
    Friend WithEvents txtName10 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtName9 As System.Windows.Forms.TextBox
    Friend WithEvents txtName8 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtName7 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtName6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxTo As System.Windows.Forms.TextBox
    Friend WithEvents txtTKNguoiLap As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As PinkieControls.ButtonXP
    Friend WithEvents txtTaxC As System.Windows.Forms.TextBox
    Friend WithEvents txtName5 As System.Windows.Forms.TextBox
    Friend WithEvents cboDaiLy As System.Windows.Forms.ComboBox
    Friend WithEvents txtName4 As System.Windows.Forms.TextBox
    Friend WithEvents txtName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtAgentC As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
#End Region

    ''' <summary>
    ''' Filled only by the constructor in the code shown; until InitializeComponent has returned and
    ''' the assignments run, all three are Nothing.
    ''' </summary>
    Private strUserName, strFunctionCode, strAgentCode As String
    ''' <summary>
    ''' Class-level Booleans without an initializer start False, so all six stay False until some
    ''' code assigns them.
    ''' </summary>
    Private blnThem, blnSua, blnXoa, blnIn, blnGhi, blnHuy As Boolean
    ''' <summary>
    ''' Dim at class level declares a Private field; its False initializer, like those of
    ''' strSERIAL_NO and dload, runs right after MyBase.New() and before InitializeComponent.
    ''' </summary>
    Dim blnThemmoi As Boolean = False
    Private strSERIAL_NO As String = ""

    Private dload As Boolean = False

    ''' <summary>
    ''' Custom .NET numeric format with group separators, at least one integer digit and exactly two
    ''' decimals, so 1234567.5 formats as 1,234,567.50 and 0 as 0.00 under a culture that groups
    ''' with commas and uses a point for decimals; the actual separators follow the current culture.
    ''' </summary>
    Private Const NUMBER_FORMAT_STRING As String = "###,###,###,##0.00"

    ''' <summary>
    ''' Table names are kept as constants so every reference to them shares one spelling.
    ''' </summary>
    Private Const ORDER_TABLE As String = "tblTI_EX_Order"
    Private Const ITINEARY_TABLE As String = "tblTI_EX_Itineary"

    ''' <summary>
    ''' All three parameters are optional, so calling New() alone gives the defaults; AgentCode is
    ''' stored exactly as passed, with parentheses and quotes included and no trimming or checks
    ''' here.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", Optional ByVal FunctionCode As String = "07.10", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        InitializeComponent()

        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    ''' <summary>
    ''' Managed parts are released only when disposing is True, meaning Dispose was called
    ''' explicitly rather than during finalization; components stays Nothing when no container-owned
    ''' parts were created, hence the check. MyBase.Dispose always runs so the form's own resources
    ''' are freed.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
