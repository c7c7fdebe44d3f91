' Lists exchange orders in a header grid and edits the selected order in text fields, with its
' itinerary legs in a second grid. LoadORDER queries tblTI_EX_Order, either for the selected agent
' or with a caller's condition, and binds the result to the header grid. It then passes the first
' row's ID and serial to LoadORDERData, which fills the fields through OutputORDERProperties and
' the legs through LoadITINEARY. In the other direction, AssignORDERProperties validates the
' fields and copies them onto an order object, and AssignITINEARYProperties copies one grid row
' onto an itinerary object and updates it. The serial number in txtNb links the legs to their
' order, and changing the rate field recalculates the VND net.
Option Strict Off
Imports obvezo.DAL
Imports obvezo.CommonLibraryArlineTicket
Imports FarPoint.Win.Spread
Namespace ExchangeOrde
Partial Public Class frmMainEX_ORDER
    Inherits System.Windows.Forms.Form
    Public Delegate Sub SaveEventHandler()
    ''' <summary>
    ''' Recalculates the VND net whenever the rate changes: (fare + add-on + tax − commission) ×
    ''' rate. For example, fare 100, add-on 10, tax 20, commission 5 and rate 25000 give 125 × 25000
    ''' = 3,125,000. Prefixing "0" turns an empty amount field into 0 rather than a conversion
    ''' error.
    ''' </summary>
    Private Sub txtRoe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRoe.TextChanged
        Try
            Dim Netvnd As New Decimal(0)
            'tinh tien VND
            If txtRoe.Text = "" Then Exit Sub
            If Not IsNumeric("0" & txtRoe.Text.Trim) Then
                clsCommon.uMsgboxInfo("Roe phải là kiểu số")
                txtRoe.Focus()
                Exit Sub
            End If
            ' The rate is converted without the "0" prefix; this is reached only after the rate
            ' text is known to be non-empty and numeric.
            Netvnd = (CDec("0" & txtFare.Text) + CDec("0" & txtAdd.Text) + CDec("0" & txtTax.Text) - CDec("0" & txtCom.Text)) * CDec(txtRoe.Text)
            txtNetVND.Text = Netvnd.ToString()

        Catch ex As Exception
            clsCommon.uError(" txtROEX_TextChanged.TinhNetVND : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the sender address, IATA code and tax code from the agent master record of the chosen
    ''' agent code. It acts only while the dload flag is True, so selections made before that flag
    ''' is set leave the fields alone.
    ''' </summary>
    Private Sub cboDaiLy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDaiLy.SelectedIndexChanged
        Dim dsDaiLy As DataSet
        Dim MADaiLy As Short
        Dim objDAL As New clsDAL("SQLSERVER")
        dsDaiLy = New DataSet

        If dload = True Then
            ' The agent code is embedded in the SQL text with single quotes doubled, so a code
            ' containing an apostrophe still forms a valid string literal.
            Dim strQuery As String = "Select ID from tblRC_Agents where CODE =N'" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'"
            dsDaiLy = objDAL.fcnExecQuery(strQuery, "tbl")
            ' Takes the ID from the first returned row, which assumes the selected code exists in
            ' tblRC_Agents.
            MADaiLy = dsDaiLy.Tables(0).Rows(0).Item(0)
            Dim objDaily As New clsRC_Agents(MADaiLy, "tblRC_Agents")
            txtFrom.Text = objDaily.ADDRESS 'Noi gui
            txtAgentC.Text = objDaily.IATA_CODE
            txtTaxC.Text = objDaily.MASOTHUE
        End If
    End Sub

    ''' <summary>
    ''' Sizes the header grid so that only the first two columns show. Columns 2 to 34 get zero
    ''' width, and together these are the 35 columns selected by LoadORDER. The usable width is the
    ''' grid width minus the row header and 20 pixels, split 130:119 out of 250. For example, a
    ''' width of 520 with a 40-pixel header gives 460, so column 0 gets 239.2 and column 1 gets
    ''' 218.96.
    ''' </summary>
    Private Sub ColWidth1()
        Try
            Dim intTot As Integer
            With fpsHeader_Sheet1
                ' intTot is an Integer, so the Single result of CSng is rounded when stored.
                intTot = CSng(fpsHeader.Width - .RowHeader.Columns(0).Width - 20)
                .Columns(0).Width = intTot / 250 * 130
                .Columns(1).Width = intTot / 250 * 119
                .Columns(2).Width = intTot / 250 * 0
                .Columns(3).Width = intTot / 250 * 0
                .Columns(4).Width = intTot / 250 * 0
                .Columns(5).Width = intTot / 250 * 0
                .Columns(6).Width = intTot / 250 * 0
                .Columns(7).Width = intTot / 250 * 0
                .Columns(8).Width = intTot / 250 * 0
                .Columns(9).Width = intTot / 250 * 0
                .Columns(10).Width = intTot / 250 * 0
                .Columns(11).Width = intTot / 250 * 0
                .Columns(12).Width = intTot / 250 * 0
                .Columns(13).Width = intTot / 250 * 0
                .Columns(14).Width = intTot / 250 * 0
                .Columns(15).Width = intTot / 250 * 0
                .Columns(16).Width = intTot / 250 * 0
                .Columns(17).Width = intTot / 250 * 0
                .Columns(18).Width = intTot / 250 * 0
                .Columns(19).Width = intTot / 250 * 0
                .Columns(20).Width = intTot / 250 * 0
                .Columns(21).Width = intTot / 250 * 0
                .Columns(22).Width = intTot / 250 * 0
                .Columns(23).Width = intTot / 250 * 0
                .Columns(24).Width = intTot / 250 * 0
                .Columns(25).Width = intTot / 250 * 0
                .Columns(26).Width = intTot / 250 * 0
                .Columns(27).Width = intTot / 250 * 0
                .Columns(28).Width = intTot / 250 * 0
                .Columns(29).Width = intTot / 250 * 0
                .Columns(30).Width = intTot / 250 * 0
                .Columns(31).Width = intTot / 250 * 0
                .Columns(32).Width = intTot / 250 * 0
                .Columns(33).Width = intTot / 250 * 0
                .Columns(34).Width = intTot / 250 * 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainOrder.ColWidth:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Divides the itinerary grid's usable width among its seven leg columns by fixed shares of
    ''' 590. For example, with 590 usable pixels the From-To column gets exactly 180.
    ''' </summary>
    Private Sub ColWidth2()
        Try
            Dim intTot As Integer
            With fpsLine_Sheet1
                intTot = CSng(fpsLine.Width - .RowHeader.Columns(0).Width - 20)
                .Columns(0).Width = intTot / 590 * 180 'From To
                .Columns(1).Width = intTot / 590 * 90 'Flight No
                .Columns(2).Width = intTot / 590 * 65 'Ngay
                .Columns(3).Width = intTot / 590 * 60 'Class
                .Columns(4).Width = intTot / 590 * 57 'Stt
                .Columns(5).Width = intTot / 590 * 55 'Gio
                .Columns(6).Width = intTot / 590 * 85 'PNR

            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainOrder.ColWidth:: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enables edit, delete and print only when the active header row has a non-empty serial and a
    ''' selection exists. Each button also requires its permission flag (blnSua, blnXoa or blnIn).
    ''' When the serial is empty, all three buttons are disabled.
    ''' </summary>
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strKey As String = fpsHeader_Sheet1.GetText(fpsHeader_Sheet1.ActiveRowIndex, 0).Trim
            If strKey <> "" Then
                ' The And operators are not short-circuiting, so every condition is evaluated each
                ' time.
                btnSua.Enabled = fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.SelectionCount > 0 And blnXoa
                btnIn.Enabled = fpsHeader_Sheet1.Rows.Count > 0 And fpsHeader_Sheet1.SelectionCount > 0 And blnIn
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnIn.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' With no argument, loads the orders of the agent currently selected in cboDaiLy. Otherwise,
    ''' DieuKien is appended after "WHERE (1=1)", so it must begin with a connector such as " AND …"
    ''' and must already be safe SQL.
    ''' </summary>
    Private Sub LoadORDER(Optional ByVal DieuKien As String = "")
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            Cursor.Current = Cursors.WaitCursor
            If DieuKien = "" Then
                ' The column order matters: index 0 is SERIAL_NO and index 24 is ID, which the
                ' calls below read by position.
                strSQL = "SELECT SERIAL_NO,NGAY,NOINHAN_AIRLINES,SL_VE,PAX_NAME1,PAX_NAME2,PAX_NAME3,PAX_NAME4,PAX_NAME5,PAX_NAME6,PAX_NAME7,PAX_NAME8,PAX_NAME9,PAX_NAME10,TKT_NO,FARE,ADD_ON,TAX,COM,NET_FARE,RECEIVED_BY,PREPARED,MANAGER,Agent_Code,ID,NOINHAN_ADDRESS,NOINHAN_TEL,NOINHAN_FAX,NOINHAN_EMAIL,NOIGUI,NOIGUI_TAXCODE,NOIGUI_AGENTCODE,VNDRATE,NETVND,PPThanhToan FROM tblTI_EX_Order WHERE Agent_Code = N'" & cboDaiLy.SelectedValue.ToString.Replace("'", "''") & "' order by NGAY,SERIAL_NO "

            Else
                strSQL = "SELECT SERIAL_NO,NGAY,NOINHAN_AIRLINES,SL_VE,PAX_NAME1,PAX_NAME2,PAX_NAME3,PAX_NAME4,PAX_NAME5,PAX_NAME6,PAX_NAME7,PAX_NAME8,PAX_NAME9,PAX_NAME10,TKT_NO,FARE,ADD_ON,TAX,COM,NET_FARE,RECEIVED_BY,PREPARED,MANAGER,Agent_Code,ID,NOINHAN_ADDRESS,NOINHAN_TEL,NOINHAN_FAX,NOINHAN_EMAIL,NOIGUI,NOIGUI_TAXCODE,NOIGUI_AGENTCODE,VNDRATE,NETVND,PPThanhToan FROM tblTI_EX_Order  WHERE (1=1) " & DieuKien
            End If
            fpsHeader.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
            If fpsHeader_Sheet1.RowCount > 0 Then
                btnSua.Enabled = False
                btnXoa.Enabled = False
                ' Makes the first order active and selected, then loads it, so the detail fields
                ' always match a visible row after a reload.
                fpsHeader_Sheet1.SetActiveCell(0, 0)
                fpsHeader_Sheet1.AddSelection(0, 0, 1, 2)
                fpsHeader.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
                ' Passes the first order's ID (column 24) and serial (column 0). The ID identifies
                ' the order record and the serial selects its itinerary legs.
                LoadORDERData(fpsHeader_Sheet1.GetValue(0, 24), fpsHeader_Sheet1.GetValue(0, 0))
                fpsHeader.Focus()
            Else
                ' With no orders, the legs of a previously shown order are cleared; the header
                ' text fields are left as they were.
                fpsLine_Sheet1.RowCount = 0
            End If
            ' Button state and column widths are applied after binding, so they reflect the rows
            ' just loaded.
            prcSetting()
            ColWidth1()
            ColWidth2()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            clsCommon.uError("LoadORDER: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Shows one order: builds its object from the ID and ORDER_TABLE, copies it into the fields,
    ''' loads its legs by serial, then refreshes the buttons and column widths.
    ''' </summary>
    Private Sub LoadORDERData(ByVal intID As Integer, ByVal Serial As String)
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim objORDER As New clsTI_EX_Order(intID, ORDER_TABLE)
            OutputORDERProperties(objORDER)
            LoadITINEARY(Serial)
            prcSetting()
            ColWidth1()
            ColWidth2()
            objORDER = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadDuDKData: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a loaded order onto the form controls, formatting amounts with NUMBER_FORMAT_STRING.
    ''' </summary>
    Private Sub OutputORDERProperties(ByVal objORDER As clsTI_EX_Order)
        'nap du lieu vao cac dieu khien tren form
        Try
            ' The agent is selected first. If that selection raises cboDaiLy_SelectedIndexChanged,
            ' the agent master address, IATA code and tax code it writes are then overwritten by
            ' the values saved on the order below.
            clsCommon.fcnComboIndex(cboDaiLy, objORDER.Agent_Code)
            txtNb.Text = objORDER.SERIAL_NO
            txtTo.Text = objORDER.NOINHAN_AIRLINES
            txtBranch.Text = objORDER.NOINHAN_ADDRESS
            txtTelTo.Text = objORDER.NOINHAN_TEL
            txtFaxTo.Text = objORDER.NOINHAN_FAX
            txtWebsiteTo.Text = objORDER.NOINHAN_EMAIL
            dtDate.Value = objORDER.NGAY 'cdate
            txtIssue.Text = objORDER.SL_VE 'sl
            txtFrom.Text = objORDER.NOIGUI
            txtAgentC.Text = objORDER.NOIGUI_AGENTCODE
            txtTaxC.Text = objORDER.NOIGUI_TAXCODE
            txtName1.Text = objORDER.PAX_NAME1
            txtName2.Text = objORDER.PAX_NAME2
            txtName3.Text = objORDER.PAX_NAME3
            txtName4.Text = objORDER.PAX_NAME4
            txtName5.Text = objORDER.PAX_NAME5
            txtName6.Text = objORDER.PAX_NAME6
            txtName7.Text = objORDER.PAX_NAME7
            txtName8.Text = objORDER.PAX_NAME8
            txtName9.Text = objORDER.PAX_NAME9
            txtName10.Text = objORDER.PAX_NAME10
            txtTKTNo.Text = objORDER.TKT_NO
            txtFare.Text = objORDER.FARE.ToString(NUMBER_FORMAT_STRING)
            txtAdd.Text = objORDER.ADD_ON.ToString(NUMBER_FORMAT_STRING)
            txtTax.Text = objORDER.TAX.ToString(NUMBER_FORMAT_STRING)
            txtCom.Text = objORDER.COM.ToString(NUMBER_FORMAT_STRING)
            txtNettfare.Text = objORDER.NET_FARE.ToString(NUMBER_FORMAT_STRING)
            ' Setting the rate fires txtRoe_TextChanged after the four amounts are already in
            ' place. The stored NETVND written on the next line then replaces the recalculated
            ' value.
            txtRoe.Text = objORDER.VNDRATE.ToString(NUMBER_FORMAT_STRING)
            txtNetVND.Text = objORDER.NETVND.ToString(NUMBER_FORMAT_STRING)
            txtThanhToan.Text = objORDER.PPThanhToan
            txtReceivedBy.Text = objORDER.RECEIVED_BY
            txtPreparedBy.Text = objORDER.PREPARED
            txtALSManager.Text = objORDER.MANAGER
        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets every field for a new entry, sets the date to today and leaves the itinerary grid
    ''' with 20 blank rows.
    ''' </summary>
    Private Sub ClearReceiptProperties()
        Try
            txtNb.Text = ""
            txtTo.Text = ""
            txtBranch.Text = ""
            txtTelTo.Text = ""
            txtFaxTo.Text = ""
            txtWebsiteTo.Text = ""
            txtFrom.Text = ""
            txtAgentC.Text = ""
            txtTaxC.Text = ""
            dtDate.Value = Today
            txtIssue.Text = ""
            txtName1.Text = ""
            txtName2.Text = ""
            txtName3.Text = ""
            txtName4.Text = ""
            txtName5.Text = ""
            txtName6.Text = ""
            txtName7.Text = ""
            txtName8.Text = ""
            txtName9.Text = ""
            txtName10.Text = ""
            txtTKTNo.Text = ""
            txtFare.Text = ""
            txtAdd.Text = ""
            txtTax.Text = ""
            txtCom.Text = ""
            txtNettfare.Text = ""
            txtRoe.Text = ""
            txtNetVND.Text = ""
            txtThanhToan.Text = ""
            txtReceivedBy.Text = ""
            txtPreparedBy.Text = ""
            txtALSManager.Text = ""
            ' Dropping to zero rows first discards the old leg cells, so the 20 rows that follow
            ' start empty.
            fpsLine_Sheet1.RowCount = 0
            fpsLine_Sheet1.RowCount = 20
        Catch ex As Exception
            clsCommon.uError("AssignReceiptProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the form onto the order object and returns True only when every numeric field parses.
    ''' Numbers are checked in the order issue count, fare, add-on, tax, commission, net fare, rate
    ''' and VND net. At the first bad one, a message is shown, focus moves to that field and False
    ''' is returned. Fields assigned before that point stay changed on the caller's object.
    ''' </summary>
    Private Function AssignORDERProperties(ByRef objEX_ORDER As clsTI_EX_Order, ByVal AddNew As Boolean) As Boolean
        'gan cac nguyen tac cung cap tren form
        Try
            objEX_ORDER.Agent_Code = cboDaiLy.SelectedValue
            objEX_ORDER.SERIAL_NO = txtNb.Text
            objEX_ORDER.NOINHAN_AIRLINES = txtTo.Text
            objEX_ORDER.NOINHAN_ADDRESS = txtBranch.Text
            objEX_ORDER.NOINHAN_TEL = txtTelTo.Text
            objEX_ORDER.NOINHAN_FAX = txtFaxTo.Text
            objEX_ORDER.NOINHAN_EMAIL = txtWebsiteTo.Text
            objEX_ORDER.NGAY = dtDate.Value.Date 'cdate
            objEX_ORDER.TKT_NO = txtTKTNo.Text
            objEX_ORDER.Agent_Code = cboDaiLy.SelectedValue
            objEX_ORDER.NOIGUI_AGENTCODE = txtAgentC.Text
            objEX_ORDER.NOIGUI_TAXCODE = txtTaxC.Text
            objEX_ORDER.NOIGUI = txtFrom.Text
            objEX_ORDER.PAX_NAME1 = txtName1.Text
            objEX_ORDER.PAX_NAME2 = txtName2.Text
            objEX_ORDER.PAX_NAME3 = txtName3.Text
            objEX_ORDER.PAX_NAME4 = txtName4.Text
            objEX_ORDER.PAX_NAME5 = txtName5.Text
            objEX_ORDER.PAX_NAME6 = txtName6.Text
            objEX_ORDER.PAX_NAME7 = txtName7.Text
            objEX_ORDER.PAX_NAME8 = txtName8.Text
            objEX_ORDER.PAX_NAME9 = txtName9.Text
            objEX_ORDER.PAX_NAME10 = txtName10.Text
            ' The "0" prefix makes an empty field read as 0, and leaves a value such as "12.5"
            ' unchanged as "012.5" = 12.5.
            If IsNumeric("0" & txtIssue.Text) Then
                objEX_ORDER.SL_VE = CDec("0" & txtIssue.Text)
            Else
                System.Windows.Forms.MessageBox.Show("Issue TKT chưa đúng kiểu số. Xin nhập lại")
                txtIssue.Focus()
                Return False
            End If
            If IsNumeric("0" & txtFare.Text) Then
                objEX_ORDER.FARE = CDec("0" & txtFare.Text)
            Else
                System.Windows.Forms.MessageBox.Show("FARE chưa đúng kiểu số. Xin nhập lại")
                txtFare.Focus()
                Return False
            End If

            If IsNumeric("0" & txtAdd.Text) Then
                objEX_ORDER.ADD_ON = CDec("0" & txtAdd.Text)
            Else
                System.Windows.Forms.MessageBox.Show("Add chưa đúng kiểu số. Xin nhập lại")
                txtAdd.Focus()
                Return False
            End If

            If IsNumeric("0" & txtTax.Text) Then
                objEX_ORDER.TAX = CDec("0" & txtTax.Text)
            Else
                System.Windows.Forms.MessageBox.Show("TAX chưa đúng kiểu số. Xin nhập lại")
                txtTax.Focus()
                Return False
            End If
            If IsNumeric("0" & txtCom.Text) Then
                objEX_ORDER.COM = CDec("0" & txtCom.Text)
            Else
                System.Windows.Forms.MessageBox.Show("COM chưa đúng kiểu số. Xin nhập lại")
                txtCom.Focus()
                Return False
            End If
            If IsNumeric("0" & txtNettfare.Text) Then
                objEX_ORDER.NET_FARE = CDec("0" & txtNettfare.Text)
            Else
                System.Windows.Forms.MessageBox.Show("NETTFARE chưa đúng kiểu số. Xin nhập lại")
                txtNettfare.Focus()
                Return False
            End If
            If IsNumeric("0" & txtRoe.Text) Then
                objEX_ORDER.VNDRATE = CDec("0" & txtRoe.Text)
            Else
                System.Windows.Forms.MessageBox.Show("Roe chưa đúng kiểu số. Xin nhập lại")
                txtRoe.Focus()
                Return False
            End If
            If IsNumeric("0" & txtNetVND.Text) Then
                objEX_ORDER.NETVND = CDec("0" & txtNetVND.Text)
            Else
                System.Windows.Forms.MessageBox.Show("NetVND chưa đúng kiểu số. Xin nhập lại")
                txtNetVND.Focus()
                Return False
            End If
            objEX_ORDER.PPThanhToan = txtThanhToan.Text
            objEX_ORDER.PREPARED = txtPreparedBy.Text
            objEX_ORDER.RECEIVED_BY = txtReceivedBy.Text
            objEX_ORDER.MANAGER = txtALSManager.Text
            Return True
        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the itinerary grid with the legs stored under the given serial, in columns matching
    ''' ColWidth2.
    ''' </summary>
    Private Sub LoadITINEARY(ByVal intSERIAL_NO As String)
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strSQL As String = "SELECT * " & _
                                   "FROM tblTI_EX_Itineary " & _
                                   "WHERE SERIAL_NO ='" & intSERIAL_NO.ToString.Replace("'", "''") & "'"
            ds = objDAL.fcnExecQuery(strSQL, "tbl")
            Dim ws As SheetView = fpsLine_Sheet1
            Dim Counter As Integer
            ' Old rows are removed first, so legs from a previously shown order never remain.
            ws.RowCount = 0
            If ds.Tables(0).Rows.Count > 0 Then
                ws.RowCount = ds.Tables(0).Rows.Count
                For Counter = 0 To ds.Tables(0).Rows.Count - 1
                    ws.SetValue(Counter, 0, ds.Tables(0).Rows(Counter).Item("FROM_TO").ToString)
                    ws.SetValue(Counter, 1, ds.Tables(0).Rows(Counter).Item("FLIGHT_NO").ToString)
                    ' The date is stored as its raw value rather than as text, so the date column
                    ' keeps a date type.
                    ws.SetValue(Counter, 2, ds.Tables(0).Rows(Counter).Item("NGAY"))
                    ws.SetValue(Counter, 3, ds.Tables(0).Rows(Counter).Item("P_CLASS").ToString)
                    ws.SetValue(Counter, 4, ds.Tables(0).Rows(Counter).Item("RES_STATUS").ToString)
                    ws.SetValue(Counter, 5, ds.Tables(0).Rows(Counter).Item("GIO").ToString)
                    ws.SetValue(Counter, 6, ds.Tables(0).Rows(Counter).Item("PNR_CODE").ToString)
                Next
                ' When legs were found, the grid ends with exactly 20 rows, leaving blank entry
                ' rows after the loaded ones. With no legs, the grid stays at zero rows.
                ws.RowCount = 20
            End If
            ws = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadReceiptPayments: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies one itinerary grid row onto a leg object and calls its Update. Rows with both From-To
    ''' and Flight No empty are skipped, so the blank padding rows are not saved.
    ''' </summary>
    Private Sub AssignITINEARYProperties(ByRef objEX_ITINEARY As clsTI_EX_Itineary, ByVal Row As Integer)
        Try
            If fpsLine_Sheet1.GetText(Row, 0) <> "" Or fpsLine_Sheet1.GetText(Row, 1) <> "" Then
                'AIR LINE
                objEX_ITINEARY.FROM_TO = "" & fpsLine_Sheet1.GetText(Row, 0)
                ' Concatenating with "" turns a missing cell text into an empty string instead of
                ' Nothing.
                objEX_ITINEARY.FLIGHT_NO = "" & fpsLine_Sheet1.GetText(Row, 1)
                objEX_ITINEARY.NGAY = fpsLine_Sheet1.GetValue(Row, 2)
                objEX_ITINEARY.P_CLASS = "" & fpsLine_Sheet1.GetText(Row, 3)
                objEX_ITINEARY.RES_STATUS = "" & fpsLine_Sheet1.GetText(Row, 4)
                objEX_ITINEARY.GIO = "" & fpsLine_Sheet1.GetText(Row, 5)
                objEX_ITINEARY.PNR_CODE = "" & fpsLine_Sheet1.GetText(Row, 6)
                ' The leg takes the order serial from txtNb, which ties it to the header that
                ' LoadITINEARY later queries by.
                objEX_ITINEARY.SERIAL_NO = txtNb.Text
                objEX_ITINEARY.Update(Nothing, "")

            End If
        Catch ex As Exception
            clsCommon.uError("AssignLinesProperties: " & ex.Message)
        End Try
    End Sub

End Class
End Namespace
