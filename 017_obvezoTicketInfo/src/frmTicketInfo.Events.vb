' Lists ticket audit records for the agents in strAgentCode in the fps grid and shows every detail
' of the selected record in read-only fields. The Load handler and the search button each build a
' WHERE fragment and pass it to LoadData. LoadData binds the query result to the grid and selects
' the first row. It then calls LoadDataToRight with that row's ID from hidden column 3, and grid
' selection changes make the same call for the active row. strAgentCode is pasted directly after
' "IN", so it must already hold a parenthesised SQL value list. Customer lookup is a separate
' path, started by the find button or by Enter in the customer code box.
Imports obvezo.DAL
Partial Public Class frmTicketInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups digits in threes and always shows two decimals, e.g. 1234567.5 becomes "1,234,567.50"
    ''' and 0 becomes "0.00" because of the trailing 0 placeholders.
    ''' </summary>
    Private Const NUMBER_FORMAT_STRING As String = "###,###,###,##0.00"

    ''' <summary>
    ''' Read by the Load handler: when it is non-blank after trimming, the grid is reloaded with a
    ''' partial ticket-number match, so it must be set before the form loads.
    ''' </summary>
    Public Property TicketNo() As String
        Get
            Return m_TicketNo
        End Get
        Set(ByVal Value As String)
            m_TicketNo = Value
        End Set
    End Property

    Private Sub subFindCustomer()
        ' The viewer is built with a partial-match filter on the typed code, with single quotes
        ' doubled so the text stays inside the SQL literal.
        Dim frm As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & txtCustomerCode.Text.Replace("'", "''") & "%'", strAgentCode)
        Try
            Dim intKhachHangID As Integer
            Dim objKH_KhachHang As clsKH_KhachHang

            Cursor.Current = Cursors.WaitCursor
            ' A result of 0 means the code could not be resolved directly. The viewer dialog is
            ' then shown so the user can choose, and its KhachHangID is read afterwards.
            intKhachHangID = frm.fcnGetKhachHangID(txtCustomerCode.Text, strAgentCode)

            If intKhachHangID = 0 Then
                frm.ShowDialog()
                intKhachHangID = frm.KhachHangID
            End If

            ' Only a positive ID fills the code and name from the loaded customer record.
            ' Otherwise focus returns to the code box so the user can retype.
            If intKhachHangID > 0 Then
                objKH_KhachHang = New clsKH_KhachHang(intKhachHangID, "tblKH_KhachHang")
                txtCustomerCode.Text = objKH_KhachHang.MaKhachHang
                txtCustomerName.Text = objKH_KhachHang.TenKhachHang
            Else
                txtCustomerCode.Focus()
            End If

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("subFindCustomer: " & ex.Message)
        Finally
            ' Runs whether or not the dialog was shown, so the viewer form is always disposed.
            frm.Dispose()
            frm = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' strDk is appended right after the agent IN clause, so it must be empty or start with AND,
    ''' e.g. " AND tblRC_Auditors.TKT_NO LIKE '%123%'".
    ''' </summary>
    Private Sub LoadData(ByVal strDk As String, ByVal strAgentCode As String)
        Try
            Dim objMyData As New clsDAL("SQLSERVER")
            Dim ds As New DataSet
            Dim strSQL As String
            ' Column order matters: index 3 must be ID for the GetValue calls, and ColWidth hides
            ' indexes 2 and 3.
            strSQL = "SELECT tblRC_Auditors.TKT_NO,tblRC_Auditors.TKT_TYPE,cast(tblRC_Auditors.STA_CHK as integer) as TKT_CHK,tblRC_Auditors.ID " & _
            "FROM tblRC_Auditors WHERE Agent_Code IN " + strAgentCode + " "
            strSQL &= strDk & " ORDER BY tblRC_Auditors.TKT_NO"
            ds = objMyData.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = ds
            ' With no rows nothing is selected, and the detail fields keep whatever the previous
            ' record put there.
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.SetActiveCell(0, 0)
                fps_Sheet1.AddSelection(0, 0, 1, 1)
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
                ' GetValue returns an Object, which is converted implicitly to the Integer
                ' parameter.
                Me.LoadDataToRight(fps_Sheet1.GetValue(0, 3))
            End If
        Catch ex As Exception
            clsCommon.uError("MainVe.Loaddata : " & ex.Message)
        End Try
    End Sub
    Private Sub LoadDataToRight(ByVal id As Integer)
        Dim Client_conn As New clsDAL("SQLSERVER")
        Dim Provider_conn As New clsDAL("SQLSERVER")
        Dim Status_conn As New clsDAL("SQLSERVER")
        Dim FFP_conn As New clsDAL("SQLSERVER")
        Dim ds_Cust As New DataSet
        Dim ds_Prov As New DataSet
        Dim ds_Status As New DataSet
        Dim ds_FFP As New DataSet
        ' Created before the Try, so an exception from this constructor goes to the caller's
        ' handler rather than this method's.
        Dim objRC_Auditors As New clsRC_Auditors(id, "tblRC_Auditors")
        Try
            Dim strCust As String
            Dim strProv As String
            Dim iCode As String
            Dim strSQL_ArCust As String
            Dim strSQL_ArProv As String
            Dim strSQL_Status As String
            Dim strSQL_FFP As String
            Dim strDateTemp As System.DateTime

            Dim objRC_Receipts As clsRC_Receipts
            If objRC_Auditors.RECEIPT_ID > 0 Then
                objRC_Receipts = New clsRC_Receipts(objRC_Auditors.RECEIPT_ID, "tblRC_Receipts")
            End If
            strCust = objRC_Auditors.CUST_CODE
            strProv = objRC_Auditors.PROVIDER_CODE
            ' RECEIPT_ID is converted to text here so it can be quoted in the receipt status query
            ' below.
            iCode = objRC_Auditors.RECEIPT_ID
            ' Looks up the customer name by exact code; an empty result clears the box instead of
            ' leaving the previous record's name.
            strSQL_ArCust = " select TenKhachHang from tblKH_KhachHang where MaKhachHang = '" & strCust.ToString.Replace("'", "''") & "' "
            ds_Cust = Client_conn.fcnExecQuery(strSQL_ArCust, "tbl")
            If ds_Cust.Tables(0).Rows.Count > 0 Then
                Me.txtCust.Text = ds_Cust.Tables(0).Rows(0).Item(0)
            Else
                Me.txtCust.Text = ""
            End If
            ' Provider names come from the same customer table, matched on PROVIDER_CODE.
            strSQL_ArProv = " select TenKhachHang from tblKH_KhachHang where MaKhachHang = '" & strProv.ToString.Replace("'", "''") & "' "
            ds_Prov = Provider_conn.fcnExecQuery(strSQL_ArProv, "tbl")
            If ds_Prov.Tables(0).Rows.Count > 0 Then
                Me.txtProv.Text = ds_Prov.Tables(0).Rows(0).Item(0)
            Else
                Me.txtProv.Text = ""
            End If
            ' Style 103 formats the date as dd/mm/yyyy and IsNull turns a null date into "", so
            ' Item(2) is never DBNull. The other two columns go through Convert.ToString, which
            ' turns DBNull into "".
            strSQL_Status = " select Status_Post,User_Post,IsNull(convert(nvarchar, Date_Post,103),'') as Date_Post from tblRC_Receipts where ID = '" & iCode.ToString & "' "
            ds_Status = Status_conn.fcnExecQuery(strSQL_Status, "tbl")
            If ds_Status.Tables(0).Rows.Count > 0 Then
                Me.txtSTA_PORTS.Text = Convert.ToString(ds_Status.Tables(0).Rows(0).Item(0))
                Me.txtR_UserPost.Text = Convert.ToString(ds_Status.Tables(0).Rows(0).Item(1))
                Me.txtRDatePost.Text = ds_Status.Tables(0).Rows(0).Item(2)
            Else
                Me.txtSTA_PORTS.Text = ""
                Me.txtR_UserPost.Text = ""
                Me.txtRDatePost.Text = ""
            End If
            ' The FFP code is matched on agent, ticket number and ticket type together; only the
            ' first matching row is shown.
            strSQL_FFP = " select FFPCODE" & _
                " from tblKH_FFPInfo_Auditors where AGENT_CODE ='" & Replace(objRC_Auditors.AGENT_CODE, "'", "''") & "' and TKT_NO ='" + Replace(objRC_Auditors.TKT_NO, "'", "''") & "' and TKT_TYPE ='" & Replace(objRC_Auditors.TKT_TYPE, "'", "''") & "'"
            ds_FFP = FFP_conn.fcnExecQuery(strSQL_FFP, "tbl")
            If ds_FFP.Tables(0).Rows.Count > 0 Then
                Me.txtFFPCode.Text = ds_FFP.Tables(0).Rows(0).Item(0)
            Else
                Me.txtFFPCode.Text = ""
            End If


            ' From here each field is filled from the audit record and then made read-only, with
            ' amounts formatted by NUMBER_FORMAT_STRING.
            Me.txtCharge.Text = objRC_Auditors.CHARGE.ToString(NUMBER_FORMAT_STRING)
            Me.txtCharge.ReadOnly = True
            Me.txtChargeRoe.Text = objRC_Auditors.CHA_ROE.ToString(NUMBER_FORMAT_STRING)
            Me.txtChargeRoe.ReadOnly = True
            Me.txtChargeRoeB.Text = objRC_Auditors.CHA_ROE_BUY.ToString(NUMBER_FORMAT_STRING)
            Me.txtChargeRoeB.ReadOnly = True
            Me.txtChargeCurr.Text = objRC_Auditors.CHA_CURR
            Me.txtChargeCurr.ReadOnly = True
            Me.txtConJunction.Text = objRC_Auditors.TKT_CONJ
            Me.txtConJunction.ReadOnly = True
            Me.txtChargeProvider.Text = objRC_Auditors.CHARGE_PROVIDER.ToString(NUMBER_FORMAT_STRING)
            Me.txtChargeProvider.ReadOnly = True
            Me.txtCommPercent.Text = objRC_Auditors.COMM_PCT.ToString(NUMBER_FORMAT_STRING)
            Me.txtCommPercent.ReadOnly = True
            Me.txtCommission.Text = objRC_Auditors.COMM_CUST.ToString(NUMBER_FORMAT_STRING)
            Me.txtCommission.ReadOnly = True
            Me.txtCommissionProvider.Text = objRC_Auditors.COMM_PROVIDER.ToString(NUMBER_FORMAT_STRING)
            Me.txtCommissionProvider.ReadOnly = True
            Me.txtCust_Code.Text = objRC_Auditors.CUST_CODE
            Me.txtCust_Code.ReadOnly = True
            Me.txtFare.Text = objRC_Auditors.FARE.ToString(NUMBER_FORMAT_STRING)
            Me.txtFare.ReadOnly = True
            Me.txtFareCal.Text = objRC_Auditors.FARE_CAL
            Me.txtFareCal.ReadOnly = True
            Me.txtFareCurr.Text = objRC_Auditors.FARE_CURR
            Me.txtFareCurr.ReadOnly = True
            Me.txtFareRoe.Text = objRC_Auditors.FARE_ROE.ToString(NUMBER_FORMAT_STRING)
            Me.txtFareRoe.ReadOnly = True
            Me.txtFareRoeB.Text = objRC_Auditors.FARE_ROE_BUY.ToString(NUMBER_FORMAT_STRING)
            Me.txtFareRoeB.ReadOnly = True
            Me.txtFareProvider.Text = objRC_Auditors.FARE_PROVIDER.ToString(NUMBER_FORMAT_STRING)
            Me.txtFareProvider.ReadOnly = True
            Me.txtNetVND.Text = objRC_Auditors.NET_VND.ToString(NUMBER_FORMAT_STRING)
            Me.txtNetVND.ReadOnly = True
            Me.txtNetVNDPro.Text = objRC_Auditors.NET_PROVIDER_VND.ToString(NUMBER_FORMAT_STRING)
            Me.txtNetVNDPro.ReadOnly = True
            Me.txtPassenger.Text = objRC_Auditors.PAX_NAME
            Me.txtPassenger.ReadOnly = True
            Me.txtPenalty.Text = objRC_Auditors.PENALTY.ToString(NUMBER_FORMAT_STRING)
            Me.txtPenalty.ReadOnly = True
            Me.txtPenaltyCurr.Text = objRC_Auditors.PENALTY_CURR
            Me.txtPenaltyCurr.ReadOnly = True
            Me.txtPenaltyProvider.Text = objRC_Auditors.PENALTY_PROVIDER.ToString(NUMBER_FORMAT_STRING)
            Me.txtPenaltyProvider.ReadOnly = True
            Me.txtPenaltyRoe.Text = objRC_Auditors.PENALTY_ROE.ToString(NUMBER_FORMAT_STRING)
            Me.txtPenaltyRoe.ReadOnly = True
            Me.txtPenaltyRoeB.Text = objRC_Auditors.PENALTY_ROE_BUY.ToString(NUMBER_FORMAT_STRING)
            Me.txtPenaltyRoeB.ReadOnly = True
            Me.txtRemark.Text = objRC_Auditors.REMARK
            Me.txtRemark.ReadOnly = True
            Me.txtRoute.Text = objRC_Auditors.ROUTE
            Me.txtRoute.ReadOnly = True
            Me.txtA_Post.Text = objRC_Auditors.STA_POST
            Me.txtA_Post.ReadOnly = True
            Me.txtA_UserPost.Text = objRC_Auditors.USER_POST
            Me.txtA_UserPost.ReadOnly = True
            ' An unset DateTime is 1 January of year 1, which formats as "01/01/0001"; that case
            ' is shown as a blank box rather than as a date.
            strDateTemp = objRC_Auditors.DATE_POST
            If strDateTemp.Date.ToString("dd/MM/yyyy") = "01/01/0001" Then
                Me.txtADatePost.Text = ""
            Else
                Me.txtADatePost.Text = objRC_Auditors.DATE_POST.Date.ToString("dd/MM/yyyy")
            End If
            ' A posting status of "00" blanks the post date and user even when the record holds
            ' values for them.
            If Me.txtA_Post.Text = "00" Then
                Me.txtADatePost.Text = ""
                Me.txtA_UserPost.Text = ""
            End If
            Me.txtADatePost.ReadOnly = True
            Me.txtTAX.Text = objRC_Auditors.TAX.ToString(NUMBER_FORMAT_STRING)
            Me.txtTAX.ReadOnly = True
            Me.txtTaxCurr.Text = objRC_Auditors.TAX_CURR
            Me.txtTaxCurr.ReadOnly = True
            Me.txtTAXProvider.Text = objRC_Auditors.TAX_PROVIDER.ToString(NUMBER_FORMAT_STRING)
            Me.txtTAXProvider.ReadOnly = True
            Me.txtTaxRoe.Text = objRC_Auditors.TAX_ROE.ToString(NUMBER_FORMAT_STRING)
            Me.txtTaxRoe.ReadOnly = True
            Me.txtTaxRoeB.Text = objRC_Auditors.TAX_ROE_BUY.ToString(NUMBER_FORMAT_STRING)
            Me.txtTaxRoeB.ReadOnly = True
            Me.txtTicketFace.Text = objRC_Auditors.TICKETFACE
            Me.txtTicketFace.ReadOnly = True
            Me.txtTicketNo.Text = objRC_Auditors.TKT_NO
            Me.txtTicketNo.ReadOnly = True
            Me.txtTKT_Type.Text = objRC_Auditors.TKT_TYPE
            Me.txtTKT_Type.ReadOnly = True
            Me.txtVAT.Text = objRC_Auditors.VAT.ToString(NUMBER_FORMAT_STRING)
            Me.txtVAT.ReadOnly = True
            Me.txtVATCurr.Text = objRC_Auditors.VAT_CURR
            Me.txtVATCurr.ReadOnly = True
            Me.txtVATProvider.Text = objRC_Auditors.VAT_PROVIDER.ToString(NUMBER_FORMAT_STRING)
            Me.txtVATProvider.ReadOnly = True
            Me.txtVATRoe.Text = objRC_Auditors.VAT_ROE.ToString(NUMBER_FORMAT_STRING)
            Me.txtVATRoe.ReadOnly = True
            Me.txtVatRoeB.Text = objRC_Auditors.VAT_ROE_BUY.ToString(NUMBER_FORMAT_STRING)
            Me.txtVatRoeB.ReadOnly = True
            ' The issue date goes into the date picker rather than a text box.
            Me.dtNgay.Value = objRC_Auditors.ISS_DATE
            Me.txtReceipt_Nbr.Text = objRC_Auditors.RECEIPT_NBR
            Me.txtReceipt_Nbr.ReadOnly = True
            Me.txtProv_Code.Text = objRC_Auditors.PROVIDER_CODE
            Me.txtProv_Code.ReadOnly = True
            ' Column widths are reapplied after each detail load.
            Me.ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainVe.LoadDataToright : " & ex.Message)
        Finally
            Client_conn = Nothing
            ds_Cust = Nothing
            Provider_conn = Nothing
            ds_Prov = Nothing
            objRC_Auditors = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Scales widths as fractions of 189 units of grid width. For a grid 378 wide, the row header
    ''' is 100, ticket number 170 and type 80. Columns 2 (TKT_CHK) and 3 (ID) get width 0, which
    ''' hides them while GetValue can still read the ID.
    ''' </summary>
    Private Sub ColWidth()
        Try
            Dim wData As Integer
            With fps_Sheet1
                .RowHeader.Columns(0).Width = (fps.Width / 189) * 50
                wData = CInt(fps.Width - .RowHeader.Columns(0).Width - 20)
                .Columns(0).Width = (fps.Width / 189) * 85
                .Columns(1).Width = (fps.Width / 189) * 40
                .Columns(2).Width = 0
                .Columns(3).Width = 0
            End With
        Catch ex As Exception
            ' Errors here show an info message box instead of going through uError.
            clsCommon.uMsgboxInfo("frmMainOrder.ColWidth1:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The button and the Enter key in the code box both use the same lookup.
    ''' </summary>
    Private Sub btnCustomerFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerFind.Click
        Call subFindCustomer()
    End Sub
    Private Sub txtCustomerCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomerCode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                subFindCustomer()
            End If
        Catch ex As Exception
            clsCommon.uError("txtCustomerCode_KeyDown: " & ex.Message)
        End Try
    End Sub

    Private Sub frmTicketControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Runs before the combos are filled, so cboDaily.SelectedValue may be Nothing here;
            ' Convert.ToString then yields an empty string and does not throw.
            Me.LoadData(" AND Agent_Code ='" & Convert.ToString(cboDaily.SelectedValue).Replace("'", "''") & "'", strAgentCode)
            ' Both agent combos are limited to the same IN list as the grid query.
            clsCommon.subLoadComboData(Me.cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" + strAgentCode)
            clsCommon.subLoadComboData(Me.cboDaily1, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
            ' Adds -(Day - 1) days to today, giving the first of the current month; e.g. on the
            ' 15th it adds -14.
            dtTuNgay.Value = DateAdd(DateInterval.DayOfYear, -Now.Day + 1, Today)
            dtDenNgay.Value = Today
            ' A preset ticket number replaces the first grid load with a partial-match search on
            ' TKT_NO.
            If TicketNo.Trim() <> "" Then
                LoadData("AND tblRC_Auditors.TKT_NO LIKE '%" & TicketNo.Trim().Replace("'", "''") & "%'", strAgentCode)
            End If
        Catch ex As Exception
            clsCommon.uError("MainTicketControl_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The grid is unbound first, so a search that fails before LoadData binds leaves it
            ' empty.
            fps.DataSource = Nothing
            Dim strSQL As String = ""
            ' The agent filter always comes from cboDaily, not cboDaily1.
            strSQL &= " AND tblRC_Auditors.AGENT_CODE = '" & Convert.ToString(cboDaily.SelectedValue).Replace("'", "''") & "'"
            If Me.txtCustomerCode.Text.Trim() <> "" Then
                strSQL &= " AND tblRC_Auditors.CUST_CODE LIKE '%" & txtCustomerCode.Text.Trim().Replace("'", "''") & "%'"
            End If
            If Me.txtTKSoVe.Text.Trim <> "" Then
                strSQL &= " AND tblRC_Auditors.TKT_NO LIKE '%" & Me.txtTKSoVe.Text.Trim().Replace("'", "''") & "%'"
            End If
            ' Both picker dates are written as dd/MM/yyyy and parsed with style 103, the same
            ' style used on ISS_DATE, so the parse does not depend on the server's date language;
            ' BETWEEN includes both ends.
            strSQL &= " AND convert(datetime,tblRC_Auditors.ISS_DATE,103) BETWEEN Convert(datetime,'" & Format(Me.dtTuNgay.Value, "dd/MM/yyyy") & "',103)"
            strSQL &= " AND convert(datetime,'" & Format(Me.dtDenNgay.Value, "dd/MM/yyyy") & "',103)"
            LoadData(strSQL, strAgentCode)
        Catch ex As Exception
            clsCommon.uError("MainVe.btnTimKiem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            ' Loads details for the active row using the hidden ID in column 3.
            Me.LoadDataToRight(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 3))
        Catch ex As Exception
            clsCommon.uError("MainTicketControl.fps_SelectionChanged : " & ex.Message)
        End Try
    End Sub
End Class
