' Runs the tour-quote screen: a FarPoint spread grid lists quote records, selecting a row copies
' that record into the edit controls, and buttons add, edit, save, cancel, delete and filter. Form
' load reads the user's rights into blnThem, blnSua, blnXoa and blnIn, then calls LoadBaogiaTour,
' which calls LoadBaogiaTourDK and then prcSetting, and finally loads the first row through
' LoadDetail. Add or Edit sets blnThemmoi, and btnGhi uses it to choose between inserting a new
' record and updating an existing one. LoadDetail stores the loaded serial in strSo for btnGhi's
' duplicate check, and dload is set once load finishes so that Add can prefill agent details.
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.VisualBasic
Imports obvezo.DAL

Partial Public Class frmMainBaoGiaTour
    Inherits System.Windows.Forms.Form

#Region "frmMainBaoGia_Load"
    ''' <summary>
    ''' Rights are read before any button is touched, because every later enable rule combines these
    ''' flags with grid state. If anything throws, the catch reports it and dload stays unset.
    ''' </summary>
    Private Sub frmMainBaoGia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strUser As String
        Try
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            blnIn = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)

            btnThem.Enabled = blnThem
            btnSua.Enabled = blnSua
            btnXoa.Enabled = blnXoa
            btnIn.Enabled = blnIn And (fps_Sheet1.RowCount > 0)
            btnGhi.Enabled = blnGhi
            btnHuy.Enabled = blnHuy

            ' Gives the first day of the current month: on day 17, 0 - 17 + 1 = -16 days are added
            ' to today.
            dtTuNgay.Value = DateAdd(DateInterval.DayOfYear, 0 - Now.Day + 1, Today)
            dtDenNgay.Value = Today
            ' Column index -1 addresses every column, so the user can sort on any column header.
            fps.Sheets(0).Columns(-1).AllowAutoSort = True
            ' strAgentCode is joined straight after "CODE IN" with no space, so it must carry its
            ' own parenthesised list, e.g. ('A1','B2'); both combos and LoadData share that agent
            ' scope.
            clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
            clsCommon.subLoadComboData(cboTKDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
            LoadBaogiaTour()
            ' With at least one row, the first cell is made active and selected so the grid and
            ' the detail controls show the same record; the record ID is read from column 0.
            If (fps_Sheet1.RowCount > 0) Then
                fps_Sheet1.SetActiveCell(0, 0)
                fps_Sheet1.AddSelection(0, 0, 1, 1)
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                LoadDetail(CType(fps_Sheet1.GetValue(0, 0), Integer))
            Else
                ' An empty grid has no record to edit or delete, whatever the user's rights.
                btnXoa.Enabled = False
                btnSua.Enabled = False
            End If

            ' Column 34 (CREATED_USER) holds the user compared against the login name. When they differ, Edit and
            ' Delete stay off even if the user has those rights.
            strUser = fps_Sheet1.GetText(0, 34)
            If strUser <> strUserName Then
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
            ' Set only after every step above succeeded; btnThem checks it before filling the
            ' sender's address fields from the chosen agent.
            dload = True
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainBaoGia_Load: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "LoadBaogiaTour"
    ''' <summary>
    ''' Reloads the unfiltered list; it is called at load and after a save or delete. Save and
    ''' Cancel are turned off afterwards because a reload ends any edit in progress.
    ''' </summary>
    Private Sub LoadBaogiaTour()
        Try
            fps_Sheet1.SetActiveCell(0, 0)
            ' The selection makes SelectionCount non-zero, which prcSetting needs before it
            ' enables Edit, Delete or Print.
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            LoadBaogiaTourDK("")
            prcSetting()
            btnGhi.Enabled = False
            btnHuy.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "prcSetting"
    ''' <summary>
    ''' Enables Edit, Delete and Print only when the active row has a non-blank ID in column 0, the
    ''' sheet has rows, something is selected and the user holds the matching right. For example,
    ''' with blnXoa False, Delete stays off even on a valid row. The creator check is not made here.
    ''' </summary>
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strCheck As String
            strCheck = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            If strCheck <> "" Then
                btnSua.Enabled = (fps_Sheet1.Rows.Count > 0) And (fps_Sheet1.SelectionCount > 0) And blnSua
                btnXoa.Enabled = (fps_Sheet1.Rows.Count > 0) And (fps_Sheet1.SelectionCount > 0) And blnXoa
                btnIn.Enabled = (fps_Sheet1.Rows.Count > 0) And (fps_Sheet1.SelectionCount > 0) And blnIn
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
                btnIn.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
    End Sub
#End Region


#Region "LoadBaoGia"
    ''' <summary>
    ''' strDieuKien is either empty (no extra filter) or a run of " AND ..." clauses as built by
    ''' btnFind. It is passed with strAgentCode to clsBaoGiaTour_BUS.LoadData, and the result
    ''' replaces the grid's data source. If LoadData throws, the assignment never happens and the
    ''' grid keeps its old rows.
    ''' </summary>
    Private Sub LoadBaogiaTourDK(ByVal strDieuKien As String)
        Try
            fps.DataSource = clsBaoGiaTour_BUS.LoadData(strDieuKien, strAgentCode)
            ' The grid is rebound, so the selection is added again for prcSetting's SelectionCount
            ' test.
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "LoadDetail"
    ''' <summary>
    ''' Fetches one tblTI_BaoGiaTour row by ID and copies each column into its control. When no row
    ''' matches, every control keeps its previous value. A null date column turns into an empty
    ''' string, CDate throws, and the catch reports it; controls after that point are left unfilled.
    ''' </summary>
    Private Sub LoadDetail(ByVal intID As Integer)
        Dim db As clsDAL = New clsDAL("SQLSERVER")
        Dim ds As New DataSet()
        Try
            ' intID is an Integer, so the text is a plain number such as ID=42.
            Dim strSQL As String = "SELECT * FROM tblTI_BaoGiaTour WHERE ID=" & intID
            ds = db.fcnExecQuery(strSQL, "tbl")
            With ds.Tables(0)
                If .Rows.Count > 0 Then
                    ' strSo keeps the serial as loaded. btnGhi passes it to fcnCheckExistNo as the
                    ' second argument while editing, even if txtNo has since been changed.
                    strSo = .Rows(0)("SERIAL_NO").ToString
                    txtNo.Text = .Rows(0)("SERIAL_NO").ToString
                    dtDate.Value = CDate(.Rows(0)("NGAY").ToString)
                    txtReference.Text = .Rows(0)("REFERENCE").ToString
                    txtPO.Text = .Rows(0)("PO_NO").ToString
                    txtGroupName.Text = .Rows(0)("GROUP_NAME").ToString
                    dtDeparture.Value = CDate(.Rows(0)("DEPARTURE_DATE").ToString)
                    dtArrival.Value = CDate(.Rows(0)("ARRIVAL_DATE").ToString)
                    txtDepartureTime.Text = .Rows(0)("DEPARTUREL_TIME").ToString
                    txtArrivalTime.Text = .Rows(0)("ARRIVAL_TIME").ToString
                    txtNoOfRoom.Text = .Rows(0)("ROOM").ToString
                    txtTelT.Text = .Rows(0)("TEL_T").ToString
                    txtFaxT.Text = .Rows(0)("FAX_T").ToString
                    txtEmailT.Text = .Rows(0)("EMAIL_T").ToString
                    txtSender.Text = .Rows(0)("ORGANISER_NAME").ToString
                    txtFrom.Text = .Rows(0)("COMPANY_ADD").ToString
                    txtTelF.Text = .Rows(0)("TEL_F").ToString
                    txtFaxF.Text = .Rows(0)("FAX_F").ToString
                    txtEmailF.Text = .Rows(0)("EMAIL_F").ToString
                    txtPackageName.Text = .Rows(0)("PACKAGE_NAME").ToString
                    txtReservationNo.Text = .Rows(0)("RESERVATION_NO").ToString
                    txtRe_Made.Text = .Rows(0)("RESERVATION_MADE").ToString
                    txtPerson.Text = .Rows(0)("PERSON").ToString
                    dtChInDate.Value = CDate(.Rows(0)("CHECK_IN_DATE").ToString)
                    dtChOutDate.Value = CDate(.Rows(0)("CHECK_OUT_DATE").ToString)
                    txtTypeRoom.Text = .Rows(0)("TYPE_ROOM").ToString
                    txtGu_Name.Text = .Rows(0)("GUEST_NAME").ToString
                    txtPackagePrice.Text = .Rows(0)("PACKAGE_PRICE").ToString
                    txtPackageInc.Text = .Rows(0)("PACKAGE_INCLUSIVE").ToString
                    txtDeposit.Text = .Rows(0)("DEPOSIT").ToString
                    txtAck.Text = .Rows(0)("ACKNOWLEDGED_BY").ToString
                    txtApproval.Text = .Rows(0)("APPROVAL").ToString
                    txtCreatedUser.Text = .Rows(0)("CREATED_USER").ToString
                    ' CREATED_DATE is formatted day first. LATEST_DATE is tested below because a
                    ' null value gives "" from ToString, and the box is then left blank.
                    txtCreatedDate.Text = Format(.Rows(0)("CREATED_DATE"), "dd/MM/yyyy")
                    txtLatestUser.Text = .Rows(0)("LATEST_USER").ToString
                    If .Rows(0)("LATEST_DATE").ToString <> "" Then
                        txtLatestDate.Text = Format(.Rows(0)("LATEST_DATE"), "dd/MM/yyyy")
                    Else
                        txtLatestDate.Text = ""
                    End If
                    ' COMPANY_NAME holds the agent code, because btnGhi writes
                    ' cboDaiLy.SelectedValue into it; the combo is positioned on that code.
                    clsCommon.fcnComboIndex(cboDaiLy, .Rows(0)("COMPANY_NAME"))
                End If
            End With
        Catch ex As Exception
            clsCommon.uError("LoadDetail: " & ex.Message)
            Exit Sub
        Finally
            db = Nothing
            ds = Nothing
        End Try
    End Sub
#End Region

#Region "btnThoat_Click"
    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
#End Region

#Region "btnThem_Click"
    ''' <summary>
    ''' Switches the form into insert mode and clears the detail controls.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            '---------------clean-----------------
            blnThemmoi = True
            ' Runs before dtDate is reset below, so the sequence uses the year of the record last
            ' shown and the agent currently in cboDaiLy.
            txtNo.Text = clsCommon.Get_Sequence_Number(cboDaiLy.SelectedValue, dtDate.Value.Year, "BGT")
            Dim objNewBaogia As New clsTI_BaoGiaTour
            ' txtSender and cboDaiLy are not cleared, so a new quote keeps the organiser and agent
            ' from the previous record.
            dtDate.Value = Today
            txtReference.Text = ""
            txtPO.Text = ""
            txtGroupName.Text = ""
            dtDeparture.Value = Today
            dtArrival.Value = Today
            txtDepartureTime.Text = ""
            txtArrivalTime.Text = ""
            txtNoOfRoom.Text = ""
            txtTelT.Text = ""
            txtFaxT.Text = ""
            txtEmailT.Text = ""
            txtPackageName.Text = ""
            txtReservationNo.Text = ""
            txtRe_Made.Text = ""
            txtPerson.Text = ""
            dtChInDate.Value = Today
            dtChOutDate.Value = Today
            txtTypeRoom.Text = ""
            txtGu_Name.Text = ""
            txtPackagePrice.Text = ""
            txtPackageInc.Text = ""
            txtDeposit.Text = ""
            txtAck.Text = ""
            txtApproval.Text = ""
            txtCreatedUser.Text = ""
            txtCreatedDate.Text = ""
            txtLatestUser.Text = ""
            txtLatestDate.Text = ""
            '-------------------------------------
            Dim db As clsDAL = New clsDAL("SQLSERVER")
            Dim ds As New DataSet
            Dim tmp As String
            Dim intAgent As Short
            ' Only after form load has finished. The agent's ID is looked up from its code, with
            ' single quotes doubled for the N'' literal. If no agent matches, Rows(0) throws and
            ' the catch reports it; blnThemmoi is already True and the buttons stay as they were.
            If dload Then
                tmp = "Select ID from tblRC_Agents where CODE =N'" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'"
                ds = db.fcnExecQuery(tmp, "tbl")
                intAgent = ds.Tables(0).Rows(0).Item(0)
                Dim objAgent As New clsRC_Agents(intAgent, "tblRC_Agents")
                txtFrom.Text = objAgent.ADDRESS
                txtTelF.Text = objAgent.TEL
                txtFaxF.Text = objAgent.FAX
                txtEmailF.Text = objAgent.EMAIL
            End If
            ' Edit mode: only Save and Cancel are active until one of them ends it.
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnIn.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnThem.Enabled = False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click: " & ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "btnGhi_Click"

    ''' <summary>
    ''' blnThemmoi picks the path. Insert builds a fresh object and stamps CREATED_USER and
    ''' CREATED_DATE. Update loads the record by the active row's ID, overwrites the same fields and
    ''' stamps LATEST_USER and LATEST_DATE. Both paths refuse to save when fcnCheckExistNo reports
    ''' the serial.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If blnThemmoi = True Then
                ' Insert passes an empty string as the second argument, where update passes the
                ' serial the record had when loaded.
                If clsBaoGiaTour_BUS.fcnCheckExistNo(txtNo.Text, "") Then
                    clsCommon.uMsgboxInfo("Số báo giá này đã có! Bạn hãy nhập số báo gia khác.")
                    Exit Sub
                End If
                Dim objBaogia As New clsTI_BaoGiaTour()
                ' The insert path sets the table name through sTenBang, while the update path
                ' passes TABLE_NAME to the constructor.
                objBaogia.sTenBang = TABLE_NAME

                ' The agent code, not its display name, is stored in COMPANY_NAME; LoadDetail
                ' relies on this to reselect the combo.
                objBaogia.COMPANY_NAME = cboDaiLy.SelectedValue
                objBaogia.SERIAL_NO = txtNo.Text
                objBaogia.NGAY = dtDate.Value.Date
                objBaogia.REFERENCE = txtReference.Text
                objBaogia.PO_NO = txtPO.Text
                objBaogia.GROUP_NAME = txtGroupName.Text
                objBaogia.DEPARTURE_DATE = dtDeparture.Value.Date
                objBaogia.ARRIVAL_DATE = dtArrival.Value.Date
                objBaogia.DEPARTUREL_TIME = txtDepartureTime.Text
                objBaogia.ARRIVAL_TIME = txtArrivalTime.Text
                objBaogia.ROOM = txtNoOfRoom.Text
                objBaogia.TEL_T = txtTelT.Text
                objBaogia.FAX_T = txtFaxT.Text
                objBaogia.EMAIL_T = txtEmailT.Text
                objBaogia.ORGANISER_NAME = txtSender.Text
                objBaogia.COMPANY_ADD = txtFrom.Text
                objBaogia.TEL_F = txtTelF.Text
                objBaogia.FAX_F = txtFaxF.Text
                objBaogia.EMAIL_F = txtEmailF.Text
                objBaogia.PACKAGE_NAME = txtPackageName.Text
                objBaogia.RESERVATION_NO = txtReservationNo.Text
                objBaogia.RESERVATION_MADE = txtRe_Made.Text
                objBaogia.PERSON = txtPerson.Text
                objBaogia.CHECK_IN_DATE = dtChInDate.Value.Date
                objBaogia.CHECK_OUT_DATE = dtChOutDate.Value.Date
                objBaogia.TYPE_ROOM = txtTypeRoom.Text
                objBaogia.GUEST_NAME = txtGu_Name.Text
                objBaogia.PACKAGE_PRICE = txtPackagePrice.Text
                objBaogia.PACKAGE_INCLUSIVE = txtPackageInc.Text
                objBaogia.DEPOSIT = txtDeposit.Text
                objBaogia.ACKNOWLEDGED_BY = txtAck.Text
                objBaogia.APPROVAL = txtApproval.Text
                objBaogia.CREATED_USER = strUserName
                objBaogia.CREATED_DATE = Today

                ' On success the list reloads and Add and Print return to their rights. If Update
                ' returns False, nothing is shown and the form stays in edit mode.
                If objBaogia.Update(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    btnThem.Enabled = blnThem
                    btnIn.Enabled = blnIn
                    LoadBaogiaTour()
                End If
            Else
                If clsBaoGiaTour_BUS.fcnCheckExistNo(txtNo.Text, strSo) Then
                    clsCommon.uMsgboxInfo("Số báo giá này đã có! Bạn hãy nhập số báo gia khác.")
                    Exit Sub
                End If
                ' The ID comes from the grid's active row rather than from the loaded record, so
                ' the active row must still be the one that Edit loaded.
                Dim intID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
                Dim objBaogia As New clsTI_BaoGiaTour(intID, TABLE_NAME)
                objBaogia.COMPANY_NAME = cboDaiLy.SelectedValue
                objBaogia.SERIAL_NO = txtNo.Text
                objBaogia.NGAY = dtDate.Value.Date
                objBaogia.REFERENCE = txtReference.Text
                objBaogia.PO_NO = txtPO.Text
                objBaogia.GROUP_NAME = txtGroupName.Text
                objBaogia.DEPARTURE_DATE = dtDeparture.Value.Date
                objBaogia.ARRIVAL_DATE = dtArrival.Value.Date
                objBaogia.DEPARTUREL_TIME = txtDepartureTime.Text
                objBaogia.ARRIVAL_TIME = txtArrivalTime.Text
                objBaogia.ROOM = txtNoOfRoom.Text
                objBaogia.TEL_T = txtTelT.Text
                objBaogia.FAX_T = txtFaxT.Text
                objBaogia.EMAIL_T = txtEmailT.Text
                objBaogia.ORGANISER_NAME = txtSender.Text
                objBaogia.COMPANY_ADD = txtFrom.Text
                objBaogia.TEL_F = txtTelF.Text
                objBaogia.FAX_F = txtFaxF.Text
                objBaogia.EMAIL_F = txtEmailF.Text
                objBaogia.PACKAGE_NAME = txtPackageName.Text
                objBaogia.RESERVATION_NO = txtReservationNo.Text
                objBaogia.RESERVATION_MADE = txtRe_Made.Text
                objBaogia.PERSON = txtPerson.Text
                objBaogia.CHECK_IN_DATE = dtChInDate.Value.Date
                objBaogia.CHECK_OUT_DATE = dtChOutDate.Value.Date
                objBaogia.TYPE_ROOM = txtTypeRoom.Text
                objBaogia.GUEST_NAME = txtGu_Name.Text
                objBaogia.PACKAGE_PRICE = txtPackagePrice.Text
                objBaogia.PACKAGE_INCLUSIVE = txtPackageInc.Text
                objBaogia.DEPOSIT = txtDeposit.Text
                objBaogia.ACKNOWLEDGED_BY = txtAck.Text
                objBaogia.APPROVAL = txtApproval.Text
                objBaogia.LATEST_USER = strUserName
                objBaogia.LATEST_DATE = Today

                If objBaogia.Update(Nothing, "") Then
                    ' Only the update path raises Save; inserts do not notify listeners.
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    btnIn.Enabled = blnIn
                    btnThem.Enabled = blnThem
                    LoadBaogiaTour()
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click :: " & ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "btnSua_Click"
    ''' <summary>
    ''' Enters update mode and reloads the active row's record, so that strSo and the controls match
    ''' the record whose ID btnGhi will read from that same row.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Dim intID As Integer

        Try
            blnThemmoi = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnIn.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnThem.Enabled = False


            ' A blank ID cell makes CInt throw; the catch reports it after the buttons have
            ' already been switched to edit mode.
            intID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))
            LoadDetail(intID)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click :: " & ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "btnXoa_Click"
    ''' <summary>
    ''' The serial in column 1 is only shown in the confirmation prompt; deletion uses the ID in
    ''' column 0. On Yes, the record is loaded by ID, deleted, and the list reloaded.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            If fps_Sheet1.SelectionCount > 0 Then
                Dim strBaoGia As String
                Dim intID As Integer
                strBaoGia = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
                intID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))

                If clsCommon.uQuestionYesNo("Bạn có muốn xóa báo giá số [" & strBaoGia & "] không?") = Windows.Forms.DialogResult.Yes Then
                    Dim objBaoGia As New clsTI_BaoGiaTour(intID, TABLE_NAME)
                    objBaoGia.Delete(Nothing, "")
                    LoadBaogiaTour()
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click" & ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "btnHuy_Click"
    ''' <summary>
    ''' Only button states are restored. The controls keep any edited text, blnThemmoi is unchanged,
    ''' and Edit and Delete stay off until a selection change runs prcSetting.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Try
            btnThem.Enabled = blnThem
            btnIn.Enabled = blnIn
            btnHuy.Enabled = False
            btnGhi.Enabled = False
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "fps_SelectionChanged"
    ''' <summary>
    ''' Moving to another row loads its record and leaves edit mode by turning off Save and Cancel.
    ''' Edit and Delete are then switched off when the row's creator differs from the login, before
    ''' prcSetting recomputes them from rights and selection.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            Dim intID As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))
            LoadDetail(intID)
            Dim strUser As String
            strUser = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 34)
            btnIn.Enabled = True
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            If strUser <> strUserName Then
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

#Region "btnFind_Click"
    ''' <summary>
    ''' Builds an AND-clause filter for LoadBaogiaTourDK. The agent clause is always included, and
    ''' each other clause only when its box has text or its date picker is checked. For example,
    ''' agent A1 with group text Sun gives " AND COMPANY_NAME = 'A1' AND GROUP_NAME LIKE N'%Sun%' ".
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim strDieuKien As String = ""
            ' Single quotes are doubled in every user value so they stay inside the SQL string
            ' literal.
            strDieuKien = strDieuKien & " AND COMPANY_NAME = '" & Replace(CStr(cboTKDaiLy.SelectedValue), "'", "''") & "'"
            If txtTKGName.Text.Trim <> "" Then
                strDieuKien = strDieuKien & " AND GROUP_NAME LIKE N'%" & Replace(txtTKGName.Text, "'", "''") & "%' "
            End If
            If txtTKSeNo.Text.Trim <> "" Then
                strDieuKien = strDieuKien & " AND SERIAL_NO LIKE N'%" & Replace(txtTKSeNo.Text, "'", "''") & "%' "
            End If
            If txtTKPackName.Text.Trim <> "" Then
                strDieuKien = strDieuKien & " AND PACKAGE_NAME LIKE N'%" & Replace(txtTKPackName.Text, "'", "''") & "%' "
            End If
            If dtTuNgay.Checked Then
                ' Style 103 reads dd/mm/yyyy on both sides, so Ngay and the picker value are
                ' compared as datetimes; day 5 of month 3 is sent as 05/03/ followed by the year.
                strDieuKien = strDieuKien & " AND Convert(datetime,Ngay,103) >= convert(datetime,'" & Format(dtTuNgay.Value, "dd/MM/yyyy") & "',103) "
            End If

            If dtDenNgay.Checked Then
                strDieuKien = strDieuKien & " AND Convert(datetime,Ngay,103) <= convert(datetime,'" & Format(dtDenNgay.Value, "dd/MM/yyyy") & "',103) "
            End If

            LoadBaogiaTourDK(strDieuKien)

            ' Mirrors form load: the first row of the result is selected and its detail loaded. An
            ' empty result leaves the detail controls showing the previous record.
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.SetActiveCell(0, 0)
                fps_Sheet1.AddSelection(0, 0, 1, 1)
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                LoadDetail(CType(fps_Sheet1.GetValue(0, 0), Integer))
            End If
            ' Print needs both the right and at least one row in the result.
            btnIn.Enabled = blnIn And (fps_Sheet1.RowCount > 0)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

End Class
