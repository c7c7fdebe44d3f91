' Parses ticket text pasted into a TextBox and fills the receipt form's route, passenger, fare,
' tax, VAT and charge boxes. PTLenhSaoAbacus scans every line for XS, AAC and AN markers and
' collects route pieces, fare and tax with one currency, and the passenger. GAB_TKTInfomation
' walks the lines in a fixed order: first line, passenger, itinerary lines up to a currency line,
' then fare and tax lines, with two layouts chosen by whether the second line is blank. Both read
' exchange rates for the issue date picker's date and report exceptions through clsCommon.uError
' rather than rethrowing.
Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------------
    Private Sub PTLenhSaoAbacus(ByVal txtControl As System.Windows.Forms.TextBox)
        Dim I As Integer = 0
        Dim Flag As Boolean = False
        Dim Route As String = ""
        Dim StrLine As String
        ' Passenger starts as "0", so when no AN line is found the passenger box shows "0".
        Dim Passenger As String = CStr(0)
        ' Holds the three characters after the second slash of an AAC line and serves as the
        ' currency for both fare and tax.
        Dim str_Tax_Carrier As String = ""
        Dim Fare As Double = 0
        Dim Tax As Double = 0
        '------------------------------------------------------------------------
        Try
            ' XS lines accumulate into Route, while a later AAC or AN line overwrites the values
            ' taken from an earlier one.
            For I = 0 To txtControl.Lines.Length - 1
                StrLine = txtControl.Lines(I)
                If InStr(Mid(StrLine, 1, 3), "XS") > 0 Then
                    If Flag = False Then
                        ' The first XS segment adds three characters from column 20, two from
                        ' column 6 and three from column 23; later segments add only columns 6–7
                        ' and 23–25. With ABC at column 20, XY at 6 and DEF at 23, Route becomes
                        ' ABCXYDEF, and a second line with XY and GHI appends XYGHI.
                        Route = Route & Mid(StrLine, 20, 3) & Mid(StrLine, 6, 2) & Mid(StrLine, 23, 3)
                        Flag = True
                    Else
                        Route = Route & Mid(StrLine, 6, 2) & Mid(StrLine, 23, 3)
                    End If
                End If
                '------------------------------------------------------------------------
                If InStr(Mid(StrLine, 1, 3), "AAC") > 0 Then
                    ' Two slash skips drop everything up to the second slash; when a slash is
                    ' missing InStr gives 0, and Mid from 1 keeps the whole text.
                    StrLine = Mid(StrLine, InStr(StrLine, "/") + 1)
                    StrLine = Mid(StrLine, InStr(StrLine, "/") + 1)
                    str_Tax_Carrier = Mid(StrLine, 1, 3)
                    ' The rest reads as fare, slash, tax, slash. For example "USD 100.00/25.00/"
                    ' after the second slash gives currency USD, fare 100 and tax 25.
                    StrLine = Mid(StrLine, 4)
                    '-----------------------------------------------------------
                    Fare = CDbl(Trim(Mid(StrLine, 1, InStr(StrLine, "/") - 1)))
                    StrLine = Mid(StrLine, InStr(StrLine, "/") + 1)
                    '-----------------------------------------------------------
                    Tax = CDbl(Trim(Mid(StrLine, 1, InStr(StrLine, "/") - 1)))
                End If
                '-----------------------------------------------------------
                If InStr(Mid(StrLine, 1, 3), "AN") > 0 Then
                    ' After the marker and spaces are removed, the first and last characters are
                    ' cut off. For example "AN (DOE/JOHN)" gives "DOE/JOHN".
                    StrLine = Trim(Mid(StrLine, 3))
                    Passenger = Mid(StrLine, 2, StrLine.Length - 2)
                End If
            Next
            txtRoute.Text = Route
            txtPassenger.Text = Passenger
            ' A box is overwritten only when a positive amount was parsed, so a zero or absent
            ' amount leaves its current text.
            If Tax > 0 Then
                txtTAX.Text = Tax.ToString(NUMBER_FORMAT_STRING)
                txtTAXProvider.Text = Tax.ToString(NUMBER_FORMAT_STRING)
                txtTaxCustomer.Text = Tax.ToString(NUMBER_FORMAT_STRING)
                txtTaxCurr.Text = str_Tax_Carrier
                ' Both rates are looked up for the parsed currency on the issue date.
                txtTaxBSR.Text = clsCommon.GetRateOfExchange(txtTaxCurr.Text, dtIssueDate.Value.Date).ToString(NUMBER_FORMAT_STRING)
            End If
            If Fare > 0 Then
                txtFareCurr.Text = str_Tax_Carrier
                txtFare.Text = Fare.ToString(NUMBER_FORMAT_STRING)
                txtFareBuyer.Text = Fare.ToString(NUMBER_FORMAT_STRING)
                txtFareProvider.Text = Fare.ToString(NUMBER_FORMAT_STRING)
                txtFareBSR.Text = clsCommon.GetRateOfExchange(txtFareCurr.Text, dtIssueDate.Value.Date).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            ' A parse or conversion error is reported here, and the boxes are left as they were
            ' before the call, because every box is written only after the loop.
            clsCommon.uError("PTLenhSaoAbacus: " & ex.Message)
        End Try
        '------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------
    Private Sub GAB_TKTInfomation(ByVal txtControl As System.Windows.Forms.TextBox)
        Dim I As Integer
        Dim Fare, Charge, VAT, TAX As Double
        Dim Passenger, Route, TAX_Curr, Curr, StrLine, LineInfo, Flight_No, Flight_Info, Stop_Sell As String
        Dim Ticket_No As String = ""
        '---- Reset Variable --------
        Passenger = ""
        Route = ""
        Stop_Sell = ""
        Flight_Info = ""
        Curr = ""
        Fare = 0
        TAX = 0
        VAT = 0
        Charge = 0
        Flight_No = ""
        '------------------------------------------------------------------------------------------
        Try
            I = 0
            LineInfo = txtControl.Lines(I)
            Ticket_No = CStr(GetNumOnly(LineInfo))
            I = I + 1
            LineInfo = Trim(txtControl.Lines(I))
            If LineInfo = "" Then 'Khi co Group Header
                I = I + 3
                LineInfo = Trim(txtControl.Lines(I))
                Passenger = Trim(Mid(LineInfo, 1, 30))
                I = I + 2
                LineInfo = txtControl.Lines(I)
                ' Itinerary lines are read until Check_Curr accepts the first four trimmed
                ' characters of a line. That line holds the currency and fare.
                While Not (Check_Curr(Trim(Mid(LineInfo, 1, 4))))
                    ' Lines that contain VOID are skipped. The spaced "=  V  O  I  D  =" banner
                    ' does not contain VOID, so it reaches the inner test.
                    If InStr(LineInfo, "VOID") = 0 Then
                        If InStr(LineInfo, "=  V  O  I  D  =") = 0 Then
                            ' Adds the city code that GetCityCode gives for columns 2–19, then the
                            ' first three characters of the trimmed text from column 19.
                            Route = Route & GetCityCode(Trim(Mid(LineInfo, 2, 18))) & Trim(Mid(Trim(Mid(LineInfo, 19)), 1, 3))
                            ' Lines longer than 80 characters use a wider column set: column 35
                            ' for Stop_Sell and column 51 for flight info. Shorter lines use
                            ' columns 28 and 45.
                            If LineInfo.Length > 80 Then
                                Stop_Sell &= Trim(Mid(LineInfo, 35, 2))
                                Flight_Info = Flight_Info & " " & Trim(Mid(LineInfo, 51, 15))
                            Else
                                Stop_Sell &= Mid(LineInfo, 28, 2)
                                Flight_Info = Flight_Info & " " & Trim(Mid(LineInfo, 45, 15))
                            End If
                        Else
                            ' "//" marks a break in the route unless the next line is also void.
                            ' When the banner is the last line, no "//" is added.
                            If I + 1 < txtControl.Lines.Length AndAlso InStr(txtControl.Lines(I + 1), "VOID") = 0 Then Route = Route & GetCityCode(Trim(Mid(LineInfo, 2, 18))) & "//" Else Route &= GetCityCode(Trim(Mid(LineInfo, 2, 18)))
                        End If
                    End If
                    I = I + 1
                    ' If the text ends before a currency line, control jumps to ShowInfo with zero
                    ' amounts and an empty currency.
                    If I = txtControl.Lines.Length Then GoTo ShowInfo
                    LineInfo = txtControl.Lines(I)
                End While
                LineInfo = txtControl.Lines(I)
                If Check_Curr(Trim(Mid(LineInfo, 1, 4))) Then
                    Curr = Trim(Mid(LineInfo, 1, 4))
                End If
                ' A_Tax parses the fare from the currency line after its first three characters.
                Fare = A_Tax(Trim(Mid(LineInfo, 4)))
                LineInfo = txtControl.Lines(I)
                ' Moves forward to the first line that contains AX, PD or UE anywhere in it. In
                ' this layout, reaching the end just leaves the loop.
                While I < CInt(txtControl.Lines.Length)
                    If InStr(LineInfo, "AX") > 0 Or InStr(LineInfo, "PD") > 0 Or InStr(LineInfo, "UE") > 0 Then Exit While
                    I = I + 1
                    If I = txtControl.Lines.Length Then Exit While
                    LineInfo = txtControl.Lines(I)
                End While
                ' Reads the consecutive lines whose first three characters hold UE, AX or YQ. UE
                ' and YQ keep the last value read, and AX values are summed.
                While InStr(Mid(LineInfo, 1, 3), "UE") > 0 Or InStr(Mid(LineInfo, 1, 3), "AX") > 0 Or InStr(Mid(LineInfo, 1, 3), "YQ") > 0
                    If InStr(Mid(LineInfo, 1, 3), "UE") > 0 Then
                        VAT = A_Tax(Trim(Mid(LineInfo, InStr(LineInfo, "UE") + 2)))
                    ElseIf InStr(Mid(LineInfo, 1, 3), "AX") > 0 Then
                        ' In this layout AX lines are added together. In the other layout AX and
                        ' JC lines are added together.
                        TAX += A_Tax(Trim(Mid(LineInfo, InStr(LineInfo, "AX") + 2)))
                    ElseIf InStr(Mid(LineInfo, 1, 3), "YQ") > 0 Then
                        Charge = A_Tax(Trim(Mid(LineInfo, InStr(LineInfo, "YQ") + 2)))
                    End If
                    I = I + 1
                    If I = txtControl.Lines.Length Then Exit While
                    LineInfo = txtControl.Lines(I)
                End While
                ' A tax total above 1000 is labelled VND and a smaller one takes the fare
                ' currency. For example 1500 gives VND and 45 gives Curr.
                If TAX > 1000 Then
                    TAX_Curr = "VND"
                Else
                    TAX_Curr = Curr
                End If
            Else
                LineInfo = txtControl.Lines(I)
                Flight_No = Mid(LineInfo, 66, 7)
                I = I + 4
                LineInfo = txtControl.Lines(I)
                Passenger = Trim(Mid(LineInfo, 1, 20))
                I = I + 2
                LineInfo = txtControl.Lines(I)
                While Not (Check_Curr(Trim(Mid(LineInfo, 1, 4))))
                    If InStr(LineInfo, "VOID") = 0 Then
                        If InStr(LineInfo, "=  V  O  I  D  =") = 0 Then
                            Route = Route & GetCityCode(Trim(Mid(LineInfo, 2, 18))) & Trim(Mid(Trim(Mid(LineInfo, 19)), 1, 3))
                            If LineInfo.Length > 80 Then
                                Stop_Sell &= Trim(Mid(LineInfo, 35, 2))
                                Flight_Info = Flight_Info & " " & Trim(Mid(LineInfo, 51, 15))
                            Else
                                Stop_Sell &= Mid(LineInfo, 28, 2)
                                Flight_Info = Flight_Info & " " & Trim(Mid(LineInfo, 45, 15))
                            End If
                        Else
                            If I + 1 < txtControl.Lines.Length AndAlso InStr(txtControl.Lines(I + 1), "VOID") = 0 Then Route = Route & GetCityCode(Trim(Mid(LineInfo, 2, 18))) & "//" Else Route &= GetCityCode(Trim(Mid(LineInfo, 2, 18)))
                        End If
                    End If
                    I = I + 1
                    If I = txtControl.Lines.Length Then GoTo ShowInfo
                    LineInfo = txtControl.Lines(I)
                End While
                LineInfo = txtControl.Lines(I)
                If Check_Curr(Trim(Mid(LineInfo, 1, 4))) Then
                    Curr = Trim(Mid(LineInfo, 1, 4))
                End If
                Fare = A_Tax(Trim(Mid(LineInfo, 4)))
                LineInfo = txtControl.Lines(I)
                While I < CInt(txtControl.Lines.Length)
                    If InStr(LineInfo, "AX") > 0 Or InStr(LineInfo, "PD") > 0 Or InStr(LineInfo, "UE") > 0 Then Exit While
                    I = I + 1
                    ' Unlike the group layout, running out of lines here jumps straight to
                    ' ShowInfo, so the TAX_Curr choice below is not made.
                    If I = txtControl.Lines.Length Then GoTo ShowInfo
                    LineInfo = txtControl.Lines(I)
                End While
                ' Same as the group layout, but JC lines are also summed into TAX.
                While InStr(Mid(LineInfo, 1, 3), "UE") > 0 Or InStr(Mid(LineInfo, 1, 3), "AX") > 0 Or InStr(Mid(LineInfo, 1, 3), "YQ") Or InStr(Mid(LineInfo, 1, 3), "JC") > 0
                    If InStr(Mid(LineInfo, 1, 3), "UE") > 0 Then
                        VAT = A_Tax(Trim(Mid(LineInfo, InStr(LineInfo, "UE") + 2)))
                    ElseIf InStr(Mid(LineInfo, 1, 3), "AX") > 0 Then
                        TAX += A_Tax(Trim(Mid(LineInfo, InStr(LineInfo, "AX") + 2)))
                    ElseIf InStr(Mid(LineInfo, 1, 3), "JC") > 0 Then
                        TAX += A_Tax(Trim(Mid(LineInfo, InStr(LineInfo, "JC") + 2)))
                    ElseIf InStr(Mid(LineInfo, 1, 3), "YQ") > 0 Then
                        Charge = A_Tax(Trim(Mid(LineInfo, InStr(LineInfo, "YQ") + 2)))
                    End If
                    I = I + 1
                    If I = txtControl.Lines.Length Then GoTo ShowInfo
                    LineInfo = txtControl.Lines(I)
                End While
                If TAX > 1000 Then
                    TAX_Curr = "VND"
                Else
                    TAX_Curr = Curr
                End If
            End If
' Reached after either layout or by an early GoTo. Every parsed value is written raw first and
' then reformatted from the box text.
ShowInfo:
            txtCharge.Text = CStr(Charge)
            txtFare.Text = CStr(Fare)
            txtFareCurr.Text = Curr
            txtRoute.Text = Route
            txtTAX.Text = CStr(TAX)
            txtTaxCurr.Text = TAX_Curr
            txtVAT.Text = CStr(VAT)
            txtFareBasic.Text = Flight_Info.Trim
            txtPassenger.Text = Passenger.Trim
            ' The fare goes through CDec of its own box text and is then copied to the buyer and
            ' provider boxes.
            txtFare.Text = CDec(txtFare.Text).ToString(NUMBER_FORMAT_STRING)
            txtFareBuyer.Text = CDec(txtFare.Text).ToString(NUMBER_FORMAT_STRING)
            txtFareProvider.Text = CDec(txtFare.Text).ToString(NUMBER_FORMAT_STRING)
            txtFareBSR.Text = clsCommon.GetRateOfExchange(txtFareCurr.Text, dtIssueDate.Value.Date).ToString(NUMBER_FORMAT_STRING)

            ' CStr of a Double always yields digits, so the VAT, tax and charge blocks run even
            ' for zero amounts.
            If Not txtVAT.Text = "" Then
                txtVAT.Text = CDec(txtVAT.Text).ToString(NUMBER_FORMAT_STRING)
                txtVATProvider.Text = txtVAT.Text
            End If
            If Not txtTAX.Text = "" Then
                txtTAX.Text = CDec(txtTAX.Text).ToString(NUMBER_FORMAT_STRING)
                txtTAXProvider.Text = txtTAX.Text
                txtTaxCustomer.Text = txtTAX.Text
                txtTaxBSR.Text = clsCommon.GetRateOfExchange(txtTaxCurr.Text, dtIssueDate.Value.Date).ToString(NUMBER_FORMAT_STRING)
            End If
            If Not txtCharge.Text = "" Then
                txtCharge.Text = CDec(txtCharge.Text).ToString(NUMBER_FORMAT_STRING)
                txtChargeProvider.Text = txtCharge.Text
                ' The charge rate uses txtChargeCurr, which this method does not set, so the
                ' currency already in that box is used.
                txtChargeBSR.Text = clsCommon.GetRateOfExchange(txtChargeCurr.Text, dtIssueDate.Value.Date).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            ' Exceptions, for example from text with fewer lines than the fixed offsets expect,
            ' are reported here. Boxes written before the failure keep their new text.
            clsCommon.uError("GAB_TKTInfomation: " & ex.Message)
        End Try
    End Sub
End Class
