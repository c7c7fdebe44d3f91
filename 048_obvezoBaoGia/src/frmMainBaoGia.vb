' Manages quotation records in tblTI_BaoGia. A FarPoint grid lists the quotations for the agent
' codes passed in, a detail pane of text boxes shows the active row, and buttons add, edit,
' delete, search and print. Load reads the user's rights, fills the agent combo and then runs
' LoadBaogia, which calls LoadBaogiaDK and then prcSetting; LoadDetail fills the pane from the
' record ID held in grid column 24. blnThemmoi tells btnGhi_Click whether to insert or update, and
' strSo holds the number of the loaded record. dload holds back agent lookups until Load has
' finished. Printing builds a Crystal report whose labels are in English or Vietnamese, and the
' Fare, Tax and ROEX text handlers keep the USD and VND totals recalculated.
Imports VBReport
Imports obvezo.DAL

''' <summary>
''' The form keeps its mode in a few fields and in the Enabled state of its buttons, so every path
''' that changes the mode sets Save and Cancel together with Add, Edit, Delete and Print.
''' </summary>
Public Class frmMainBaoGia

    ''' <summary>
    ''' The defaults apply when the form is opened with no arguments. AgentCode must be a complete
    ''' parenthesised SQL list such as ('HYV'), because it is appended straight after "CODE IN" for
    ''' the combo filter and is also passed to clsBaoGia_BUS.LoadData.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEV", Optional ByVal FunctionCode As String = "07.09", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

#Region "Member variables"
    ''' <summary>
    ''' Used both for the clsRight permission checks and for the staff-name lookups that decide who
    ''' may edit or delete a row.
    ''' </summary>
    Private strUserName As String
    ''' <summary>
    ''' Passed with the user name to each clsRight permission function, so it selects which
    ''' function's rights apply to this screen.
    ''' </summary>
    Private strFunctionCode As String
    ''' <summary>
    ''' Kept in its raw parenthesised form, because both the combo filter and the grid query receive
    ''' it unchanged.
    ''' </summary>
    Private strAgentCode As String
    ''' <summary>
    ''' blnThem, blnSua, blnXoa and blnIn are read once in Load and then used again to restore
    ''' buttons after a save, a cancel or a change of selection, so a change of rights takes effect
    ''' only when the form is reopened.
    ''' </summary>
    Private blnThem, blnSua, blnXoa, blnIn, blnGhi, blnHuy As Boolean
    ''' <summary>
    ''' Set to True by btnThem_Click and to False by btnSua_Click. btnGhi_Click uses it to choose
    ''' between building a new clsTI_BaoGia and loading an existing one by ID.
    ''' </summary>
    Private blnThemmoi As Boolean = False
    ''' <summary>
    ''' Filled by LoadDetail from the So column. On the update path it is passed as the second
    ''' argument of fcnCheckExistNo, where the insert path passes an empty string.
    ''' </summary>
    Private strSo As String = ""
#End Region
#Region "Constants"
    ''' <summary>
    ''' Used as sTenBang for inserts and as the table argument when an existing record is loaded for
    ''' update or delete. LoadDetail and btnIn_Click write tblTI_BaoGia literally, so renaming the
    ''' table means changing those queries as well.
    ''' </summary>
    Private Const TABLE_NAME As String = "tblTI_BaoGia"
#End Region
    ''' <summary>
    ''' Raised only after a successful update in btnGhi_Click. A new quotation is saved without
    ''' raising it.
    ''' </summary>
    Public Event Save()
#Region "Form events"
    ''' <summary>
    ''' Stays False until Load reaches its last step with no exception. While it is False,
    ''' cboDaiLy_SelectedIndexChanged and btnThem_Click skip the agent lookup, so selection changes
    ''' raised while Load fills the combo do not query agents. If Load fails, it stays False for the
    ''' life of the form.
    ''' </summary>
    Dim dload As Boolean = False
    ''' <summary>
    ''' Load does four things in order: it applies the permission flags to the buttons, fills the
    ''' agent combo, binds the grid and shows the first row's details, and then applies the creator
    ''' rule. That rule disables Edit and Delete when the name in column 21 of the active row
    ''' differs from the logged-in user's staff name.
    ''' </summary>
    Private Sub frmMainBaoGia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dsName As New DataSet
        Dim Conn As New clsDAL("SQLSERVER")
        Try
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            blnIn = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)
            btnThem.Enabled = blnThem
            btnSua.Enabled = blnSua
            btnXoa.Enabled = blnXoa

            ' At this point the grid has not been bound, so this uses whatever row count the sheet
            ' starts with. prcSetting runs inside LoadBaogia and sets Print again once the data is
            ' loaded.
            btnIn.Enabled = blnIn And fps_Sheet1.RowCount > 0
            btnGhi.Enabled = blnGhi
            btnHuy.Enabled = blnHuy
            ' The date pickers start unchecked, so btnFind_Click adds no date condition until the
            ' user ticks a box.
            dtTuNgay.Checked = False
            dtDenNgay.Checked = False

            'Load Sort
            fps.Sheets(0).Columns(-1).AllowAutoSort = True
            'Combo Agent
            clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)

            'Load data
            LoadBaogia()
            ' On a non-empty grid, row 0 is made active, selected and scrolled into view, and its
            ' details are loaded. Its ID comes from column 24. An empty grid leaves the pane as it
            ' is and turns off Edit and Delete.
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.SetActiveCell(0, 0)
                fps_Sheet1.AddSelection(0, 0, 1, 1)
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                ' Column 24 of the grid holds the tblTI_BaoGia ID that LoadDetail, btnSua_Click,
                ' btnXoa_Click and the update path all rely on.
                LoadDetail(CInt(fps_Sheet1.GetValue(0, 24)))
            Else
                btnXoa.Enabled = False
                btnSua.Enabled = False
            End If

            '**Phan quyen

            Dim strNhanvien As String
            Dim strLogInfo As String
            Dim tenNV As String
            ' Column 21 of the active row holds the name that is compared with the current user's
            ' staff name just below.
            strNhanvien = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 21)
            ' The query joins the user table to the staff table on MaNhanVien. Replace doubles any
            ' single quote, so a user name such as O'Hara is sent as O''Hara.
            strLogInfo = "Select tblNS_Nhanvien.MaNhanVien, TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(strUserName, "'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien "

            dsName = Conn.fcnExecQuery(strLogInfo, "tbl")
            ' Rows(0) expects the login to map to exactly one staff row. If it maps to none, the
            ' exception goes to the Catch, the message box appears and dload stays False.
            tenNV = dsName.Tables(0).Rows(0).Item("TenNhanVien")
            ' Only the staff member whose name appears in column 21 keeps Edit and Delete enabled.
            ' For everyone else they are turned off even when clsRight granted the right.
            If strNhanvien <> tenNV Then
                btnXoa.Enabled = False
                btnSua.Enabled = False
            End If

            ' This is the last step of the Try, so a failure anywhere above leaves the agent
            ' autofill switched off.
            dload = True
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainBaoGia_Load: " & ex.Message)
        End Try
    End Sub
#End Region
#Region "Private functions"
    ''' <summary>
    ''' LoadBaogia reloads the grid with no search condition and then leaves the form in browse mode
    ''' with Save and Cancel disabled. It runs at load, after a delete and after each successful
    ''' save.
    ''' </summary>
    Private Sub LoadBaogia()
        Try
            fps_Sheet1.SetActiveCell(0, 0)
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            ' An empty condition means only the agent filter inside clsBaoGia_BUS.LoadData
            ' applies, so any search terms the user typed are dropped from the grid.
            LoadBaogiaDK("")
            ' prcSetting already ran inside LoadBaogiaDK. Running it again here recalculates the
            ' buttons after the wait cursor and selection from the reload.
            prcSetting()
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' prcSetting enables Edit, Delete and Print only when column 0 of the active row is not blank,
    ''' the sheet has rows, something is selected and the matching permission flag is set. Otherwise
    ''' all three are disabled. It does not apply the creator rule, so callers that need it apply it
    ''' afterwards.
    ''' </summary>
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Column 0 holds the quotation number, the same value btnIn_Click prints by. A blank
            ' number, for example on an empty sheet, disables all three buttons.
            Dim strCODE As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim()
            If strCODE <> "" Then
                btnSua.Enabled = ((fps_Sheet1.Rows.Count > 0) And (fps_Sheet1.SelectionCount > 0) And (blnSua = True))
                btnXoa.Enabled = ((fps_Sheet1.Rows.Count > 0) And (fps_Sheet1.SelectionCount > 0) And (blnXoa = True))
                btnIn.Enabled = ((fps_Sheet1.Rows.Count > 0) And (fps_Sheet1.SelectionCount > 0) And (blnIn = True))
                Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
                btnIn.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' strDieuKien is a SQL fragment that starts with " AND ...", as built by btnFind_Click, or an
    ''' empty string. It is passed to clsBaoGia_BUS.LoadData together with the agent list, and the
    ''' grid is bound to whatever that call returns.
    ''' </summary>
    Private Sub LoadBaogiaDK(ByVal strDieuKien As String)
        Try
            fps.DataSource = clsBaoGia_BUS.LoadData(strDieuKien, strAgentCode)
            ' Selecting every cell of the newly bound data makes SelectionCount greater than zero
            ' whenever rows exist, which prcSetting needs before it will enable any button.
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' LoadDetail fetches the single record with the given ID and copies its columns into the
    ''' detail controls, recording its number in strSo. When no row matches, the controls keep their
    ''' previous contents. Errors are reported through clsCommon.uError.
    ''' </summary>
    Private Sub LoadDetail(ByVal intID As Integer)
        'Nếu có dữ liệu thì load dữ liệu
        Dim Conn As New clsDAL("SQLSERVER")
        Dim dsDetail As New DataSet
        Try

            ' intID is an Integer, so only digits, plus a possible minus sign, reach the SQL text.
            Dim sSQL As String = "SELECT * FROM tblTI_BaoGia WHERE ID=" & CStr(intID)
            dsDetail = Conn.fcnExecQuery(sSQL, "tbl")
            With dsDetail.Tables(0)
                If .Rows.Count > 0 Then
                    ' strSo is recorded here so that a later update can give fcnCheckExistNo the
                    ' number the record was loaded with.
                    strSo = .Rows(0).Item("So").ToString
                    txtNo.Text = .Rows(0).Item("So").ToString
                    ' The date goes through ToString and CDate, so the text is parsed under the
                    ' current culture. A NULL Ngay becomes an empty string, CDate throws, and
                    ' every control after this one keeps its old value.
                    dtDate.Value = CDate(.Rows(0).Item("Ngay").ToString)
                    txtTo.Text = .Rows(0).Item("NoiNhan").ToString
                    txtAttention.Text = .Rows(0).Item("NguoiNhan").ToString
                    txtTelT.Text = .Rows(0).Item("NoiNhan_Tel").ToString
                    txtFaxT.Text = .Rows(0).Item("NoiNhan_Fax").ToString
                    txtEmailT.Text = .Rows(0).Item("NoiNhan_Email").ToString
                    txtFrom.Text = .Rows(0).Item("NoiGui").ToString
                    txtSender.Text = .Rows(0).Item("NguoiGui").ToString
                    txtTelF.Text = .Rows(0).Item("NoiGui_Tel").ToString
                    txtFaxF.Text = .Rows(0).Item("NoiGui_Fax").ToString
                    txtEmailF.Text = .Rows(0).Item("NoiGui_Email").ToString
                    txtPaxname.Text = .Rows(0).Item("Paxname").ToString
                    txtTotalPax.Text = .Rows(0).Item("TotalPax").ToString
                    txtRoute.Text = .Rows(0).Item("Route").ToString
                    ' Setting txtFare and txtTax fires txtFare_TextChanged, which writes a
                    ' recalculated total into txtTIUSD. The stored TotalInUSD assigned next then
                    ' overwrites it.
                    txtFare.Text = .Rows(0).Item("Fare").ToString
                    txtTax.Text = .Rows(0).Item("Tax").ToString
                    txtTIUSD.Text = .Rows(0).Item("TotalInUSD").ToString
                    txtTIVND.Text = .Rows(0).Item("TotalInVND").ToString
                    ' txtROEX is set last. When its text changes, txtROEX_TextChanged replaces the
                    ' TotalInVND just loaded with (Fare + Tax) × Roe taken from the boxes. If the
                    ' text is unchanged, the stored TotalInVND stays.
                    txtROEX.Text = .Rows(0).Item("Roe").ToString
                    txtDieuKien.Text = .Rows(0).Item("DieuKien").ToString
                    txtThanhToan.Text = .Rows(0).Item("PPThanhToan").ToString
                    txtName.Text = .Rows(0).Item("TruongPhong").ToString
                    txtNameST.Text = .Rows(0).Item("NguoiLap").ToString

                    ' If this changes the combo's selection after dload is True,
                    ' cboDaiLy_SelectedIndexChanged runs and replaces the sender address, tel, fax
                    ' and email loaded above with the agent's master values.
                    clsCommon.fcnComboIndex(cboDaiLy, .Rows(0).Item("Agent_Code"))
                End If
            End With
        Catch ex As Exception
            clsCommon.uError("LoadDetail: " & ex.Message)
        Finally
            ' Releasing both references in Finally happens whether the query succeeded or not.
            Conn = Nothing
            dsDetail = Nothing
        End Try
    End Sub
#End Region

#Region "Button events"

    ''' <summary>
    ''' Closing the form leaves any unsaved text in the detail pane unsaved. The form does not
    ''' prompt.
    ''' </summary>
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Add mode: a new number is drawn from the sequence, the detail pane is cleared, the sender
    ''' fields and creator name are prefilled from the selected agent and the logged-in user, and
    ''' then only Save and Cancel are left enabled.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            blnThemmoi = True
            ' Runs before dtDate is reset below, so the year passed is today's year, matching
            ' the date set below, and the agent is the one currently in the combo.
            txtNo.Text = clsCommon.Get_Sequence_Number(CStr(cboDaiLy.SelectedValue), Today.Year, "BG")

            Dim objNew As New clsTI_BaoGia()
            ' The date is reset to today. That matches the year already passed to
            ' Get_Sequence_Number, and btnGhi_Click stores only its Date part.
            dtDate.Value = Today()
            txtTo.Text = ""
            txtAttention.Text = ""
            txtTelT.Text = ""
            txtFaxT.Text = ""
            txtEmailT.Text = ""
            txtFrom.Text = ""
            txtSender.Text = ""
            txtTelF.Text = ""
            txtFaxF.Text = ""
            txtEmailF.Text = ""
            txtPaxname.Text = ""
            txtTotalPax.Text = ""
            txtRoute.Text = ""
            ' Clearing txtROEX fires txtROEX_TextChanged, which returns at once on empty text, so
            ' the VND total is not recalculated here.
            txtROEX.Text = ""
            txtFare.Text = ""
            txtTax.Text = ""
            ' The totals are cleared after Fare and Tax because clearing those fires
            ' txtFare_TextChanged, which writes 0 into txtTIUSD. Clearing it here removes that 0.
            txtTIUSD.Text = ""
            txtTIVND.Text = ""
            txtDieuKien.Text = ""
            txtThanhToan.Text = ""
            txtNameST.Text = ""
            txtName.Text = ""
            Dim Conn As New clsDAL("SQLSERVER")
            Dim dsID As New DataSet
            Dim dsName As New DataSet
            Dim ID As Int16
            Dim strAgent, strNhanvien As String
            ' Before Load has finished, the agent and staff lookups are skipped, and the pane
            ' stays blank apart from the number and the date.
            If dload = True Then
                ' The N prefix sends the code as a Unicode literal, and doubled quotes keep a code
                ' containing an apostrophe inside the string.
                strAgent = "Select ID from tblRC_Agents where CODE =N'" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'"

                dsID = Conn.fcnExecQuery(strAgent, "tbl")

                ' The agent ID is narrowed to Int16, so IDs outside -32768 to 32767 throw. The
                ' Catch then reports the error, and the button changes below are skipped.
                ID = CType(dsID.Tables(0).Rows(0).Item(0), Int16)
                ' clsRC_Agents is built from the ID and the table name, and its ADDRESS, TEL, FAX
                ' and EMAIL become the sender details, the same values
                ' cboDaiLy_SelectedIndexChanged fills in.
                Dim objAgent As New clsRC_Agents(ID, "tblRC_Agents")
                txtFrom.Text = objAgent.ADDRESS
                txtTelF.Text = objAgent.TEL
                txtFaxF.Text = objAgent.FAX
                txtEmailF.Text = objAgent.EMAIL


                strNhanvien = "Select tblNS_Nhanvien.MaNhanVien, TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(strUserName, "'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien "

                dsName = Conn.fcnExecQuery(strNhanvien, "tbl")
                ' The creator name comes from the staff record rather than the login name.
                ' btnGhi_Click saves it as NguoiLap.
                txtNameST.Text = dsName.Tables(0).Rows(0).Item("TenNhanVien")
            End If
            ' Only Save and Cancel stay enabled, so the user can leave add mode only through one
            ' of them or by choosing another grid row.
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnIn.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnThem.Enabled = False

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Saving first checks required fields in order and stops at the first failure, putting focus
    ''' on the offending box. It then either inserts a new quotation or updates the active row's
    ''' record, depending on blnThemmoi.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try

            ' Number, To, From, TotalPax, Fare and ROEX must be non-blank after trimming.
            ' Attention, the contact fields, Route, Tax and the totals may be left empty.
            If txtNo.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập số báo giá!")
                txtNo.Focus()
                Exit Sub
            End If
            If txtTo.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập tên công ty cần gửi báo giá!")
                txtTo.Focus()
                Exit Sub
            End If
            If txtFrom.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập tên đơn vị mình!")
                txtFrom.Focus()
                Exit Sub
            End If
            If txtTotalPax.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập số lượng người khách!")
                txtTotalPax.Focus()
                Exit Sub
            End If
            If txtFare.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập Fare!")
                txtFare.Focus()
                Exit Sub
            End If
            If txtROEX.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập ROEX !")
                txtROEX.Focus()
                Exit Sub
            End If

            ' CDbl on text that is not numeric, such as "abc", throws. The outer Catch then shows
            ' "btnGhi_Click :: ..." in place of a validation message. A value that parses to zero
            ' is rejected with its own message.
            If CDbl(txtROEX.Text.Trim) = 0 Then
                clsCommon.uMsgboxInfo("ROEX phải khác 0 !")
                txtROEX.Focus()
                Exit Sub
            End If
            If txtTotalPax.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập Total Pax !")
                txtTotalPax.Focus()
                Exit Sub
            End If
            ' A TotalPax of 0 is refused here. Text that does not parse as a number throws into
            ' the outer Catch.
            If CDbl(txtTotalPax.Text.Trim) = 0 Then
                clsCommon.uMsgboxInfo("Total Pax phải khác 0 !")
                txtTotalPax.Focus()
                Exit Sub
            End If
            'Them moi
            If blnThemmoi = True Then
                ' A new quotation may not reuse an existing number. The insert path passes an
                ' empty string as the second argument.
                If clsBaoGia_BUS.fcnCheckExistNo(txtNo.Text, "") = True Then
                    clsCommon.uMsgboxInfo("Số báo giá này đã có! Bạn hãy nhập số báo gia khác.")
                    Exit Sub

                End If

                ' A fresh clsTI_BaoGia with sTenBang set tells Update which table to write to.
                Dim objNew As New clsTI_BaoGia()
                With objNew
                    .sTenBang = TABLE_NAME
                    ' The agent is taken from the combo at save time, so changing the combo before
                    ' saving changes the quotation's agent.
                    .Agent_Code = cboDaiLy.SelectedValue
                    .So = txtNo.Text
                    .Ngay = dtDate.Value.Date
                    .NoiNhan = txtTo.Text
                    .NguoiNhan = txtAttention.Text
                    .NoiNhan_Tel = txtTelT.Text
                    .NoiNhan_Fax = txtFaxT.Text
                    .NoiNhan_Email = txtEmailT.Text
                    .NguoiGui = txtSender.Text
                    .NoiGui = txtFrom.Text
                    .NoiGui_Tel = txtTelF.Text
                    .NoiGui_Fax = txtFaxF.Text
                    .NoiGui_Email = txtEmailF.Text
                    .Paxname = txtPaxname.Text
                    ' Putting "0" in front makes an empty box valid: "" becomes "0", which is 0,
                    ' and "12" becomes "012", which is 12. A leading sign does not pass, because
                    ' "-5" becomes "0-5" and is rejected. CInt rounds halves to even, so "2.5" is
                    ' stored as 2 and "3.5" as 4.
                    If IsNumeric("0" & txtTotalPax.Text) Then
                        .TotalPax = CInt(CDec("0" & txtTotalPax.Text))
                    Else
                        clsCommon.uMsgboxInfo("TotalPax phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If

                    .Route = txtRoute.Text
                    If IsNumeric("0" & txtFare.Text) Then
                        ' Fare, Tax and the two totals follow the same "0"-prefix rule, so an
                        ' empty Tax or total is stored as 0.
                        .Fare = CDec("0" & txtFare.Text)
                    Else
                        clsCommon.uMsgboxInfo("Fare phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If
                    If IsNumeric("0" & txtTax.Text) Then
                        .Tax = CDec("0" & txtTax.Text)
                    Else
                        clsCommon.uMsgboxInfo("Tax phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If

                    If IsNumeric("0" & txtTIUSD.Text) Then
                        .TotalInUSD = CDec("0" & txtTIUSD.Text)
                    Else
                        clsCommon.uMsgboxInfo("TotalInUSD phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If

                    ' Roe has already been checked as non-zero, so this branch only converts it.
                    If IsNumeric("0" & txtROEX.Text) Then
                        .Roe = CDec("0" & txtROEX.Text)
                    Else
                        clsCommon.uMsgboxInfo("Rate of exchange  phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If
                    If IsNumeric("0" & txtTIVND.Text) Then
                        .TotalInVND = CDec("0" & txtTIVND.Text)
                    Else
                        clsCommon.uMsgboxInfo("TotalInVND phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If
                    .DieuKien = txtDieuKien.Text
                    .PPThanhToan = txtThanhToan.Text
                    .TruongPhong = txtName.Text
                    .NguoiLap = txtNameST.Text
                    ' After a successful insert the user sees the success message, Add and Print
                    ' return to their permission flags, the pane is cleared, and LoadBaogia
                    ' rebinds the grid. When Update returns False, nothing is shown and the form
                    ' stays in add mode.
                    If .Update() = True Then
                        clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                        btnThem.Enabled = blnThem
                        btnIn.Enabled = blnIn
                        txtNo.Text = ""
                        .Ngay = Today
                        objNew = Nothing
                        txtTo.Text = ""
                        txtAttention.Text = ""
                        txtTelT.Text = ""
                        txtFaxT.Text = ""
                        txtEmailT.Text = ""
                        txtFrom.Text = ""
                        txtSender.Text = ""
                        txtTelF.Text = ""
                        txtFaxF.Text = ""
                        txtEmailF.Text = ""
                        txtPaxname.Text = ""
                        txtTotalPax.Text = ""
                        txtRoute.Text = ""
                        ' Fare and Tax are cleared before the totals for the same reason as in
                        ' btnThem_Click: their change handler would otherwise leave 0 in txtTIUSD.
                        txtFare.Text = ""
                        txtTax.Text = ""
                        txtTIUSD.Text = ""
                        txtTIVND.Text = ""
                        txtROEX.Text = ""
                        txtDieuKien.Text = ""
                        txtThanhToan.Text = ""
                        txtNameST.Text = ""
                        txtName.Text = ""
                        ' Returns the form to browse mode after a successful insert.
                        LoadBaogia()
                    End If
                End With
                'Sua
            Else
                ' The update check passes strSo, the number this record had when LoadDetail read
                ' it, as the second argument of fcnCheckExistNo.
                If clsBaoGia_BUS.fcnCheckExistNo(txtNo.Text, strSo) = True Then
                    clsCommon.uMsgboxInfo("Số báo giá này đã có! Bạn hãy nhập số báo gia khác.")
                    Exit Sub

                End If
                ' The ID is read from the active grid row at save time. Choosing another row while
                ' editing runs fps_SelectionChanged, which disables Save, so the active row is
                ' still the one btnSua_Click loaded.
                Dim intID As Integer = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 24))
                ' This constructor loads the existing record by ID from the given table, and the
                ' assignments below overwrite its fields before Update.
                Dim objUpdate As New clsTI_BaoGia(intID, TABLE_NAME)
                With objUpdate
                    .Agent_Code = cboDaiLy.SelectedValue
                    .So = txtNo.Text
                    .Ngay = dtDate.Value.Date
                    .NoiNhan = txtTo.Text
                    .NguoiNhan = txtAttention.Text
                    .NoiNhan_Tel = txtTelT.Text
                    .NoiNhan_Fax = txtFaxT.Text
                    .NoiNhan_Email = txtEmailT.Text
                    .NguoiGui = txtSender.Text
                    .NoiGui = txtFrom.Text
                    .NoiGui_Tel = txtTelF.Text
                    .NoiGui_Fax = txtFaxF.Text
                    .NoiGui_Email = txtEmailF.Text
                    .Paxname = txtPaxname.Text
                    If IsNumeric("1" & txtTotalPax.Text) Then
                        .TotalPax = CInt(CDec("0" & txtTotalPax.Text))
                    Else
                        clsCommon.uMsgboxInfo("TotalPax phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If
                    .Route = txtRoute.Text
                    If IsNumeric("0" & txtFare.Text) Then
                        .Fare = CDec("0" & txtFare.Text)
                    Else
                        clsCommon.uMsgboxInfo("Fare phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If
                    If IsNumeric("0" & txtTax.Text) Then
                        .Tax = CDec("0" & txtTax.Text)
                    Else
                        clsCommon.uMsgboxInfo("Tax phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If

                    If IsNumeric("0" & txtTIUSD.Text) Then
                        .TotalInUSD = CDec("0" & txtTIUSD.Text)
                    Else
                        clsCommon.uMsgboxInfo("TotalInUSD phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If

                    If IsNumeric("0" & txtROEX.Text) Then
                        .Roe = CDec("0" & txtROEX.Text)
                    Else
                        clsCommon.uMsgboxInfo("Rate of exchange  phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If
                    If IsNumeric("0" & txtTIVND.Text) Then
                        .TotalInVND = CDec("0" & txtTIVND.Text)
                    Else
                        clsCommon.uMsgboxInfo("TotalInVND phải là kiểu số! Xin nhập lại")
                        Exit Sub
                    End If
                    .DieuKien = txtDieuKien.Text
                    .PPThanhToan = txtThanhToan.Text
                    .TruongPhong = txtName.Text
                    .NguoiLap = txtNameST.Text

                    ' Only the update path raises Save, and it does so before the success message
                    ' and the grid reload.
                    If .Update = True Then
                        RaiseEvent Save()
                        clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                        btnIn.Enabled = blnIn
                        btnThem.Enabled = blnThem
                        ' LoadBaogia rebinds the grid, disables Save and Cancel and recalculates
                        ' Edit, Delete and Print. The active row after the reload need not be the
                        ' record just saved.
                        LoadBaogia()
                    End If
                End With
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click :: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Edit mode enables only Save and Cancel and reloads the active row's details. Any unsaved
    ''' text in the pane is replaced by the stored values, and strSo is refreshed.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Dim intID As Integer = 0
        Try
            blnThemmoi = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnIn.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnThem.Enabled = False
            ' The ID is read as text from column 24. Blank text makes CInt throw, and the Catch
            ' shows the error after the buttons above have already been switched.
            intID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 24))
            LoadDetail(intID)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click :: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Delete acts on the active row only when something is selected. It asks for confirmation
    ''' using the number from column 0, deletes by the ID from column 24 and then reloads the whole
    ''' grid.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            If fps_Sheet1.SelectionCount > 0 Then
                Dim strCode As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
                Dim intID As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 24))
                If clsCommon.uQuestionYesNo("Bạn có muốn xóa báo giá số [" & strCode & "] không?") = Windows.Forms.DialogResult.Yes Then
                    Dim objDelete As New clsTI_BaoGia(intID, TABLE_NAME)
                    ' The grid is reloaded after the Delete call whatever the call did, so the
                    ' list always shows the table's current state.
                    objDelete.Delete()
                    LoadBaogia()
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Cancel restores Add and Print from their permission flags and turns off Save and Cancel. It
    ''' does not reload the details or touch Edit and Delete, so edited text stays in the pane until
    ''' another row is chosen.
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
    ''' A change of selection loads the new active row's details, recalculates the buttons, leaves
    ''' any add or edit mode by disabling Save and Cancel, and applies the creator rule to Edit and
    ''' Delete.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Dim intID As Integer
        Dim dsName As New DataSet
        Dim Conn As New clsDAL("SQLSERVER")
        Try
            ' Blank text in column 24 makes CInt throw, and the Catch reports it before any of the
            ' button changes below run.
            intID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 24))

            Dim strNhanvien, tenNV As String
            Dim strLogInfo As String
            strNhanvien = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 21)
            strLogInfo = "Select tblNS_Nhanvien.MaNhanVien, TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(strUserName, "'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien "

            ' The user's staff name is fetched again on every selection change, using the same
            ' query as Load.
            dsName = Conn.fcnExecQuery(strLogInfo, "tbl")
            tenNV = dsName.Tables(0).Rows(0).Item("TenNhanVien")
            ' The details are loaded before prcSetting, so any combo change made inside
            ' LoadDetail, with its agent autofill, finishes before the buttons are set.
            LoadDetail(intID)

            prcSetting()
            ' Print follows blnIn, overriding what prcSetting just set.
            btnIn.Enabled = blnIn
            btnGhi.Enabled = False
            btnHuy.Enabled = False
            ' This is the same creator rule as in Load, applied after prcSetting so it can only
            ' remove Edit and Delete, never grant them.
            If strNhanvien <> tenNV Then
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Each filled search box adds an AND condition. The text filters use LIKE with % on both
    ''' sides, so they match anywhere in the value, and single quotes are doubled. Ticked date
    ''' pickers add bounds on Ngay, and the combined fragment replaces the grid's contents.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim strSQL As String = ""
            If txtTKTo.Text.Trim <> "" Then strSQL &= " AND NoiNhan LIKE N'%" & Replace(txtTKTo.Text, "'", "''") & "%' "
            If txtTKNo.Text.Trim <> "" Then strSQL &= " AND So LIKE N'%" & Replace(txtTKNo.Text, "'", "''") & "%' "
            If txtTKNguoiLap.Text.Trim <> "" Then strSQL &= " AND NguoiLap LIKE N'%" & Replace(txtTKNguoiLap.Text, "'", "''") & "%' "
            ' The picker is formatted as day/month/year digits, and SQL Server style 103 reads
            ' that same order, so the bound does not depend on the database's language settings.
            If dtTuNgay.Checked = True Then strSQL &= " AND Convert(datetime,Ngay,103) >= convert(datetime,'" & Format(dtTuNgay.Value, "dd/MM/yyyy") & "',103) "
            ' Both saving paths store only the Date part of dtDate, so records sit at midnight and
            ' the <= bound still includes quotations dated on the end day itself.
            If dtDenNgay.Checked = True Then strSQL &= " AND Convert(datetime,Ngay,103) <= convert(datetime,'" & Format(dtDenNgay.Value, "dd/MM/yyyy") & "',103) "

            LoadBaogiaDK(strSQL)

            ' After a search, the first result is selected and shown exactly as in Load. An empty
            ' result leaves the detail pane showing the previous record.
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.SetActiveCell(0, 0)
                fps_Sheet1.AddSelection(0, 0, 1, 1)
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                LoadDetail(CInt(fps_Sheet1.GetValue(0, 24)))
            End If
            ' Print needs both the permission and at least one result row.
            btnIn.Enabled = (blnIn = True And fps_Sheet1.RowCount > 0)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Printing reads the quotation whose number is in column 0 of the active row and fills the
    ''' report's letterhead from the agent currently selected in the combo. Every parameter is set
    ''' the same way: write the shared discrete value, clear the collection, add the value and apply
    ''' it. The caption labels come out in English when rdbTA is checked and in Vietnamese
    ''' otherwise.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim strSql As String = ""
        Dim frmReport As New frmReportViewer
        Dim rpt As New rptBaoGia
        Dim Conn As New clsDAL("SQLSERVER")
        Dim CodeName, No As String
        Dim dsReport As New DataSet
        Dim dsReport2 As New DataSet
        Dim crParameterDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim crParameterFieldName As CrystalDecisions.Shared.ParameterValues
        crParameterFieldName = New CrystalDecisions.Shared.ParameterValues
        Dim dslogo As New DataSet
        Try
            ' The report is chosen by the number in column 0, not by the ID, so it relies on
            ' numbers being unique, which fcnCheckExistNo checks before each save.
            No = CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0))
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim s() As String = clsCommon.GetSuperiorAirlines(CStr(cboDaiLy.SelectedValue))

            ' This column list has to match the fields rptBaoGia was designed against, because
            ' SetDataSource binds the table by column name.
            strSql = "SELECT So,Ngay,NoiNhan,NguoiNhan,NoiNhan_Tel,NoiNhan_Fax," _
                    & "NoiNhan_Email,NoiGui,NguoiGui,NoiGui_Tel,NoiGui_Fax," _
                    & "NoiGui_Email,Paxname,TotalPax,Route,Fare,Tax,TotalInUSD,Roe,TotalInVND," _
                    & "DieuKien,PPThanhToan,NguoiLap,TruongPhong FROM tblTI_BaoGia Where So ='" & Replace(No, "'", "''") & "'"

            dsReport = Conn.fcnExecQuery(strSql, "tbl")
            rpt.SetDataSource(dsReport.Tables(0))

            ' The letterhead follows the combo's current agent. LoadDetail sets the combo to the
            ' record's agent, but a later change in the combo makes the print use that agent
            ' instead. Rows(0) throws when no agent row matches.
            dsReport2 = Conn.fcnExecQuery("Select * from tblRC_Agents Where Code='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'", "tbl")
            ' NAME is passed as it is, while each other agent column below maps DBNull to an empty
            ' string.
            crParameterDiscreteValue.Value = dsReport2.Tables(0).Rows(0)("NAME")
            crParameterFieldName.Add(crParameterDiscreteValue)

            rpt.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(crParameterFieldName)
            ' IIf evaluates both of its branches before choosing one. That works here only because
            ' the agent row exists; reading a missing column would throw either way.
            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("ADDRESS"))), "", dsReport2.Tables(0).Rows(0)("ADDRESS"))
            ' Clearing before each Add leaves exactly one current value in the collection for each
            ' parameter applied.
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("DiaChiDaiLy").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("TEL"))), "", dsReport2.Tables(0).Rows(0)("TEL"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("Tel").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("FAX"))), "", dsReport2.Tables(0).Rows(0)("FAX"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("Fax").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("EMAIL"))), "", dsReport2.Tables(0).Rows(0)("EMAIL"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("Email").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("WEBSITE"))), "", dsReport2.Tables(0).Rows(0)("WEBSITE"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("WebSite").ApplyCurrentValues(crParameterFieldName)

            ' The contact-name parameter takes CHUTAIKHOAN, and the contact-address parameter
            ' below reuses ADDRESS, so both addresses on the report show the same text.
            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("CHUTAIKHOAN"))), "", dsReport2.Tables(0).Rows(0)("CHUTAIKHOAN"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("TenLienHe").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("ADDRESS"))), "", dsReport2.Tables(0).Rows(0)("ADDRESS"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("DiaChiLienHe").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("ACCOUNT"))), "", dsReport2.Tables(0).Rows(0)("ACCOUNT"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("SoTKVND").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("ACCOUNT_USD"))), "", dsReport2.Tables(0).Rows(0)("ACCOUNT_USD"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("SoTKUSD").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("BANK"))), "", dsReport2.Tables(0).Rows(0)("BANK"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("NganHang").ApplyCurrentValues(crParameterFieldName)

            crParameterDiscreteValue.Value = IIf((IsDBNull(dsReport2.Tables(0).Rows(0)("BANK_ADDRESS"))), "", dsReport2.Tables(0).Rows(0)("BANK_ADDRESS"))
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("DiaChiNH").ApplyCurrentValues(crParameterFieldName)


            ' Both branches assign exactly the same parameter names, so a parameter added to
            ' rptBaoGia must be set in both. A parameter that is never set makes the viewer prompt
            ' for it.
            If rdbTA.Checked = True Then


                crParameterDiscreteValue.Value = "No:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("No").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Date:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Date").ApplyCurrentValues(crParameterFieldName)

                ' Several labels carry trailing spaces. They are passed through exactly as
                ' written, spaces included.
                crParameterDiscreteValue.Value = "To:         "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("To").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Attention:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Attention").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Tel:         "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("TelT").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Fax:         "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("FaxT").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Mail:        "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("EmailT").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "From:  "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("From").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Sender:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("SenderF").ApplyCurrentValues(crParameterFieldName)


                crParameterDiscreteValue.Value = "Tel:   "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("TelF").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Fax:   "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("FaxF").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Mail:  "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("EmailF").ApplyCurrentValues(crParameterFieldName)


                crParameterDiscreteValue.Value = "FARE QUOTATION"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Dear: "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("GioiThieu").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "According to yours requirement, we would like to send you our quoctation with detail as follow:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("GioiThieu1").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Name of Pax:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("GioiThieu2").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Total Pax:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Total Pax").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Routing: "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("HanhTrinh").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Fare:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Gia").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Total:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Total").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Condition:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Condition").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Term of payment:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Payment").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Please transfer to our account:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("LienHe").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Company Name:  "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("CompanyName").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Add:           "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("AddComp").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Account Number:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Acc_Nb").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "At Bank:       "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Bank").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Add:           "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Add_Bank").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Your faithfully"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("YourFaithfully").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Custormer"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Custormer").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "(We are agreed with fare & condition)"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("ChuThich").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Name staff:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Name staff").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Ticketing staff"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("NameStaff1").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Name"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Name").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Head of Sale division"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Name1").ApplyCurrentValues(crParameterFieldName)
            Else
                ' The Vietnamese labels go to the same parameters as the English ones, in the same
                ' order.
                crParameterDiscreteValue.Value = "Số:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("No").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Ngày:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Date").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Nơi nhận:         "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("To").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Người nhận:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Attention").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Tel:         "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("TelT").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Fax:         "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("FaxT").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Mail:        "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("EmailT").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Nơi gửi:  "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("From").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Người gửi:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("SenderF").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Tel:   "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("TelF").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Fax:   "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("FaxF").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Mail:  "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("EmailF").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "BẢNG BÁO GIÁ"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Kính gửi:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("GioiThieu").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Được sự yêu cầu của ông, bà chúng tôi rất vui mừng được gửi tới ông bà bảng báo giá như sau:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("GioiThieu1").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Tên khách:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("GioiThieu2").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Số lượng khách:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Total Pax").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Hành trình:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("HanhTrinh").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Giá:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Gia").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Tổng số:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Total").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Điều kiện:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Condition").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Hình thức thanh toán:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Payment").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Đề nghị chuyển khoản cho chúng tôi theo tài khoản sau:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("LienHe").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Tên công ty:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("CompanyName").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Địa chỉ:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("AddComp").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Số tài khoản:"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Acc_Nb").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Ngân hàng:       "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Bank").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Địa chỉ:           "
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Add_Bank").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Chân thành cảm ơn"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("YourFaithfully").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Khách hàng"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Custormer").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "(Chúng tôi đồng ý với giá và điều kiện trên)"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("ChuThich").ApplyCurrentValues(crParameterFieldName)

                ' In Vietnamese, the "Name staff" and "Name" parameters are set to empty strings,
                ' while the English branch gives them text.
                crParameterDiscreteValue.Value = ""
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Name staff").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Nhân viên bán vé"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("NameStaff1").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = ""
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Name").ApplyCurrentValues(crParameterFieldName)

                crParameterDiscreteValue.Value = "Trưởng phòng"
                crParameterFieldName.Clear()
                crParameterFieldName.Add(crParameterDiscreteValue)
                rpt.DataDefinition.ParameterFields("Name1").ApplyCurrentValues(crParameterFieldName)
            End If

            ' The footer parameter c receives the same fixed text in both languages.
            crParameterDiscreteValue.Value = "© Copyright 2007-2008 ObveZo Software, All rights reserved. Tel +84 4 5550100".ToString
            crParameterFieldName.Clear()
            crParameterFieldName.Add(crParameterDiscreteValue)
            rpt.DataDefinition.ParameterFields("c").ApplyCurrentValues(crParameterFieldName)

            ' The logo is read from the selected agent's row and bound to the rptLogo.rpt
            ' subreport, whose name has to match the subreport embedded in rptBaoGia.
            dslogo = Conn.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'", "tbl")
            ' The paper size is set to A4 in code whatever the report file specifies.
            rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            rpt.OpenSubreport("rptLogo.rpt").SetDataSource(dslogo.Tables(0))

            frmReport.CrystalReportViewer1.ReportSource = rpt
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' ShowDialog blocks until the viewer is closed, so the disposal in Finally runs only
            ' after the user has finished with the report.
            frmReport.ShowDialog()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("subIn:: " & ex.Message)
        Finally
            ' Finally also runs when building the report failed, so the viewer and the report are
            ' disposed on every path.
            frmReport.Dispose()
            rpt.Close()
            rpt.Dispose()
            frmReport = Nothing
            rpt = Nothing
            dsReport = Nothing
        End Try
    End Sub
#End Region
#Region "Text Key Event"
    ''' <summary>
    ''' Chr(13) is the Enter key. Each KeyPress handler in this region moves focus to the next
    ''' field: No, Date, To, Attention, the recipient Tel, Fax and Email, From, Sender, the sender
    ''' Tel, Fax and Email, Paxname, TotalPax and Route.
    ''' </summary>
    Private Sub txtNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNo.KeyPress
        If e.KeyChar = Chr(13) Then
            dtDate.Focus()
        End If
    End Sub
    Private Sub dtDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDate.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTo.Focus()
        End If
    End Sub
    Private Sub txtTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTo.KeyPress
        If e.KeyChar = Chr(13) Then
            txtAttention.Focus()
        End If
    End Sub
    Private Sub txtAttention_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAttention.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTelT.Focus()
        End If
    End Sub
    Private Sub txtTelT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelT.KeyPress
        If e.KeyChar = Chr(13) Then
            txtFaxT.Focus()
        End If
    End Sub
    Private Sub txtFaxT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxT.KeyPress
        If e.KeyChar = Chr(13) Then
            txtEmailT.Focus()
        End If
    End Sub
    Private Sub txtEmailT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmailT.KeyPress
        If e.KeyChar = Chr(13) Then
            txtFrom.Focus()
        End If
    End Sub
    Private Sub txtFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFrom.KeyPress
        If e.KeyChar = Chr(13) Then
            txtSender.Focus()
        End If
    End Sub
    Private Sub txtSender_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSender.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTelF.Focus()
        End If
    End Sub
    Private Sub txtTelF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelF.KeyPress
        If e.KeyChar = Chr(13) Then
            txtFaxF.Focus()
        End If
    End Sub
    Private Sub txtFaxF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxF.KeyPress
        If e.KeyChar = Chr(13) Then
            txtEmailF.Focus()
        End If
    End Sub
    Private Sub txtEmailF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmailF.KeyPress
        If e.KeyChar = Chr(13) Then
            txtPaxname.Focus()
        End If
    End Sub
    Private Sub txtPaxname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPaxname.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTotalPax.Focus()
        End If
    End Sub
    ''' <summary>
    ''' TotalPax moves on to Route, which is the last field of the first Enter-key chain.
    ''' </summary>
    Private Sub txtTotalPax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalPax.KeyPress
        If e.KeyChar = Chr(13) Then
            txtRoute.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A second chain runs Fare, Tax, USD total, ROEX, VND total and then DieuKien.
    ''' </summary>
    Private Sub txtFare_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFare.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTax.Focus()
        End If
    End Sub
    Private Sub txtTax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTax.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTIUSD.Focus()
        End If
    End Sub
    Private Sub txtTIUSD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTIUSD.KeyPress
        If e.KeyChar = Chr(13) Then
            txtROEX.Focus()
        End If
    End Sub
    Private Sub txtROEX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtROEX.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTIVND.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The VND total hands focus to DieuKien, which ends the second chain.
    ''' </summary>
    Private Sub txtTIVND_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTIVND.KeyPress
        If e.KeyChar = Chr(13) Then
            txtDieuKien.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The third chain runs from the creator name to the department-head name and then to Save.
    ''' </summary>
    Private Sub txtNameST_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNameST.KeyPress
        If e.KeyChar = Chr(13) Then
            txtName.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Focus lands on Save, so a second Enter press activates the button.
    ''' </summary>
    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        If e.KeyChar = Chr(13) Then
            btnGhi.Focus()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Whenever the agent selection changes after Load has finished, the agent's master record is
    ''' fetched by code and its address, tel, fax and email replace the sender fields. This fires
    ''' for user changes and for changes made by LoadDetail alike, so the sender details saved on a
    ''' record can be replaced on screen by the agent's current values.
    ''' </summary>
    Private Sub cboDaiLy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDaiLy.SelectedIndexChanged
        Dim dsID As New DataSet
        Dim Conn As New clsDAL("SQLSERVER")
        Dim ID As Int16
        Dim strAgent As String
        If dload = True Then

            ' The code is sent as a Unicode literal with doubled quotes, the same lookup
            ' btnThem_Click uses.
            strAgent = "Select ID from tblRC_Agents where CODE =N'" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'"

            dsID = Conn.fcnExecQuery(strAgent, "tbl")

            ' As in btnThem_Click, an agent ID outside the Int16 range throws. Unlike there, this
            ' handler has no Try block of its own.
            ID = CType(dsID.Tables(0).Rows(0).Item(0), Int16)
            Dim objAgent As New clsRC_Agents(ID, "tblRC_Agents")
            txtFrom.Text = objAgent.ADDRESS
            txtTelF.Text = objAgent.TEL
            txtFaxF.Text = objAgent.FAX
            txtEmailF.Text = objAgent.EMAIL

        End If


    End Sub
    ''' <summary>
    ''' The handler runs for both Fare and Tax and sets the USD total to Fare + Tax. For example,
    ''' Fare 100 and Tax 25 give "0100" and "025", which is 125. It then calls the ROEX handler so
    ''' the VND total follows. Text that is not numeric produces a message and focus on every
    ''' change, and neither total is touched.
    ''' </summary>
    Private Sub txtFare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFare.TextChanged, txtTax.TextChanged
        Try
            Dim _total As Decimal = 0
            If Not IsNumeric("0" + txtFare.Text) Then
                clsCommon.uMsgboxInfo("FARE phải là kiểu số")
                txtFare.Focus()
                Exit Sub
            End If
            If Not IsNumeric("0" + txtTax.Text) Then
                clsCommon.uMsgboxInfo("TAX phải là kiểu số")
                txtTax.Focus()
                Exit Sub
            End If
            ' The "0" prefix turns empty boxes into 0, so clearing Tax gives a total equal to
            ' Fare.
            _total = CDec("0" & txtFare.Text) + CDec("0" & txtTax.Text)
            ' txtTIUSD is refreshed here. txtTIVND is recalculated through
            ' txtROEX_TextChanged.
            txtTIUSD.Text = _total.ToString
            ' The ROEX handler is called directly so a change in Fare or Tax also refreshes the
            ' VND total without the ROEX text changing.
            txtROEX_TextChanged(txtROEX, EventArgs.Empty)
        Catch ex As Exception
            clsCommon.uError(" MainTicketControl.TinhNetVND : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The VND total is (Fare + Tax) × ROEX. For example, Fare 100, Tax 25 and ROEX 2 give 250. An
    ''' empty ROEX returns before any check, leaving the VND total as it was, and text that is not
    ''' numeric gives a message and focus.
    ''' </summary>
    Private Sub txtROEX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtROEX.TextChanged
        Try
            Dim _total2 As Decimal = 0
            If txtROEX.Text = "" Then Exit Sub
            If Not IsNumeric("0" + txtROEX.Text.Trim) Then
                clsCommon.uMsgboxInfo("ROEX phải là kiểu số")
                txtROEX.Focus()
                Exit Sub
            End If
            ' Fare and Tax take the "0" prefix, but ROEX does not, because the empty case has
            ' already returned above.
            _total2 = (CDec("0" & txtFare.Text) + CDec("0" & txtTax.Text)) * CDec(txtROEX.Text)
            txtTIVND.Text = _total2.ToString
        Catch ex As Exception
            clsCommon.uError(" txtROEX_TextChanged.TinhNetVND : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A TotalPax that is not numeric only produces a warning and focus; the text stays in the box.
    ''' btnGhi_Click checks the value again before saving.
    ''' </summary>
    Private Sub txtTotalPax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalPax.TextChanged
        Try
            If Not IsNumeric("0" + txtTotalPax.Text) Then
                clsCommon.uMsgboxInfo("TotalPax phải là kiểu số")
                txtTotalPax.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            clsCommon.uError(" MainTicketControl.txtTotalPax_TextChanged : " & ex.Message)
        End Try
    End Sub

End Class
