' Event handlers for a form that lists provider ticket records in a spread grid (fps_Sheet1),
' shows the selected record in edit panels and writes changes back through
' clsRC_Auditors_Provider. Form-level state links the handlers: frmMain_Load builds the first
' search into strSearch and sets bload to True only at the end, so SizeChanged and agent-combo
' changes stay inert until loading finishes. The field row remembers the grid row whose detail is
' on screen, so a click on column 3 or beyond can toggle and save that row's STA_CHECK. Several
' code-lookup buttons share one pattern: an exact code match fills the name, otherwise a picker
' dialog filtered by LIKE is shown. Pressing Enter in the filter and code boxes fires those
' buttons or the search.
Imports obvezo.DAL
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Moves today back by its day-of-year minus one, giving January 1 of the current year;
            ' for example, on day 64 (March 5 in a non-leap year) it adds -63 days.
            DTIssDateFrom_F.Value = DateAdd(DateInterval.DayOfYear, -Today.DayOfYear + 1, Today)
            ' strAgentCode is appended straight after "CODE IN ", so it must already hold a
            ' complete SQL value list for the filter to parse.
            clsCommon.subLoadComboData(cboAgents, "CODE", "NAME", "tblRC_Agents", "CODE IN " & strAgentCode)
            ' Starting at -1 means any real grid index (0 or more) differs from row, so the first
            ' click on column 3 or beyond in fps1_SelectionChanged loads that row's detail before
            ' saving.
            row = -1
            col = -1
            strSearch = GetSearchConditionComm()
            If strTKT_NO <> "" Then
                ' The ticket filter is added only when strTKT_NO is non-empty; doubling single
                ' quotes keeps the value inside the N'' literal, so O'NEIL is sent as O''NEIL.
                strSearch = strSearch + " And TKT_NO =N'" + Replace(strTKT_NO, "'", "''") + "'"
            End If
            LoadTicket(strSearch)
            DTIssDateFrom_F.Checked = False
            DTIssDateTo_F.Checked = False
            colWith()
            ' Computed once for the agent selected at load; cboAgents_SelectedIndexChanged reruns
            ' the search but does not recompute blnCheck.
            blnCheck = Check_Parameter_Value(cboAgents.SelectedValue, "HK_SB")
            ' Set last, so if any earlier step throws, bload stays False and the handlers gated on
            ' it do nothing.
            bload = True
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMain_Load Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike frmMain_SizeChanged, this handler calls colWith whether or not loading has finished.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        colWith()
    End Sub
    ''' <summary>
    ''' Resolves a customer code typed in the _F panel. An exact match on MaKhachHang fills the
    ''' name; otherwise a picker opens with a partial-match filter, and the chosen record replaces
    ''' both boxes.
    ''' </summary>
    Private Sub btnViewCus_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewCus_F.Click

        Dim obj As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim objKhachHang As clsKH_KhachHang
        Dim _frmCusView As obvezo.CustomerViewer.frmCustomerViewer
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strsql As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" & Replace(txtCusCode_F.Text.Trim, "'", "''") & "'"
            ds = obj.fcnExecQuery(strsql, "tbl")

            ' Only the first row is used if several records share the code.
            If ds.Tables(0).Rows.Count > 0 Then
                txtCusName_F.Text = ds.Tables(0).Rows(0).Item("TenKhachHang")
            Else
                ' The filter wraps the trimmed code in % on both sides, so typing AB also offers
                ' codes such as XABY; quotes are doubled as in the exact query.
                _frmCusView = New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" + Replace(txtCusCode_F.Text.Trim, "'", "''") + "%'", strAgentCode)
                _frmCusView.ShowDialog()
                Dim _IDKhachHang As Integer = -1
                ' The chosen ID is read while the dialog object is still alive, before Dispose.
                _IDKhachHang = _frmCusView.KhachHangID
                _frmCusView.Dispose()
                ' An ID of 0 is treated as no selection: both boxes are cleared and the handler
                ' leaves, while Finally still releases the references.
                If _IDKhachHang = 0 Then
                    txtCusCode_F.Text = ""
                    txtCusName_F.Text = ""
                    Exit Sub
                End If
                ' The code box is overwritten with the record's full code, replacing whatever
                ' partial text the user typed.
                objKhachHang = New clsKH_KhachHang(_IDKhachHang, "tblKH_KhachHang")
                txtCusCode_F.Text = objKhachHang.MaKhachHang
                txtCusName_F.Text = objKhachHang.TenKhachHang
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnViewCus_F_Click " + ex.Message)
        Finally
            ds = Nothing
            obj = Nothing
            _frmCusView = Nothing
            objKhachHang = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills the _B panel from the provider record with this ID, then looks up the related auditors
    ''' record by the ticket number and type in grid columns 1 and 2 of the active row. The id
    ''' parameter is then reused to hold that auditors ID.
    ''' </summary>
    Private Sub LoadTKT_Buy(ByVal id As Integer)
        Dim strsql As String
        Dim ds As DataSet
        Dim objAuditors As clsRC_Auditors
        Dim objTicketProvider As clsRC_Auditors_Provider
        Dim obj As clsDAL
        ' Group separators with a fixed "0.00" tail: 1234567.5 shows as 1,234,567.50 and 0 as
        ' 0.00, always with two decimals.
        Dim strFormat As String = "###,###,###,###,###0.00"
        Try
            ' Nothing is loaded when the grid is empty or the active row has a blank ticket number
            ' in column 1.
            If fps_Sheet1.RowCount = 0 Or fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1) = "" Then
                Exit Sub
            End If
            objTicketProvider = New clsRC_Auditors_Provider(id, "tblRC_Auditors_Provider")

            txtProCode_B.Text = objTicketProvider.PROV_CODE
            txtCustCode_B.Text = objTicketProvider.CUST_CODE
            txtTKT_NO_B.Text = objTicketProvider.TKT_NO
            txtTktType_B.Text = objTicketProvider.TKT_TYPE
            txtRoute_B.Text = objTicketProvider.ROUTE
            txtPaxname_B.Text = objTicketProvider.PAX_NAME
            txtFcal_B.Text = objTicketProvider.FAREBASIS
            ' Only the date part is shown; any time of day in ISS_DATE is dropped.
            dtISSDate_B.Value = objTicketProvider.ISS_DATE.Date
            txtFareCurr_B.Text = objTicketProvider.FARE_CURR
            txtFareRoe_B.Text = objTicketProvider.FARE_BSR.ToString(strFormat)
            txtFare_B.Text = objTicketProvider.FARE.ToString(strFormat)
            txtComm_B.Text = objTicketProvider.COMM_AMT.ToString(strFormat)
            txtCommCust_B.Text = objTicketProvider.COMM_CUST.ToString(strFormat)
            txtVATCurr_B.Text = objTicketProvider.VAT_CURR
            txtVATRoe_B.Text = objTicketProvider.VAT_BSR.ToString(strFormat)
            txtVAT_B.Text = objTicketProvider.VAT.ToString(strFormat)
            txtTaxCurr_B.Text = objTicketProvider.TAX_CURR
            txtTaxRoe_B.Text = objTicketProvider.TAX_BSR.ToString(strFormat)
            txtTAX_B.Text = objTicketProvider.TAX.ToString(strFormat)
            txtChargeCurr_B.Text = objTicketProvider.CHA_CURR
            txtChargeRoe_B.Text = objTicketProvider.CHARGE_BSR.ToString(strFormat)
            txtCharge_B.Text = objTicketProvider.CHARGE.ToString(strFormat)
            txtPenalty_B.Text = objTicketProvider.PENALTY.ToString(strFormat)
            txtPenaltyCurr_B.Text = objTicketProvider.PENALTY_CURR
            txtPenaltyROE_B.Text = objTicketProvider.PENALTY_BSR.ToString(strFormat)
            txtNetVND_B.Text = objTicketProvider.NET_VND.ToString(strFormat)
            txtRemark_B.Text = objTicketProvider.REMARK
            ' First try: auditors row with the same ticket number and the same type as the grid
            ' row.
            strsql = "SELECT ID from tblRC_Auditors where TKT_NO =N'" & Replace(CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)), "'", "''") & "' and TKT_TYPE =N'" & Replace(CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 2)), "'", "''") & "'"
            obj = New clsDAL("SQLSERVER")
            ds = New DataSet
            ds = obj.fcnExecQuery(strsql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                id = ds.Tables(0).Rows(0)(0)
                LoadAuditors(id)
            Else
                ' Second try: same ticket number with type S, used when no row has the grid's own
                ' type. For example, a grid row of type V with only an S auditors row loads that S
                ' row.
                strsql = "SELECT ID from tblRC_Auditors where TKT_NO =N'" & Replace(CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)), "'", "''") & "' and TKT_TYPE =N'S'"
                ds = obj.fcnExecQuery(strsql, "tbl")
                If ds.Tables(0).Rows.Count > 0 Then
                    id = ds.Tables(0).Rows(0)(0)
                    LoadAuditors(id)
                Else
                    ' Third try: same ticket number with type R.
                    strsql = "SELECT ID from tblRC_Auditors where TKT_NO =N'" & Replace(CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)), "'", "''") & "' and TKT_TYPE =N'R'"
                    ds = obj.fcnExecQuery(strsql, "tbl")
                    If ds.Tables(0).Rows.Count > 0 Then
                        id = ds.Tables(0).Rows(0)(0)
                        LoadAuditors(id)
                    Else
                        ' DeleteAuditors is called only when the ticket matches none of the three
                        ' types.
                        DeleteAuditors()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors here go through uError rather than the uMsgboxInfo used by most handlers in
            ' this form.
            clsCommon.uError("LoadTKT_Buy :" & ex.Message)
        Finally
            ds = Nothing
            objAuditors = Nothing
            objTicketProvider = Nothing
            obj = Nothing
        End Try
    End Sub

    Private Sub txtCustCODE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCusCode_F.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then
                ' PerformClick runs btnViewCus_F_Click exactly as a mouse click would, so Enter
                ' starts the same code lookup.
                btnViewCus_F.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uError("txtCustomerCode_KeyDown: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A click in columns 0–2 only shows the row's detail. A click in column 3 or beyond also flips
    ''' that row's STA_CHECK and saves the record right away.
    ''' </summary>
    Private Sub fps1_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Column 0 holds the record ID used both for the detail load and for the save below.
            Dim id As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            ' The caption depends on whether the ticket number starts with PAC. The text needs at
            ' least three characters for Substring; shorter text throws and is reported by the
            ' Catch.
            If fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1).ToString.Substring(0, 3) = "PAC" Then
                lblCommS.Text = "Service Fee"
            Else
                lblCommS.Text = "ComCus(S)"
            End If

            ' row is recorded here so that a later status click on this same row does not reload
            ' the detail.
            If fps_Sheet1.ActiveColumnIndex < 3 Then
                row = fps_Sheet1.ActiveRowIndex
                LoadDataToRight(id)
                Exit Sub
            Else
                ' Clicking the status column of a different row first loads that row's detail, so
                ' the panel matches the row being toggled before Getdata and Update run.
                If row <> fps_Sheet1.ActiveRowIndex Then
                    LoadDataToRight(id)
                    row = fps_Sheet1.ActiveRowIndex
                End If
                ' If fcnCheckNumber returns False, the handler stops with nothing saved and column
                ' 3 unchanged.
                If Not fcnCheckNumber() Then
                    Exit Sub
                End If

                Dim objTicketProvider As New clsRC_Auditors_Provider(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0), "tblRC_Auditors_Provider")
                Getdata(objTicketProvider)
                ' Toggle rule: a cell value of 0 becomes 1, and any other value becomes 0; for
                ' example, 1 becomes 0.
                If fps_Sheet1.GetValue(row, 3) = 0 Then
                    objTicketProvider.STA_CHECK = 1
                Else
                    objTicketProvider.STA_CHECK = 0
                End If
                objTicketProvider.Update()
                ' Column 3 then shows the new STA_CHECK, so the next click on the same cell flips
                ' it back.
                fps_Sheet1.SetValue(row, 3, objTicketProvider.STA_CHECK)
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps1_SelectionChanged error: " & ex.Message)
        End Try
    End Sub

    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Gated on bload so colWith runs only once frmMain_Load has completed.
        If bload Then colWith()
    End Sub
    Private Sub btn_SeachPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SeachPro.Click
        Try
            ' The condition is kept in strSearch so the check-all and uncheck-all handlers can
            ' reload the same list when the user declines to save.
            strSearch = GetSearchConditionPro()
            LoadTicket(strSearch)
            colWith()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btn_SeachPro_Click " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Saves the panel for the grid's active row: it validates numbers, reloads the record by the
    ''' ID in column 0, applies Getdata, then calls Update.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ID As Integer
        Dim objTicketProvider As clsRC_Auditors_Provider
        Try
            Cursor.Current = Cursors.WaitCursor
            If Not fcnCheckNumber() Then
                Exit Sub
            End If
            ID = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            objTicketProvider = New clsRC_Auditors_Provider(ID, "tblRC_Auditors_Provider")
            Getdata(objTicketProvider)
            ' When Update returns False, the user is told and the status cell is left as it was.
            If Not objTicketProvider.Update() Then
                clsCommon.uMsgboxInfo("Update failed!")
                Exit Sub
            End If
            ' After a manual save the row is shown as checked, whatever its previous status.
            fps_Sheet1.SetValue(fps_Sheet1.ActiveRowIndex, 3, 1)
            clsCommon.uMsgboxInfo("Update success!")
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnUpdate_Click " & ex.Message)
        Finally
            objTicketProvider = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Same lookup pattern as btnViewCus_F_Click for the _S provider box. Only the picker filter
    ''' adds NhaCC = 1; an exact code match fills the name without that condition.
    ''' </summary>
    Private Sub btnViewPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPro_S.Click
        Dim obj As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim objKhachHang As clsKH_KhachHang
        Dim _frmCusView As obvezo.CustomerViewer.frmCustomerViewer
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strsql As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" & Replace(txtProCode_S.Text.Trim, "'", "''") & "'"
            ds = obj.fcnExecQuery(strsql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtProName_S.Text = ds.Tables(0).Rows(0).Item("TenKhachHang")
            Else
                _frmCusView = New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" + Replace(txtProCode_S.Text.Trim, "'", "''") + "%' and NhaCC = 1 ", strAgentCode)
                _frmCusView.ShowDialog()
                Dim _IDKhachHang As Integer = -1
                _IDKhachHang = _frmCusView.KhachHangID
                _frmCusView.Dispose()
                If _IDKhachHang = 0 Then
                    txtProCode_S.Text = ""
                    txtProName_S.Text = ""
                    Exit Sub
                End If
                objKhachHang = New clsKH_KhachHang(_IDKhachHang, "tblKH_KhachHang")
                txtProCode_S.Text = objKhachHang.MaKhachHang
                txtProName_S.Text = objKhachHang.TenKhachHang
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnViewPro_Click " & ex.Message)
        Finally
            ds = Nothing
            obj = Nothing
            _frmCusView = Nothing
            objKhachHang = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup pattern for the _S customer box, with no NhaCC condition in the picker filter.
    ''' </summary>
    Private Sub btnViewCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewCus_S.Click
        Dim obj As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim objKhachHang As clsKH_KhachHang
        Dim _frmCusView As obvezo.CustomerViewer.frmCustomerViewer
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strsql As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" & Replace(txtCustCode_S.Text.Trim, "'", "''") & "'"
            ds = obj.fcnExecQuery(strsql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtCustName_S.Text = ds.Tables(0).Rows(0).Item("TenKhachHang")
            Else
                _frmCusView = New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" + Replace(txtCustCode_S.Text.Trim, "'", "''") + "%'", strAgentCode)
                _frmCusView.ShowDialog()
                Dim _IDKhachHang As Integer = -1
                _IDKhachHang = _frmCusView.KhachHangID
                _frmCusView.Dispose()
                If _IDKhachHang = 0 Then
                    txtCustCode_S.Text = ""
                    txtCustName_S.Text = ""
                    Exit Sub
                End If
                objKhachHang = New clsKH_KhachHang(_IDKhachHang, "tblKH_KhachHang")
                txtCustCode_S.Text = objKhachHang.MaKhachHang
                txtCustName_S.Text = objKhachHang.TenKhachHang
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnViewCus_F_Click " + ex.Message)
        Finally
            ds = Nothing
            obj = Nothing
            _frmCusView = Nothing
            objKhachHang = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Provider lookup for the filter panel; the picker is limited to NhaCC = 1 records, as in
    ''' btnViewPro_Click.
    ''' </summary>
    Private Sub btnViewPro_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPro_F.Click
        Dim obj As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim objKhachHang As clsKH_KhachHang
        Dim _frmCusView As obvezo.CustomerViewer.frmCustomerViewer
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strsql As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" & Replace(txtPro_Code_F.Text.Trim, "'", "''") & "'"
            ds = obj.fcnExecQuery(strsql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtProName_F.Text = ds.Tables(0).Rows(0).Item("TenKhachHang")
            Else
                _frmCusView = New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" + Replace(txtPro_Code_F.Text.Trim, "'", "''") + "%' and NhaCC = 1 ", strAgentCode)
                _frmCusView.ShowDialog()
                Dim _IDKhachHang As Integer = -1
                _IDKhachHang = _frmCusView.KhachHangID
                _frmCusView.Dispose()
                If _IDKhachHang = 0 Then
                    txtPro_Code_F.Text = ""
                    txtProName_F.Text = ""
                    Exit Sub
                End If
                objKhachHang = New clsKH_KhachHang(_IDKhachHang, "tblKH_KhachHang")
                txtPro_Code_F.Text = objKhachHang.MaKhachHang
                txtProName_F.Text = objKhachHang.TenKhachHang
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnViewPro_F_Click " + ex.Message)
        Finally
            ds = Nothing
            obj = Nothing
            _frmCusView = Nothing
            objKhachHang = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Provider lookup for the _B detail panel, with the same NhaCC = 1 picker filter.
    ''' </summary>
    Private Sub btnViewPro_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPro_B.Click
        Dim obj As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim objKhachHang As clsKH_KhachHang
        Dim _frmCusView As obvezo.CustomerViewer.frmCustomerViewer
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strsql As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" & Replace(txtProCode_B.Text.Trim, "'", "''") & "'"
            ds = obj.fcnExecQuery(strsql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtProName_B.Text = ds.Tables(0).Rows(0).Item("TenKhachHang")
            Else
                _frmCusView = New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" + Replace(txtProCode_B.Text.Trim, "'", "''") + "%' and NhaCC = 1 ", strAgentCode)
                _frmCusView.ShowDialog()
                Dim _IDKhachHang As Integer = -1
                _IDKhachHang = _frmCusView.KhachHangID
                _frmCusView.Dispose()
                If _IDKhachHang = 0 Then
                    txtProCode_B.Text = ""
                    txtProName_B.Text = ""
                    Exit Sub
                End If
                objKhachHang = New clsKH_KhachHang(_IDKhachHang, "tblKH_KhachHang")
                txtProCode_B.Text = objKhachHang.MaKhachHang
                txtProName_B.Text = objKhachHang.TenKhachHang
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnViewPro_B_Click " & ex.Message)
        Finally
            ds = Nothing
            obj = Nothing
            _frmCusView = Nothing
            objKhachHang = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Customer lookup for the _B detail panel, with no NhaCC condition.
    ''' </summary>
    Private Sub btnViewCus_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewCus_B.Click
        Dim obj As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Dim objKhachHang As clsKH_KhachHang
        Dim _frmCusView As obvezo.CustomerViewer.frmCustomerViewer
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strsql As String = "SELECT TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" & Replace(txtCustCode_B.Text.Trim, "'", "''") & "'"
            ds = obj.fcnExecQuery(strsql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtCusName_B.Text = ds.Tables(0).Rows(0).Item("TenKhachHang")
            Else
                _frmCusView = New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" + Replace(txtCustCode_B.Text.Trim, "'", "''") + "%'", strAgentCode)
                _frmCusView.ShowDialog()
                Dim _IDKhachHang As Integer = -1
                _IDKhachHang = _frmCusView.KhachHangID
                _frmCusView.Dispose()
                If _IDKhachHang = 0 Then
                    txtCustCode_B.Text = ""
                    txtCusName_B.Text = ""
                    Exit Sub
                End If
                objKhachHang = New clsKH_KhachHang(_IDKhachHang, "tblKH_KhachHang")
                txtCustCode_B.Text = objKhachHang.MaKhachHang
                txtCusName_B.Text = objKhachHang.TenKhachHang
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnViewCus_F_Click " + ex.Message)
        Finally
            ds = Nothing
            obj = Nothing
            _frmCusView = Nothing
            objKhachHang = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sets column 3 to 1 on every row before asking for confirmation. Yes saves through
    ''' UpdateSTACheck(1); No passes the stored strSearch back to LoadTicket.
    ''' </summary>
    Private Sub chkCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckAll.Click
        Dim id, i As Integer
        Dim objTicketProvider As clsRC_Auditors_Provider
        Try

            ' On an empty grid the box is unticked again and the user is told, so nothing is
            ' marked or saved.
            If fps_Sheet1.RowCount = 0 Then
                chkCheckAll.Checked = False
                clsCommon.uMsgboxInfo("There aren't tickets in your list! Please check again! ")
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            For i = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(i, 3, 1)
            Next
            If clsCommon.uQuestionYesNo("Are you sure you want to check all ticket and save all data? ") = Windows.Forms.DialogResult.Yes Then
                UpdateSTACheck(1)
            Else
                LoadTicket(strSearch)
            End If
            ' The box is always unticked afterwards, so each click starts the same action again.
            chkCheckAll.Checked = False
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("chkCheckAll_Click " & ex.Message)
        Finally
            objTicketProvider = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of chkCheckAll_Click: sets column 3 to 0 on every row, then saves through
    ''' UpdateSTACheck(0) or reloads with strSearch.
    ''' </summary>
    Private Sub chkUnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnCheckAll.Click
        Dim id, i As Integer
        Dim objTicketProvider As clsRC_Auditors_Provider
        Try

            If fps_Sheet1.RowCount = 0 Then
                chkUnCheckAll.Checked = False
                clsCommon.uMsgboxInfo("There aren't tickets in your list! Please check again! ")
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            For i = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(i, 3, 0)
            Next
            If clsCommon.uQuestionYesNo("Are you sure you want to uncheck all ticket and save all data? ") = Windows.Forms.DialogResult.Yes Then
                UpdateSTACheck(0)
            Else
                LoadTicket(strSearch)
            End If
            chkUnCheckAll.Checked = False
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("chkCheckAll_Click " & ex.Message)
        Finally
            objTicketProvider = Nothing
        End Try
    End Sub

    Private Sub cboAgents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgents.SelectedIndexChanged
        Try

            ' Because of bload, any selection change raised while frmMain_Load fills the combo
            ' starts no search; after loading, each agent change reruns the search with the
            ' current filters. Any exception here is discarded without a message.
            If bload Then
                btn_SeachPro.PerformClick()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPro_Code_F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPro_Code_F.KeyDown
        ' Key code 13 is Keys.Enter, the same key tested by name in txtCustCODE_KeyDown.
        If (e.KeyCode = 13) Then
            btnViewPro_F.PerformClick()
        End If
    End Sub

    Private Sub txtProCode_B_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProCode_B.KeyDown
        If (e.KeyCode = 13) Then
            btnViewPro_B.PerformClick()
        End If
    End Sub

    Private Sub txtCustCode_B_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustCode_B.KeyDown
        If (e.KeyCode = 13) Then
            btnViewCus_B.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves four filter boxes, so Enter in any of them runs the same search as
    ''' btn_SeachPro.
    ''' </summary>
    Private Sub txtTKTNo_F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKTNo_F.KeyDown, txtTktType_F.KeyDown, txtPaxName_F.KeyDown, txtRoute_F.KeyDown
        If (e.KeyCode = 13) Then
            btn_SeachPro.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' On Enter, fcnLoadCurrRoe fills the fare rate box for the typed currency. Only when it
    ''' returns True is the net amount recomputed and shown, in the same two-decimal grouped format
    ''' as the panel (0 shows as 0.00).
    ''' </summary>
    Private Sub txtFareCurr_B_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFareCurr_B.KeyDown
        Try
            If (e.KeyCode = 13) Then
                If fcnLoadCurrRoe(txtFareRoe_B, txtFareCurr_B.Text) Then
                    Dim NetVND As Decimal
                    NetVND = NetVNDCalculate()
                    txtNetVND_B.Text = NetVND.ToString("###,###,###,###,#0.00")
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtFareCurr_B_KeyDown " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as txtFareCurr_B_KeyDown for the tax currency: the tax rate box is filled, then
    ''' the net amount is recomputed.
    ''' </summary>
    Private Sub txtTaxCurr_B_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxCurr_B.KeyDown
        Try
            If (e.KeyCode = 13) Then
                If fcnLoadCurrRoe(txtTaxRoe_B, txtTaxCurr_B.Text) Then
                    Dim NetVND As Decimal
                    NetVND = NetVNDCalculate()
                    txtNetVND_B.Text = NetVND.ToString("###,###,###,###,#0.00")
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtTaxCurr_B_KeyDown " & ex.Message)
        End Try
    End Sub

End Class
