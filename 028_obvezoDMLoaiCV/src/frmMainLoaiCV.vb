' Lists the records of the table named in TABLE_NAME in a FarPoint Spread grid, and opens dialogs
' to add, edit and find records or deletes the active one. On load it reads the user's add, edit
' and delete rights for the function code, sets the buttons from them, then fills the grid. Every
' reload goes through LoadLoaiCVDK, which calls prcSetting; prcSetting re-derives Edit and Delete
' from the active row and the stored rights. The add and edit dialogs raise Save, which refreshes
' the grid through LoadLoaiCV.
Option Explicit On 
Imports obvezo.DAL
Public Class frmMainLoaiCV
    Private strUserName As String
    Private strFunctionCode As String
    ''' <summary>
    ''' Set once in Load. prcSetting ANDs them with the row state, so a button the user has no right
    ''' to is never re-enabled by a selection change.
    ''' </summary>
    Private blnThem, blnSua, blnXoa As Boolean

#Region "Dim variable"
    'Mo ta man hinh
    Private Const TABLE_NAME As String = "tblDM_LoaiCV"
#End Region

#Region "Ham khoi tao"
    ''' <summary>
    ''' Called without arguments, the form checks rights for "ADMIN" on function "05.00" through
    ''' clsRight.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", _
            Optional ByVal FunctionCode As String = "05.00")
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub
#End Region

#Region "form control"
    Private Sub frmLoaiCV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)

        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa

        ' Runs after the buttons are set from the rights, so prcSetting can still turn Edit and
        ' Delete off when the active row has no name.
        LoadLoaiCV()
    End Sub

    Private Sub frmMainLoaiCV_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ColWidth()
    End Sub

    Private Sub frmMainLoaiCV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control = True And e.KeyCode = Keys.F Then
            btnFind.PerformClick()
        End If
    End Sub
#End Region

#Region "Menu control"
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' ID 0 opens frmThemSua for a new record, while btnSua passes the active row's ID from
            ' column 5.
            Dim mForm As New frmThemSua(0, strUserName)
            mForm.Text = "Thêm mới Loại công văn"
            ' The Save handler reloads the full grid while the modal dialog is still open. The
            ' dialog is disposed once ShowDialog returns.
            AddHandler mForm.Save, AddressOf LoadLoaiCV
            mForm.ShowDialog()
            mForm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 5 holds the record ID and is hidden because ColWidth sets its width to 0.
            ' Column 0 holds the name shown in the messages.
            Dim LoaiCVID As Integer = CType(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 5), Integer)
            Dim LoaiCVName As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            ' There are two separate dependency checks. If either returns True, the delete stops
            ' before the user is asked to confirm.
            If clsLoaiCV_BUS.fcnCheckXoa1(LoaiCVID) Then
                clsCommon.uMsgboxInfo("Tên loại công văn [" & LoaiCVName & "] có dữ liệu liên quan không thể xoá được!")
                Exit Sub
            End If
            If clsLoaiCV_BUS.fcnCheckXoa2(LoaiCVID) Then
                clsCommon.uMsgboxInfo("Tên loại công văn [" & LoaiCVName & "] có dữ liệu liên quan không thể xoá được!")
                Exit Sub
            End If
            If clsCommon.uQuestionYesNo("Bạn có muốn xoá loại công văn [" & LoaiCVName & "] không?") = DialogResult.Yes Then
                Dim mObj As New clsDM_LoaiCV(LoaiCVID, TABLE_NAME)
                If mObj.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    ' Reloads with an empty condition, so any filter applied through Find is
                    ' dropped after a delete.
                    LoadLoaiCVDK("")
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                ' Runs after a Yes answer whether or not the delete succeeded.
                prcSetting()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Goes through PerformClick, so the Delete key has no effect while btnXoa is disabled
            ' by rights or selection.
            btnXoa.PerformClick()
        End If
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim LoaiCVID As Integer = CType(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 5), Integer)
            Dim mForm As New frmThemSua(LoaiCVID, strUserName)
            AddHandler mForm.Save, AddressOf LoadLoaiCV
            mForm.Text = "Sửa thông tin loại công văn"
            mForm.ShowDialog()
            mForm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Tim kiem - Sort Data"
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Try
            Dim mForm As New frmFind
            mForm.ShowDialog()
            If mForm.DialogResult = DialogResult.OK Then
                ' Doubling single quotes keeps the text inside the N'...' literal. For example,
                ' a'b becomes TenLoaiCV LIKE N'%a''b%'.
                LoadLoaiCVDK("TenLoaiCV LIKE N'%" & mForm.txtTenLoaiCVTK.Text.Replace("'", "''") & "%'")
            End If
            mForm.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click :: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
    End Sub

    Private Sub ColWidth()
        Try
            With fps_Sheet1
                ' Usable width is the grid width minus the row header and 20 pixels. For a
                ' 620-wide grid with a 40-wide header, iWidth is 560: column 0 gets 5.6 × 41.5 =
                ' 232.4, and columns 1 to 4 get 84 each.
                Dim iWidth As Integer = CInt(fps.Width - .RowHeader.Columns(0).Width - 20)
                .Columns(0).Width = (iWidth / 100) * 41.5
                .Columns(1).Width = (iWidth / 100) * 15
                .Columns(2).Width = (iWidth / 100) * 15
                .Columns(3).Width = (iWidth / 100) * 15
                .Columns(4).Width = (iWidth / 100) * 15
                .Columns(5).Width = 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("ColWidth:: " & ex.Message)
        End Try
    End Sub

    Private Sub LoadLoaiCV()
        Try
            LoadLoaiCVDK("")
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim strTenDT As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim
            ' An empty name in column 0 of the active row, as on an empty grid, turns off both
            ' Edit and Delete whatever the rights.
            If strTenDT <> "" Then
                ' Edit needs at least one row, a selection and the edit right all at once. Delete
                ' below follows the same rule.
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                System.Windows.Forms.Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub LoadLoaiCVDK(ByVal strDieuKien As String)
        Try
            ' strDieuKien is the filter passed to LoadData. Callers pass "" for the unfiltered
            ' list or a LIKE clause built by btnFind.
            fps.DataSource = clsLoaiCV_BUS.LoadData(strDieuKien)
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' A double-click edits the active row only when btnSua is enabled, because PerformClick
        ' does nothing on a disabled button.
        btnSua.PerformClick()
    End Sub

    Private Sub cboTTSuDung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Reloads the grid with no filter.
            LoadLoaiCVDK("")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("cboTTSuDung_SelectedIndexChanged:: " & ex.Message)
        End Try
    End Sub
#End Region

End Class
