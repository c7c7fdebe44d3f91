' Drives the exchange-order window. Loading the form reads the user's add, edit, delete and print
' rights, fills the agent combos and lists the orders. Selecting a header row loads that order
' into the edit fields. Add and Edit put the form into an editing state, Save writes the order
' header and then one itinerary record per line-grid row, and Cancel leaves that state. Search
' builds an AND-chained filter string for LoadORDER, Print feeds order, agent and logo data into a
' Crystal report, and the money boxes keep the net fare recomputed. The blnThemmoi flag, set by
' Add or Edit, decides whether Save inserts or updates, so one of them must run before Save.
Imports System.Data.SqlClient
Imports System.Data
Imports obvezo.DAL
Imports obvezo.CustomerViewer.clsRC_Customer
Imports obvezo.CustomerViewer.clsRC_Agents
Imports obvezo.CustomerViewer.clsRC_Agents_Group
Imports obvezo.CustomerViewer.frmCustomerViewer
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Namespace ExchangeOrde
Partial Public Class frmMainEX_ORDER
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs once when the form opens. Rights are read for the current user and function code, then
    ''' the agent combos are filled and the order list is loaded unfiltered.
    ''' </summary>
    Private Sub frmSoDuDN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        'Quyền thêm
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        blnIn = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
        btnThem.Enabled = blnThem
        ' Edit, Delete and Print need the right and at least one header row, while Add needs only
        ' the right. These row checks run before LoadORDER at the end of this method, so they see
        ' the grid as it stood before loading. Selecting a row later re-enables Edit and Delete.
        btnSua.Enabled = blnSua And fpsHeader_Sheet1.RowCount > 0
        btnXoa.Enabled = blnXoa And fpsHeader_Sheet1.RowCount > 0
        btnIn.Enabled = blnIn And fpsHeader_Sheet1.RowCount > 0
        ' Column index -1 addresses every column of the first sheet, so any header column can be
        ' clicked to sort.
        fpsHeader.Sheets(0).Columns(-1).AllowAutoSort = True
        'Load Data from tblRC_Agents 
        clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
        ' Both the entry combo and the search combo show only agents whose CODE is in
        ' strAgentCode. That value is pasted directly after IN, so it must already be a
        ' parenthesised SQL list.
        clsCommon.subLoadComboData(cboTKDaily, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
        btnGhi.Enabled = blnGhi
        btnHuy.Enabled = blnHuy
        ' Unticked date pickers keep btnFind from adding date bounds until the user ticks them.
        dtTuNgay.Checked = False
        dtDenNgay.Checked = False
        ' An empty filter string lists the orders with no extra conditions.
        LoadORDER("")
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prepares a blank new order. It clears the fields, copies the sender details from the agent
    ''' in cboDaiLy, and proposes the next serial number. blnThemmoi True makes the later Save
    ''' insert.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Dim ID As Short
            blnThemmoi = True
            dload = True
            Call ClearReceiptProperties()
            Dim strSql As String
            Dim clsDAL As New clsDAL("SQLSERVER")
            Dim ds As New DataSet()
            If dload Then
                ' Single quotes in the agent code are doubled so they stay inside the N'' literal.
                strSql = "Select ID from tblRC_Agents where CODE =N'" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'"
                ds = clsDAL.fcnExecQuery(strSql, "tbl")
                ' Rows(0) throws when no agent matches, and the Catch reports it. In that case the
                ' buttons keep their previous state and dload stays True. ID is a Short, so an
                ' agent ID above 32767 overflows here and is reported the same way.
                ID = ds.Tables(0).Rows(0)(0)
                Dim cltAgent As New clsRC_Agents(ID, "tblRC_Agents")
                txtFrom.Text = cltAgent.ADDRESS
                txtAgentC.Text = cltAgent.IATA_CODE
                txtTaxC.Text = cltAgent.MASOTHUE
            End If
            ' Get_Sequence_Number receives the agent code, the year of dtDate and the "EX" tag.
            ' btnGhi still rejects the number if fcnCheckExistNo finds it already in use.
            txtNb.Text = clsCommon.Get_Sequence_Number(cboDaiLy.SelectedValue, dtDate.Value.Year, "EX")
            ' Editing state: only Save and Cancel are usable until one of them finishes.
            btnThem.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnXoa.Enabled = False
            btnSua.Enabled = False
            dload = False
        Catch ex As Exception
            clsCommon.uError("btnThem_Click: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Switches to editing the order that selecting a header row loaded. blnThemmoi False makes
    ''' Save update instead of insert.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        blnThemmoi = False
        ' Forcing 20 line rows means Save later walks rows 0 to 19, handing each row to
        ' AssignITINEARYProperties whether or not the user filled it.
        fpsLine_Sheet1.RowCount = 20


        btnThem.Enabled = False
        btnGhi.Enabled = True
        btnHuy.Enabled = True
        btnSua.Enabled = False
        btnXoa.Enabled = False
        txtNb.Focus()
    End Sub
    ''' <summary>
    ''' Saves the form. Serial number and Issue TKT are required first. blnThemmoi then picks insert
    ''' or update, and either way the header is written before the lines, so line records follow
    ''' only a successful header Update.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim bln As Boolean = True
        Try
            If txtNb.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập Serial No! Xin nhập lại")
                txtNb.Focus()
                Exit Sub
            End If
            If txtIssue.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Issue TKT!")
                txtIssue.Focus()
                Exit Sub
            End If
            Dim i As Integer
            If blnThemmoi = True Then
                ' A new order's number is checked with strSERIAL_NO as the second argument. A
                ' match stops the save with a message before anything is written.
                If clsExchangeOrder_BUS.fcnCheckExistNo(txtNb.Text, strSERIAL_NO) Then
                    clsCommon.uMsgboxInfo("Số hoá đơn này dã có! Bạn hãy nhập số khác.")
                    txtNb.Focus()
                    Exit Sub
                Else
                    Dim objOrder As New clsTI_EX_Order
                    objOrder.sTenBang = ORDER_TABLE
                    ' AssignORDERProperties copies the form fields into the object, with True
                    ' marking a new order. A False return stops the save with nothing written.
                    If AssignORDERProperties(objOrder, True) = False Then
                        Exit Sub
                    End If
                    ' Update(Nothing, "") must return True before any line is processed. On
                    ' failure only the failure message is shown, and the list reloads either way.
                    If objOrder.Update(Nothing, "") = True Then
                        ' One itinerary object is built per line-grid row, and index i tells
                        ' AssignITINEARYProperties which row to read. RowCount - 1 gives no
                        ' iterations when the grid is empty.
                        For i = 0 To CInt(fpsLine_Sheet1.RowCount - 1)
                            Dim objItinerary As New clsTI_EX_Itineary
                            objItinerary.sTenBang = ITINEARY_TABLE
                            AssignITINEARYProperties(objItinerary, i)
                            objItinerary = Nothing
                        Next
                        clsCommon.uMsgboxInfo("Thêm mới thành công!")
                    Else
                        clsCommon.uMsgboxInfo("Thêm mới thất bại!")
                    End If
                    objOrder = Nothing
                    ' The list reloads with no filter, so any active search is dropped after
                    ' saving.
                    LoadORDER("")
                End If
            Else 'Sua
                ' The update path needs a selected header row. With no selection nothing is saved,
                ' but the buttons below still reset.
                If fpsHeader_Sheet1.SelectionCount > 0 Then

                    ' The order ID comes from column 24 and the serial number from column 0 of the
                    ' active row. fpsHeader_SelectionChanged and btnXoa_Click read the same
                    ' columns.
                    Dim ID As Integer = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 24).ToString
                    Dim SerialNo As String = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 0).ToString
                    ' Here the duplicate check passes the row's stored serial number as the second
                    ' argument, where the insert path passes strSERIAL_NO.
                    If clsExchangeOrder_BUS.fcnCheckExistNo(txtNb.Text, SerialNo) Then
                        clsCommon.uMsgboxInfo("Số hoá đơn này đã có! Bạn hãy nhập số khác.")
                        txtNb.Focus()
                        Exit Sub
                    End If
                    Dim objOrder As New clsTI_EX_Order(ID, ORDER_TABLE)
                    If AssignORDERProperties(objOrder, False) = False Then Exit Sub
                    If objOrder.Update(Nothing, "") = True Then
                        ' Lines are replaced wholesale: every line record for the stored serial
                        ' number is deleted, then every grid row is written again. If the delete
                        ' fails, the header update has already gone through and the old lines stay
                        ' as they were.
                        If clsExchangeOrder_BUS.DeleteLinesData(SerialNo) Then
                            For i = 0 To CInt(fpsLine_Sheet1.RowCount - 1)
                                Dim objItinerary As New clsTI_EX_Itineary
                                objItinerary.sTenBang = ITINEARY_TABLE
                                AssignITINEARYProperties(objItinerary, i)
                                objItinerary = Nothing
                            Next
                            clsCommon.uMsgboxInfo("Cập nhật dữ liệu thành công!")
                        Else
                            clsCommon.uMsgboxInfo("Không cập nhật được dữ liệu!")
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Không cập nhật được dữ liệu!")
                    End If
                    objOrder = Nothing
                    LoadORDER("")
                End If
            End If
            ' bln stays True throughout, so Add follows only the user's add right. Edit and Delete
            ' stay disabled until a row is selected again.
            btnThem.Enabled = bln And blnThem
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uError("Ghi:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fires whenever the header selection changes. It loads the active row's order into the form
    ''' and returns the buttons to browsing state. Save and Cancel are disabled, so an edit in
    ''' progress can no longer be saved.
    ''' </summary>
    Private Sub fpsHeader_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsHeader.SelectionChanged
        Dim bln As Boolean = True
        Try
            ' The column 24 text is converted to Integer, so a blank or non-numeric cell throws
            ' and is reported through uError.
            Dim ID As Integer = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 24).ToString
            Dim SerialNo As String = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 0).ToString
            LoadORDERData(ID, SerialNo)
            btnSua.Enabled = bln And blnSua
            btnXoa.Enabled = bln And blnXoa
            btnThem.Enabled = bln And blnThem
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uError("LoadReceipt: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected order after a yes/no prompt, passing both the ID from column 24 and the
    ''' serial number from column 0. This method has no Try, so a failed Integer conversion of
    ''' column 24 is not caught here.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        If fpsHeader_Sheet1.SelectionCount > 0 Then
            Dim strNB As String = fpsHeader_Sheet1.GetText(fpsHeader_Sheet1.ActiveRowIndex, 0)
            Dim ID As Integer = fpsHeader_Sheet1.GetText(fpsHeader_Sheet1.ActiveRowIndex, 24)
            If clsCommon.uQuestionYesNo("Bạn có thực sự muốn hoá đơn [" & strNB & "] không ?") = DialogResult.Yes Then
                If clsExchangeOrder_BUS.DeleteHeadersData(ID, strNB) = True Then
                    clsCommon.uMsgboxInfo("Hoá đơn [" & strNB & "] đã được xóa!")
                    ' The list reloads and the confirmation shows only when DeleteHeadersData
                    ' returns True. A False return shows nothing.
                    LoadORDER("")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leaves editing mode by restoring Add and Print from the user's rights and disabling Save and
    ''' Cancel. Field contents are not reset, and Edit and Delete come back only when a header row
    ''' is selected.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Try
            btnThem.Enabled = blnThem
            btnIn.Enabled = blnIn
            btnHuy.Enabled = False
            btnGhi.Enabled = False
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the filter handed to LoadORDER. Each active criterion appends a fragment beginning
    ''' with " AND ", so fragments chain in any combination. With no criteria the result is "", the
    ''' same as the unfiltered load.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim strWhere As String = ""
            If cboTKDaily.SelectedValue <> "" Then
                strWhere = strWhere & " AND Agent_Code = N'" & Replace(CStr(cboTKDaily.SelectedValue), "'", "''") & "' "
            End If
            ' Agent matches exactly, but provider, serial number and preparer use LIKE with % on
            ' both sides. For example, typing 12 in the serial box finds every serial containing
            ' 12.
            If txtTKProvider.Text.Trim <> "" Then
                strWhere = strWhere & " AND NOINHAN_AIRLINES LIKE N'%" & Replace(txtTKProvider.Text, "'", "''") & "%' "
            End If
            If txtTKSerialNo.Text.Trim <> "" Then
                strWhere = strWhere & " AND SERIAL_NO LIKE N'%" & Replace(txtTKSerialNo.Text, "'", "''") & "%' "
            End If
            If txtTKNguoiLap.Text.Trim <> "" Then
                strWhere = strWhere & " AND RECEIVED_BY LIKE N'%" & Replace(txtTKNguoiLap.Text, "'", "''") & "%' "
            End If
            If dtTuNgay.Checked = True Then
                ' Both sides are compared as dates. Ngay is read with style 103 (day first), and
                ' the picker value is formatted dd/MM/yyyy to match, so the Format pattern and
                ' style 103 must stay in step. Both bounds are inclusive.
                strWhere = strWhere & " AND Convert(datetime,Ngay,103) >= convert(datetime,'" & Format(dtTuNgay.Value, "dd/MM/yyyy") & "',103) "
            End If

            If dtDenNgay.Checked = True Then
                strWhere = strWhere & " AND Convert(datetime,Ngay,103) <= convert(datetime,'" & Format(dtDenNgay.Value, "dd/MM/yyyy") & "',103) "
            End If
            LoadORDER(strWhere)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the active order. The line table is queried first so the report can fall back to
    ''' header columns alone when the order has no itinerary lines. Otherwise the join returns one
    ''' row per line with header columns repeated, so an order with three lines gives three report
    ''' rows.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim frmRptViewer As New frmReportViewer
        Dim rptOrder As New rptExchangeOrder
        Dim dsOrderHeaderData As New DataSet
        Dim ds As New DataSet
        Dim dsAgent As New DataSet
        Dim paraValues As New CrystalDecisions.Shared.ParameterValues
        Dim discreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim DAL As New clsDAL("SQLSERVER")
        Dim dsLogo As New DataSet
        Dim strOrderSerialNo As String = ""
        Dim strSQL As String
        Try
            strOrderSerialNo = fpsHeader_Sheet1.GetValue(fpsHeader_Sheet1.ActiveRowIndex, 0)
            Dim arrCommissionSA() As String
            Cursor.Current = Cursors.WaitCursor
            arrCommissionSA = clsCommon.GetSuperiorAirlines(cboDaiLy.SelectedValue)
            Dim sqlstr As String
            sqlstr = "SELECT * FROM tblTI_EX_Itineary WHERE SERIAL_NO ='" & Replace(strOrderSerialNo, "'", "''") & "'"
            ds = DAL.fcnExecQuery(sqlstr, "tbl")
            If ds.Tables(0).Rows.Count = 0 Then
                strSQL = "SELECT SERIAL_NO,NOINHAN_AIRLINES,NOINHAN_ADDRESS,NOINHAN_TEL,NOINHAN_EMAIL,NOINHAN_FAX,NOIGUI,NOIGUI_TAXCODE,NOIGUI_AGENTCODE,NGAY,SL_VE,PAX_NAME1,PAX_NAME2,PAX_NAME3,PAX_NAME4,PAX_NAME5,PAX_NAME6,PAX_NAME7,PAX_NAME8,PAX_NAME9,PAX_NAME10,TKT_NO,FARE,ADD_ON,TAX,COM,VNDRATE,NET_FARE,NETVND,PPThanhToan,RECEIVED_BY,PREPARED,MANAGER,Agent_Code FROM tblTI_EX_Order WHERE SERIAL_NO ='" & Replace(strOrderSerialNo, "'", "''") & "'"
            Else
                strSQL = "SELECT A.SERIAL_NO,NOINHAN_AIRLINES,NOINHAN_ADDRESS,NOINHAN_TEL,NOINHAN_EMAIL,NOINHAN_FAX,NOIGUI,NOIGUI_TAXCODE,NOIGUI_AGENTCODE,A.NGAY,SL_VE,PAX_NAME1,PAX_NAME2,PAX_NAME3,PAX_NAME4,PAX_NAME5,PAX_NAME6,PAX_NAME7,PAX_NAME8,PAX_NAME9,PAX_NAME10,TKT_NO,FARE,ADD_ON,TAX,COM,VNDRATE,NET_FARE,NETVND,PPThanhToan,RECEIVED_BY,PREPARED,MANAGER,Agent_Code,FROM_TO,FLIGHT_NO,B.NGAY,P_CLASS,RES_STATUS,GIO,PNR_CODE FROM tblTI_EX_Order A, tblTI_EX_Itineary B Where A.SERIAL_NO = B.SERIAL_NO and A.SERIAL_NO ='" & Replace(strOrderSerialNo, "'", "''") & "'"
            End If
            dsOrderHeaderData = DAL.fcnExecQuery(strSQL, "tbl")
            ' When no order with that serial exists, a message is shown and the method ends before
            ' the report is built. Finally still disposes the viewer.
            If dsOrderHeaderData.Tables(0).Rows.Count = 0 Then
                MsgBox("Không có dữ liệu để in.", MsgBoxStyle.Information, "In ấn")
                Exit Sub
            End If
            rptOrder.SetDataSource(dsOrderHeaderData.Tables(0))
            ' Agent details for the report parameters come from the agent in cboDaiLy, not from
            ' the printed order's Agent_Code.
            dsAgent = DAL.fcnExecQuery("Select * from tblRC_Agents Where Code='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'", "tbl")
            ' NAME is passed as it is, while the later agent columns replace DBNull with "" before
            ' reaching the report.
            discreteValue.Value = dsAgent.Tables(0).Rows(0)("NAME")
            paraValues.Add(discreteValue)
            rptOrder.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(paraValues)
            discreteValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0)("ADDRESS")), "", dsAgent.Tables(0).Rows(0)("ADDRESS"))
            paraValues.Add(discreteValue)
            rptOrder.DataDefinition.ParameterFields("DiaChiDaiLy").ApplyCurrentValues(paraValues)
            discreteValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0)("TEL")), "", dsAgent.Tables(0).Rows(0)("TEL"))
            paraValues.Add(discreteValue)
            rptOrder.DataDefinition.ParameterFields("Tel").ApplyCurrentValues(paraValues)
            discreteValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0)("FAX")), "", dsAgent.Tables(0).Rows(0)("FAX"))
            paraValues.Add(discreteValue)
            rptOrder.DataDefinition.ParameterFields("Fax").ApplyCurrentValues(paraValues)
            discreteValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0)("EMAIL")), "", dsAgent.Tables(0).Rows(0)("EMAIL"))
            paraValues.Add(discreteValue)
            rptOrder.DataDefinition.ParameterFields("Email").ApplyCurrentValues(paraValues)
            discreteValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0)("WEBSITE")), "", dsAgent.Tables(0).Rows(0)("WEBSITE"))
            paraValues.Add(discreteValue)
            rptOrder.DataDefinition.ParameterFields("WebSite").ApplyCurrentValues(paraValues)


            ' Fixed footer text goes into the report parameter named "c".
            discreteValue.Value = "© Copyright 2007-2008 Example Soft Ltd, All rights reserved. Tel +00 0 0000000".ToString
            paraValues.Add(discreteValue)
            rptOrder.DataDefinition.ParameterFields("c").ApplyCurrentValues(paraValues)

            dsLogo = DAL.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'", "tbl")
            rptOrder.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            ' The logo subreport rptLogo.rpt gets its own data table, the agent's logo column,
            ' separate from the main data source.
            rptOrder.OpenSubreport("rptLogo.rpt").SetDataSource(dsLogo.Tables(0))

            frmRptViewer.CrystalReportViewer1.ReportSource = rptOrder
            Cursor.Current = Cursors.Default
            ' ShowDialog blocks until the viewer closes, after which Finally disposes it.
            frmRptViewer.ShowDialog()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("subIn:: " & ex.Message)
        Finally
            frmRptViewer.Dispose()
            frmRptViewer = Nothing
            rptOrder = Nothing
            dsOrderHeaderData = Nothing
        End Try
    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    
    ''' <summary>
    ''' Enter moves focus along a fixed chain of entry fields, from txtNb through the addressee,
    ''' date, passenger names and money boxes to Save. Other keys pass through unchanged.
    ''' </summary>
    Private Sub txtNb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNb.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtTo.Focus()
        End If
    End Sub
    Private Sub txtTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTo.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtBranch.Focus()
        End If
    End Sub
    Private Sub txtBranch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBranch.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtTelTo.Focus()
        End If
    End Sub
    Private Sub txtTelTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelTo.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtFaxTo.Focus()
        End If
    End Sub
    Private Sub txtFaxTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxTo.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtWebsiteTo.Focus()
        End If
    End Sub
    Private Sub txtWebsiteTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWebsiteTo.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            dtDate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' From the date picker Enter goes to txtIssue, the second field that Save requires.
    ''' </summary>
    Private Sub dtDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDate.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtIssue.Focus()
        End If
    End Sub
    Private Sub txtIssue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIssue.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName1.Focus()
        End If
    End Sub
    Private Sub txtName1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName1.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName2.Focus()
        End If
    End Sub
    Private Sub txtName2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName2.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName3.Focus()
        End If
    End Sub
    Private Sub txtName3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName3.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName4.Focus()
        End If
    End Sub
    Private Sub txtName4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName4.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName5.Focus()
        End If
    End Sub
    Private Sub txtName5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName5.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName6.Focus()
        End If
    End Sub
    Private Sub txtName6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName6.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName7.Focus()
        End If
    End Sub
    Private Sub txtName7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName7.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName8.Focus()
        End If
    End Sub
    Private Sub txtName8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName8.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName9.Focus()
        End If
    End Sub
    Private Sub txtName9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName9.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtName10.Focus()
        End If
    End Sub
    Private Sub txtName10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName10.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtTKTNo.Focus()
        End If
    End Sub
    Private Sub txtTKTNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKTNo.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtFare.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter goes from fare straight to tax. txtAdd, which also feeds the net fare, is not part of
    ''' the Enter chain.
    ''' </summary>
    Private Sub txtFare_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFare.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtTax.Focus()
        End If
    End Sub
    Private Sub txtTax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTax.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtCom.Focus()
        End If
    End Sub
    Private Sub txtCom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCom.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtRoe.Focus()
        End If
    End Sub
    Private Sub txtRoe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRoe.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtReceivedBy.Focus()
        End If
    End Sub
    Private Sub txtReceivedBy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReceivedBy.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtPreparedBy.Focus()
        End If
    End Sub
    Private Sub txtPreparedBy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPreparedBy.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            txtALSManager.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Last link: focus lands on Save, and a further Enter presses that button.
    ''' </summary>
    Private Sub txtALSManager_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtALSManager.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            btnGhi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Every size change recomputes the grid column widths through ColWidth2.
    ''' </summary>
    Private Sub frmMainEX_ORDER_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Call ColWidth2()
    End Sub

    ''' <summary>
    ''' Shared by the fare, tax, commission and add-on boxes, so the net fare is recomputed on each
    ''' edit. "0" is prefixed so an empty box counts as zero. For example, fare 100, add 5, tax 20
    ''' and com 10 give 100 + 5 + 20 - 10 = 115. The prefix also rejects a leading minus, since
    ''' "0-5" is not numeric.
    ''' </summary>
    Private Sub txtFare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFare.TextChanged, txtTax.TextChanged, txtCom.TextChanged, txtAdd.TextChanged
        Try
            Dim NetVndStr As Decimal = 0
            ' Checks run in a fixed order, so focus goes to the first non-numeric box of the four,
            ' not necessarily the one just edited. The message repeats on each keystroke while a
            ' box stays invalid, and txtNettfare keeps its previous value.
            If Not IsNumeric("0" & txtFare.Text) Then
                clsCommon.uMsgboxInfo("FARE phải là kiểu số")
                txtFare.Focus()
                Exit Sub
            End If
            If Not IsNumeric("0" & txtAdd.Text) Then
                clsCommon.uMsgboxInfo("Add phải là kiểu số")
                txtAdd.Focus()
                Exit Sub
            End If
            If Not IsNumeric("0" & txtTax.Text) Then
                clsCommon.uMsgboxInfo("TAX phải là kiểu số")
                txtTax.Focus()
                Exit Sub
            End If
            If Not IsNumeric("0" & txtCom.Text) Then
                clsCommon.uMsgboxInfo("Com phải là kiểu số")
                txtCom.Focus()
                Exit Sub
            End If
            NetVndStr = CDec("0" & txtFare.Text) + CDec("0" & txtAdd.Text) + CDec("0" & txtTax.Text) - CDec("0" & txtCom.Text)
            ' Decimal ToString formats the result with the current culture's number format.
            txtNettfare.Text = NetVndStr.ToString
        Catch ex As Exception
            clsCommon.uError(" MainTicketControl.TinhNetVND : " & ex.Message)
        End Try
    End Sub
End Class
End Namespace
