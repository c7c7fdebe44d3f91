' Reads a pasted airline ticket text into the receipt form's passenger, route, fare, tax and
' charge boxes, then works out provider and customer commissions from the parsed route.
' phantich_SAOTKT walks the text box line by line. It uses A_Tax to read a line's leading number
' and A_Num to read the number just before a "YQ". It writes the route as 5-character chunks into
' txtRoute. GetComm and GetComm_Customer split txtRoute back into those chunks and ask CheckQT
' whether any airport lies outside VN. They then either apply a percentage to the fare or add up
' per-leg amounts, which for the provider come from GetCommQN. Both commission routines read
' txtRoute, txtFareBasic and the fare boxes, so they depend on those boxes being filled first,
' either by the parse or by hand.
#Region "Imports"
Imports obvezo.DAL
Imports obvezo.CustomerViewer
Imports obvezo.CurrenciesView
Imports obvezo.Invoices.clsInvoices
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
#End Region

Partial Public Class frmReceipts
    Inherits System.Windows.Forms.Form
#Region "Private functions"
    ''' <summary>
    ''' Parses the ticket text in txt and fills the form. Lines from index 2 whose leading number is
    ''' above 1 are passenger lines, for example "1.1NAME". Segment lines have a leading number in
    ''' (0,1] or above. The fare line sits two lines below the segments, and tax lines follow it.
    ''' Any exception is shown in a message box, and the form keeps whatever boxes were already set.
    ''' </summary>
    Private Sub phantich_SAOTKT(ByRef txt As TextBox)
        ' so_nguoi starts as a person count but is reused as the line cursor for everything after
        ' the passenger block.
        Dim so_nguoi As Integer = 0, stt_dong As Integer, stt_dong_pax As Integer
        Dim route As Double, tax As Double
        Dim linepax As String = ""
        Dim dongfare As String = ""
        Dim conghem_tiem_ticketnumber As String = ""
        Dim dongtmp As String = ""
        Dim currency As String = ""
        Dim ten As String = ""
        Dim Tong_Phi As Double = 0
        Dim gia_ve As String = Nothing
        Try
            If InStr(txt.Text.ToUpper, "**W") > 0 Then
                ' Character offset built from the lengths of the first two lines. It is extended
                ' below by the length of the joined passenger text and used as the start of the
                ' cut.
                stt_dong_pax = txt.Lines(0).Length + txt.Lines(1).Length + 1
                stt_dong = 2
                dongfare = txt.Lines(stt_dong)
                Do While A_Tax(Trim(dongfare)) > 1
                    conghem_tiem_ticketnumber &= dongfare
                    stt_dong += 1
                    ' Stops the loop at the last line so that txt.Lines is never indexed past its
                    ' end.
                    If stt_dong = txt.Lines.LongLength Then Exit Do
                    dongfare = txt.Lines(stt_dong)
                Loop
                stt_dong_pax += conghem_tiem_ticketnumber.Length + so_nguoi
                ' Removes a block of characters ending near the "**W" marker from the text box
                ' itself. Later txt.Lines reads see the shortened text, while so_nguoi is the line
                ' index counted before the cut.
                txt.Text = txt.Text.Remove(stt_dong_pax + 2, InStr(txt.Text.ToUpper, "**W") + 1 - stt_dong_pax)
                ' Passenger numbers become separators. For example, "1.1NGUYEN/A2.1TRAN/B" becomes
                ' "NGUYEN/A& TRAN/B".
                conghem_tiem_ticketnumber = conghem_tiem_ticketnumber.Replace("1.1", "")
                so_nguoi = stt_dong
                stt_dong = 2
                ' Only markers 2.1 to 9.1 are replaced, so a tenth passenger keeps its "10.1"
                ' prefix.
                Do While stt_dong <= 9
                    If InStr(conghem_tiem_ticketnumber, stt_dong.ToString & ".1") > 0 _
                    Then conghem_tiem_ticketnumber = conghem_tiem_ticketnumber.Replace(stt_dong.ToString & ".1", "& ")
                    stt_dong += 1
                Loop
            Else
                stt_dong = 2
                dongfare = txt.Lines(stt_dong)
                Do While A_Tax(Trim(dongfare)) > 1
                    conghem_tiem_ticketnumber &= dongfare
                    stt_dong += 1
                    dongfare = txt.Lines(stt_dong)
                Loop
                conghem_tiem_ticketnumber = conghem_tiem_ticketnumber.Replace("1.1", "")
                so_nguoi = stt_dong
                stt_dong = 2
                Do While stt_dong <= 9
                    If InStr(conghem_tiem_ticketnumber, stt_dong.ToString & ".1") > 0 _
                    Then conghem_tiem_ticketnumber = conghem_tiem_ticketnumber.Replace(stt_dong.ToString & ".1", "& ")
                    stt_dong += 1
                Loop
            End If
            ' Skips lines until the leading number is above 0 and at most 1. A line starting "1 "
            ' (value 1) stops the skip, while "2.1..." (value 2.1) and lines with no leading
            ' number are passed over.
            dongfare = txt.Lines(so_nguoi)
            Do While A_Tax(Trim(dongfare)) > 1 Or A_Tax(Trim(dongfare)) = 0
                so_nguoi += 1
                If so_nguoi = txt.Lines.LongLength Then Exit Do
                dongfare = txt.Lines(so_nguoi)
            Loop
            dongfare = txt.Lines(so_nguoi)
            ' Each segment line adds one 5-character route chunk. The chunk is 3 characters from
            ' position 5 plus either 2 characters from position 9 or "//" for a VOID line. GetComm
            ' relies on this 5-character width.
            Do While A_Tax(Trim(dongfare)) > 0
                ' Collects the distinct 15-character texts at column 35 of non-void segments into
                ' ten, which later fills txtFareBasic.
                If InStr(ten, Trim(Mid(dongfare, 35, 15))) = 0 And InStr(dongfare, "VOID") = 0 Then ten = ten & " " & Trim(Mid(dongfare, 35, 15))
                If InStr(dongfare, "VOID") = 0 Then
                    linepax &= Mid(Trim(dongfare), 5, 3) & Mid(Trim(dongfare), 9, 2)
                Else : linepax &= Mid(Trim(dongfare), 5, 3) & "//"
                End If
                so_nguoi += 1
                If so_nguoi = txt.Lines.LongLength Then Exit Do
                dongfare = txt.Lines(so_nguoi)
            Loop
            ' The first line after the segments, trimmed, is appended to the route text as well.
            linepax &= Trim(dongfare)
            ' The fare line is taken two lines below the end of the segments. The block runs only
            ' if that index is not exactly the line count.
            so_nguoi += 2
            If so_nguoi <> txt.Lines.LongLength Then
                dongfare = txt.Lines(so_nguoi)
                ' Currency is kept only if the first four characters match a code in the
                ' currencies table; otherwise it stays empty.
                If Check_Curr(Trim(Mid(dongfare, 1, 4))) = True Then currency = Trim(Mid(dongfare, 1, 4))
                gia_ve = Trim(Mid(dongfare, 4, 11))
                so_nguoi += 1
                dongfare = txt.Lines(so_nguoi)
                ' A fare with no leading number on the next line is treated as zero.
                If A_Tax(Trim(dongfare)) = 0 Then gia_ve = "0"
                ' Adds up leading amounts of tax lines until a line carries the currency code or
                ' an "XT" in its first 13 characters. Any "YQ" amount is also collected into
                ' route.
                Do While InStr(Mid(dongfare, 1, 4), currency) = 0
                    If InStr(Mid(dongfare, 1, 13), "XT") > 0 Then Exit Do
                    Tong_Phi += A_Tax(Trim(dongfare))
                    If InStr(dongfare, "YQ") > 0 Then
                        ' A_Num reads the trailing number before "YQ". For example, "   12.00YQ"
                        ' gives 12.
                        route += A_Num(Mid(dongfare, 1, InStr(dongfare, "YQ") - 1))
                    End If
                    so_nguoi += 1
                    If so_nguoi = txt.Lines.LongLength Then Exit Do
                    dongfare = txt.Lines(so_nguoi)
                Loop
                ' The YQ amount is moved out of the tax total into the charge. For example, tax
                ' lines of 50 and 12 (12 being YQ) followed by a plain line give Tong_Phi 50 and
                ' route 12.
                If InStr(dongfare, "YQ") = 0 And InStr(dongfare, "XT") > 0 Then Tong_Phi += A_Tax(Trim(dongfare)) - route
                If InStr(dongfare, "YQ") = 0 And InStr(dongfare, "XT") = 0 Then Tong_Phi -= route
                If InStr(dongfare, "YQ") > 0 And InStr(dongfare, "XT") > 0 Then
                    ' When YQ and XT share the closing line, the YQ amount is read from the
                    ' previous line joined with the text after "XT".
                    dongtmp = Trim(txt.Lines(so_nguoi - 1)) & Trim(Mid(dongfare, InStr(dongfare, "XT") + 2))
                    route += A_Num(Mid(dongtmp, 1, InStr(dongtmp, "YQ") - 1))
                    Tong_Phi += A_Tax(Trim(dongfare)) - route
                End If
            End If
            ' Raw parsed values are written first and then normalised through CDec. A non-numeric
            ' fare throws here and ends in the message box.
            txtPassenger.Text = conghem_tiem_ticketnumber
            txtRoute.Text = linepax
            txtFareCurr.Text = currency
            txtFare.Text = gia_ve
            txtTAX.Text = Tong_Phi
            txtCharge.Text = route
            txtFareBasic.Text = ten.Trim
            txtFare.Text = CDec(txtFare.Text).ToString(NUMBER_FORMAT_STRING)
            txtFareBuyer.Text = CDec(txtFare.Text).ToString(NUMBER_FORMAT_STRING)
            txtFareProvider.Text = CDec(txtFare.Text).ToString(NUMBER_FORMAT_STRING)
            ' The exchange rate is looked up by currency and issue date; tax and charge below use
            ' the same fare currency.
            txtFareBSR.Text = clsCommon.GetRateOfExchange(txtFareCurr.Text, dtIssueDate.Value.Date).ToString(NUMBER_FORMAT_STRING)

            ' VAT is not set by the parse; it is only reformatted and copied to the provider box
            ' if the user has entered it.
            If (txtVAT.Text <> "") Then
                txtVAT.Text = CDec(txtVAT.Text).ToString(NUMBER_FORMAT_STRING)
                txtVATProvider.Text = txtVAT.Text
            End If

            If (txtTAX.Text <> "") Then
                txtTaxCurr.Text = txtFareCurr.Text
                txtTAX.Text = CDec(txtTAX.Text).ToString(NUMBER_FORMAT_STRING)
                txtTAXProvider.Text = txtTAX.Text
                txtTaxCustomer.Text = txtTAX.Text
                txtTaxBSR.Text = clsCommon.GetRateOfExchange(txtTaxCurr.Text, dtIssueDate.Value.Date).ToString(NUMBER_FORMAT_STRING)
            End If

            If (txtCharge.Text <> "") Then
                txtChargeCurr.Text = txtFareCurr.Text
                txtCharge.Text = CDec(txtCharge.Text).ToString(NUMBER_FORMAT_STRING)
                txtChargeProvider.Text = txtCharge.Text
                txtChargeBSR.Text = clsCommon.GetRateOfExchange(txtChargeCurr.Text, dtIssueDate.Value.Date).ToString(NUMBER_FORMAT_STRING)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when sCurr_Code exists in tblRC_Currencies. Single quotes are doubled so the
    ''' code cannot break the SQL literal.
    ''' </summary>
    Private Function Check_Curr(ByVal sCurr_Code As String) As Boolean
        Dim p As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            ds = p.fcnExecQuery("SELECT count(*) FROM tblRC_Currencies Where CODE='" & Replace(sCurr_Code, "'", "''") & "'", "tbl")
            If ds.Tables(0).Rows(0).Item(0) = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' After a query error the message is shown and the function falls through, returning
            ' the Boolean default False.
            clsCommon.uMsgboxInfo("Check exist currency Error: " & ex.Message)
        Finally
            ds = Nothing
            p = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the run of digits and dots at the end of sNum, read right to left. For example,
    ''' "TAX45.00" gives 45, while blank input or no trailing digits give 0.
    ''' </summary>
    Private Function A_Num(ByVal sNum As String) As Double
        Dim i As Long
        Dim result As String = ""
        If Trim(sNum).Length = 0 Then
            Return 0
        End If
        i = sNum.Length
        Do While InStr("1234567890.", Mid(sNum, i, 1)) > 0
            result = Mid(sNum, i, 1) & result
            If i = 1 Then Exit Do
            i -= 1
        Loop
        If result.Length > 0 Then
            Return CDbl(result)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns the run of digits and dots at the start of sTax. For example, "2.1ABC" gives 2.1,
    ''' while " 2" gives 0 because leading spaces stop the scan; callers trim first.
    ''' </summary>
    Private Function A_Tax(ByVal sTax As String) As Double
        Dim i As Long
        Dim result As String = ""
        If Trim(sTax).Length = 0 Then
            Return 0
        End If
        i = 1
        Do While InStr("1234567890.", Mid(sTax, i, 1)) > 0
            result &= Mid(sTax, i, 1)
            If i = sTax.Length Then Exit Do
            i += 1
        Loop
        If result.Length > 0 Then
            Return CDbl(result)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Like A_Tax but trims its input and returns 0 on any conversion error. For example, "
    ''' 12.5KG" gives 12.5. The d &lt;= Len check ends the scan at the end of the string.
    ''' </summary>
    Private Function tachso(ByVal s As String) As Double
        Dim d As Long, sokytu As String, Strtmp As String, ketqua As Double
        Try
            d = 1
            ketqua = 0
            Strtmp = Trim(s)
            If Len(Strtmp) = 0 Then Return 0
            sokytu = ""
            Do While InStr("0123456789.", Mid(Strtmp, d, 1)) > 0 And d <= Len(Strtmp)
                sokytu &= Mid(Strtmp, d, 1)
                d += 1
            Loop
            If d > 1 Then ketqua = CDbl(sokytu)
        Catch ex As Exception
            ketqua = 0
        End Try
        Return ketqua
    End Function

    ''' <summary>
    ''' Drops leading characters until the first one is a digit. For example, "AB12" gives "12".
    ''' </summary>
    Private Function CutKyTu(ByVal s As String) As String
        Dim strTmp As String = Trim(s)
        Do While InStr("0123456789", Mid(strTmp, 1, 1)) = 0
            strTmp = Mid(strTmp, 2)
        Loop
        Return strTmp
    End Function

    ''' <summary>
    ''' Counts the leading digits and dots of the trimmed string. For example, "12.5KG" gives 4, and
    ''' blank input gives 0.
    ''' </summary>
    Private Function vitri(ByVal s As String) As Integer
        Dim Ketqua As Integer = 0
        Dim x As Long = 1, kytu As String, strTmp As String
        strTmp = Trim(s)
        If Len(strTmp) = 0 Then
            Return Ketqua
        End If
        kytu = Mid(strTmp, x, 1)
        Do While InStr("0123456789.", kytu) > 0 And Len(kytu) > 0
            x += 1
            kytu = Mid(strTmp, x, 1)
        Loop
        Ketqua = x - 1
        Return Ketqua
    End Function

    ''' <summary>
    ''' Provider commission is 0 when the provider fare is empty or 0, or the ticket type is "V".
    ''' International routes take a percentage of the fare, and domestic ones sum a per-leg
    ''' amount.
    ''' </summary>
    Private Sub GetComm()
        Try
            If txtFareProvider.Text.Trim = "" OrElse CDec(txtFareProvider.Text) = 0 OrElse cboType.Text = "V" Then
                txtCommAmountProvider.Text = "0"
                Exit Sub
            End If

            Dim SET_OF_AIRPORT(), QT_ROUTE, LEN_STR As String, IDX, LEN_ROUTE, i As Integer
            Dim PASSENGER_CLASS = "Y", PAX_TYPE = "ADL", COMM_LINE As Decimal = Nothing, url As String, ap As String = ""
            ' Spaces and "X/" markers are removed so that the route becomes a plain sequence of
            ' 5-character chunks.
            url = txtRoute.Text.Replace(" ", "")
            url = url.ToUpper()
            url = url.Replace("X/", "")
            LEN_ROUTE = url.Length
            IDX = 0
            ' Pads with spaces up to a multiple of 5 so that the last chunk is always 5 characters
            ' long and Substring(3, 2) cannot run off the end.
            If (LEN_ROUTE Mod 5) > 0 Then
                For i = 1 To 4
                    LEN_ROUTE += 1
                    url &= " "
                    If (LEN_ROUTE Mod 5) = 0 Then Exit For
                Next i
            End If
            ' For example, "HANVNSGNVNDAD//" gives SET_OF_AIRPORT {HAN, SGN, DAD-} and ap
            ' "('HAN','SGN','DAD')". An empty route leaves ap empty, so the Substring below throws
            ' and the Catch reports it.
            For i = 1 To LEN_ROUTE Step 5
                LEN_STR = Mid(url, i, 5)
                If LEN_STR.Trim = "" Then Continue For
                ReDim Preserve SET_OF_AIRPORT(IDX)
                ap &= "'" & LEN_STR.Substring(0, 3).Replace("'", "''") & "',"
                ' A "//" chunk (a void segment) is stored with a trailing "-", and that form is
                ' what gets passed to GetCommQN.
                If LEN_STR.Substring(3, 2) = "//" Then
                    SET_OF_AIRPORT(IDX) = LEN_STR.Substring(0, 3) & "-"
                Else
                    SET_OF_AIRPORT(IDX) = LEN_STR.Substring(0, 3)
                End If
                IDX += 1
            Next
            ap = ap.Substring(0, ap.Length - 1)
            ap = "(" & ap & ")"

            ' International if any listed airport is in a city outside VN; then the rest of the
            ' method is skipped.
            If (CheckQT(ap)) Then
                ' A fare basis containing "YDL" gets a flat commission of 5 instead of a
                ' percentage. For example, otherwise a fare of 1,000 at 3 percent gives 30.
                If InStr(txtFareBasic.Text, "YDL") > 0 Then
                    txtCommAmountProvider.Text = CDec(5).ToString(NUMBER_FORMAT_STRING)
                Else
                    Dim percent As Decimal = 0
                    percent = GetCommPercent_VeQuocTe_Provider(txtProviderCode.Text, dtIssueDate.Value.Date)
                    txtCommAmountProvider.Text = (CDec(txtFareProvider.Text) * percent / 100).ToString(NUMBER_FORMAT_STRING)
                End If
                Exit Sub
            End If

            Dim SET_OF_AIRPORT_1(), SET_OF_AIRPORT_2() As String
            ' Builds consecutive legs. For example, {HAN, SGN, DAD-} gives (HAN, SGN) and (SGN,
            ' DAD-), and the last slot of both arrays is left unassigned.
            ReDim SET_OF_AIRPORT_1(SET_OF_AIRPORT.Length - 1)
            ReDim SET_OF_AIRPORT_2(SET_OF_AIRPORT.Length - 1)
            For i = 0 To SET_OF_AIRPORT.Length - 2
                If SET_OF_AIRPORT(i).Trim = "" Then Continue For
                SET_OF_AIRPORT_1(i) = SET_OF_AIRPORT(i)
                SET_OF_AIRPORT_2(i) = SET_OF_AIRPORT(i + 1)
            Next i
            ' Two spaces are appended so that Mid and InStr work on a short or empty fare basis.
            QT_ROUTE = txtFareBasic.Text.Trim & "  "
            If Mid(QT_ROUTE, 1, 1).ToUpper = "C" Then
                PASSENGER_CLASS = "C"
            Else
                PASSENGER_CLASS = "Y"
            End If
            ' "CH" is checked before "IN", so a fare basis containing both counts as child.
            If InStr(QT_ROUTE, "CH") > 0 Then
                PAX_TYPE = "CHD"
            ElseIf InStr(QT_ROUTE, "IN") > 0 Then
                PAX_TYPE = "INF"
            Else : PAX_TYPE = "ADL"
            End If
            COMM_LINE = 0
            ' Sums the per-leg amounts over every slot, including the unassigned last one; a leg
            ' with no rule in either direction adds 0.
            For i = 0 To SET_OF_AIRPORT_1.Length - 1
                COMM_LINE += GetCommQN(dtIssueDate.Value.Date, SET_OF_AIRPORT_1(i), SET_OF_AIRPORT_2(i), PASSENGER_CLASS, PAX_TYPE)
            Next
            txtCommAmountProvider.Text = COMM_LINE.ToString(NUMBER_FORMAT_STRING)
        Catch ex As Exception
            clsCommon.uError("GetComm: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Customer counterpart of GetComm. It reads txtFare instead of the provider fare and writes
    ''' txtCommAmount, and for international routes also txtCommPercent. Domestic routes first try a
    ''' recent agreed commission before falling back to per-leg amounts.
    ''' </summary>
    Private Sub GetComm_Customer()
        Try
            If txtFare.Text.Trim = "" OrElse CDec(txtFare.Text) = 0 OrElse cboType.Text = "V" Then
                txtCommAmount.Text = "0"
                Exit Sub
            End If

            Dim SET_OF_AIRPORT(), QT_ROUTE, LEN_STR As String, IDX, LEN_ROUTE, i As Integer
            Dim PASSENGER_CLASS = "Y", PAX_TYPE = "ADL", COMM_LINE As Decimal = Nothing, url As String, ap As String = ""
            url = txtRoute.Text.Replace(" ", "")
            url = url.ToUpper()
            url = url.Replace("X/", "")
            LEN_ROUTE = url.Length
            IDX = 0
            If (LEN_ROUTE Mod 5) > 0 Then
                For i = 1 To 4
                    LEN_ROUTE += 1
                    url &= " "
                    If (LEN_ROUTE Mod 5) = 0 Then Exit For
                Next i
            End If
            For i = 1 To LEN_ROUTE Step 5
                LEN_STR = Mid(url, i, 5)
                If LEN_STR.Trim = "" Then Continue For
                ReDim Preserve SET_OF_AIRPORT(IDX)
                ap &= "'" & LEN_STR.Substring(0, 3).Replace("'", "''") & "',"
                If LEN_STR.Substring(3, 2) = "//" Then
                    SET_OF_AIRPORT(IDX) = LEN_STR.Substring(0, 3) & "-"
                Else
                    SET_OF_AIRPORT(IDX) = LEN_STR.Substring(0, 3)
                End If
                IDX += 1
            Next
            ap = ap.Substring(0, ap.Length - 1)
            ap = "(" & ap & ")"

            If (CheckQT(ap)) Then
                Dim percent As Decimal = 0
                ' The international percentage depends on agent, customer and provider rather than
                ' on the issue date.
                percent = GetCommPercent_VeQuocTe_Customer(cboAgent.SelectedValue, txtCustomerCode.Text, txtProviderCode.Text)
                txtCommPercent.Text = percent.ToString(NUMBER_FORMAT_STRING)
                txtCommAmount.Text = (CDec(txtFare.Text) * percent / 100).ToString(NUMBER_FORMAT_STRING)
                Exit Sub
            End If

            Dim SET_OF_AIRPORT_1(), SET_OF_AIRPORT_2() As String, COMM_1, COMM_3(2) As Decimal
            'Lay % QT da thoa thuan gan it nhat
            'Neu khong co lay % thuong trong KH Quoc te
            COMM_3 = clsReceiptBUS.GetComCust_Recently(cboAgent.SelectedValue, txtCustomerCode.Text.Trim, txtRoute.Text.Trim, cboType.Text, dtIssueDate.Value.Date)
            ' Element 0 is a percentage and element 1 an amount; only a non-zero amount ends the
            ' method here.
            COMM_1 = COMM_3(0)
            COMM_LINE = COMM_3(1)
            If COMM_LINE <> 0 Then
                txtCommAmount.Text = COMM_LINE.ToString(NUMBER_FORMAT_STRING)
                txtCommPercent.Text = COMM_1.ToString(NUMBER_FORMAT_STRING)
                Exit Sub
            End If

            ReDim SET_OF_AIRPORT_1(SET_OF_AIRPORT.Length - 1)
            ReDim SET_OF_AIRPORT_2(SET_OF_AIRPORT.Length - 1)
            For i = 0 To SET_OF_AIRPORT.Length - 2
                If SET_OF_AIRPORT(i).Trim = "" Then Continue For
                SET_OF_AIRPORT_1(i) = SET_OF_AIRPORT(i)
                SET_OF_AIRPORT_2(i) = SET_OF_AIRPORT(i + 1)
            Next i
            QT_ROUTE = txtFareBasic.Text.Trim & "  "
            If Mid(QT_ROUTE, 1, 1).ToUpper = "C" Then
                PASSENGER_CLASS = "C"
            Else
                PASSENGER_CLASS = "Y"
            End If
            If InStr(QT_ROUTE, "CH") > 0 Then
                PAX_TYPE = "CHD"
            ElseIf InStr(QT_ROUTE, "IN") > 0 Then
                PAX_TYPE = "INF"
            Else : PAX_TYPE = "ADL"
            End If

            ' On this per-leg path txtCommPercent is left as it was.
            COMM_LINE = 0
            For i = 0 To SET_OF_AIRPORT_1.Length - 1
                COMM_LINE += GetCommQN_Customer(dtIssueDate.Value.Date, SET_OF_AIRPORT_1(i), SET_OF_AIRPORT_2(i), PASSENGER_CLASS, PAX_TYPE)
            Next
            txtCommAmount.Text = COMM_LINE.ToString(NUMBER_FORMAT_STRING)
        Catch ex As Exception
            clsCommon.uError("GetComm_Customer: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when any airport in the quoted IN list belongs to a city whose country code is
    ''' not VN. Callers build the list with quotes doubled. A query error returns False, so the
    ''' route is treated as domestic.
    ''' </summary>
    Private Function CheckQT(ByVal SET_OF_AIRPORT As String) As Boolean
        Dim SQLQuery As String = "", ds As New DataSet, p As New clsDAL("SQLSERVER")
        Try
            SQLQuery = "SELECT * FROM TBLRC_CITIES WHERE CODE IN (SELECT CITY_CODE FROM TBLRC_AIRPORTS WHERE CODE IN " & SET_OF_AIRPORT & ") AND COUNTRY_CODE <>'VN'"
            ds = p.fcnExecQuery(SQLQuery, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else : Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Returns the commission for one leg from FNC_GET_COMM, trying BEGIN to END first and then the
    ''' reverse. The value is read from the column named by PAX_TYPE; if there is no row either way,
    ''' or on any error, it returns 0.
    ''' </summary>
    Private Function GetCommQN(ByVal ISS_DATE As Date, ByVal BEGIN_AIRPORT As String, ByVal END_AIRPORT As String, ByVal IN_CLASS As String, ByVal PAX_TYPE As String) As Decimal
        Dim SQLQuery As String = "", ds As New DataSet, ds1 As New DataSet, p As New clsDAL("SQLSERVER")
        Try
            'BEGIN_AIRPORT - END_AIRPORT
            SQLQuery = ""
            SQLQuery &= "declare @Ngay datetime " & vbCrLf
            ' The date is written as dd/MM/yyyy and converted with SQL style 103, which reads that
            ' same day-first order.
            SQLQuery &= "set @Ngay=convert(datetime,'" & ISS_DATE.Date.ToString("dd/MM/yyyy") & "',103)" & vbCrLf
            ' IN_CLASS and PAX_TYPE are inserted unescaped; the callers shown only pass C or Y and
            ' ADL, CHD or INF.
            SQLQuery &= "SELECT * FROM FNC_GET_COMM(@Ngay,'" & Replace(BEGIN_AIRPORT, "'", "''") & "','" & Replace(END_AIRPORT, "'", "''") & "','" & IN_CLASS & "','" & PAX_TYPE & "')"
            ds = p.fcnExecQuery(SQLQuery, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return CDec(0 + ds.Tables(0).Rows(0).Item(PAX_TYPE))
            Else
                'END_AIRPORT - BEGIN_AIRPORT
                SQLQuery = ""
                SQLQuery &= "declare @Ngay datetime " & vbCrLf
                SQLQuery &= "set @Ngay=convert(datetime,'" & ISS_DATE.Date.ToString("dd/MM/yyyy") & "',103)" & vbCrLf
                ' Retried with the airports swapped, so a leg stored in one direction also matches
                ' the opposite direction.
                SQLQuery &= "SELECT * FROM FNC_GET_COMM(@Ngay,'" & Replace(END_AIRPORT, "'", "''") & "','" & Replace(BEGIN_AIRPORT, "'", "''") & "','" & IN_CLASS & "','" & PAX_TYPE & "')"
                ds1 = p.fcnExecQuery(SQLQuery, "tbl")
                If ds1.Tables(0).Rows.Count > 0 Then
                    Return CDec(0 + ds1.Tables(0).Rows(0).Item(PAX_TYPE))
                Else
                    Return 0
                End If
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function
End Class
