Imports System.Resources
Imports PinkieControls
Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtChargeBSR As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeCurr As System.Windows.Forms.TextBox
    Friend WithEvents txtCharge As System.Windows.Forms.TextBox
    Friend WithEvents txtChargeProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxBSR As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxCurr As System.Windows.Forms.TextBox
    Friend WithEvents txtTAX As System.Windows.Forms.TextBox
    Friend WithEvents txtTAXProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtCommAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtCommPercent As System.Windows.Forms.TextBox
    Friend WithEvents txtVAT As System.Windows.Forms.TextBox
    Friend WithEvents txtFareBSR As System.Windows.Forms.TextBox
    Friend WithEvents txtFareCurr As System.Windows.Forms.TextBox
    Friend WithEvents txtTicketNo As System.Windows.Forms.TextBox
    Friend WithEvents txtConJunction As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents txtRoute As System.Windows.Forms.TextBox
    Friend WithEvents txtFare As System.Windows.Forms.TextBox
    Friend WithEvents txtFareBuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtFareProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtVATProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtCommAmountProvider As System.Windows.Forms.TextBox
    Friend WithEvents txtFareBasic As System.Windows.Forms.TextBox
    Friend WithEvents btnRevTicket As PinkieControls.ButtonXP
    Friend WithEvents dtDatePost As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtUserPost As System.Windows.Forms.TextBox
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnSaveTicket As PinkieControls.ButtonXP
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyBSR As System.Windows.Forms.TextBox
    Friend WithEvents txtPenaltyCurr As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
End Class
