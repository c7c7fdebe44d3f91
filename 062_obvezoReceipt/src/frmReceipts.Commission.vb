' Commission lookups and event handlers for the receipt form. Three private functions query SQL
' Server through clsDAL for commission values and fall back to 0 when there is no row or any
' error. The invoice button checks the form's state, then fills an Invoices.frmInvoices from the
' selected receipt and the first payment grid row, and shows it modally. Across the handlers,
' btnGhi.Enabled and btnPost.Enabled act as mode flags for "editing" and "not yet posted". cboType
' decides which invoice options are offered, and Timer1 polls for a ticket face until it is found
' or the elapsed interval passes 5000.
Option Strict Off
Option Explicit On
Imports obvezo.DAL
Imports System.Data.SqlClient
Imports PinkieControls
Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form
#Region "Declaration"

#End Region


#Region "Methods"
    ''' <summary>
    ''' Calls FNC_GET_COMM_CUSTOMER for the issue date and route, and reads the column whose name
    ''' equals PAX_TYPE from the first row. If nothing comes back, it queries again with the
    ''' airports swapped, so a route stored as B to A still matches a request for A to B.
    ''' </summary>
    Private Function GetCommQN_Customer(ByVal ISS_DATE As Date, ByVal BEGIN_AIRPORT As String, ByVal END_AIRPORT As String, ByVal IN_CLASS As String, ByVal PAX_TYPE As String) As Decimal
        Dim strSQL As String = ""
        Dim dsComm As New DataSet
        Dim dsComm1 As New DataSet
        Dim db As New clsDAL("SQLSERVER")
        Try
            strSQL = ""
            strSQL += "declare @Ngay datetime " & vbCrLf
            ' The date is sent as dd/MM/yyyy and converted with style 103 on the server, so day
            ' and month cannot swap because of server or client culture.
            strSQL += "set @Ngay=convert(datetime,'" & ISS_DATE.Date.ToString("dd/MM/yyyy") & "',103)" & vbCrLf
            strSQL += "SELECT * FROM FNC_GET_COMM_CUSTOMER(@Ngay,'" & Replace(BEGIN_AIRPORT, "'", "''") & "','" & Replace(END_AIRPORT, "'", "''") & "','" & Replace(IN_CLASS, "'", "''") & "','" & Replace(PAX_TYPE, "'", "''") & "')"
            dsComm = db.fcnExecQuery(strSQL, "tbl")
            If dsComm.Tables(0).Rows.Count > 0 Then
                Return 0 + dsComm.Tables(0).Rows(0)(PAX_TYPE)
            Else
                strSQL = ""
                strSQL += "declare @Ngay datetime " & vbCrLf
                strSQL += "set @Ngay=convert(datetime,'" & ISS_DATE.Date.ToString("dd/MM/yyyy") & "',103)" & vbCrLf
                ' Same query with END_AIRPORT and BEGIN_AIRPORT reversed.
                strSQL += "SELECT * FROM FNC_GET_COMM_CUSTOMER(@Ngay,'" & Replace(END_AIRPORT, "'", "''") & "','" & Replace(BEGIN_AIRPORT, "'", "''") & "','" & Replace(IN_CLASS, "'", "''") & "','" & Replace(PAX_TYPE, "'", "''") & "')"
                dsComm1 = db.fcnExecQuery(strSQL, "tbl")
                If dsComm1.Tables(0).Rows.Count > 0 Then
                    Return 0 + dsComm1.Tables(0).Rows(0)(PAX_TYPE)
                Else
                    Return 0
                End If
            End If
        Catch ex As Exception
            ' Any failure gives 0, including a bad connection or no column named after PAX_TYPE,
            ' so callers cannot tell "no commission" from an error.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the per-customer international ticket commission for one agent, customer and airline
    ''' as the first column of the first row, or 0 when no row exists or the query fails. The N
    ''' prefix keeps the literals Unicode.
    ''' </summary>
    Private Function GetCommPercent_VeQuocTe_Customer(ByVal AgentCode As String, ByVal CustomerCode As String, ByVal AirlineCode As String) As Decimal
        Dim strSQL As String = ""
        Dim dsComm As New DataSet
        Dim db As New clsDAL("SQLSERVER")
        Try

            strSQL = "SELECT isnull(HoaHongVeQT,0) as Comm FROM tblKH_HoaHongVeQT WHERE AgentCode=N'" & Replace(AgentCode, "'", "''") & "' AND MaKhachHang=N'" & Replace(CustomerCode, "'", "''") & "' AND MaNhaCC=N'" & Replace(AirlineCode, "'", "''") & "'"
            dsComm = db.fcnExecQuery(strSQL, "tbl")
            If dsComm.Tables(0).Rows.Count > 0 Then
                Return dsComm.Tables(0).Rows(0)(0)
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the provider commission rate that is in effect on NgayApDung. TOP 1 with descending
    ''' NgayApDung picks the latest row dated on or before that day. Example: with rows dated the
    ''' 1st and the 15th, a date of the 10th takes the 1st. It returns 0 when no row qualifies.
    ''' </summary>
    Private Function GetCommPercent_VeQuocTe_Provider(ByVal AirlineCode As String, ByVal NgayApDung As Date) As Decimal
        Dim strSQL As String = ""
        Dim dsComm As New DataSet
        Dim db As New clsDAL("SQLSERVER")
        Try
            strSQL = "SELECT top 1 isnull(PTHoaHong,0) as Comm FROM tblKH_HHVeQT_Daily " & _
                        "WHERE " & _
                        "MaNhaCC=N'" & Replace(AirlineCode, "'", "''") & "' AND Convert(Datetime,NgayApDung,103) <=Convert(Datetime,'" & NgayApDung.ToString("dd/MM/yyyy") & "',103) ORDER BY NgayApDung DESC"
            dsComm = db.fcnExecQuery(strSQL, "tbl")
            If dsComm.Tables(0).Rows.Count > 0 Then
                Return dsComm.Tables(0).Rows(0)(0)
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
#End Region

#Region "Event"

    Private Sub btnCreateInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateInvoices.Click
        Dim frmIn As New Invoices.frmInvoices(strUserName, strFunctionCode, strAgentCode)
        Dim i As Integer
        Try
            ' While btnGhi is enabled a receipt is still being edited, so no invoice may be made
            ' from it.
            If btnGhi.Enabled = True Then
                Call clsCommon.uMsgboxInfo("Please, Complete current Receipt process before Find!")
                Exit Sub
            End If
            If btnPost.Enabled = True Then
                Call clsCommon.uMsgboxInfo("Please, Post current Receipt process before Create Invoice!")
                Exit Sub
            End If

            If cboInvOption.Text = "" Then
                Call clsCommon.uMsgboxInfo("Please, Choose Type of Invoices before Create Invoice!")
                Exit Sub
            End If

            ' The Then branch is empty, so the method continues only when every part holds:
            ' receipts exist, one is selected with an active row, the payment grid has more than
            ' one row, and the receipt is posted.
            If fpsReceipt_Sheet1.RowCount > 0 And fpsReceipt_Sheet1.SelectionCount > 0 And fpsReceipt_Sheet1.ActiveRowIndex >= 0 And fpsPayment_Sheet1.RowCount > 1 And btnPost.Enabled = False Then
            Else
                Call clsCommon.uMsgboxInfo("Please, Chose Receipt before Create Invoice!")
                Exit Sub
            End If

            If fpsPayment_Sheet1.RowCount <= 0 Then
                Call clsCommon.uMsgboxInfo("Please, This receipt hasn't been calculated!")
                Exit Sub
            End If
            'check If receipt has been paid
            For i = 0 To fpsTicket_Sheet1.RowCount - 1
                ' Column 0 of each ticket row is checked, and the first ticket already paid stops
                ' the whole invoice.
                If clsReceiptBUS.CheckPayment(fpsTicket_Sheet1.GetText(i, 0)) = True Then
                    Call clsCommon.uMsgboxInfo("This receipt has been paid!")
                    Exit Sub
                End If
            Next

            frmIn.FromReceipt = True
            ' Column 1 of the active receipt row holds the receipt ID. CInt throws on non-numeric
            ' text, and the Catch reports it.
            frmIn.ReceiptID = CInt(fpsReceipt_Sheet1.GetText(fpsReceipt_Sheet1.ActiveRowIndex, 1))
            frmIn.SoCT = "RC" & txtReCeiptNbr.Text
            frmIn.NgayCT = dtIssueDate.Value.Date
            frmIn.MaDT = txtCustomerCode.Text
            frmIn.TenDT = txtCustomerName.Text
            frmIn.DiaChi = txtPayerAdd.Text
            frmIn.DaiDien = txtPayer.Text
            ' The document type depends on the receipt type, the invoice option and the payment
            ' method in row 0. For cash (CSH) or cheque (CHQ), S with option 3 and R use PCI,
            ' while other S options and V use PTU. Other methods use UNC or UNT in the same
            ' pattern. If cboType is none of S, R or V, DienGiai and LoaiCT are left unset.
            If cboType.Text = "S" Then
                If Mid(cboInvOption.Text, 1, 1) = "3" Then
                    frmIn.DienGiai = "Trả tiền hoa hồng cho " & txtCustomerName.Text & " cho Receipt " & txtReCeiptNbr.Text
                    If fpsPayment_Sheet1.GetText(0, 0) = "CSH" Or fpsPayment_Sheet1.GetText(0, 0) = "CHQ" Then
                        frmIn.LoaiCT = "PCI"
                    Else
                        frmIn.LoaiCT = "UNC"
                    End If
                Else
                    frmIn.DienGiai = "Thu tiền bán vé của " & txtCustomerName.Text & " cho Receipt " & txtReCeiptNbr.Text
                    If fpsPayment_Sheet1.GetText(0, 0) = "CSH" Or fpsPayment_Sheet1.GetText(0, 0) = "CHQ" Then
                        frmIn.LoaiCT = "PTU"
                    Else
                        frmIn.LoaiCT = "UNT"
                    End If
                End If
            ElseIf cboType.Text = "R" Then
                frmIn.DienGiai = "Trả tiền hoàn vé cho " & txtCustomerName.Text & " cho Receipt " & txtReCeiptNbr.Text
                If fpsPayment_Sheet1.GetText(0, 0) = "CSH" Or fpsPayment_Sheet1.GetText(0, 0) = "CHQ" Then
                    frmIn.LoaiCT = "PCI"
                Else
                    frmIn.LoaiCT = "UNC"
                End If
            ElseIf cboType.Text = "V" Then
                frmIn.DienGiai = "Thu tiền hủy vé cho " & txtCustomerName.Text & " cho Receipt " & txtReCeiptNbr.Text
                If fpsPayment_Sheet1.GetText(0, 0) = "CSH" Or fpsPayment_Sheet1.GetText(0, 0) = "CHQ" Then
                    frmIn.LoaiCT = "PTU"
                Else
                    frmIn.LoaiCT = "UNT"
                End If
            End If
            ' Payment row 0 supplies the currency (column 1), exchange rate (column 2) and amount
            ' (column 3).
            frmIn.MaTT = fpsPayment_Sheet1.GetText(0, 1)
            frmIn.TyGia = fpsPayment_Sheet1.GetText(0, 2)

            ' Option 1 is the payment amount. Option 2 adds the receipt's total commission
            ' converted by the rate. Option 3 is that converted commission alone. Example: amount
            ' 100, commission 230000, rate 23000 gives 100, 110 and 10.
            If Mid(cboInvOption.Text, 1, 1) = "1" Then
                frmIn.NguyenTe = CDec(fpsPayment_Sheet1.GetText(0, 3)).ToString(NUMBER_FORMAT_STRING)
            ElseIf Mid(cboInvOption.Text, 1, 1) = "2" Then
                frmIn.NguyenTe = (CDec(fpsPayment_Sheet1.GetText(0, 3)) + clsReceiptBUS.GetTotalComm(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1)) / CDec(fpsPayment_Sheet1.GetValue(0, 2))).ToString(NUMBER_FORMAT_STRING)
            ElseIf Mid(cboInvOption.Text, 1, 1) = "3" Then
                frmIn.NguyenTe = (clsReceiptBUS.GetTotalComm(fpsReceipt_Sheet1.GetValue(fpsReceipt_Sheet1.ActiveRowIndex, 1)) / CDec(fpsPayment_Sheet1.GetValue(0, 2))).ToString(NUMBER_FORMAT_STRING)
            End If
            ' ShowDialog blocks until the invoice form closes, so Dispose runs only after the user
            ' is done.
            frmIn.ShowDialog()
            frmIn.Dispose()
        Catch ex As Exception
            Call clsCommon.uError(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reformats the tax when it is numeric. Conversion errors are ignored, so the text stays as
    ''' typed.
    ''' </summary>
    Private Sub txtTaxCustomer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxCustomer.LostFocus
        Try
            If IsNumeric(txtTaxCustomer.Text) = True Then
                txtTaxCustomer.Text = CDbl(txtTaxCustomer.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each tick asks for the face of A_strTicketNo. Count adds Timer1.Interval per tick, so with a
    ''' 500 interval the lookup is tried about eleven times before the message at Count above 5000.
    ''' On success the face goes to txtTicketFace, btnFace is clicked, and the shared strings are
    ''' cleared. Because the increment at the end also runs after a success, Count starts the next
    ''' polling at one interval, not zero.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' The wait cursor is set again on each tick because Cursor.Current only holds until
            ' the UI goes idle.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            A_strFace = clsReceiptBUS.GetTicketFace(A_strTicketNo, cboType.Text)
            If Count <= 5000 Then
                If A_strFace <> "" Then
                    Timer1.Enabled = False
                    Count = 0
                    txtTicketFace.Text = A_strFace
                    btnFace.PerformClick()
                    A_strFace = ""
                    A_strTicketNo = ""
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                End If
            Else
                Timer1.Enabled = False
                Call clsCommon.uMsgboxInfo("TicketNo did not found. Retry again!")
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End If
            Count = Count + Timer1.Interval
        Catch ex As Exception
            Call clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub

    Private Sub btnPrintSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSO.Click
        Call subInSaleOff()
    End Sub
#End Region
    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        Call InitInvoicesType()
    End Sub
    ''' <summary>
    ''' Rebuilds the invoice options for the receipt type and selects the first one.
    ''' btnCreateInvoices_Click reads only the leading digit of the option text, so items must keep
    ''' the "N. text" form.
    ''' </summary>
    Private Sub InitInvoicesType()
        If cboType.Text <> "" Then
            cboInvOption.Items.Clear()
            If cboType.Text = "S" Then
                cboInvOption.Items.Add("1. Net")
                cboInvOption.Items.Add("2. Net + Comm")
                cboInvOption.Items.Add("3. Comm")
            ElseIf cboType.Text = "V" Then
                cboInvOption.Items.Add("1. Net")
            ElseIf cboType.Text = "R" Then
                cboInvOption.Items.Add("1. Net")
                cboInvOption.Items.Add("2. Net + Comm")
            End If
            cboInvOption.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Checked selects print type index 0 and unchecked selects index 1.
    ''' </summary>
    Private Sub chkPrintCommission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintCommission.CheckedChanged
        If chkPrintCommission.Checked = True Then
            cboPrintType.SelectedIndex = 0
        Else
            cboPrintType.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' When a card number is present, the passenger name comes from the frequent-flyer lookup, so
    ''' the box is locked.
    ''' </summary>
    Private Sub txtPassenger_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassenger.GotFocus
        If txtCardNumber.Text.Trim <> "" Then
            txtPassenger.ReadOnly = True
        Else
            txtPassenger.ReadOnly = False
        End If
    End Sub
    ''' <summary>
    ''' Card lookups run only in edit mode. The same check is made for the Enter key, so both paths
    ''' can run the lookup for one entry.
    ''' </summary>
    Private Sub txtCardNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardNumber.LostFocus
        If btnGhi.Enabled = True Then
            Call prcCardNumberProcess()
        End If
    End Sub
    ''' <summary>
    ''' When a card number is entered and tickets can be saved, the code checks the code against the
    ''' selected agent. A known code fills and locks the passenger name, and an unknown one clears
    ''' the card number and unlocks the name.
    ''' </summary>
    Private Sub prcCardNumberProcess()
        Try
            If txtCardNumber.Text.Trim <> "" Then
                If btnSaveTicket.Enabled = True Then
                    If clsReceiptBUS.CheckFFPCode_Exists(cboAgent.SelectedValue, txtCardNumber.Text) = True Then
                        txtPassenger.Text = clsReceiptBUS.GetFFPCustomerName(cboAgent.SelectedValue, txtCardNumber.Text)
                        txtPassenger.ReadOnly = True
                    Else
                        Call clsCommon.uMsgboxInfo("This Card Number does not exists. Please, recheck!")
                        txtCardNumber.Text = ""
                        txtPassenger.ReadOnly = False
                    End If
                End If
            End If
        Catch ex As Exception
            Call clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub
    Private Sub txtCardNumber_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCardNumber.KeyDown
        If e.KeyCode = Keys.Enter And btnGhi.Enabled = True Then
            Call prcCardNumberProcess()
        End If
    End Sub

    ''' <summary>
    ''' In edit mode, a non-negative percent is reformatted and the amount is recalculated as
    ''' percent × fare / 100, for example 5 and 2,000,000 give 100,000. A negative percent changes
    ''' nothing. A non-numeric fare throws inside the Try, leaving the amount as it was.
    ''' </summary>
    Private Sub txtCommPercent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommPercent.LostFocus
        Try
            If btnGhi.Enabled = True Then
                If IsNumeric(txtCommPercent.Text) = True Then
                    If CDec(txtCommPercent.Text) >= 0 Then
                        txtCommPercent.Text = CDbl(txtCommPercent.Text).ToString(NUMBER_FORMAT_STRING)
                        txtCommAmount.Text = (CDbl(txtCommPercent.Text) * CDbl(txtFare.Text) / 100).ToString(NUMBER_FORMAT_STRING)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same reformat-on-leave pattern as the other BBR amount boxes: numeric text is rewritten with
    ''' NUMBER_FORMAT_STRING, and anything else is left alone.
    ''' </summary>
    Private Sub txtTaxBBR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxBBR.LostFocus
        Try
            If IsNumeric(txtTaxBBR.Text) = True Then
                txtTaxBBR.Text = CDbl(txtTaxBBR.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFareBBR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFareBBR.LostFocus
        Try
            If IsNumeric(txtFareBBR.Text) = True Then
                txtFareBBR.Text = CDbl(txtFareBBR.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtChargeBBR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChargeBBR.LostFocus
        Try
            If IsNumeric(txtChargeBBR.Text) = True Then
                txtChargeBBR.Text = CDbl(txtChargeBBR.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPenaltyBBR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyBBR.LostFocus
        Try
            If IsNumeric(txtPenaltyBBR.Text) = True Then
                txtPenaltyBBR.Text = CDbl(txtPenaltyBBR.Text).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFare.TextChanged
    End Sub
End Class
