' Holds the state of a Windows Forms window and declares its controls. The constructor takes a
' user name, a function code and an agent code and keeps them in private fields for the rest of
' the class. The declared controls cover several groups: amount boxes for fare, tax, VAT, charge
' and penalty, each with its own currency, rate and provider boxes; search inputs such as date
' pickers and combo boxes; a spreadsheet grid; and buttons. Dispose releases the component
' container before the base form tears down its own resources.
Partial Public Class frmTicketInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components. It can remain Nothing, which is why Dispose tests it
    ''' before calling into it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Filled by the constructor from its arguments or their defaults. They are Nothing after
    ''' construction only if a caller passes Nothing explicitly.
    ''' </summary>
    Dim strUserName, strFunctionCode, strAgentCode As String

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so comparisons and concatenations on it work
    ''' before any ticket number is stored.
    ''' </summary>
    Dim m_TicketNo As String = ""
    ''' <summary>
    ''' Every parameter is optional, so New() stores "USER", "07.03" and "('HYV')". The last is kept
    ''' verbatim, parentheses and quotes included, with no parsing or validation.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USER", Optional ByVal FunctionCode As String = "07.03", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        strUserName = UserName
        ' The fields are assigned after InitializeComponent. Any handler fired while the designer
        ' code sets control properties still sees these fields as Nothing, so such handlers must
        ' not depend on them.
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' True only on an explicit Dispose call, not from the finalizer. Managed components are
        ' released only on that path, because during finalization they may already have been
        ' collected.
        If disposing Then
            ' Guards against a form whose designer code never created the container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the form's window handle and child controls
        ' are released on both paths, after the components.
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls' events. Friend exposes
    ''' them to other code in the same assembly, so renaming one can break callers outside this
    ''' form.
    ''' </summary>
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each amount kind (fare, tax, VAT, charge, penalty) has an amount box plus separate Curr, Roe
    ''' and Provider boxes. They are linked only by naming, so a change to one kind's set has to be
    ''' repeated by hand for the others.
    ''' </summary>
    Friend WithEvents txtPenaltyRoe As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTicketNo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtConJunction As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRoute As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPassenger As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtTicketFace As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtTKT_Type As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtSTA_PORTS As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtNetProviderVND As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtReceipt_Nbr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVAT As System.Windows.Forms.TextBox
    Friend WithEvents txtCommPercent As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTAXProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtTAX As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTaxCurr As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtVATCurr As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCharge As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeCurr As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtVATProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtPenalty As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtVATRoe As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyCurr As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtTuNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The spreadsheet grid control. Its sheet, fps_Sheet1, is declared as a separate SheetView
    ''' field, so code may address the sheet directly rather than going through the grid.
    ''' </summary>
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFareProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtFareRoe As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDaily As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Buttons come from two libraries: PinkieControls.ButtonXP and the standard Windows Forms
    ''' Button. Code that treats them uniformly must go through a shared base type such as Control.
    ''' </summary>
    Friend WithEvents btnCustomerFind As PinkieControls.ButtonXP
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTaxRoe As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFareCurr As System.Windows.Forms.TextBox
    Friend WithEvents dtDenNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtChargeRoe As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTKSoVe As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnTimKiem As PinkieControls.ButtonXP
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtNetVND As System.Windows.Forms.TextBox
    Friend WithEvents txtNetVNDPro As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboDaily1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The form declares three DateTimePicker fields. Code reading dates must pick the intended
    ''' picker by name, because nothing in the declarations ties one to another.
    ''' </summary>
    Friend WithEvents dtNgay As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtR_UserPost As System.Windows.Forms.TextBox
    Friend WithEvents txtCommission As System.Windows.Forms.TextBox
    Friend WithEvents txtA_UserPost As System.Windows.Forms.TextBox
    Friend WithEvents txtFare As System.Windows.Forms.TextBox
    Friend WithEvents txtA_Post As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtProv and txtCust are boxes distinct from txtProv_Code, txtCustomerCode and txtCust_Code.
    ''' Writing to one does not update the others.
    ''' </summary>
    Friend WithEvents txtProv As System.Windows.Forms.TextBox
    Friend WithEvents txtCust As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtRDatePost As System.Windows.Forms.TextBox
    Friend WithEvents txtADatePost As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtFFPCode, txtCustomerName and the boxes around it are plain TextBox fields with no
    ''' formatting or validation attached here. Any numeric or code constraints have to be enforced
    ''' by the code that reads them.
    ''' </summary>
    Friend WithEvents txtFFPCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents txtCommissionProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtFareCal As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' A second rate box, with the suffix B, exists for each of the five amount kinds: fare, VAT,
    ''' tax, charge and penalty. This makes each kind carry two rate values alongside the unsuffixed
    ''' Roe boxes.
    ''' </summary>
    Friend WithEvents txtFareRoeB As System.Windows.Forms.TextBox
    Friend WithEvents txtVatRoeB As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxRoeB As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeRoeB As System.Windows.Forms.TextBox
    Friend WithEvents txtPenaltyRoeB As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared last among the controls. Its presence is separate from the provider text in
    ''' txtProv, so provider name and provider code live in different boxes.
    ''' </summary>
    Friend WithEvents txtProv_Code As System.Windows.Forms.TextBox
#End Region

End Class
