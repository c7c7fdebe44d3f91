' Handles Enter in the Buy-side text boxes of the main form and refreshes txtNetVND_B with the
' result of NetVNDCalculate. The charge, VAT and penalty currency boxes first call fcnLoadCurrRoe
' with their matching ROE box and the typed currency code, and recalculate only if it returns
' True. The amount and ROE boxes share one handler that recalculates only after fcnCheckNumber
' passes.
Imports obvezo.DAL.SqlHelper
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Strings
Imports Microsoft.Win32
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    Private Sub txtChargeCurr_B_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChargeCurr_B.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' If the lookup returns False, nothing is recalculated and txtNetVND_B keeps its
                ' previous text.
                If fcnLoadCurrRoe(txtChargeRoe_B, txtChargeCurr_B.Text) = True Then
                    Dim intTemp As Decimal = NetVNDCalculate()
                    ' The format groups thousands and always shows at least one integer digit and
                    ' two decimals, so 1234567.5 displays as 1,234,567.50 and 0.5 as 0.50.
                    txtNetVND_B.Text = intTemp.ToString("###,###,###,###,#0.00")
                End If
            End If
        Catch ex As Exception
            ' The handler name is put before the error text so the user can tell which field
            ' failed.
            clsCommon.uMsgboxInfo("txtChargeCurr_B_KeyDown " & ex.Message)
        End Try
    End Sub

    Private Sub txtVATCurr_B_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVATCurr_B.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If fcnLoadCurrRoe(txtVATRoe_B, txtVATCurr_B.Text) = True Then
                    Dim intTemp As Decimal = NetVNDCalculate()
                    txtNetVND_B.Text = intTemp.ToString("###,###,###,###,#0.00")
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtVATCurr_B_KeyDown " & ex.Message)
        End Try
    End Sub

    Private Sub txtPenaltyCurr_B_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPenaltyCurr_B.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If fcnLoadCurrRoe(txtPenaltyROE_B, txtPenaltyCurr_B.Text) = True Then
                    Dim intTemp As Decimal = NetVNDCalculate()
                    txtNetVND_B.Text = intTemp.ToString("###,###,###,###,#0.00")
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtPenaltyCurr_B_KeyDown " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves the amount and ROE boxes. Unlike the currency handlers it loads no ROE,
    ''' so it does not change any ROE box before recalculating.
    ''' </summary>
    Private Sub txtFareRoe_B_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFare_B.KeyDown, txtTAX_B.KeyDown, txtComm_B.KeyDown, txtVAT_B.KeyDown, txtCharge_B.KeyDown, txtPenalty_B.KeyDown, txtFareRoe_B.KeyDown, txtTaxRoe_B.KeyDown, txtVATRoe_B.KeyDown, txtChargeRoe_B.KeyDown, txtPenaltyROE_B.KeyDown, txtCommCust_B.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' If the check returns False, the handler exits without recalculating.
                If fcnCheckNumber() = False Then
                    Exit Sub
                End If
                Dim intTemp As Decimal = NetVNDCalculate()
                txtNetVND_B.Text = intTemp.ToString("###,###,###,###,#0.00")
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
