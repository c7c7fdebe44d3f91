' Declares the controls and per-instance settings of a Windows Forms form, plus its constructor
' and its disposal. The constructor runs the base constructor and InitializeComponent first, and
' only then records the user name, function code and agent code it was given. Dispose releases the
' components container only on an explicit dispose, then always hands off to the base Form.
Imports System.Data.sqlClient
Imports obvezo.DAL
Imports PinkieControls
Partial Public Class frmTicketControl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring the controls WithEvents lets Handles clauses bind event handlers to them, and
    ''' Friend scope makes them reachable anywhere in the assembly. The controls are standard
    ''' Windows Forms controls, PinkieControls ButtonXP buttons and one FarPoint Spread grid.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtReCeiptNbr As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPayer As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtPayerAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtPayerIDDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPayerID As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerVatCode As System.Windows.Forms.TextBox
    Friend WithEvents btnCustomerFind As PinkieControls.ButtonXP
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtFareCurr As System.Windows.Forms.TextBox
    Friend WithEvents txtFareRoe As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtFare As System.Windows.Forms.TextBox
    Friend WithEvents txtFFPCode As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyRoe_Buy As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtChargeRoe_Buy As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtTaxRoe_Buy As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtVATRoe_Buy As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtFareRoe_Buy As System.Windows.Forms.TextBox
    Friend WithEvents txtUser_Sale As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTicketNo_Find As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnPostAll As PinkieControls.ButtonXP
    Friend WithEvents txtFareProvider As System.Windows.Forms.TextBox
    Friend WithEvents chkUnCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtVATProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVATCurr As System.Windows.Forms.TextBox
    Friend WithEvents txtVATRoe As System.Windows.Forms.TextBox
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' fps is the FarPoint spread control, and fps_Sheet1 holds a SheetView for one of its sheets.
    ''' </summary>
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtNetVNDPro As System.Windows.Forms.TextBox
    Friend WithEvents btnUnpost As PinkieControls.ButtonXP
    Friend WithEvents txtChargeRoe As System.Windows.Forms.TextBox
    Friend WithEvents txtCommission As System.Windows.Forms.TextBox
    Friend WithEvents txtCommissionProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtPenaltyRoe As System.Windows.Forms.TextBox
    Friend WithEvents txtFareCal As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxRoe As System.Windows.Forms.TextBox
    Friend WithEvents btnCustView As PinkieControls.ButtonXP
    Friend WithEvents txtCustView As System.Windows.Forms.TextBox
    Friend WithEvents txtTKReceiptNBR As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtProviderCode As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label

    ''' <summary>
    ''' This is the container that Dispose releases. It stays Nothing unless something assigns it,
    ''' which is why Dispose checks it before calling into it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These three strings are set only from the constructor arguments, so each keeps whatever
    ''' value the caller passed or the optional default.
    ''' </summary>
    Private strUserName, strFunctionCode, strAgentCode As String
    ''' <summary>
    ''' These fields start as False, 0 and False respectively when the form is constructed.
    ''' </summary>
    Private blnBottomClick As Boolean = False
    Private idgoc As Integer = 0
    Private bload As Boolean = False
    ''' <summary>
    ''' Group separators fall between digit placeholders and exactly two decimals always show. The
    ''' final 0 before the point forces a leading zero, so with invariant culture 1234567.5 gives
    ''' "1,234,567.50" and 0.3 gives "0.30". Separator characters follow the current culture.
    ''' </summary>
    Private Const NUMBER_FORMAT_STRING As String = "###,###,###,##0.00"

    ''' <summary>
    ''' Every argument is optional. The AgentCode default is a parenthesised, single-quoted string,
    ''' and it is stored verbatim with those characters included.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USR", _
                   Optional ByVal FunctionCode As String = "07.03", _
                   Optional ByVal AgentCode As String = "('HYV')")
        ' InitializeComponent runs before the strings are assigned, so during it all three fields
        ' still hold Nothing.
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True for an explicit Dispose call, and only then are managed components
        ' released. When it is False, only the base cleanup below runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs in both cases, so the form's own resources are released whatever
        ' disposing is.
        MyBase.Dispose(disposing)
    End Sub
End Class
