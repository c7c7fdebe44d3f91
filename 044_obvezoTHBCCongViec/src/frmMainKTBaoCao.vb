' Lets the signed-in user review work reports from tblNS_BCCongViec that name them as a recipient
' and have Status_Post 01, then print them or set one back to 00. On load, the agent combo and the
' employee grid fps1 are filled. Find, Unpost and Print each build the same SQL text from the
' selected agent, the date range, the ticked employees in fps1 and the user's employee code, which
' GetMaNhanVien looks up from strUserName. Results are bound to grid fps2, whose hidden column 8
' holds the report ID that Unpost needs, and the active row is shown as labelled text in
' txtNoiDungCongViec. Print and Unpost stay disabled until a search returns rows.
Imports obvezo.DAL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmMainKTBaoCao

    ''' <summary>
    ''' AgentCode is appended directly after "CODE IN" in the combo filter and is also passed to
    ''' clsKTBCCongViec.LoadData, so it must be a parenthesised SQL list such as the default.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEV", Optional ByVal FunctionCode As String = "08.06", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    ''' <summary>
    ''' Login name; GetMaNhanVien turns it into the employee code that the recipient filter of every
    ''' query compares against.
    ''' </summary>
    Private strUserName As String
    Private strFunctionCode As String
    Private strAgentCode As String
    Private blnThem, blnSua, blnXoa As Boolean
    ''' <summary>
    ''' Table name handed to clsNS_BCCongViec when Unpost loads and updates a single report.
    ''' </summary>
    Private Const TABLE_NAME As String = "tblNS_BCCongViec"

#Region " Common Methods "
    ''' <summary>
    ''' Fills the agent combo with CODE as value and NAME as text, limited to the agent list. It
    ''' loads the employee grid and keeps Print and Unpost off until a search finds rows.
    ''' </summary>
    Private Sub frmMainKTBaoCao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call clsCommon.subLoadComboData(Me.cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        Call LoadKTBCCongViec()
        Me.btnIn.Enabled = False
        Me.btnUnpost.Enabled = False
        ' The -1 column index addresses every column of the sheet, so users can sort fps1 by any
        ' header.
        Me.fps1.Sheets(0).Columns(-1).AllowAutoSort = True
    End Sub
    ''' <summary>
    ''' Loads fps1 with an empty condition. Errors are reported in a message box rather than raised
    ''' to the caller.
    ''' </summary>
    Private Sub LoadKTBCCongViec()
        Try
            Call LoadKTBCCongViecDK("")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub
    Private Sub LoadKTBCCongViecDK(ByVal strDieuKien As String)
        Try
            ' LoadData gets the extra condition and the agent list. ColWidth2 runs here as well,
            ' so fps2's columns are already sized before any search binds it.
            Me.fps1.DataSource = clsKTBCCongViec.LoadData(strDieuKien, strAgentCode)
            Call ColWidth1()
            Call ColWidth2()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub ColWidth1()
        Try
            Dim intDem As Integer
            With fps1_Sheet1
                ' Usable width is the grid width minus the row header and a 20-pixel margin. For
                ' example, a 340-wide grid with a 20-wide row header gives 300, and the three
                ' columns then get 60, 70 and 170, their shares of 300 units.
                intDem = CSng(Me.fps1.Width - .RowHeader.Columns(0).Width - 20)
                .Columns(0).Width = intDem / 300 * 60
                .Columns(1).Width = intDem / 300 * 70
                .Columns(2).Width = intDem / 300 * 170
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("ColWidth:: " & ex.Message)
        End Try
    End Sub

    Private Sub ColWidth2()
        Try
            Dim intDem As Integer
            With fps2_Sheet1
                intDem = CSng(Me.fps2.Width - .RowHeader.Columns(0).Width - 20)
                ' The five visible columns share 200 units (20+35+90+20+35). With 400 usable
                ' pixels they become 40, 70, 180, 40 and 70.
                .Columns(0).Width = intDem / 200 * 20
                .Columns(1).Width = intDem / 200 * 35
                .Columns(2).Width = intDem / 200 * 90
                .Columns(3).Width = intDem / 200 * 20
                .Columns(4).Width = intDem / 200 * 35
                ' Columns 5 to 8 are the two recipient codes, Status_Post and t.ID. They are
                ' hidden with zero width but stay readable, and column 8 is what Unpost and the
                ' selection handler parse.
                .Columns(5).Width = CSng(0)
                .Columns(6).Width = CSng(0)
                .Columns(7).Width = CSng(0)
                .Columns(8).Width = CSng(0)
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("ColWidth:: " & ex.Message)
        End Try
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim ds As DataSet
        Dim i As Integer
        Dim db As clsDAL
        Dim strDanhSachNV As String
        Dim strNoiDung As String = ""
        Try
            Dim strSql As String
            strSql = "SELECT NgayLap,p.TenNhanVien,CongViec,ThoiGianTH,KetQua,NguoNhan1,NguoiNhan2,Status_Post,t.ID" & _
                    " FROM tblNS_NhanVien AS p INNER JOIN tblNS_BCCongViec AS t " & _
                    " ON p.MaNhanVien = t.NguoiLap where 1 = 1 "
            ' An empty agent selection adds no agent filter.
            If Me.cboDaiLy.SelectedValue <> "" Then
                strSql &= " AND AgentCode = N'" & SqlText(Me.cboDaiLy.SelectedValue) & "' "
            End If
            ' Both bounds are formatted dd/MM/yyyy and read back with style 103, the dd/mm/yyyy
            ' format, as is NgayLap. The comparison therefore does not depend on the server's
            ' language or date settings.
            strSql &= " and (convert(datetime,NgayLap,103) between convert(datetime,'" & Format(Me.dtTuNgay.Value, "dd/MM/yyyy") & "',103)" & _
                                " and convert(datetime,'" & Format(Me.dtDenNgay.Value, "dd/MM/yyyy") & "',103))"
            ' The false seed lets every ticked employee be joined with OR. Ticking A and B gives
            ' "(1 <> 1 or NguoiLap =N'A' or NguoiLap =N'B')". If nothing is ticked the seed stays
            ' unchanged, no employee filter is added, and all authors match.
            strDanhSachNV = "1 <> 1"
            For i = 0 To Me.fps1_Sheet1.RowCount - 1
                ' Column 0 of fps1 is the tick box and column 1 holds the author code that is
                ' compared with NguoiLap.
                If Me.fps1_Sheet1.GetValue(i, 0) = True Then
                    strDanhSachNV = strDanhSachNV & " or NguoiLap =N'" & SqlText(Me.fps1_Sheet1.GetValue(i, 1)) & "'"
                End If
            Next
            If strDanhSachNV <> "1 <> 1" Then strSql &= " and (" & strDanhSachNV & ")"
            ' The report matches if the current user is either the first or the second recipient.
            ' GetMaNhanVien queries the database once for each of these two lines and returns ""
            ' for an unknown user.
            strSql &= " and (NguoNhan1 = N'" & SqlText(Me.GetMaNhanVien(Me.strUserName)) & "'"
            strSql &= " or NguoiNhan2 = N'" & SqlText(Me.GetMaNhanVien(Me.strUserName)) & "')"
            ' Only posted reports (01) are listed. Unpost sets 00, which is why an unposted row
            ' drops out of the next query.
            strSql &= " and Status_Post = 01 "
            strSql &= " order by NguoiLap,NgayLap "
            ds = New DataSet
            db = New clsDAL("SQLSERVER")
            ds = db.fcnExecQuery(strSql, "tbl")
            Me.fps2.DataSource = ds
            Call ColWidth2()

            ' Selecting the whole sheet makes SelectionCount positive, which Unpost checks. Row 0
            ' becomes the active row whose text is shown below.
            Me.fps2_Sheet1.SetActiveCell(0, 0)
            Me.fps2_Sheet1.AddSelection(0, 0, Me.fps2_Sheet1.RowCount, Me.fps2_Sheet1.ColumnCount)
            Me.fps2.Sheets(0).Columns(-1).AllowAutoSort = True

            ' The same four-line layout that fps2_SelectionChanged builds, here for the first
            ' result row.
            strNoiDung = "--->1. Ngày báo cáo: " & Chr(9) & Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 0) & Chr(13) & Chr(10)
            strNoiDung = strNoiDung & "--->2. Thời gian: " & Chr(9) & Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 3) & Chr(13) & Chr(10)
            strNoiDung = strNoiDung & "--->3. Công việc: " & Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 2) & Chr(13) & Chr(10)
            strNoiDung = strNoiDung & "--->4. Kết quả: " & Chr(9) & Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 4)
            Me.txtNoiDungCongViec.Text = strNoiDung

            If ds.Tables(0).Rows.Count > 0 Then
                Me.btnIn.Enabled = True
                Me.btnUnpost.Enabled = True
            Else
                Me.btnIn.Enabled = False
                Me.btnUnpost.Enabled = False
            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        Finally
            ' Releases the references whether the query succeeded or not.
            ds = Nothing
            db = Nothing
        End Try

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnUnpost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnpost.Click
        Try
            ' Runs only when fps2 has a selection. The report changed is the active row, not every
            ' selected row.
            If Me.fps2_Sheet1.SelectionCount > 0 Then
                ' Column 8 is t.ID from the query and identifies the record to update.
                Dim id As Integer = CInt(Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 8))
                Dim objectDelete As New clsNS_BCCongViec(id, TABLE_NAME)
                ' Sets the status to 00 and saves it through Update. The re-query below then
                ' leaves the row out, because it still requires Status_Post 01.
                objectDelete.Status_Post = "00"
                objectDelete.Update(Nothing, "")

                Dim i As Integer
                Dim ds As DataSet
                Dim db As clsDAL
                Dim strSql As String
                Dim strDanhSachNV As String
                ' This repeats btnFind's query text, so any change to the filters must be made in
                ' all three places that build it.
                Try
                    strSql = "SELECT NgayLap,p.TenNhanVien,CongViec,ThoiGianTH,KetQua,NguoNhan1,NguoiNhan2,Status_Post,t.ID" & _
                            " FROM tblNS_NhanVien AS p INNER JOIN tblNS_BCCongViec AS t " & _
                            " ON p.MaNhanVien = t.NguoiLap where 1 = 1 "
                    If Me.cboDaiLy.SelectedValue <> "" Then
                        strSql &= " AND AgentCode = N'" & SqlText(Me.cboDaiLy.SelectedValue) & "' "
                    End If

                    strSql &= " and (convert(datetime,NgayLap,103) between convert(datetime,'" & Format(Me.dtTuNgay.Value, "dd/MM/yyyy") & "',103)" & _
                                        " and convert(datetime,'" & Format(Me.dtDenNgay.Value, "dd/MM/yyyy") & "',103))"
                    strDanhSachNV = "1 <> 1"
                    For i = 0 To Me.fps1_Sheet1.RowCount - 1
                        If Me.fps1_Sheet1.GetValue(i, 0) = True Then
                            strDanhSachNV = strDanhSachNV & " or NguoiLap =N'" & SqlText(Me.fps1_Sheet1.GetValue(i, 1)) & "'"
                        End If
                    Next
                    If strDanhSachNV <> "1 <> 1" Then strSql &= " and (" & strDanhSachNV & ")"
                    strSql &= " and (NguoNhan1 = N'" & SqlText(Me.GetMaNhanVien(Me.strUserName)) & "'"
                    strSql &= " or NguoiNhan2 = N'" & SqlText(Me.GetMaNhanVien(Me.strUserName)) & "')"
                    strSql &= " and Status_Post = 01 "
                    strSql &= " order by NguoiLap,NgayLap "
                    ds = New DataSet
                    db = New clsDAL("SQLSERVER")
                    ds = db.fcnExecQuery(strSql, "tbl")
                    Me.fps2.DataSource = ds
                    Call ColWidth2()
                    ' After the refresh the grid is not reselected and no row text is rebuilt, so
                    ' the detail box is cleared and the buttons follow the new row count.
                    Me.txtNoiDungCongViec.Text = ""
                    Me.btnIn.Enabled = ds.Tables(0).Rows.Count > 0
                    Me.btnUnpost.Enabled = ds.Tables(0).Rows.Count > 0
                Catch ex As Exception
                    clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
                Finally
                    ds = Nothing
                    db = Nothing
                End Try

            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same search, binds it to the Crystal report and fills the header parameters from
    ''' the selected agent and the current user. It then shows the report modally.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim objfrmReportViewer As New frmReportViewer
        Dim rptReport As New rptKTBCCongViec
        Dim ds, dsInfor, dsNhanVien As New DataSet
        Dim pValues As ParameterValues = New ParameterValues
        Dim pDValue As ParameterDiscreteValue = New ParameterDiscreteValue
        Dim dbInfor As New clsDAL("SQLSERVER")
        Dim dsLogo As New DataSet
        Dim db As clsDAL
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim i As Integer
            Dim strSql As String
            Dim strDanhSachNV As String
            strSql = "SELECT NgayLap,p.TenNhanVien,CongViec,ThoiGianTH,KetQua,NguoNhan1,NguoiNhan2,Status_Post,t.ID" & _
                    " FROM tblNS_NhanVien AS p INNER JOIN tblNS_BCCongViec AS t " & _
                    " ON p.MaNhanVien = t.NguoiLap where 1 = 1 "
            If Me.cboDaiLy.SelectedValue <> "" Then
                strSql &= " AND AgentCode = N'" & SqlText(Me.cboDaiLy.SelectedValue) & "' "
            End If

            strSql &= " and (convert(datetime,NgayLap,103) between convert(datetime,'" & Format(Me.dtTuNgay.Value, "dd/MM/yyyy") & "',103)" & _
                                " and convert(datetime,'" & Format(Me.dtDenNgay.Value, "dd/MM/yyyy") & "',103))"
            strDanhSachNV = "1 <> 1"
            For i = 0 To Me.fps1_Sheet1.RowCount - 1
                If Me.fps1_Sheet1.GetValue(i, 0) = True Then
                    strDanhSachNV = strDanhSachNV & " or NguoiLap =N'" & SqlText(Me.fps1_Sheet1.GetValue(i, 1)) & "'"
                End If
            Next
            If strDanhSachNV <> "1 <> 1" Then strSql &= " and (" & strDanhSachNV & ")"
            strSql &= " and (NguoNhan1 = N'" & SqlText(Me.GetMaNhanVien(Me.strUserName)) & "'"
            strSql &= " or NguoiNhan2 = N'" & SqlText(Me.GetMaNhanVien(Me.strUserName)) & "')"
            strSql &= " and Status_Post = 01 "
            ' Unlike Find and Unpost, this orders by the employee's name instead of the NguoiLap
            ' code.
            strSql &= " order by p.TenNhanVien,NgayLap "
            ds = New DataSet
            db = New clsDAL("SQLSERVER")
            ds = db.fcnExecQuery(strSql, "tbl")

            ' Leaving here still runs the Finally block, so the viewer and report are disposed.
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Không có dữ liệu để in.", MsgBoxStyle.Information, "In ấn")
                Exit Sub
            End If

            rptReport.SetDataSource(ds.Tables(0))

            ' Uses the first row of the selected agent's record. Null ADDRESS, TEL, FAX, EMAIL and
            ' WEBSITE values are passed as "" so the parameters always receive a value.
            dsInfor = dbInfor.fcnExecQuery("Select * from tblRC_Agents Where Code='" & SqlText(Me.cboDaiLy.SelectedValue) & "'", "tbl")
            pDValue.Value = dsInfor.Tables(0).Rows(0).Item("NAME")
            pValues = New ParameterValues
            pValues.Add(pDValue)
            ' Each parameter name must match a field defined in rptKTBCCongViec. Every value gets
            ' a fresh discrete value and collection.
            rptReport.DataDefinition.ParameterFields.Item("TenDaiLy").ApplyCurrentValues(pValues)
            pDValue = New ParameterDiscreteValue
            pDValue.Value = IIf(IsDBNull(dsInfor.Tables(0).Rows(0).Item("ADDRESS")), "", dsInfor.Tables(0).Rows(0).Item("ADDRESS"))
            pValues = New ParameterValues
            pValues.Add(pDValue)
            rptReport.DataDefinition.ParameterFields.Item("DiaChi").ApplyCurrentValues(pValues)
            pDValue = New ParameterDiscreteValue
            pDValue.Value = IIf(IsDBNull(dsInfor.Tables(0).Rows(0).Item("TEL")), "", dsInfor.Tables(0).Rows(0).Item("TEL"))
            pValues = New ParameterValues
            pValues.Add(pDValue)
            rptReport.DataDefinition.ParameterFields.Item("Tel").ApplyCurrentValues(pValues)
            pDValue = New ParameterDiscreteValue
            pDValue.Value = IIf(IsDBNull(dsInfor.Tables(0).Rows(0).Item("FAX")), "", dsInfor.Tables(0).Rows(0).Item("FAX"))
            pValues = New ParameterValues
            pValues.Add(pDValue)
            rptReport.DataDefinition.ParameterFields.Item("Fax").ApplyCurrentValues(pValues)
            pDValue = New ParameterDiscreteValue
            pDValue.Value = IIf(IsDBNull(dsInfor.Tables(0).Rows(0).Item("EMAIL")), "", dsInfor.Tables(0).Rows(0).Item("EMAIL"))
            pValues = New ParameterValues
            pValues.Add(pDValue)
            rptReport.DataDefinition.ParameterFields.Item("Email").ApplyCurrentValues(pValues)
            pDValue = New ParameterDiscreteValue
            pDValue.Value = IIf(IsDBNull(dsInfor.Tables(0).Rows(0).Item("WEBSITE")), "", dsInfor.Tables(0).Rows(0).Item("WEBSITE"))
            pValues = New ParameterValues
            pValues.Add(pDValue)
            rptReport.DataDefinition.ParameterFields.Item("WebSite").ApplyCurrentValues(pValues)
            pDValue = New ParameterDiscreteValue

            ' The preparer shown on the report is the current user, looked up through their
            ' employee code.
            dsNhanVien = dbInfor.fcnExecQuery("Select TenNhanVien from tblNS_NhanVien Where MaNhanVien = N'" & SqlText(Me.GetMaNhanVien(Me.strUserName)) & "'", "tbl")
            pDValue.Value = IIf(IsDBNull(dsNhanVien.Tables(0).Rows(0).Item("TenNhanVien")), "", dsNhanVien.Tables(0).Rows(0).Item("TenNhanVien"))
            pValues = New ParameterValues
            pValues.Add(pDValue)
            rptReport.DataDefinition.ParameterFields.Item("TenNguoiLap").ApplyCurrentValues(pValues)
            pDValue = New ParameterDiscreteValue
            ' Fixed footer text for the report parameter named "c".
            pDValue.Value = ("© Copyright 2007-2008 Example Software Company, All rights reserved. Tel 555-0100").ToString
            pValues = New ParameterValues
            pValues.Add(pDValue)
            rptReport.DataDefinition.ParameterFields.Item("c").ApplyCurrentValues(pValues)

            ' The agent's logo column feeds the rptLogo.rpt subreport, and the page is set to A4
            ' before the viewer gets the report.
            dsLogo = dbInfor.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & SqlText(Me.cboDaiLy.SelectedValue) & "'", "tbl")
            rptReport.PrintOptions.PaperSize = PaperSize.PaperA4
            rptReport.OpenSubreport("rptLogo.rpt").SetDataSource(dsLogo.Tables(0))
            objfrmReportViewer.CrystalReportViewer1.ReportSource = rptReport
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' Blocks until the viewer closes; the report is then closed and disposed in Finally.
            objfrmReportViewer.ShowDialog()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("subIn:: " & ex.Message)
        Finally
            objfrmReportViewer.Dispose()
            objfrmReportViewer = Nothing
            rptReport.Close()
            rptReport.Dispose()
            rptReport = Nothing
            ds = Nothing
            db = Nothing
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the detail text whenever the selection in fps2 moves. Each label comes from the
    ''' active row and the lines are separated by CR LF; every label except the work line is
    ''' followed by a tab.
    ''' </summary>
    Private Sub fps2_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps2.SelectionChanged
        Dim id As Integer
        Dim strNoiDung As String = ""
        Try
            ' Parses column 8, the report ID, of the active row. A non-numeric value ends up in
            ' the Catch block.
            id = CInt(Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 8))
            strNoiDung = "--->1. Ngày báo cáo: " & Chr(9) & Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 0) & Chr(13) & Chr(10)
            strNoiDung = strNoiDung & "--->2. Thời gian: " & Chr(9) & Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 3) & Chr(13) & Chr(10)
            strNoiDung = strNoiDung & "--->3. Công việc: " & Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 2) & Chr(13) & Chr(10)
            strNoiDung = strNoiDung & "--->4. Kết quả: " & Chr(9) & Me.fps2_Sheet1.GetText(Me.fps2_Sheet1.ActiveRowIndex, 4)
            Me.txtNoiDungCongViec.Text = strNoiDung
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the employee code for a login name in tblHT_NguoiDung. It returns "" when no row
    ''' matches, when the code is null, or on error, and errors are reported through
    ''' clsCommon.uError.
    ''' </summary>
    Private Function GetMaNhanVien(ByVal strUserName As String) As String
        Dim db As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSql As String
            strSql = "SELECT MaNhanVien FROM tblHT_NguoiDung where TEN='" & SqlText(strUserName) & "'"
            ds = db.fcnExecQuery(strSql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' IIf evaluates both branches, which is harmless here because the row is already
                ' known to exist.
                Return IIf(IsDBNull(ds.Tables(0).Rows(0).Item(0)), "", ds.Tables(0).Rows(0).Item(0))
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
            Return ""
        Finally
            ds = Nothing
            db = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Turns Nothing into "" by concatenating with "" and doubles each single quote, so the value
    ''' can sit inside a quoted SQL literal. For example, O'Hara becomes O''Hara.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim strValue As String = CStr(value & "")
        Return strValue.Replace("'", "''")
    End Function

End Class
