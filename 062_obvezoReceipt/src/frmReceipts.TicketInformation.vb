' Fills the receipt form's passenger, route, fare, tax, surcharge and fare-basis boxes from a
' ticket-face text. GAB_TicketInformation reads a fixed-position layout, and
' OTHER_TicketInformation walks lines down to a FARE row. Both write straight into the form's
' controls and price amounts with clsCommon.GetRateOfExchange at dtIssueDate.Value, so the picker
' must hold the right date before the rates are read. GetCityCode turns coupon city names into
' codes from tblRC_cities. Each parser catches its own errors and reports them through
' clsCommon.uError, leaving any boxes it already filled in place.
Imports obvezo.CustomerViewer.clsCustomer
Imports obvezo.Receipt.frmMTCN
Imports obvezo.CurrenciesView.frmCurrenciesView
Imports obvezo.Invoices.frmRecordViewAll


Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form

#Region " GAB_TicketInfomation() "
    ''' <summary>
    ''' Reads the ticket face as a fixed grid, taking each field with CutText at a set row, start
    ''' column and width, so a shift in the layout moves every field. Row 13 holds the fare, rows
    ''' 15–17 three tax boxes and rows 8–11 the coupons. Results go into the form's boxes rather
    ''' than being returned. Boxes whose amount comes out zero are not cleared, so text from an
    ''' earlier ticket can remain in them.
    ''' </summary>
    Private Sub GAB_TicketInformation(ByVal strTicketFace As String)
        Try
            Dim strCurr, strTaxCurr As String
            Dim FareLocal, TaxLocal, SurchargeLocal, SurchargeAX, SurchargeYQ As Double
            Dim strSegment() As String
            Dim strFareBasic As String
            Dim sTICKETNO As String = ""
            Dim sFDATE As String = ""
            Dim sEXPDATE As String = ""
            SurchargeAX = 0
            SurchargeYQ = 0
            strFareBasic = ""

            Dim i As Short
            Dim strSenddata As String
            Dim strIssueDate As String
            Dim strFareBasic_Goc As String
            strFareBasic_Goc = ""
            strSenddata = strTicketFace

            ' The issue date is set before anything else because every exchange-rate lookup below
            ' uses dtIssueDate.Value; when this field is blank the picker keeps its previous date.
            strIssueDate = CutText(strSenddata, 2, 66, 7)
            If strIssueDate.Trim <> "" Then
                dtIssueDate.Value = clsReceiptBUS.StringToDate(strIssueDate, clsReceiptBUS.E_DATE_TYPE.DDMMMYYYY_T)
            End If

            ' The passenger name comes from the first 30 columns of row 6.
            txtPassenger.Text = CutText(strSenddata, 6, 1, 30)

            ' The row 13 currency code is reused below for the tax and charge boxes as well as the
            ' fare.
            strCurr = CutText(strSenddata, 13, 1, 3)

            'Currency, Fare 
            FareLocal = GetNumOnly(CutText(strSenddata, 13, 4, 8))
            ' Each tax box is classified by the code in its first three columns. UE adds to
            ' SurchargeLocal, AX sets SurchargeAX, YQ sets SurchargeYQ and also adds to TaxLocal,
            ' and any other code adds to TaxLocal. InStr matches the code anywhere within those
            ' three characters.
            If InStr(CutText(strSenddata, 15, 1, 3), "UE") > 0 Then
                SurchargeLocal += GetNumOnly(CutText(strSenddata, 15, 4, 8))
            ElseIf InStr(CutText(strSenddata, 15, 1, 3), "AX") > 0 Then
                ' AX is assigned rather than added, so when two boxes carry AX only the later one
                ' is kept.
                SurchargeAX = GetNumOnly(CutText(strSenddata, 15, 4, 8))
            ElseIf InStr(CutText(strSenddata, 15, 1, 3), "YQ") > 0 Then
                SurchargeYQ = GetNumOnly(CutText(strSenddata, 15, 4, 8))
                ' YQ lands in both SurchargeYQ, shown as the charge, and TaxLocal, which feeds the
                ' tax box. For boxes YQ 200, AX 50 and another code 100, TaxLocal is 300, the tax
                ' box shows 350 and the charge box 200.
                TaxLocal += SurchargeYQ
            Else
                TaxLocal += GetNumOnly(CutText(strSenddata, 15, 4, 8))
            End If
            ' Row 16 goes through the same four-way classification as row 15.
            If InStr(CutText(strSenddata, 16, 1, 3), "UE") > 0 Then
                SurchargeLocal += GetNumOnly(CutText(strSenddata, 16, 4, 8))
            ElseIf InStr(CutText(strSenddata, 16, 1, 3), "AX") > 0 Then
                SurchargeAX = GetNumOnly(CutText(strSenddata, 16, 4, 8))
            ElseIf InStr(CutText(strSenddata, 16, 1, 3), "YQ") > 0 Then
                SurchargeYQ = GetNumOnly(CutText(strSenddata, 16, 4, 8))
                TaxLocal += SurchargeYQ
            Else
                TaxLocal += GetNumOnly(CutText(strSenddata, 16, 4, 8))
            End If
            If InStr(CutText(strSenddata, 17, 1, 3), "UE") > 0 Then
                SurchargeLocal += GetNumOnly(CutText(strSenddata, 17, 4, 8))
            ElseIf InStr(CutText(strSenddata, 17, 1, 3), "AX") > 0 Then
                SurchargeAX = GetNumOnly(CutText(strSenddata, 17, 4, 8))
            ElseIf InStr(CutText(strSenddata, 17, 1, 3), "YQ") > 0 Then
                SurchargeYQ = GetNumOnly(CutText(strSenddata, 17, 4, 8))
                TaxLocal += SurchargeYQ
            Else
                TaxLocal += GetNumOnly(CutText(strSenddata, 17, 4, 8))
            End If
            If TaxLocal > 1000 Then
                strTaxCurr = "VND"
            Else
                strTaxCurr = Trim(strCurr)
            End If
            Dim Sub_EndorseRestriction As String = ""
            Dim Sub_Payment As String = ""
            ' Each coupon row 8–11 adds to the route, endorsement, ticket-marker and fare-basis
            ' strings. A row containing the spaced =  V  O  I  D  = banner is treated as void. A
            ' non-void row contributes the city code for columns 3–19 plus columns 20–22, and its
            ' fare basis from columns 45–59 followed by " + ".
            If InStr(CutText(strSenddata, 8, 1, 72), "=  V  O  I  D  =") = 0 Then
                If sEXPDATE = "" Then sEXPDATE = CutText(strSenddata, 11, 45, 15)
                Sub_Payment = Sub_Payment & GetCityCode(CutText(strSenddata, 8, 3, 17)) & CutText(strSenddata, 8, 20, 3)
                Sub_EndorseRestriction = Sub_EndorseRestriction & CutText(strSenddata, 8, 29, 1)
                sTICKETNO = sTICKETNO & "F"
                strFareBasic = strFareBasic & CutText(strSenddata, 8, 45, 15) & " + "
                ' strFareBasic_Goc is overwritten by every later non-void coupon, so it ends as
                ' the fare basis of the last non-void row among 8–11.
                strFareBasic_Goc = CutText(strSenddata, 8, 45, 15)
            Else
                ' A void coupon still adds its city code, followed by // unless the city text
                ' itself contains VOID. It also leaves an empty " + " slot in the fare basis,
                ' which the split below drops.
                Sub_Payment += GetCityCode(CutText(strSenddata, 8, 3, 17)) & IIf(InStr(CutText(strSenddata, 8, 3, 17), "VOID") = 0, "//", "")
                Sub_EndorseRestriction += "+"
                sTICKETNO += "V"
                strFareBasic += " + "
            End If
            If InStr(CutText(strSenddata, 9, 1, 72), "=  V  O  I  D  =") = 0 Then
                sFDATE = IIf(sFDATE = "", CutText(strSenddata, 9, 20, 3) & CutText(strSenddata, 9, 24, 4), sFDATE)
                Sub_Payment += GetCityCode(CutText(strSenddata, 9, 3, 17)) & CutText(strSenddata, 9, 20, 3)
                sEXPDATE = CutText(strSenddata, 11, 45, 15)
                Sub_EndorseRestriction += CutText(strSenddata, 9, 29, 1)
                sTICKETNO += "F"
                strFareBasic += CutText(strSenddata, 9, 45, 15) & " + "
                strFareBasic_Goc = CutText(strSenddata, 9, 45, 15)
            Else
                Sub_Payment += GetCityCode(CutText(strSenddata, 9, 3, 17)) & IIf(InStr(CutText(strSenddata, 9, 3, 17), "VOID") = 0, "//", "")
                Sub_EndorseRestriction += "+"
                sTICKETNO += "V"
                strFareBasic += " + "
            End If
            If InStr(CutText(strSenddata, 10, 1, 72), "=  V  O  I  D  =") = 0 Then
                sFDATE = IIf(sFDATE = "", CutText(strSenddata, 10, 20, 3) & CutText(strSenddata, 10, 24, 4), sFDATE)
                Sub_Payment += GetCityCode(CutText(strSenddata, 10, 3, 17)) & CutText(strSenddata, 10, 20, 3)
                sEXPDATE = CutText(strSenddata, 11, 45, 15)
                Sub_EndorseRestriction += CutText(strSenddata, 10, 29, 1)
                sTICKETNO += "F"
                strFareBasic += CutText(strSenddata, 10, 45, 15) & " + "
                strFareBasic_Goc = CutText(strSenddata, 10, 45, 15)
            Else
                Sub_Payment += GetCityCode(CutText(strSenddata, 10, 3, 17)) & IIf(InStr(CutText(strSenddata, 10, 3, 17), "VOID") = 0, "//", "")
                Sub_EndorseRestriction += "+"
                sTICKETNO += "V"
                strFareBasic += " + "
            End If
            If InStr(CutText(strSenddata, 11, 1, 72), "=  V  O  I  D  =") = 0 Then
                sFDATE = IIf(sFDATE = "", CutText(strSenddata, 11, 20, 3) & CutText(strSenddata, 11, 24, 4), sFDATE)
                Sub_Payment += GetCityCode(CutText(strSenddata, 11, 3, 17)) & CutText(strSenddata, 11, 20, 3)
                sEXPDATE = CutText(strSenddata, 11, 45, 15)
                Sub_EndorseRestriction += CutText(strSenddata, 11, 29, 1)
                sTICKETNO += "F"
                strFareBasic += CutText(strSenddata, 11, 45, 15) & " + "
                strFareBasic_Goc = CutText(strSenddata, 11, 45, 15)
            Else
                ' Unlike rows 8–10, a void row 11 adds only its city code, with no // marker.
                Sub_Payment += GetCityCode(CutText(strSenddata, 11, 3, 17))
                Sub_EndorseRestriction += "+"
                sTICKETNO += "V"
                strFareBasic += " + "
            End If
            ' Unless row 12 contains VOID, the route built from rows 8–11 is discarded and
            ' replaced by row 10's city code and columns 20–22 alone. The full multi-row route
            ' reaches txtRoute only when row 12 contains VOID.
            If InStr(CutText(strSenddata, 12, 1, 72), "VOID") = 0 Then
                Sub_Payment = GetCityCode(CutText(strSenddata, 10, 3, 17)) & CutText(strSenddata, 10, 20, 3)
            End If
            If Sub_Payment.Length > 0 Then
            End If
            txtRoute.Text = Sub_Payment

            ' The same fare amount fills both the fare and the buyer-fare boxes.
            txtFare.Text = FareLocal.ToString(NUMBER_FORMAT_STRING)
            txtFareBuyer.Text = FareLocal.ToString(NUMBER_FORMAT_STRING)
            txtFareCurr.Text = Trim(strCurr)
            ' The rate is looked up for the fare currency at the issue date set above; the tax and
            ' charge rates below repeat this lookup because all three use strCurr.
            txtFareBSR.Text = clsCommon.GetRateOfExchange(strCurr, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)

            ' The UE sum goes to the VAT box only when positive; otherwise the box keeps whatever
            ' text it already had.
            If SurchargeLocal > 0 Then
                'Lệ phí phụ thu Gab
                txtVAT.Text = SurchargeLocal.ToString(NUMBER_FORMAT_STRING)
            End If

            ' The tax box shows TaxLocal plus the AX amount in the fare currency, and is filled
            ' only when that total is positive.
            If SurchargeAX + TaxLocal > 0 Then
                txtTaxCurr.Text = Trim(strCurr)
                txtTaxBSR.Text = clsCommon.GetRateOfExchange(strCurr, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
                txtTAX.Text = (SurchargeAX + TaxLocal).ToString(NUMBER_FORMAT_STRING)
            End If

            ' The charge box and its currency and rate are filled only when a YQ box gave a
            ' positive amount.
            If SurchargeYQ > 0 Then
                txtCharge.Text = SurchargeYQ.ToString(NUMBER_FORMAT_STRING)
                txtChargeCurr.Text = Trim(strCurr)
                txtChargeBSR.Text = clsCommon.GetRateOfExchange(strCurr, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If

            ' Xu ly truong FareBasis
            txtFareBasic.Text = ""
            ' The fare basis is rebuilt by splitting on + and joining the non-blank pieces, which
            ' drops the empty slots left by void coupons. Pieces keep their surrounding spaces. If
            ' CutText returns YOW for row 8 and MOW for row 10, and rows 9 and 11 are void,
            ' strFareBasic is "YOW +  + MOW +  + " and the box ends as "YOW + MOW ".
            strSegment = strFareBasic.Split("+")
            For i = 0 To strSegment.Length() - 1
                If Trim(strSegment(i)) <> "" Then
                    If txtFareBasic.Text.Trim = "" Then
                        txtFareBasic.Text = strSegment(i)
                    Else
                        txtFareBasic.Text &= "+" & strSegment(i)
                    End If
                End If
            Next


            ' Xu ly tra duong bay
            If strFareBasic_Goc Like "* IN*" Then
                GoTo none_route
            End If

            If strFareBasic_Goc Like "* CH*" Then
                GoTo none_route
            End If

            If strFareBasic_Goc Like "* CG00" Then
                GoTo none_route
            End If

            If strFareBasic_Goc Like "* ID*" Then
                GoTo none_route
            End If

none_route:

        Catch ex As Exception
            ' Any exception from parsing or a lookup stops the method here and is reported with
            ' its name; boxes filled before the failure keep their new text.
            clsCommon.uError("GAB_TicketInfo: " & ex.Message)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Maps a city name to its code by an exact CITY_NAME match in tblRC_cities and returns the
    ''' first row's code. An unknown city yields three spaces, the same width as a code. On a query
    ''' error the message is reported and the function falls through, returning Nothing, which the
    ''' callers' &amp; concatenation treats as an empty string.
    ''' </summary>
    Private Function GetCityCode(ByVal strCityName As String) As String
        Dim obDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            ' Single quotes are doubled before the name goes into the N'...' literal, so a name
            ' containing an apostrophe still forms a valid query.
            Dim strSql As String = "Select code from tblRC_cities Where CITY_NAME=N'" & Replace(strCityName, "'", "''") & "'"
            ds = obDAL.fcnExecQuery(strSql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0).Item(0).ToString
            Else
                Return "   "
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        Finally
            obDAL = Nothing
            ds = Nothing
        End Try
    End Function
#Region " Check City Code "
    ''' <summary>
    ''' Returns True only when the trimmed code exists in tblRC_cities. Both a missing row and a
    ''' query error yield False, so an error reads the same as an unknown code.
    ''' </summary>
    Private Function CheckCityCode(ByVal strCityCode As String) As Boolean
        Dim obDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSql As String = "Select code from tblRC_cities Where Code=N'" & Replace(strCityCode.Trim, "'", "''") & "'"
            ds = obDAL.fcnExecQuery(strSql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
            Return False
        Finally
            obDAL = Nothing
            ds = Nothing
        End Try
    End Function
#End Region

#Region " Other_TicketInfomation() "
    ''' <summary>
    ''' Parses a ticket face whose route rows run from row 1 down to the first row with FARE in
    ''' columns 1–4, followed by one tax row and then fare-basis text. It reads the strTicketFace
    ''' argument through CutText and also reads txtTicketFace.Lines directly, so the text box must
    ''' hold the same text. Lines is indexed with A - 1 because it is zero-based while row numbers
    ''' start at 1. The method does not set dtIssueDate, so rates use whatever date the picker
    ''' already holds.
    ''' </summary>
    Private Sub OTHER_TicketInformation(ByVal strTicketFace As String)
        Try
            Dim Surcharge, SurchargeAX As Double
            Dim Location As Integer
            Dim A As Long
            Dim strTempLine1 As String
            Dim TotalTax_result As Double = 0
            Dim intPos As Integer = 1
            SurchargeAX = 0
            Surcharge = 0

            Dim strSenddata As String
            Dim strFareLine As String
            Dim strTempstring As String
            strTempstring = ""

            A = 1
            Dim TotalTaxLine As Double
            Surcharge = 0
            TotalTaxLine = 0
            strSenddata = strTicketFace
            ' The route starts with columns 1–4 of row 1, and each later row appends to it.
            strTempstring &= CutText(strSenddata, 1, 1, 4)
            A = A + 1
            ' If no row has FARE in columns 1–4, A runs past the last line, txtTicketFace.Lines(A
            ' - 1) goes out of range, and the exception goes to the Catch.
            While InStr(CutText(strSenddata, A, 1, 4), "FARE") = 0
                strTempLine1 = Trim(Mid(txtTicketFace.Lines(A - 1), 5))
                ' Rows carrying the spaced S U R F A C E marker add // in place of a word.
                If InStr(strTempLine1, "S U R F A C E") = 0 Then
                    strTempLine1 = Trim(strTempLine1)
                    intPos = 1
                    ' Copies the first word of the text from column 5 on, stopping at the first
                    ' space or at the end of the line.
                    While intPos <= Len(strTempLine1) AndAlso InStr(Mid(strTempLine1, intPos, 1), " ") = 0
                        strTempstring &= Mid(strTempLine1, intPos, 1)
                        intPos = intPos + 1
                    End While
                    ' A non-blank first column adds an X/ marker before the row's columns 2–5.
                    If CutText(strSenddata, A, 1, 1) <> "" Then
                        strTempstring &= "X/"
                    End If
                    strTempstring &= CutText(strSenddata, A, 2, 4)
                Else
                    If CutText(strSenddata, A, 1, 1) <> "" Then
                        strTempstring &= "X/"
                    End If
                    strTempstring &= "//"
                    strTempstring &= CutText(strSenddata, A, 2, 4)
                End If
                A = A + 1
            End While
            txtRoute.Text = strTempstring
            'End Route
            strFareLine = txtTicketFace.Lines(A - 1)
            txtFare.Text = CDbl(GetNumOnly(Mid(strFareLine, 9))).ToString(NUMBER_FORMAT_STRING)
            txtFareBuyer.Text = CDbl(GetNumOnly(Mid(strFareLine, 9))).ToString(NUMBER_FORMAT_STRING)
            txtFareProvider.Text = CDbl(GetNumOnly(Mid(strFareLine, 9))).ToString(NUMBER_FORMAT_STRING)
            txtFareCurr.Text = CutText(strSenddata, A, 7, 3)
            txtFareBSR.Text = clsCommon.GetRateOfExchange(txtFareCurr.Text, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)

            Dim strTaxLine1 As String

            ' The tax row is the one directly after FARE; its currency is in columns 7–9 and its
            ' entries start at column 10.
            A = A + 1
            Dim r As Long
            r = A
            txtTaxCurr.Text = CutText(strSenddata, r, 7, 3)
            strTaxLine1 = Trim(Mid(txtTicketFace.Lines(r - 1), 10))

            ' The tax row is handled in eight branches: with or without XT, crossed with whether
            ' UE, YQ, both or neither appear. Each branch adds TachSo's amount for every entry to
            ' TotalTaxLine and moves to the next entry past the position Vitri returns. The two
            ' characters just after that position decide whether the amount also goes to Surcharge
            ' (UE) or SurchargeAX (YQ).
            If InStr(strTaxLine1, "XT") = 0 Then
                If InStr(strTaxLine1, "UE") = 0 And InStr(strTaxLine1, "YQ") = 0 Then
                    TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    ' With neither UE nor YQ present, the next entry is taken 7 characters past
                    ' Vitri's position; the branches that test codes step 8.
                    While Len(Trim(Mid(strTaxLine1, Location + 7))) > 0
                        strTaxLine1 = Trim(Mid(strTaxLine1, Location + 7))
                        TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                        Location = Vitri(strTaxLine1)
                    End While
                ElseIf InStr(strTaxLine1, "UE") > 0 And InStr(strTaxLine1, "YQ") = 0 Then
                    TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    If (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                        Surcharge = Surcharge + TachSo(strTaxLine1)
                    End If
                    While Len(Trim(Mid(strTaxLine1, Location + 8))) > 0
                        strTaxLine1 = Trim(Mid(strTaxLine1, Location + 8))
                        TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                        Location = Vitri(strTaxLine1)
                        If (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                            Surcharge = Surcharge + TachSo(strTaxLine1)
                        End If
                    End While
                ElseIf InStr(strTaxLine1, "UE") = 0 And InStr(strTaxLine1, "YQ") > 0 Then
                    TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                        SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                    End If
                    While Len(Trim(Mid(strTaxLine1, Location + 8))) > 0
                        strTaxLine1 = Trim(Mid(strTaxLine1, Location + 8))
                        TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                        Location = Vitri(strTaxLine1)
                        If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                            SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                        End If
                    End While
                ElseIf InStr(strTaxLine1, "UE") > 0 And InStr(strTaxLine1, "YQ") > 0 Then
                    ' When both UE and YQ are on the line, each YQ and each UE entry is added
                    ' to its own surcharge.
                    TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                        SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                    ElseIf (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                        Surcharge = Surcharge + TachSo(strTaxLine1)
                    End If
                    While Len(Trim(Mid(strTaxLine1, Location + 8))) > 0
                        strTaxLine1 = Trim(Mid(strTaxLine1, Location + 8))
                        TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                        Location = Vitri(strTaxLine1)
                        If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                            SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                        ElseIf (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                            Surcharge = Surcharge + TachSo(strTaxLine1)
                        End If
                    End While
                End If
            Else
                ' With XT present, the row is first summed under the same four cases. The XT
                ' breakdown row is then read to pick out further UE and YQ amounts.
                If InStr(strTaxLine1, "UE") = 0 And InStr(strTaxLine1, "YQ") = 0 Then
                    TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    While Len(Trim(Mid(strTaxLine1, Location + 7))) > 0
                        strTaxLine1 = Trim(Mid(strTaxLine1, Location + 7))
                        TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                        Location = Vitri(strTaxLine1)
                    End While
                ElseIf InStr(strTaxLine1, "UE") > 0 And InStr(strTaxLine1, "YQ") = 0 Then
                    TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    If (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                        Surcharge = Surcharge + TachSo(strTaxLine1)
                    End If
                    While Len(Trim(Mid(strTaxLine1, Location + 8))) > 0
                        strTaxLine1 = Trim(Mid(strTaxLine1, Location + 8))
                        TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                        Location = Vitri(strTaxLine1)
                        If (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                            Surcharge = Surcharge + TachSo(strTaxLine1)
                        End If
                    End While
                ElseIf InStr(strTaxLine1, "UE") = 0 And InStr(strTaxLine1, "YQ") > 0 Then
                    TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                        SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                    End If
                    While Len(Trim(Mid(strTaxLine1, Location + 8))) > 0
                        strTaxLine1 = Trim(Mid(strTaxLine1, Location + 8))
                        TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                        Location = Vitri(strTaxLine1)
                        If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                            SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                        End If
                    End While
                ElseIf InStr(strTaxLine1, "UE") > 0 And InStr(strTaxLine1, "YQ") > 0 Then
                    TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                        SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                    ElseIf (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                        Surcharge = Surcharge + TachSo(strTaxLine1)
                    End If
                    While Len(Trim(Mid(strTaxLine1, Location + 8))) > 0
                        strTaxLine1 = Trim(Mid(strTaxLine1, Location + 8))
                        TotalTaxLine = TotalTaxLine + TachSo(strTaxLine1)
                        Location = Vitri(strTaxLine1)
                        If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                            SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                        ElseIf (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                            Surcharge = Surcharge + TachSo(strTaxLine1)
                        End If
                    End While
                End If
                ' Finds the first row, counting from row 1, whose columns 1–3 contain XT. Amounts
                ' on that row are added only to the surcharges, never to TotalTaxLine.
                r = 1
                While InStr(CutText(strSenddata, r, 1, 3), "XT") = 0
                    r = r + 1
                End While
                ' The XT row is read from txtTicketFace.Lines and passed through CutKyTu before
                ' its first entry is classified.
                strTaxLine1 = txtTicketFace.Lines(r - 1)
                strTaxLine1 = CutKyTu(strTaxLine1)
                Location = Vitri(strTaxLine1)
                If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                    SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                ElseIf (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                    Surcharge = Surcharge + TachSo(strTaxLine1)
                End If
                ' Each pass cuts the text just past Vitri's position and runs CutKyTu again; the
                ' loop ends when nothing is left.
                While Len(strTaxLine1) > 0
                    strTaxLine1 = Trim(Mid(strTaxLine1, Location + 1))
                    strTaxLine1 = CutKyTu(strTaxLine1)
                    Location = Vitri(strTaxLine1)
                    If (InStr(Mid(strTaxLine1, Location + 1, 2), "YQ") > 0) Then
                        SurchargeAX = SurchargeAX + TachSo(strTaxLine1)
                    ElseIf (InStr(Mid(strTaxLine1, Location + 1, 2), "UE") > 0) Then
                        Surcharge = Surcharge + TachSo(strTaxLine1)
                    End If
                End While
            End If
            ' YQ amounts are shown as the charge, copied to the provider box and priced in the
            ' fare currency.
            If SurchargeAX > 0 Then
                'Lệ phí phụ thu PI GAB
                txtCharge.Text = SurchargeAX.ToString(NUMBER_FORMAT_STRING)
                txtChargeProvider.Text = txtCharge.Text
                txtChargeCurr.Text = txtFareCurr.Text
                txtChargeBSR.Text = clsCommon.GetRateOfExchange(txtChargeCurr.Text, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If

            ' UE amounts go to the VAT box and its provider copy.
            If Surcharge > 0 Then
                'Lệ phí phụ thu GAB
                txtVAT.Text = Surcharge.ToString(NUMBER_FORMAT_STRING)
                txtVATProvider.Text = txtVAT.Text
            End If

            ' The tax box gets the tax-row total less both surcharges. If the tax row yields 100
            ' and 50 and the XT row yields YQ 30 and UE 20, TotalTaxLine is 150, SurchargeAX 30
            ' and Surcharge 20, so the tax box shows 100. A result of zero or less leaves all tax
            ' boxes unchanged.
            TotalTax_result = TotalTaxLine - (Surcharge + SurchargeAX)
            If TotalTax_result > 0 Then
                txtTAX.Text = TotalTax_result.ToString(NUMBER_FORMAT_STRING)
                txtTAXProvider.Text = txtTAX.Text
                txtTaxCustomer.Text = txtTAX.Text
                ' The tax currency read from the tax row is replaced here by the fare currency,
                ' but only when a positive tax is shown.
                txtTaxCurr.Text = txtFareCurr.Text
                txtTaxBSR.Text = clsCommon.GetRateOfExchange(txtTaxCurr.Text, dtIssueDate.Value).ToString(NUMBER_FORMAT_STRING)
            End If



            Dim StringBasic As String
            A = A + 1
            StringBasic = txtTicketFace.Lines(A - 1)
            ' When ADT appears anywhere in the argument, the first line of txtTicketFace
            ' containing ADT gives the fare basis from column 8 on. If the argument holds ADT but
            ' the text box does not, the search runs past the last line and the Catch reports it.
            If InStr(strSenddata, "ADT") > 0 Then
                r = 1
                While InStr(txtTicketFace.Lines(r - 1), "ADT") = 0
                    r = r + 1
                End While
                txtFareBasic.Text = Mid(txtTicketFace.Lines(r - 1), 8)
            End If
        Catch ex As Exception
            ' Errors are reported with the method name; boxes set before the failure stay filled.
            clsCommon.uError("Other_TicketInfo: " & ex.Message)
        End Try
    End Sub
#End Region

End Class
