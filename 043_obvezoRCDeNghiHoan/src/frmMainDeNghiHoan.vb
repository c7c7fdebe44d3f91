' Lists, searches, adds, edits, deletes and prints the tblRC_DeNghiHoan records of the agents
' passed to the constructor, shown in the fps grid. On load, the permission flags are read once,
' the agent combo is filled and the grid is loaded. Add and edit open frmThemSua modally, with its
' Save event wired to LoadHoanVe so the grid reloads. After each load or selection change,
' ISXprcSetting sets the edit, delete and print buttons from the active row and the stored flags.
' The hidden grid column 7 carries the record ID used by edit and delete, and column 0 carries the
' ticket number used by delete and print.
Imports obvezo.DAL
Imports obvezo.RCDeNghiHoan.clsRCDeNghiHoan_BUS
Imports obvezo.RCDeNghiHoan.clsCommon
Imports obvezo.RC.clsRight
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmMainDeNghiHoan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AgentCode must be a parenthesised, quoted SQL list, because Load appends it directly after
    ''' "CODE IN". For example, the default gives "CODE IN('HYV')". The same text is passed
    ''' unchanged to LoadData and frmThemSua.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USR", Optional ByVal FunctionCode As String = "07.07", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

#Region " Code added "
    Public Delegate Sub SaveEventHandler()
    Public Event Save As SaveEventHandler

    ''' <summary>
    ''' strAgentCode is used as a raw SQL fragment and is never passed through fcnSqlText.
    ''' </summary>
    Private strUserName, strFunctionCode, strAgentCode As String
    Private Const TABLE_NAME As String = "tblRC_DeNghiHoan"
    ''' <summary>
    ''' These are set once in Load. Later code ANDs them with the grid state, so a button is enabled
    ''' only when the user has the right and a usable row is active.
    ''' </summary>
    Private blnThem, blnSua, blnXoa, blnIn As Boolean

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a '...' SQL literal, so O'Neil becomes
    ''' O''Neil. Nothing converts to an empty string.
    ''' </summary>
    Private Function fcnSqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' The combo must be filled before LoadHoanVe, because LoadHoanVe filters on
    ''' cboTKDaily.SelectedValue.
    ''' </summary>
    Private Sub frmMainDeNghiHoan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnThem = fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = fcnQuyenXoa(strUserName, strFunctionCode)
        blnIn = fcnQuyenInAn(strUserName, strFunctionCode)

        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        btnIn.Enabled = blnIn

        'Load daily
        subLoadComboData(cboTKDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)

        'Load danh sach de nghi hoan ve
        LoadHoanVe()

        ' While unchecked, btnFind adds no date bounds, so the first search is not limited by
        ' date.
        dtTKTuNgay.Checked = False
        dtTKDenNgay.Checked = False
    End Sub

    ''' <summary>
    ''' Also serves as the Save handler for frmThemSua. The active cell is reset to (0,0) so
    ''' ISXprcSetting checks the first row after every reload.
    ''' </summary>
    Private Sub LoadHoanVe()
        Dim objHoanVe As New clsRCDeNghiHoan_BUS
        Try
            ' LoadData receives the extra condition starting with " AND", plus the agent list.
            fps.DataSource = clsRCDeNghiHoan_BUS.LoadData(" AND Agent_Code ='" & fcnSqlText(cboTKDaily.SelectedValue) & "'", strAgentCode)

            fps_Sheet1.SetActiveCell(0, 0)
            ' Selecting the whole sheet makes SelectionCount positive whenever rows exist, which
            ' ISXprcSetting requires before it enables any button.
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            ISXprcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadCVGui:: " & ex.Message)
        Finally
            objHoanVe = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Scales design widths, given out of a total of 982, to the space left after the row header
    ''' and a 20-pixel scrollbar. For example, a grid 1100 wide with a 38-wide header gives Kmn =
    ''' 1042, so column 2 becomes 1042 / 982 × 155 ≈ 164. Called on every form resize.
    ''' </summary>
    Private Sub ColWidth()
        Try
            With fps_Sheet1
                Dim Kmn As Integer
                Kmn = CInt(fps.Width - .RowHeader.Columns(0).Width - 20) '20 ứng với cái scrollbar của grid
                .Columns(0).Width = (Kmn / 982) * 100
                .Columns(1).Width = (Kmn / 982) * 100
                .Columns(2).Width = (Kmn / 982) * 155
                .Columns(3).Width = (Kmn / 982) * 75
                .Columns(4).Width = (Kmn / 982) * 250
                .Columns(5).Width = (Kmn / 982) * 250
                .Columns(6).Width = (Kmn / 982) * 70
                ' Width 0 hides the ID column, but GetValue and GetText still read it.
                .Columns(7).Width = 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("ColWidth:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the condition from btnFind verbatim. Unlike LoadHoanVe, it does not reset the active
    ''' cell or the selection.
    ''' </summary>
    Private Sub LoadHoanVeDK(ByVal strDieuKien As String)
        Try
            fps.DataSource = clsRCDeNghiHoan_BUS.LoadData(strDieuKien, strAgentCode)
            ISXprcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadCVGuiDK:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Decides from column 0 of the active row. An empty ticket number disables edit, delete and
    ''' print whatever the permissions are. VB's And evaluates every operand.
    ''' </summary>
    Private Sub ISXprcSetting()
        Try
            Dim strSODN As String
            ' The cursor is set back to Default only in the non-empty branch below.
            Cursor.Current = Cursors.WaitCursor
            strSODN = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            If strSODN <> "" Then
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                btnIn.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnIn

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
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ID 0 is passed to frmThemSua for a new record. The handler is detached before Dispose so the
    ''' closed dialog no longer refers to this form.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Dim objNewFrm As New frmThemSua(0, strUserName, strAgentCode)
            objNewFrm.Text = "Thêm mới đề nghị hoàn vé"

            AddHandler objNewFrm.Save, AddressOf LoadHoanVe
            objNewFrm.ShowDialog()
            RemoveHandler objNewFrm.Save, AddressOf LoadHoanVe
            objNewFrm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' Reads the ID from hidden column 7. If the cell cannot be converted, CInt throws and
            ' the catch shows the message instead of opening the dialog.
            Dim IntHoanVeID As Integer = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7))

            Dim objNewFrm As New frmThemSua(IntHoanVeID, strUserName, strAgentCode)
            AddHandler objNewFrm.Save, AddressOf LoadHoanVe
            objNewFrm.Text = "Sửa thông tin đề nghị hoàn"
            objNewFrm.ShowDialog()
            RemoveHandler objNewFrm.Save, AddressOf LoadHoanVe
            objNewFrm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the column 0 text in the confirmation. Only a Yes answer builds clsRC_DeNghiHoan with
    ''' the ID and TABLE_NAME, deletes the record and reloads the grid.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim IntHoanVeID As Integer
            Dim strName As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            IntHoanVeID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 7))
            Dim objRegister As clsRC_DeNghiHoan
            If (clsCommon.uQuestionYesNo("Bạn có muốn xóa đề nghị của số vé [" & strName & "] không?") = DialogResult.Yes) Then
                objRegister = New clsRC_DeNghiHoan(IntHoanVeID, TABLE_NAME)
                objRegister.Delete(Nothing, "")
                LoadHoanVe()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Routing the key through PerformClick means nothing happens when btnXoa is disabled, so the
    ''' permission and row rules still apply.
    ''' </summary>
    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        If (e.KeyCode = Keys.Delete) Then
            btnXoa.PerformClick()
        End If
    End Sub

    Private Sub frmMainDeNghiHoan_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.ColWidth()
    End Sub

    ''' <summary>
    ''' Same as the Delete key: editing happens only if btnSua is enabled.
    ''' </summary>
    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        btnSua.PerformClick()
    End Sub

    ''' <summary>
    ''' Each active filter adds one " AND ..." clause. With no filters, the condition is an empty
    ''' string and LoadData gets no extra restriction.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim sDieuKienTimKiem As String = ""

            If (cboTKDaily.SelectedValue <> "") Then
                ' The % on both sides makes this a partial match on the agent code.
                sDieuKienTimKiem = sDieuKienTimKiem & " AND Agent_Code LIKE N'%" & fcnSqlText(cboTKDaily.SelectedValue) & "%' "
            End If
            If (dtTKTuNgay.Checked = True) Then
                ' Both sides are converted with style 103, so CREATED_DATE and the dd/MM/yyyy text
                ' are read day-first.
                sDieuKienTimKiem = sDieuKienTimKiem & " AND Convert(datetime,CREATED_DATE,103) >= convert(datetime,'" & Format(dtTKTuNgay.Value, "dd/MM/yyyy") & "',103) "
            End If
            If (dtTKDenNgay.Checked = True) Then
                sDieuKienTimKiem = sDieuKienTimKiem & " AND Convert(datetime,CREATED_DATE,103) <= convert(datetime,'" & Format(dtTKDenNgay.Value, "dd/MM/yyyy") & "',103) "
            End If
            If (txtTKSoVe.Text.Trim <> "") Then
                sDieuKienTimKiem = sDieuKienTimKiem & " AND TICKET_NO LIKE N'%" & fcnSqlText(txtTKSoVe.Text) & "%' "
            End If

            LoadHoanVeDK(sDieuKienTimKiem)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try
            ' The conversion runs first, so a non-numeric ID cell jumps to the catch before the
            ' buttons are updated.
            Dim IntHoanVeID As Integer = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 7))

            ISXprcSetting()
            btnThem.Enabled = blnThem
            btnSua.Enabled = btnSua.Enabled And blnSua
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the record whose ticket number is in column 0 of the active row. The agent row for
    ''' the selected combo value is assumed to exist, because Rows(0) throws otherwise and the catch
    ''' reports it. One pdValue and one parValues are reused, and they are cleared before each Add
    ''' so each field gets exactly one value. The Finally block also runs after the early Exit Sub,
    ''' so the viewer and the report are always disposed.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim strCurrentByRow As String = ""
        Dim frm As New frmReportViewer
        Dim rpt As New rptDeNghiHoan
        Dim ds As New DataSet
        Dim dsAgent As New DataSet
        Dim dsEmp As New DataSet
        Dim dsTien As New DataSet
        Dim parValues As New ParameterValues
        Dim pdValue As New ParameterDiscreteValue
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dsLogo As New DataSet
        Dim strTicket As String
        Dim strQuery As String
        Dim strSuperiorAirline As String()
        Try
            strTicket = CStr(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0))
            Cursor.Current = Cursors.WaitCursor
            strSuperiorAirline = GetSuperiorAirlines(CStr(cboTKDaily.SelectedValue))
            strQuery = "Select SODN, NGUOIDN,TICKET_NO,PAXNAME,CUSTOMER,OLD_ROUTE,OLD_FARE,OLD_VAT,OLD_TAX,OLD_COMM,OLD_NET,REF_ROUTE,REF_FARE,REF_VAT,REF_TAX,REF_COMM,REF_NET,CHARGE,ROC,NET_VND from tblRC_DeNghiHoan Where TICKET_NO='" & fcnSqlText(strTicket) & "'"
            ds = objDAL.fcnExecQuery(strQuery, "tbl")


            rpt.SetDataSource(ds.Tables(0))

            ' When no row matches, the user sees a message and no viewer opens.
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Không có dữ liệu để in.", 64 + 0, "In ấn")
                Exit Sub
            End If
            dsAgent = objDAL.fcnExecQuery("Select * from tblRC_Agents Where Code='" & fcnSqlText(cboTKDaily.SelectedValue) & "'", "tbl")
            pdValue.Value = dsAgent.Tables(0).Rows(0).Item("NAME")
            parValues.Add(pdValue)
            rpt.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(parValues)

            ' NULL agent columns are replaced with "" before being passed as parameters.
            pdValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("ADDRESS")), "", dsAgent.Tables(0).Rows(0).Item("ADDRESS"))
            parValues.Clear()
            parValues.Add(pdValue)
            rpt.DataDefinition.ParameterFields("DiaChiDaiLy").ApplyCurrentValues(parValues)

            pdValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("TEL")), "", dsAgent.Tables(0).Rows(0).Item("TEL"))
            parValues.Clear()
            parValues.Add(pdValue)
            rpt.DataDefinition.ParameterFields("Tel").ApplyCurrentValues(parValues)

            pdValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("FAX")), "", dsAgent.Tables(0).Rows(0).Item("FAX"))
            parValues.Clear()
            parValues.Add(pdValue)
            rpt.DataDefinition.ParameterFields("Fax").ApplyCurrentValues(parValues)

            pdValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("EMAIL")), "", dsAgent.Tables(0).Rows(0).Item("EMAIL"))
            parValues.Clear()
            parValues.Add(pdValue)
            rpt.DataDefinition.ParameterFields("Email").ApplyCurrentValues(parValues)

            pdValue.Value = IIf(IsDBNull(dsAgent.Tables(0).Rows(0).Item("WEBSITE")), "", dsAgent.Tables(0).Rows(0).Item("WEBSITE"))
            parValues.Clear()
            parValues.Add(pdValue)
            rpt.DataDefinition.ParameterFields("WebSite").ApplyCurrentValues(parValues)

            dsTien = objDAL.fcnExecQuery("select NET_VND from tblRC_DeNghiHoan Where Ticket_NO='" & fcnSqlText(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)) & "'", "tbl")
            ' CInt rounds NET_VND half to even, so 1234.5 becomes 1234 and 1235.5 becomes 1236,
            ' before DocSo writes the amount in words with "VND".
            pdValue.Value = clsCommon.DocSo(CInt(dsTien.Tables(0).Rows(0).Item(0)), "VND")
            parValues.Clear()
            parValues.Add(pdValue)

            rpt.DataDefinition.ParameterFields("DocTien").ApplyCurrentValues(parValues)

            ' Joins the user table to the staff table on MaNhanVien to get the staff name for the
            ' logged-in user. If nothing matches, the parameter is "".
            dsEmp = objDAL.fcnExecQuery("Select  TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & fcnSqlText(strUserName) & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien ", "tbl")
            If dsEmp.Tables(0).Rows.Count > 0 Then
                pdValue.Value = dsEmp.Tables(0).Rows(0).Item("TenNhanVien")
            Else
                pdValue.Value = ""
            End If
            parValues.Clear()
            parValues.Add(pdValue)
            rpt.DataDefinition.ParameterFields("tenlapbc").ApplyCurrentValues(parValues)
            'Copyright
            pdValue.Value = "© Copyright 2007-2008 Sample Works Ltd., All rights reserved. Tel +00 0 0000000".ToString
            parValues.Clear()
            parValues.Add(pdValue)
            rpt.DataDefinition.ParameterFields("c").ApplyCurrentValues(parValues)

            dsLogo = objDAL.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & fcnSqlText(cboTKDaily.SelectedValue) & "'", "tbl")

            rpt.SetDataSource(ds.Tables(0))

            rpt.PrintOptions.PaperSize = PaperSize.PaperA4
            ' The logo subreport is given its own table from tblRC_Agents, separate from the main
            ' report data.
            rpt.OpenSubreport("rptLogo.rpt").SetDataSource(dsLogo.Tables(0))
            frm.CrystalReportViewer1.ReportSource = rpt
            Cursor.Current = Cursors.Default
            frm.ShowDialog()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("subIn:: " & ex.Message)
        Finally
            frm.Dispose()
            frm = Nothing
            rpt.Close()
            rpt.Dispose()
            rpt = Nothing
            ds = Nothing
        End Try
    End Sub

#End Region

End Class
