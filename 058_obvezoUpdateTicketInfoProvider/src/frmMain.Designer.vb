Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private strUserName As String
    Private strFunctionCode As String
    Private strAgentCode As String
    Private row As Integer
    Private col As Integer
    Private bload As Boolean
    Private strSearch As String
    Private strTKT_NO As String = ""
    Private blnCheck As Boolean

    Public Sub New(Optional ByVal UserName As String = "USR", Optional ByVal FunctionCode As String = "07.03", Optional ByVal AgentCode As String = "('HYV')")
        InitializeComponent()
        strAgentCode = AgentCode
        strFunctionCode = FunctionCode
        strUserName = UserName
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As PinkieControls.ButtonXP
    Friend WithEvents btnUpdate As PinkieControls.ButtonXP
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkUnCheckAll As System.Windows.Forms.CheckBox
    Friend WithEvents txtFareRoe_B As System.Windows.Forms.TextBox
    Friend WithEvents txtVATRoe_B As System.Windows.Forms.TextBox
    Friend WithEvents txtVATCurr_B As System.Windows.Forms.TextBox
    Friend WithEvents txtProName_F As System.Windows.Forms.TextBox
    Friend WithEvents chkCheckAll As System.Windows.Forms.CheckBox
    Friend WithEvents txtProCode_B As System.Windows.Forms.TextBox
    Friend WithEvents txtFare_B As System.Windows.Forms.TextBox
    Friend WithEvents txtFareCurr_B As System.Windows.Forms.TextBox
    Friend WithEvents txtCusCode_F As System.Windows.Forms.TextBox
    Friend WithEvents fps_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtVAT_B As System.Windows.Forms.TextBox
    Friend WithEvents fps As FarPoint.Win.Spread.FpSpread
    Friend WithEvents txtCusName_F As System.Windows.Forms.TextBox
    Friend WithEvents txtComm_B As System.Windows.Forms.TextBox
    Friend WithEvents txtTAX_B As System.Windows.Forms.TextBox
    Friend WithEvents btnViewPro_F As PinkieControls.ButtonXP
    Friend WithEvents txtTaxCurr_B As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxRoe_B As System.Windows.Forms.TextBox
    Friend WithEvents DTIssDateTo_F As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCharge_B As System.Windows.Forms.TextBox
    Friend WithEvents btnViewCus_F As PinkieControls.ButtonXP
    Friend WithEvents txtChargeCurr_B As System.Windows.Forms.TextBox
    Friend WithEvents btnViewCus_S As PinkieControls.ButtonXP
    Friend WithEvents txtChargeRoe_B As System.Windows.Forms.TextBox
    Friend WithEvents DTIssDateFrom_F As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtProName_B As System.Windows.Forms.TextBox
    Friend WithEvents txtRoute_F As System.Windows.Forms.TextBox
    Friend WithEvents txtPro_Code_F As System.Windows.Forms.TextBox
    Friend WithEvents txtTKTNo_F As System.Windows.Forms.TextBox
    Friend WithEvents btnViewPro_S As PinkieControls.ButtonXP
    Friend WithEvents txtPaxName_F As System.Windows.Forms.TextBox
    Friend WithEvents txtTktType_F As System.Windows.Forms.TextBox
    Friend WithEvents btn_SeachPro As PinkieControls.ButtonXP
    Friend WithEvents txtCusName_B As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtFcal_B As System.Windows.Forms.TextBox
    Friend WithEvents txtVatCurr_S As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents btnViewPro_B As PinkieControls.ButtonXP
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtNetVND_B As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents btnViewCus_B As PinkieControls.ButtonXP
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtRoute_S As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtTKT_NO_S As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyRoe_S As System.Windows.Forms.TextBox
    Friend WithEvents txtTktType_S As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtFcal_S As System.Windows.Forms.TextBox
    Friend WithEvents txtTKT_NO_B As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtRoute_B As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTktType_B As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboAgents As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtpenaltyCurr_S As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtPaxName_S As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeRoe_S As System.Windows.Forms.TextBox
    Friend WithEvents txtPaxname_B As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtCustName_S As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeCurr_S As System.Windows.Forms.TextBox
    Friend WithEvents txtPenaltyROE_B As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCode_S As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxRoe_S As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxCurr_S As System.Windows.Forms.TextBox
    Friend WithEvents txtPenaltyCurr_B As System.Windows.Forms.TextBox
    Friend WithEvents lblCommS As System.Windows.Forms.Label
    Friend WithEvents txtComm_S As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark_S As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark_B As System.Windows.Forms.TextBox
    Friend WithEvents txtFareCurr_S As System.Windows.Forms.TextBox
    Friend WithEvents txtProCode_S As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCommCust_S As System.Windows.Forms.TextBox
    Friend WithEvents txtVatRoe_S As System.Windows.Forms.TextBox
    Friend WithEvents txtCommCust_B As System.Windows.Forms.TextBox
    Friend WithEvents txtFareRoe_S As System.Windows.Forms.TextBox
    Friend WithEvents txtNetVND_S As System.Windows.Forms.TextBox
    Friend WithEvents txtPenalty_B As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtPenalty_S As System.Windows.Forms.TextBox
    Friend WithEvents dtISSDate_S As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCharge_S As System.Windows.Forms.TextBox
    Friend WithEvents txtProName_S As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCode_B As System.Windows.Forms.TextBox
    Friend WithEvents dtISSDate_B As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTax_S As System.Windows.Forms.TextBox
    Friend WithEvents txtVat_S As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtFare_s As System.Windows.Forms.TextBox
End Class
