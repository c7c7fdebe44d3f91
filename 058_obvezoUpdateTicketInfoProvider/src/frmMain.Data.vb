' Supports a ticket reconciliation screen. One set of text boxes (suffix _S) shows a stored record
' loaded by id. The other set (suffix _B) holds amounts, rates and currencies that are validated,
' turned into a net VND figure and copied into a clsRC_Auditors_Provider object. Searches are
' built as SQL fragments from the agent combo, an issue-date range and optional filters, then
' appended after "Where 1 = 1" to list tickets in the fps grid or to set STA_Check on matching
' rows. The agent selected in cboAgents is shared by the filters and the name lookups. Buy-side
' amount boxes should pass fcnCheckNumber before NetVNDCalculate or Getdata read them, because
' both convert each box with CDec.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and writes the form field strTKT_NO directly, with no checks.
    ''' </summary>
    Overloads Property TKT_NO() As String
        Get
            Return strTKT_NO
        End Get
        Set(ByVal Value As String)
            strTKT_NO = Value
        End Set
    End Property
    ''' <summary>
    ''' Resets every stored-side (_S) field to blank and the issue date to today, so no values from
    ''' an earlier record stay on screen; LoadAuditors calls it after a failed load. Any error here
    ''' is swallowed.
    ''' </summary>
    Private Sub DeleteAuditors()
        Try
            txtProCode_S.Text = ""
            txtCustCode_S.Text = ""
            txtTKT_NO_S.Text = ""
            txtTktType_S.Text = ""
            txtRoute_S.Text = ""
            txtPaxName_S.Text = ""
            txtFcal_S.Text = ""
            dtISSDate_S.Value = Today
            txtFareCurr_S.Text = ""
            txtFareRoe_S.Text = ""
            txtComm_S.Text = ""
            txtCommCust_S.Text = ""
            txtVatCurr_S.Text = ""
            txtVatRoe_S.Text = ""
            txtTaxCurr_S.Text = ""
            txtTaxRoe_S.Text = ""
            txtChargeCurr_S.Text = ""
            txtChargeRoe_S.Text = ""
            txtpenaltyCurr_S.Text = ""
            txtPenaltyRoe_S.Text = ""
            txtRemark_S.Text = ""
            txtFare_s.Text = ""
            txtVat_S.Text = ""
            txtTax_S.Text = ""
            txtCharge_S.Text = ""
            txtPenalty_S.Text = ""
            txtNetVND_S.Text = ""
        Catch ex As Exception
        End Try
    End Sub
    ' Hàm kiểm tra tham số thanh toán ngay
    Public Shared Function Check_Parameter_Value(ByVal AgentCode As String, ByVal ParaCode As String) As Boolean
        ' Returns True only when tblHT_Parameter has a row for the agent and parameter code whose
        ' value converts to 1; a 0 or any other integer gives False. When no row matches, the
        ' function ends without a Return and yields the Boolean default, False. Only the first
        ' returned row is read.
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objCom As New DataSet
        Try
            Dim strSQL As String = "SELECT convert(int,PARA_VALUE) FROM tblHT_Parameter WHERE AGENT_CODE='" & Replace(AgentCode, "'", "''") & "' AND PARA_CODE='" & Replace(ParaCode, "'", "''") & "'"
            objCom = objDAL.fcnExecQuery(strSQL, "tbl")
            If objCom.Tables(0).Rows.Count > 0 Then
                If CType(objCom.Tables(0).Rows(0).Item(0), Integer) = 1 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            ' A PARA_VALUE that SQL Server cannot convert to int raises an error here, which is
            ' reported through uError and also gives False.
            uError("CheckThanhToanNgay: " & ex.Message)
            Return False
        Finally
            objDAL = Nothing
            objCom = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Checks the twelve buy-side rate and amount boxes in a fixed order: fare rate, fare, tax
    ''' rate, tax, charge rate, charge, VAT rate, VAT, penalty rate, penalty, commission and
    ''' customer commission. A blank box becomes 0.00 and a numeric one is rewritten in display
    ''' format. The first non-numeric box stops the check with a message, gets focus and returns
    ''' False, while the boxes before it keep their reformatted text.
    ''' </summary>
    Private Function fcnCheckNumber() As Boolean
        ' With comma grouping and point decimals, "1234.5" becomes "1,234.50" and "0" becomes
        ' "0.00", since the final #0.00 forces at least one integer digit and two decimals.
        Dim strDisplayFormat As String = "###,###,###,###,#0.00"
        Try
            If txtFareRoe_B.Text <> "" Then
                If IsNumeric(txtFareRoe_B.Text) Then
                    txtFareRoe_B.Text = CDec(txtFareRoe_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("FareRoe must be a decimal. Check again!")
                    txtFareRoe_B.Focus()
                    Return False
                End If
            Else
                txtFareRoe_B.Text = "0.00"
            End If
            If txtFare_B.Text <> "" Then
                If IsNumeric(txtFare_B.Text) Then
                    txtFare_B.Text = CDec(txtFare_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("Fare must be a decimal. Check again!")
                    txtFare_B.Focus()
                    Return False
                End If
            Else
                txtFare_B.Text = "0.00"
            End If

            If txtTaxRoe_B.Text <> "" Then
                If IsNumeric(txtTaxRoe_B.Text) Then
                    txtTaxRoe_B.Text = CDec(txtTaxRoe_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("TaxRoe must be a decimal. Check again!")
                    txtTaxRoe_B.Focus()
                    Return False
                End If
            Else
                txtTaxRoe_B.Text = "0.00"
            End If
            If txtTAX_B.Text <> "" Then
                If IsNumeric(txtTAX_B.Text) Then
                    txtTAX_B.Text = CDec(txtTAX_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("Tax must be a decimal. Check again!")
                    txtTAX_B.Focus()
                    Return False
                End If
            Else
                txtTAX_B.Text = "0.00"
            End If
            If txtChargeRoe_B.Text <> "" Then
                If IsNumeric(txtChargeRoe_B.Text) Then
                    txtChargeRoe_B.Text = CDec(txtChargeRoe_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("ChargeRoe must be a decimal. Check again!")
                    txtChargeRoe_B.Focus()
                    Return False
                End If
            Else
                txtChargeRoe_B.Text = "0.00"
            End If
            If txtCharge_B.Text <> "" Then
                If IsNumeric(txtCharge_B.Text) Then
                    txtCharge_B.Text = CDec(txtCharge_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("Charge must be a decimal. Check again!")
                    txtCharge_B.Focus()
                    Return False
                End If
            Else
                txtCharge_B.Text = "0.00"
            End If
            If txtVATRoe_B.Text <> "" Then
                If IsNumeric(txtVATRoe_B.Text) Then
                    txtVATRoe_B.Text = CDec(txtVATRoe_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("VatRoe must be a decimal. Check again!")
                    txtVATRoe_B.Focus()
                    Return False
                End If
            Else
                txtVATRoe_B.Text = "0.00"
            End If
            If txtVAT_B.Text <> "" Then
                If IsNumeric(txtVAT_B.Text) Then
                    txtVAT_B.Text = CDec(txtVAT_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("Vat must be a decimal. Check again!")
                    txtVAT_B.Focus()
                    Return False
                End If
            Else
                txtVAT_B.Text = "0.00"
            End If
            If txtPenaltyROE_B.Text <> "" Then
                If IsNumeric(txtPenaltyROE_B.Text) Then
                    txtPenaltyROE_B.Text = CDec(txtPenaltyROE_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("PenaltyRoe must be a decimal. Check again!")
                    txtPenaltyROE_B.Focus()
                    Return False
                End If
            Else
                txtPenaltyROE_B.Text = "0.00"
            End If
            If txtPenalty_B.Text <> "" Then
                If IsNumeric(txtPenalty_B.Text) Then
                    txtPenalty_B.Text = CDec(txtPenalty_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("Penalty must be a decimal. Check again!")
                    txtPenalty_B.Focus()
                    Return False
                End If
            Else
                txtPenalty_B.Text = "0.00"
            End If
            If txtComm_B.Text <> "" Then
                If IsNumeric(txtComm_B.Text) Then
                    txtComm_B.Text = CDec(txtComm_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("Comm must be a decimal. Check again!")
                    txtComm_B.Focus()
                    Return False
                End If
            Else
                txtComm_B.Text = "0.00"
            End If
            If txtCommCust_B.Text <> "" Then
                If IsNumeric(txtCommCust_B.Text) Then
                    txtCommCust_B.Text = CDec(txtCommCust_B.Text).ToString(strDisplayFormat)
                Else
                    uMsgboxInfo("CommCust must be a decimal. Check again!")
                    txtCommCust_B.Focus()
                    Return False
                End If
            Else
                txtCommCust_B.Text = "0.00"
            End If
            Return True
        Catch ex As Exception
            ' An unexpected error returns False with no message and no focus change.
            Return False
        End Try
    End Function
    ' Hàm Nạp giá trị roe theo loại tiền
    Private Function fcnLoadCurrRoe(ByVal txtBox As TextBox, ByVal strCurr As String) As Boolean
        ' Confirms the currency code exists in tblRC_Currencies, then writes into txtBox the
        ' VNDRATE of the tblRC_Roe_7Days row with the latest FROMDATE for that code. A known code
        ' with no rate rows leaves the box blank and still returns True. An unknown code shows a
        ' message and returns False, and a query error returns False silently.
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        Try
            Dim strSQL As String = " Select CODE from tblRC_Currencies where CODE =N'" & Replace(strCurr, "'", "''") & "'"
            objDS = objDAL.fcnExecQuery(strSQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                ' Nếu loại tiền sử dụng có ttrong tblRC_Currencies
                strSQL = " Select Top 1 VNDRATE,FROMDATE from tblRC_Roe_7Days where CURR_CODE ='" & Replace(strCurr, "'", "''") & "' Order by FROMDATE DESC"   '  Lấy giá trị roe mới nhất
                objDS = objDAL.fcnExecQuery(strSQL, "tbl")
                If objDS.Tables(0).Rows.Count > 0 Then
                    ' Only column 0, the rate, is read; FROMDATE is selected but not used here.
                    txtBox.Text = objDS.Tables(0).Rows(0).Item(0)	'Nạp tỉ giá
                Else
                    txtBox.Text = ""
                End If
                Return True
            Else
                uMsgboxInfo("Incorrect currencies code. Check again!")
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            objDS = Nothing
            objDAL = Nothing
        End Try
    End Function
    ' Hàm nạp giá trị dữ liệu
    Private Sub LoadAuditors(ByVal id As Integer)
        Try
            ' Fills the stored-side fields from the clsRC_Auditors record with the given id. Text
            ' fields are copied as they are, and rates and commissions use the display format, so
            ' a zero rate shows as 0.00.
            Dim strFormat As String = "###,###,###,###,###0.00"
            ' On an error the fields are cleared and a message is shown.
            Dim obj As New clsRC_Auditors(id, "tblRC_Auditors")
            txtProCode_S.Text = obj.PROVIDER_CODE
            txtCustCode_S.Text = obj.CUST_CODE
            txtTKT_NO_S.Text = obj.TKT_NO
            txtTktType_S.Text = obj.TKT_TYPE
            txtRoute_S.Text = obj.ROUTE
            txtPaxName_S.Text = obj.PAX_NAME
            txtFcal_S.Text = obj.FARE_CAL
            dtISSDate_S.Value = obj.ISS_DATE.Date
            txtFareCurr_S.Text = obj.FARE_CURR
            txtFareRoe_S.Text = obj.FARE_ROE_BUY.ToString(strFormat)
            txtComm_S.Text = obj.COMM_PROVIDER.ToString(strFormat)
            txtCommCust_S.Text = obj.COMM_CUST.ToString(strFormat)
            txtVatCurr_S.Text = obj.VAT_CURR
            txtVatRoe_S.Text = obj.VAT_ROE_BUY.ToString(strFormat)
            txtTaxCurr_S.Text = obj.TAX_CURR
            txtTaxRoe_S.Text = obj.TAX_ROE_BUY.ToString(strFormat)
            txtChargeCurr_S.Text = obj.CHA_CURR
            txtChargeRoe_S.Text = obj.CHA_ROE_BUY.ToString(strFormat)
            txtpenaltyCurr_S.Text = obj.PENALTY_CURR
            txtPenaltyRoe_S.Text = obj.PENALTY_ROE_BUY.ToString(strFormat)
            txtRemark_S.Text = obj.REMARK
            'Chia 2 truong hop
            If blnCheck = True Then ' Neu la 1
                txtFare_s.Text = obj.FARE.ToString(strFormat)
                txtVat_S.Text = obj.VAT.ToString(strFormat)
                txtTax_S.Text = obj.TAX.ToString(strFormat)
                txtCharge_S.Text = obj.CHARGE.ToString(strFormat)
                txtPenalty_S.Text = obj.PENALTY.ToString(strFormat)
                txtNetVND_S.Text = obj.NET_VND.ToString(strFormat)
            Else
                txtFare_s.Text = obj.FARE_PROVIDER.ToString(strFormat)
                txtVat_S.Text = obj.VAT_PROVIDER.ToString(strFormat)
                txtTax_S.Text = obj.TAX_PROVIDER.ToString(strFormat)
                txtCharge_S.Text = obj.CHARGE_PROVIDER.ToString(strFormat)
                txtPenalty_S.Text = obj.PENALTY_PROVIDER.ToString(strFormat)
                txtNetVND_S.Text = obj.NET_PROVIDER_VND.ToString(strFormat)
            End If
            obj = Nothing
        Catch ex As Exception
            DeleteAuditors()
            uMsgboxInfo("LoadAuditors error: " & ex.Message)
        End Try
    End Sub
    ' function NetVNDCalculate
    '--> Description
    ' Calculate NetVND from TKT info
    '--> Inputs/Outputs
    ' N/A 
    '--> Process
    ' Check control textbox.text
    '<---
    Private Function NetVNDCalculate() As Decimal
        ' Adds rate times amount for fare, tax, charge and VAT, subtracts rate times amount for
        ' the penalty, then adjusts by the customer commission. For example, fare rate 23,000 ×
        ' fare 100 = 2,300,000 plus tax rate 23,000 × tax 20 = 460,000 gives 2,760,000. With
        ' customer commission 5 and stored fare rate 23,000 the adjustment is 115,000, so an
        ' ordinary ticket yields 2,645,000 and a PAC ticket 2,875,000.
        Dim dNetVND As Decimal = 0
        Try
            dNetVND = 0
            ' Every box goes through CDec, so one blank or non-numeric box throws and the whole
            ' result becomes 0. fcnCheckNumber is what turns blanks into 0.00.
            dNetVND = dNetVND + (CDec(txtFareRoe_B.Text) * CDec(txtFare_B.Text))
            dNetVND = dNetVND + CDec(txtTaxRoe_B.Text) * CDec(txtTAX_B.Text)
            dNetVND = dNetVND + (CDec(txtChargeRoe_B.Text) * CDec(txtCharge_B.Text))
            dNetVND = dNetVND + (CDec(txtVATRoe_B.Text) * CDec(txtVAT_B.Text))
            dNetVND = dNetVND - (CDec(txtPenaltyROE_B.Text) * CDec(txtPenalty_B.Text))
            ' Tickets whose number starts with "PAC" add the customer commission and all others
            ' subtract it. A number shorter than three characters counts as one of the others.
            If txtTKT_NO_B.Text.ToUpper.StartsWith("PAC") Then
                ' The commission uses the rate on the stored side (txtFareRoe_S), not the entered
                ' fare rate, and a blank one (no agent-side ticket) as 0.
                dNetVND = dNetVND + (CDec(txtCommCust_B.Text) * CDec("0" & txtFareRoe_S.Text))
            Else
                dNetVND = dNetVND - (CDec(txtCommCust_B.Text) * CDec("0" & txtFareRoe_S.Text))
            End If
            Return dNetVND
        Catch ex As Exception
            Return 0
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Builds the common filter: rows whose ISS_AGENT3 equals the selected agent and whose issue
    ''' date lies between the two pickers, with BETWEEN including both ends. Each date is written as
    ''' dd/MM/yyyy text and read back by SQL Server with style 103, which is day first, so day and
    ''' month are not swapped. An error gives an empty string.
    ''' </summary>
    Private Function GetSearchConditionComm() As String
        Try

            GetSearchConditionComm = " and ISS_AGENT3='" & cboAgents.SelectedValue & _
                                                "' and convert(datetime,ISS_DATE,103) between convert(datetime,'" & _
                                                DTIssDateFrom_F.Value.Date.ToString("dd/MM/yyyy") & _
                                                "',103) and convert(datetime,'" & _
                                                DTIssDateTo_F.Value.Date.ToString("dd/MM/yyyy") & "',103)"
        Catch ex As Exception
            GetSearchConditionComm = ""
        End Try
    End Function
    ''' <summary>
    ''' Starts from the common agent and date filter and adds one condition per non-empty box.
    ''' Provider code, customer code and ticket type must match exactly, while route, passenger name
    ''' and ticket number match anywhere in the column through LIKE '%…%'. For example, typing 123
    ''' as ticket number adds " And TKT_NO LIKE N'%123%'". An error gives an empty string, which
    ''' drops the agent and date filter as well.
    ''' </summary>
    Private Function GetSearchConditionPro() As String
        Try
            GetSearchConditionPro = GetSearchConditionComm()
            If txtPro_Code_F.Text <> "" Then GetSearchConditionPro += " And PROV_CODE =N'" & Replace(txtPro_Code_F.Text, "'", "''") & "'"
            If txtCusCode_F.Text <> "" Then GetSearchConditionPro += " And CUST_CODE =N'" & Replace(txtCusCode_F.Text, "'", "''") & "'"
            If txtRoute_F.Text <> "" Then GetSearchConditionPro += " And ROUTE LIKE N'%" & Replace(txtRoute_F.Text, "'", "''") & "%'"
            If txtPaxName_F.Text <> "" Then GetSearchConditionPro += " And PAX_NAME LIKE N'%" & Replace(txtPaxName_F.Text, "'", "''") & "%'"
            If txtTktType_F.Text <> "" Then GetSearchConditionPro += " And TKT_TYPE =N'" & Replace(txtTktType_F.Text, "'", "''") & "'"
            If txtTKTNo_F.Text <> "" Then GetSearchConditionPro += " And TKT_NO LIKE N'%" & Replace(txtTKTNo_F.Text, "'", "''") & "%'"
        Catch
            GetSearchConditionPro = ""
        End Try
    End Function
    ''' <summary>
    ''' Sets STA_Check to intValue on the tblRC_Auditors_Provider rows matched by the form field
    ''' strSearch, appended as it stands after "where 1 = 1". strSearch must therefore be empty or a
    ''' fragment starting with "and", like those GetSearchConditionPro builds, and an empty one
    ''' matches every row. Returns the success reported by fcnExecNonQuery, or False on an error.
    ''' </summary>
    Private Function UpdateSTACheck(ByVal intValue As Integer) As Boolean
        Dim objDAL As clsDAL
        Try
            objDAL = New clsDAL("SQLSERVER")
            Dim strSQL As String = "Update tblRC_Auditors_Provider set STA_Check = " & intValue & "where 1 = 1 " & strSearch
            If objDAL.fcnExecNonQuery(strSQL) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            objDAL = Nothing
        End Try
    End Function
    ' function LoadDataToRight
    Private Sub LoadDataToRight(ByVal id As Integer)
        ' LoadTKT_Buy runs before the four name lookups, which read the code boxes as they stand
        ' at that moment. Any error stops the remaining lookups without a message.
        Try
            ' Nạp giá trị vế bên phải
            LoadTKT_Buy(id)
            LoadCusName(txtProCode_B.Text, txtProName_B)
            LoadCusName(txtProCode_S.Text, txtProName_S)
            LoadCusName(txtCustCode_B.Text, txtCusName_B)
            LoadCusName(txtCustCode_S.Text, txtCustName_S)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the name for a code in tblKH_KhachHang, limited to the agent selected in cboAgents,
    ''' and writes it into objText, or clears the box when no row matches. Provider codes are looked
    ''' up in the same table as customer codes.
    ''' </summary>
    Private Sub LoadCusName(ByVal strCusCode As String, ByVal objText As TextBox)
        Dim strSQL As String
        Dim objDS As DataSet
        Dim objDAL As clsDAL
        Try
            strSQL = "SELECT TenKhachHang from tblKH_KhachHang where MaKhachHang =N'" & Replace(strCusCode, "'", "''") & "' and Agent_Code =N'" & cboAgents.SelectedValue & "'"
            objDS = New DataSet
            objDAL = New clsDAL("SQLSERVER")
            objDS = objDAL.fcnExecQuery(strSQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                objText.Text = objDS.Tables(0).Rows(0).Item(0)
            Else
                objText.Text = ""
            End If
        Catch ex As Exception
            uMsgboxInfo("LoadCusName error: " & ex.Message & "")
        Finally
            objDS = Nothing
            objDAL = Nothing
        End Try
    End Sub
    ' function Getdata
    Private Function Getdata(ByRef obj As clsRC_Auditors_Provider) As Boolean
        ' Copies the buy-side boxes into the caller's object. Codes and remark go as text, a blank
        ' commission or customer commission as 0, and every other amount and rate through CDec. It
        ' marks the row as checked with STA_CHECK = 1 and sets NET_VND from NetVNDCalculate, which
        ' reads the same boxes. A failed conversion returns False, with the fields before it
        ' already set on obj.
        Try
            obj.PROV_CODE = txtProCode_B.Text
            obj.CUST_CODE = txtCustCode_B.Text
            obj.REMARK = txtRemark_B.Text
            'Neu la rong thi lay 0
            If txtComm_B.Text = "" Then
                obj.COMM_AMT = 0
            Else
                obj.COMM_AMT = CDec(txtComm_B.Text)
            End If
            If txtCommCust_B.Text = "" Then
                obj.COMM_CUST = 0
            Else
                obj.COMM_CUST = CDec(txtCommCust_B.Text)
            End If

            obj.FARE = CDec(txtFare_B.Text)
            obj.FARE_BSR = CDec(txtFareRoe_B.Text)
            obj.FARE_CURR = txtFareCurr_B.Text

            obj.TAX = CDec(txtTAX_B.Text)
            obj.TAX_BSR = CDec(txtTaxRoe_B.Text)
            obj.TAX_CURR = txtTaxCurr_B.Text

            obj.CHARGE = CDec(txtCharge_B.Text)
            obj.CHARGE_BSR = CDec(txtChargeRoe_B.Text)
            obj.CHA_CURR = txtChargeCurr_B.Text

            obj.VAT = CDec(txtVAT_B.Text)
            obj.VAT_BSR = CDec(txtVATRoe_B.Text)
            obj.VAT_CURR = txtVATCurr_B.Text

            obj.PENALTY = CDec(txtPenalty_B.Text)
            obj.PENALTY_BSR = CDec(txtPenaltyROE_B.Text)
            obj.PENALTY_CURR = txtPenaltyCurr_B.Text

            obj.STA_CHECK = 1
            obj.NET_VND = NetVNDCalculate()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Sub colWith()
        Try
            ' Shares out the grid width left after the row header and a margin of 20. Column 0
            ' gets width 0, so it stays in the data but is hidden. For example, a 520-wide grid
            ' with a 40-wide header leaves 460, giving widths 230, 115 and 115 in the ratio 5 :
            ' 2.5 : 2.5.
            Dim wthWidth As Integer = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            fps_Sheet1.Columns(0).Width = 0
            fps_Sheet1.Columns(1).Width = wthWidth / 10 * 5
            fps_Sheet1.Columns(2).Width = wthWidth / 10 * 2.5
            fps_Sheet1.Columns(3).Width = wthWidth / 10 * 2.5
            fps_Sheet1.ColumnHeader.Columns(-1).Width = 10

            ' GroupBox6 takes half of Panel3 and Panel1 takes half plus 12, so a Panel3 of 800
            ' gives 400 and 412. The / operator does not truncate; results are rounded when stored
            ' as Integer.
            wthWidth = Panel3.Width
            GroupBox6.Width = wthWidth / 2
            Panel1.Width = wthWidth / 2 + 12
        Catch ex As Exception
            uMsgboxInfo("colWith error: " & ex.Message)
        End Try
    End Sub
    Private Sub LoadTicket(Optional ByVal strDK As String = "")
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objCom As New DataSet()
        Try
            ' Lists tickets in the fps grid ordered by ticket number. strDK is appended after
            ' "Where 1 = 1", so an empty strDK lists every row and a non-empty one must start with
            ' "and". STA_CHECK is converted to bit as Status so the grid shows it as true or
            ' false. Since ID comes first, it is the column colWith hides.
            Dim strSQL As String = "Select ID,TKT_NO, TKT_TYPE,convert(bit,STA_CHECK) as Status from tblRC_Auditors_Provider  Where 1 = 1 "
            strSQL += strDK & " Order by TKT_NO "
            objCom = objDAL.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = objCom
        Catch ex As Exception
            uMsgboxInfo("Load ticket error: " & ex.Message)
        Finally
            objDAL = Nothing
            objCom = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Runs the given query and returns the first column of the first row as text, or an empty
    ''' string when no row comes back. On an error a message is shown and the function returns
    ''' Nothing, because its result was never assigned.
    ''' </summary>
    Private Function GetName(ByVal strsql As String) As String
        Dim strName As String = ""
        Dim obj As New DataSet
        Dim obDal As New clsDAL("SQLSERVER")
        Try
            obj = obDal.fcnExecQuery(strsql, "tbl")
            If obj.Tables(0).Rows.Count > 0 Then
                strName = obj.Tables(0).Rows(0).Item(0).ToString
            End If
            GetName = strName
        Catch ex As Exception
            uMsgboxInfo("Get name Error: " & ex.Message)
        End Try
    End Function
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
