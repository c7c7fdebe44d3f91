''' <summary>
''' Shows visa records for the agents this user may see, lets the user filter them, and opens an
''' add/edit dialog or deletes a row. The constructor stores the user, function code and agent list.
''' Load then reads the add/edit/delete rights, fills the agent combo and calls LoadVS. Search
''' builds SQL condition text that goes through LoadVSDK, while LoadVS reloads by the selected agent
''' and also handles the dialog's Save event so the grid refreshes after a save. Hidden column 4
''' holds the record id that edit and delete read.
''' </summary>
Public Class frmMainViSa
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' AgentCode is a parenthesised, quoted list that is placed straight after "IN" in SQL filters,
    ''' so it must keep that form, e.g. ('STA','ALS').
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEMO", Optional ByVal FunctionCode As String = "08.03.04", Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub
    Public Event Save()

#End Region
#Region "-----khai bao bien"
    Dim strUserName As String
    Dim strFunctionCode As String
    Dim strAgentCode As String 'code cho phan quyen cac agent
    Const TABLE_NAME As String = "tblTC_Visa"
    ''' <summary>
    ''' Rights flags are read once in Load and gate the edit, add and delete buttons together with
    ''' the row and selection checks.
    ''' </summary>
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean

#End Region

#Region "-----Load form"
    Private Sub LoadVS()

        Dim objTraCuu As clsTCViSa_BUS = New clsTCViSa_BUS
        Try
            ' Filters by the agent chosen in the combo, with quotes doubled, while strAgentCode
            ' limits rows to the allowed agents.
            fps.DataSource = clsTCViSa_BUS.LoadData(" AND Agent_Code ='" & Replace(CStr(cboTKDaily.SelectedValue), "'", "''") & "'", strAgentCode)
            fps_Sheet1.SetActiveCell(0, 0)
            ' Selecting the whole sheet makes SelectionCount greater than zero, so prcSetting can
            ' enable edit and delete when a row exists.
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            prcSetting()
            ColWidth()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadCVGui:: " & ex.Message)
        Finally
            objTraCuu = Nothing
        End Try

    End Sub
#Region "---Col width"
    Private Sub ColWidth()
        Try
            With fps_Sheet1
                ' Subtracts the row header and a 20 px margin. The shares 30/20/10/40 add up to
                ' 100, so an AvailWidth of 500 gives 150, 100, 50 and 200. Column 4 has zero width
                ' but is still read for the id.
                Dim AvailWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
                .Columns(0).Width = (AvailWidth / 100) * 30
                .Columns(1).Width = (AvailWidth / 100) * 20
                .Columns(2).Width = (AvailWidth / 100) * 10
                .Columns(3).Width = (AvailWidth / 100) * 40
                .Columns(4).Width = 0 'ma visa
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainTrinhDo.ColWidth:: " & ex.Message)
        End Try
    End Sub

#End Region
#Region "---set button enabled"
    Private Sub prcSetting()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' Holds the text of column 0 in the active row. Edit and delete are enabled only when
            ' this text is not empty and the user has the matching right.
            Dim intSoDong As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            If intSoDong <> "" Then
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
#End Region
    Private Sub LoadVSDK(ByVal strDieuKien As String)
        Try
            ' Unlike LoadVS, this does not reset the active cell or call prcSetting, so the button
            ' states stay as they were before the search.
            fps.DataSource = clsTCViSa_BUS.LoadData(strDieuKien, strAgentCode)
            ColWidth()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadCVGuiDK:: " & ex.Message)
        End Try
    End Sub
    Private Sub frmMainViSa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        ' Column index -1 applies sorting to all columns.
        fps.Sheets(0).Columns(-1).AllowAutoSort = True
        'ten muon hien khong phai ma
        clsCommon.subLoadComboData(cboTKDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        'Load data
        LoadVS()
        ' Sets the buttons again using only rights and row count, overriding what prcSetting set
        ' during LoadVS.
        btnSua.Enabled = blnSua And fps_Sheet1.RowCount > 0
        btnThem.Enabled = blnThem
        btnXoa.Enabled = blnXoa And fps_Sheet1.RowCount > 0

    End Sub
    'Thoát 
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' Passes id "0" where edit passes the selected record's id. The handler is attached
            ' before the modal ShowDialog so a Save reloads the grid, and it is removed before
            ' Dispose.
            Dim dlg As New frmThemSua(CStr(0), strUserName, strAgentCode)
            dlg.Text = "Thêm mới Visa"
            AddHandler dlg.Save, AddressOf LoadVS
            dlg.ShowDialog()
            RemoveHandler dlg.Save, AddressOf LoadVS
            dlg.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' Reads the hidden id in column 4. If the cell is empty, the Integer conversion throws
            ' and the Catch below reports it.
            Dim intId As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 4)
            Dim Dlg As New frmThemSua(CStr(intId), strUserName, strAgentCode)
            Dlg.Text = "Sửa thông tin Visa"
            AddHandler Dlg.Save, AddressOf LoadVS
            Dlg.ShowDialog()
            RemoveHandler Dlg.Save, AddressOf LoadVS
            Dlg.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim intId As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 4)
            Dim strMSTT As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            ' The confirmation shows the column 0 text. The grid is reloaded whether the delete
            ' succeeds or fails.
            If clsCommon.uQuestionYesNo("Bạn có muốn xoá trình độ [" & strMSTT & "] không?") = Windows.Forms.DialogResult.Yes Then
                Dim objtcvs As clsTC_Visa = New clsTC_Visa(intId, TABLE_NAME)
                If objtcvs.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                LoadVS()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub frmMainViSa_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Recomputes the column widths from the new grid width.
        ColWidth()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim strDieuKien As String = ""
            ' Each filled field adds an " AND ..." clause, and an empty condition string means no
            ' extra filter. For price, with From 100 and To 500 the clause is BETWEEN 100 AND 500.
            ' With only From numeric it becomes ">=". With only To numeric, no price clause is
            ' added.
            If cboTKDaily.SelectedValue <> "" Then
                strDieuKien += " AND Agent_Code = N'" & Replace(CStr(cboTKDaily.SelectedValue), "'", "''") & "' "
            End If
            If txtTKLoaiVisa.Text.Trim <> "" Then
                strDieuKien += " AND LOAI LIKE N'%" & Replace(txtTKLoaiVisa.Text, "'", "''") & "%' "
            End If
            If IsNumeric(txtGiaTu.Text.Trim) Then
                If IsNumeric(txtGiaDen.Text.Trim) Then
                    strDieuKien += " and convert(BIGINT,gia) between convert(bigint,'" & Replace(txtGiaTu.Text, "'", "''") & "') and convert(bigint,'" & Replace(txtGiaDen.Text, "'", "''") & "') "
                Else
                    strDieuKien += " and convert(BIGINT,gia) >= convert(bigint,'" & Replace(txtGiaTu.Text, "'", "''") & "') "
                End If
            End If
            'Tra cuu'
            LoadVSDK(strDieuKien)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        ' Routes through PerformClick, which does nothing while the button is disabled, so delete
        ' rights and row checks still apply.
        If e.KeyCode = Keys.Delete Then
            btnXoa.PerformClick()
        End If
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' Double-clicking opens edit through the button, so it has no effect when btnSua is
        ' disabled.
        btnSua.PerformClick()
    End Sub


#End Region


End Class
