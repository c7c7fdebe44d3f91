Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPenalty As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyProvider As System.Windows.Forms.TextBox
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents fpsReceipt_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fpsReceipt As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnCalculation As PinkieControls.ButtonXP
    Friend WithEvents txtPassenger As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btnPost As PinkieControls.ButtonXP
    Friend WithEvents btnFace As PinkieControls.ButtonXP
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents fpsPayment As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lblTotalSale As System.Windows.Forms.Label
    Friend WithEvents lblTotalBuy As System.Windows.Forms.Label
    Friend WithEvents lblTotalCustomer As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents fpsPayment_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtPayDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtProviderCode As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderName As System.Windows.Forms.TextBox
    Friend WithEvents btnFindProvider As PinkieControls.ButtonXP
    Friend WithEvents btnAddTicket As PinkieControls.ButtonXP
    Friend WithEvents chkKhachNo As System.Windows.Forms.CheckBox
    Friend WithEvents btnFind As PinkieControls.ButtonXP
    Friend WithEvents btnCreateInvoices As PinkieControls.ButtonXP
    Friend WithEvents lblNetVND As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtTaxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtCommAmountCustomer As System.Windows.Forms.TextBox
    Friend WithEvents lblSaleOff As System.Windows.Forms.Label
    Friend WithEvents btnPrintSO As PinkieControls.ButtonXP
    Friend WithEvents cboInvOption As System.Windows.Forms.ComboBox
    Friend WithEvents chkPrintCommission As System.Windows.Forms.CheckBox
    Friend WithEvents txtCardNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCardNumber As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtFareBBR As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxBBR As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtChargeBBR As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyBBR As System.Windows.Forms.TextBox
    Friend WithEvents chkPrintAll As System.Windows.Forms.CheckBox

End Class
