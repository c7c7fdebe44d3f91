''' <summary>
''' Lists rows of tblRC_Roe_7Days joined to their currency meaning in the fps grid, lets the user
''' narrow them with code, meaning, rate and date filters, and opens frmUpdate to add or edit a row
''' or deletes it through clsRC_Roe_7Days. Load reads three rights flags, fills the grid unfiltered,
''' enables buttons and sizes columns. The search button turns the filter boxes into a WHERE
''' fragment for LoadData. Enter in a filter box or a date change also runs that search, while
''' typing alone only moves the grid selection. Edit and delete depend on the hidden column 8
''' holding each row's ID.
''' </summary>
Public Class frmDM_Tygia
    Inherits System.Windows.Forms.Form

#Region "Declare"
    ''' <summary>
    ''' Set only by the constructor; the user name and function code feed the rights lookups, and
    ''' the user name is passed to frmUpdate.
    ''' </summary>
    Private strUserName, strFunctionCOde, strAgentCode As String
#End Region
    ''' <summary>
    ''' All False until Load fills them from clsRight, so prcSetting keeps the matching buttons
    ''' disabled if it runs earlier.
    ''' </summary>
    Dim blnThem, blnSua, blnXoa As Boolean
#Region "Form's Method"
    Public Sub New(Optional ByVal User As String = "USER01", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()
        InitializeComponent()
        strUserName = User
        strFunctionCOde = FunctionCode
        strAgentCode = AgentCode
    End Sub
#End Region

#Region "Private Method"
    ''' <summary>
    ''' strDK is appended straight after "WHERE 1 =1 ", so it must be empty or made of " AND ..."
    ''' clauses; an empty string returns every row. The SELECT order fixes grid columns: 0 code, 1
    ''' meaning, 2 rate, 3 from date, 8 ID.
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)
        Try
            Dim dst As New DataSet()
            Dim dal As New clsDAL("SQLSERVER")
            Dim strSQL As String
            strSQL = "SELECT tblRC_Roe_7Days.CURR_CODE,tblRC_Currencies.MEANING,tblRC_Roe_7Days.VNDRATE," & _
                     "tblRC_Roe_7Days.FROMDATE,tblRC_Roe_7Days.CREATED_USER,tblRC_Roe_7Days.CREATED_DATE," & _
                     "tblRC_Roe_7Days.LATEST_USER,tblRC_Roe_7Days.LATEST_DATE,tblRC_Roe_7Days.ID " & _
                     "FROM tblRC_Roe_7Days " & _
                     " INNER JOIN tblRC_Currencies ON tblRC_Roe_7Days.CURR_CODE = tblRC_Currencies.CODE " & _
                     "WHERE 1 =1 "
            strSQL &= strDK
            strSQL &= "ORDER BY tblRC_Roe_7Days.FROMDATE DESC ,tblRC_Currencies.MEANING DESC"
            ' On failure the catch only reports, and the grid keeps its previous data.
            dst = dal.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = dst
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.LoadData : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the search rather than a plain reload, so the current filters survive each save
    ''' raised by frmUpdate.
    ''' </summary>
    Private Sub tempsLoad()
        btnTimKiem_Click(Nothing, Nothing)
    End Sub
    Private Sub ColWidth()
        Try
            ' The eight multipliers sum to 18, so columns 0 to 7 share intWidth exactly; with
            ' intWidth 360 each share is 20, giving 30, 50, 40, 40, 60, 40, 60, 40.
            Dim intWidth As Integer = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            fps_Sheet1.Columns(0).Width = intWidth / 18 * 1.5
            fps_Sheet1.Columns(1).Width = intWidth / 18 * 2.5
            fps_Sheet1.Columns(2).Width = intWidth / 18 * 2
            fps_Sheet1.Columns(3).Width = intWidth / 18 * 2
            fps_Sheet1.Columns(4).Width = intWidth / 18 * 3
            fps_Sheet1.Columns(5).Width = intWidth / 18 * 2
            fps_Sheet1.Columns(6).Width = intWidth / 18 * 3
            fps_Sheet1.Columns(7).Width = intWidth / 18 * 2
            ' Zero width hides the ID column while keeping it readable for edit and delete.
            fps_Sheet1.Columns(8).Width = 0

            ' Filter controls are sized to sit above the grid columns they filter.
            Label1.Width = fps_Sheet1.RowHeader.Columns(0).Width - 2
            txtMaTien.Width = fps_Sheet1.Columns(0).Width
            txtTenTien.Width = fps_Sheet1.Columns(1).Width
            txtTyGia.Width = fps_Sheet1.Columns(2).Width
            dtNgay.Width = fps_Sheet1.Columns(3).Width + 2
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.ColWidth : " & ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Try
            btnThem.Enabled = blnThem

            ' An empty or missing code in the active row disables edit and delete regardless of
            ' rights.
            Dim strID As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            If strID <> "" Then
                ' And does not short-circuit, so all three conditions are evaluated every time.
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
            Else
                btnXoa.Enabled = False
                btnSua.Enabled = False
            End If


        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.prcSetting : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Incremental search over one column chosen by the focused filter box, from the first row to
    ''' the last; other focused controls run no search.
    ''' </summary>
    Private Sub subFind()
        Try
            Dim intCol, intRow As Integer
            intCol = -1 : intRow = -1
            Select Case Me.ActiveControl.Name
                Case "txtMaTien"
                    fps.Search(0, txtMaTien.Text, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, intCol, intRow)
                Case "txtTenTien"
                    fps.Search(0, txtTenTien.Text, False, False, True, False, 0, 1, fps_Sheet1.RowCount - 1, 1, intCol, intRow)
                Case "txtTyGia"
                    fps.Search(0, txtTyGia.Text, False, False, True, False, 0, 2, fps_Sheet1.RowCount - 1, 2, intCol, intRow)
            End Select
            ' A result of -1 means no match and leaves the selection as it was; a match is
            ' activated in column 0 and scrolled into view.
            If intCol >= 0 Then
                With fps_Sheet1
                    .SetActiveCell(intCol, 0)
                    .AddSelection(intCol, 0, 1, 1)
                    fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                End With
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub
#End Region

#Region "Event"
    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmDM_TienTe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are read once per load and cached in the flags for prcSetting.
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCOde)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCOde)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCOde)

            ' Index -1 addresses every column, enabling header sort on all of them.
            Me.fps_Sheet1.Columns(-1).AllowAutoSort = True
            ' Starts unchecked so the date condition is left out of the first searches.
            dtNgay.Checked = False

            Call LoadData("")
            Call prcSetting()
            Call ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.frmDM_Tygia_load : " & ex.Message)
        End Try
    End Sub

    Private Sub frmDM_TienTe_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Call ColWidth()
    End Sub

    Private Sub btnThem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' -1 is passed as the ID for a new record; the boxes are cleared before showing.
            Dim frm As New frmUpdate(-1, strUserName)
            frm.txtMaTien.Text = ""
            frm.txtTenTien.Text = ""
            frm.txtTygia.Text = ""
            frm.Text = "Thêm mới tỷ giá"
            ' Each save event in the dialog refreshes the list while the dialog stays open.
            AddHandler frm.save, AddressOf tempsLoad
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.btnThem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Call prcSetting()
    End Sub

    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' Reads the ID from hidden column 8 of the active row.
            Dim intID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 8)

            Dim frm As New frmUpdate(intID, strUserName)
            ' Only the meaning is prefilled here; the list refreshes once, after the dialog
            ' closes.
            frm.txtTenTien.Text = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)

            frm.Text = "Sửa thông tin tỷ giá"
            frm.ShowDialog()
            frm.Dispose()

            btnTimKiem.PerformClick()
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.btnSua_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim strTitle As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa tỷ giá của loại tiền " & strTitle & " đi hay không ") = DialogResult.Yes Then
                Dim intID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 8)
                Dim ClsTyGia As New clsRC_Roe_7Days(intID, "tblRC_Roe_7Days")
                ' After a successful delete the grid reloads without filters, even if the filter
                ' boxes still hold text.
                If ClsTyGia.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xóa dữ liệu thành công")
                    Call LoadData("")
                    Call prcSetting()
                Else
                    clsCommon.uMsgboxInfo("Xóa dữ liệu không thành công")
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.btnXoa_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnTimKiem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Dim strDK As String = ""
            If txtMaTien.Text.Trim <> "" Then
                ' Single quotes are doubled so O'B becomes 'O''B' inside the literal; the N prefix
                ' keeps Unicode text.
                strDK &= " AND tblRC_Roe_7Days.CURR_CODE LIKE N'%" & txtMaTien.Text.Trim.Replace("'", "''") & "%'"
            End If
            If Me.txtTenTien.Text.Trim <> "" Then
                strDK &= " AND tblRC_Currencies.MEANING LIKE N'%" & txtTenTien.Text.Trim.Replace("'", "''") & "%'"
            End If
            If Me.txtTyGia.Text.Trim <> "" Then
                ' LIKE matches against the rate's text form, so "2" finds any rate containing that
                ' digit.
                strDK &= " AND tblRC_Roe_7Days.VNDRATE LIKE '%" & txtTyGia.Text.Trim.Replace("'", "''") & "%'"
            End If
            If dtNgay.Checked Then
                ' Style 103 reads dd/mm/yyyy on the SQL Server side, matching the format string,
                ' so both sides compare as whole dates.
                strDK &= " AND convert(datetime,tblRC_Roe_7Days.FROMDATE,103) = convert(datetime,'" & Format(dtNgay.Value.Date, "dd/MM/yyyy") & "',103) "
            End If
            LoadData(strDK)
        Catch ex As Exception
            clsCommon.uError("MainDMTygia.btnTimKiem_Click : " & ex.Message)
        End Try
    End Sub
    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        Try
            ' PerformClick does nothing while btnSua is disabled, so double-click only edits when
            ' rights and selection allow it.
            btnSua.PerformClick()
        Catch ex As Exception
            clsCommon.uError("frmUpdate.fps_CellDoubleClick : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' No Handles clause, so this runs only where it is wired up elsewhere.
    ''' </summary>
    Private Sub txtTimKiem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnTimKiem.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Enter runs the full database query, unlike TextChanged, which only searches rows already
    ''' loaded.
    ''' </summary>
    Private Sub txtMaTien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenTien.KeyDown, _
    txtTyGia.KeyDown, txtMaTien.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                btnTimKiem.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uError(" txtMaTien_KeyDown : " & ex.Message)
        End Try
    End Sub
    Private Sub txtMaTien_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaTien.TextChanged, txtTenTien.TextChanged, txtTyGia.TextChanged
        Try
            Call subFind()
        Catch ex As Exception
            clsCommon.uError(" txtMaTien_TextChanged : " & ex.Message)
        End Try
    End Sub
    Private Sub dtNgay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtNgay.ValueChanged
        Try
            ' Every date change reruns the query with all current filters.
            btnTimKiem.PerformClick()
        Catch ex As Exception
            clsCommon.uError(" dtNgay_TextChanged : " & ex.Message)
        End Try
    End Sub
#End Region

End Class
