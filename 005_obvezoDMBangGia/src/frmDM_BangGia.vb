' Manages price tables per agent in a master-detail screen. The header grid fpsCha lists
' tblTC_BangGia rows for the agent chosen in cboTKDaiLy. Selecting a header row fills the
' right-hand text boxes through clsTC_BangGia and fills the detail grid fpsCon from
' tblTC_BangGiaChiTiet by HEADER_ID. Every filter is a SQL fragment starting with " AND ",
' appended after "WHERE 1 = 1". Permission flags read at load are combined by prcSetting with the
' current selection to enable the buttons. The add, edit and delete actions open dialogs or delete
' records, then reload the grids.
Imports FarPoint.Win.Spread

Partial Public Class frmDM_BangGia

    ''' <summary>
    ''' AgentCode is not a single code but a parenthesised, quoted list, because the load handler
    ''' appends it directly after "CODE in". Both it and FunctionCode are also passed on to the
    ''' permission checks and the header dialog.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", _
                   Optional ByVal FunctionCode As String = "08.04", _
                   Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' These are kept in fields because they are only used later, by the Load handler and the
        ' add/edit dialogs, not here.
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim strUserName As String
    Dim strAgentCode As String
    Dim strFunctionCode As String
    ''' <summary>
    ''' bThem, bSua and bxoa hold the add, edit and delete rights from clsRight. They stay False
    ''' until Load runs, so prcSetting keeps every button disabled before then.
    ''' </summary>
    Private bThem As Boolean
    Private bSua As Boolean
    Private bxoa As Boolean
    ''' <summary>
    ''' This stays False while Load fills the agent combo, so SelectedIndexChanged raised during
    ''' that fill does not start a search before the first LoadData. Load sets it True as its last
    ''' step.
    ''' </summary>
    Dim bload As Boolean = False

#Region "Function"
    ''' <summary>
    ''' Điều chỉnh chiều cao cột
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ColHeight()
        Try
            ' The bottom group's height, above or below 300, stands in for the current layout, and
            ' each call flips it. With Me.Height 630, (630-30)/100*80 = 480 (bottom) and 20% = 120
            ' (top), with the search panel shown. The next call gives 180 and 420 and hides
            ' pnlTKCon.
            If grbRightBottom.Height > 300 Then
                grbRightBottom.Height = (Me.Height - 30) / 100 * 30
                grbRightTop.Height = (Me.Height - 30) / 100 * 70
                pnlTKCon.Height = 0
            Else
                grbRightBottom.Height = (Me.Height - 30) / 100 * 80
                grbRightTop.Height = (Me.Height - 30) / 100 * 20
                pnlTKCon.Height = 55
            End If
        Catch ex As Exception
            clsCommon.uError("ColHeight : " & ex.Message)
        End Try
    End Sub
    Private Sub prcSetting()
        Try
            btnThem.Enabled = bThem
            ' Editing or deleting a header needs the right, at least one row, a selection, and a
            ' non-empty code in column 0 of the active row. Adding a detail row depends on the
            ' header grid, because the new row needs its HEADER_ID.
            btnSua.Enabled = bSua And fpsCha_Sheet1.RowCount > 0 And fpsCha_Sheet1.SelectionCount > 0 And fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 0) <> ""
            btnXoa.Enabled = bxoa And fpsCha_Sheet1.RowCount > 0 And fpsCha_Sheet1.SelectionCount > 0 And fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 0) <> ""

            btnThemCon.Enabled = bThem And fpsCha_Sheet1.RowCount > 0 And fpsCha_Sheet1.SelectionCount > 0 And fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 0) <> ""
            ' Editing and deleting a detail row check the detail grid instead, since they act on
            ' the active fpsCon row.
            btnSuaCon.Enabled = bSua And fpsCon_Sheet1.RowCount > 0 And fpsCon_Sheet1.SelectionCount > 0 And fpsCon_Sheet1.GetValue(fpsCon_Sheet1.ActiveRowIndex, 0) <> ""
            btnXoaCon.Enabled = bxoa And fpsCon_Sheet1.RowCount > 0 And fpsCon_Sheet1.SelectionCount > 0 And fpsCon_Sheet1.GetValue(fpsCon_Sheet1.ActiveRowIndex, 0) <> ""
        Catch ex As Exception
            clsCommon.uError("DM_BangGia.prcSetting : " & ex.Message)
        End Try
    End Sub
    Private Sub LoadDataCon(ByVal strDK As String)
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            ' The column order is relied on elsewhere. ColWidth hides columns 9 (HEADER_ID) and 10
            ' (ID), and the detail edit and delete handlers read the row ID from column 10.
            Dim strSQL As String = "SELECT ROUTE_CODE,ROUTE,RT,FAREBASIC,FARE,FARE_CLASS,OAL,A,GHICHU,HEADER_ID,ID FROM tblTC_BangGiaChiTiet WHERE 1 = 1 "
            strSQL &= strDK
            strSQL &= " ORDER BY ROUTE_CODE "
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            fpsCon.DataSource = ds
            ColWidth()
            ' Called here so that the detail buttons follow the new row count, for example they
            ' are disabled when the filter returns nothing.
            prcSetting()
        Catch ex As Exception
            clsCommon.uError("DM_BangGia.LoadDataCon : " & ex.Message)
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills the four read-only detail fields of the right panel from the header record with the
    ''' given ID. Any failure is reported through uError and leaves the fields as they were.
    ''' </summary>
    Private Sub LoadDataToRight(ByVal id As Integer)
        Dim clsBangGia As clsTC_BangGia
        Try
            clsBangGia = New clsTC_BangGia(id, "tblTC_BangGia")
            txtMaSoKiemSoat.Text = clsBangGia.MASOKIEMSOAT
            txtLoaiTien.Text = clsBangGia.LOAITIEN
            txtHoaHong.Text = clsBangGia.HOAHONG
            txtDKKhac.Text = clsBangGia.DIEUKIENKHAC

            clsBangGia = Nothing
        Catch ex As Exception
            clsCommon.uError("DM_BangGia.LoadDataToRight : " & ex.Message)
        Finally
            clsBangGia = Nothing
        End Try
    End Sub
    Private Sub LoadData(ByVal strDK As String)
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            ' The data source is cleared first, so the grid is already empty if the query throws.
            fpsCha.DataSource = Nothing
            ' ID is column 3 and is hidden by ColWidth. Every handler reads the selected header's
            ' key from column 3 of the active row.
            Dim strSQL As String = "SELECT MABIEUGIA,TuNgay,DenNGay,ID FROM tblTC_BangGia WHERE 1 = 1 "
            strSQL &= strDK
            strSQL &= " ORDER by ID"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            fpsCha.DataSource = ds
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("DM_BangGia.LoadData : " & ex.Message)
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Has no parameters so that it can handle frmThemSuaCha's save event. It reloads by agent
    ''' only, which drops any code or date filter the user had applied.
    ''' </summary>
    Private Sub TempsLoad()
        LoadData(" AND Agent_Code =N'" & cboTKDaiLy.SelectedValue & "'")
    End Sub

    ''' <summary>
    ''' Also has no parameters, to handle frmThemSuaCon's saveCon event and for reuse after a detail
    ''' edit or delete. It reloads the details of the header row that is currently active.
    ''' </summary>
    Private Sub TempsLoadCon()
        LoadDataCon(" AND HEADER_ID =" & fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3))
    End Sub
    Private Sub ColWidth()
        Try
            ' The width left after the row header and a 20-pixel margin is split evenly over the
            ' three visible header columns, and ID gets width 0.
            Dim w As Integer = fpsCha.Width - fpsCha_Sheet1.RowHeader.Columns(0).Width - 20
            fpsCha_Sheet1.Columns(0).Width = w / 3
            fpsCha_Sheet1.Columns(1).Width = w / 3
            fpsCha_Sheet1.Columns(2).Width = w / 3
            fpsCha_Sheet1.Columns(3).Width = 0

            ' The nine visible detail columns share the width in weights 2,3,1,2,2,1,2,1,3, which
            ' add up to 17. With c = 850 one unit is 50, so ROUTE_CODE gets 100, ROUTE 150 and RT
            ' 50.
            Dim c As Integer = fpsCon.Width - fpsCon_Sheet1.RowHeader.Columns(0).Width - 20
            fpsCon_Sheet1.Columns(0).Width = c / 17 * 2
            fpsCon_Sheet1.Columns(1).Width = c / 17 * 3
            fpsCon_Sheet1.Columns(2).Width = c / 17 * 1
            fpsCon_Sheet1.Columns(3).Width = c / 17 * 2
            fpsCon_Sheet1.Columns(4).Width = c / 17 * 2
            fpsCon_Sheet1.Columns(5).Width = c / 17 * 1
            fpsCon_Sheet1.Columns(6).Width = c / 17 * 2
            fpsCon_Sheet1.Columns(7).Width = c / 17 * 1
            fpsCon_Sheet1.Columns(8).Width = c / 17 * 3
            fpsCon_Sheet1.Columns(9).Width = 0
            fpsCon_Sheet1.Columns(10).Width = 0
        Catch ex As Exception
            clsCommon.uError("DM_BangGia.ColWidth : " & ex.Message)
        End Try
    End Sub
#End Region

    Private Sub frmDM_BangGia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Starts in the mode where the search panel is shown (80/20 split, pnlTKCon at 55).
            ' This matches the else branch of ColHeight, so the first toggle hides the panel.
            grbRightBottom.Height = (Me.Height - 30) / 100 * 80
            grbRightTop.Height = (Me.Height - 30) / 100 * 20
            pnlTKCon.Height = 55

            ' Unchecked date pickers mean the search adds no date-range condition until the user
            ' ticks both.
            dtTuNgay.Checked = False
            dtDenNgay.Checked = False

            fpsCha_Sheet1.Columns(-1).AllowAutoSort = True
            fpsCon_Sheet1.Columns(-1).AllowAutoSort = True


            ' The combo must be filled before LoadData, because the first header query filters on
            ' its SelectedValue.
            clsCommon.subLoadComboData(cboTKDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE in " & strAgentCode)

            LoadData(" AND Agent_Code =N'" & cboTKDaiLy.SelectedValue & "'")

            ' The rights are read before prcSetting so that the initial button states use them.
            ' bload is set last, to release the combo handler.
            bThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            bSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            bxoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            prcSetting()
            bload = True
        Catch ex As Exception
            clsCommon.uError("DM_BangGia_Load : " & ex.Message)
        End Try

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmDM_BangGia_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            ColWidth()
            ' Toggling twice returns to the current mode but recomputes both heights from the new
            ' form height. This holds as long as the 80% height stays above 300 pixels.
            ColHeight()
            ColHeight()
        Catch ex As Exception
            clsCommon.uError("DM_BangGia_SizeChanged : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to the check box's Click event, so each click flips the layout through ColHeight.
    ''' </summary>
    Private Sub chkAnHien_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAnHien.Click
        Try
            ColHeight()
        Catch ex As Exception
            clsCommon.uError("chkAnHien_CheckedChanged : " & ex.Message)
        End Try
    End Sub

    Private Sub cboTKDaiLy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTKDaiLy.SelectedIndexChanged
        ' Changing the agent reruns the full header search, keeping the code filter text. It is
        ' skipped until Load has finished.
        If bload Then btnTimkiem.PerformClick()
    End Sub

    Private Sub fpsCha_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsCha.SelectionChanged
        Try
            ' Column 3 holds the hidden header ID. A non-numeric or empty cell makes CInt throw,
            ' and the error is reported through uError.
            Dim ID As Integer = CInt(fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3))
            LoadDataToRight(ID)

            LoadDataCon(" AND HEADER_ID = " & CStr(ID))
            prcSetting()
        Catch ex As Exception
            clsCommon.uError("fpsCha_SelectionChanged : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes -1 as the ID for a new record. The grid is refreshed only through the dialog's save
    ''' event wired to TempsLoad, not after ShowDialog returns.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Dim frm As New frmThemSuaCha(-1, strAgentCode)
            frm.Text = "Thêm mới thông tin bảng giá"
            AddHandler frm.save, AddressOf TempsLoad
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uError("btnThem_Click : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' No save event is wired here. The header search is rerun after the dialog closes, whether or
    ''' not anything was saved, so the current filters are kept.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim id As Integer = CInt(fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3))
            Dim frmSua As New frmThemSuaCha(id, strAgentCode)
            frmSua.Text = "Sửa thông tin bảng giá"
            frmSua.ShowDialog()
            frmSua.Dispose()
            btnTimkiem.PerformClick()
            prcSetting()
            If fpsCha_Sheet1.RowCount = 0 Then Exit Sub
        Catch ex As Exception
            clsCommon.uError("btnThem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            ' The ID from hidden column 3 identifies the record, and the code in column 0 is only
            ' shown in the confirmation text.
            Dim id As Integer = CInt(fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3))
            Dim ma As String = CStr(fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 0))

            If clsCommon.uQuestionYesNo("Bạn có muốn xóa bảng giá mang mã số " & ma & " đi không") = DialogResult.Yes Then

                Dim clsBG As New clsTC_BangGia(id, "tblTC_BangGia")

                ' Xóa ở bảng chi tiết
                Dim strSQL As String
                ' This deletes every detail row of the header, and it runs only after the header
                ' record itself has been deleted.
                strSQL = "DELETE FROM tblTC_BangGiaChiTiet WHERE HEADER_ID =" & CStr(id)

                ' AndAlso skips the detail delete when the header delete returns False.
                ' Success is reported only when both return True.
                If clsBG.Delete(Nothing, "") AndAlso clsDAL.fcnExecNonQuery(strSQL) Then
                    clsCommon.uMsgboxInfo("Xóa dữ liệu thành công")

                    ' Rerunning the search refreshes both grids and the right panel. If the
                    ' deleted row was the last match, the panel is cleared.
                    btnTimkiem.PerformClick()
                    prcSetting()
                Else
                    clsCommon.uMsgboxInfo("Xóa dữ liệu không thành công")
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("btnXoa_Click : " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try

    End Sub

    Private Sub fpsCon_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fpsCon.SelectionChanged
        Try
            prcSetting()
        Catch ex As Exception
            clsCommon.uError("fpsCon_SelectionChanged : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the header filter from the agent, an optional partial match on MABIEUGIA with single
    ''' quotes doubled, and an optional date range. It then reloads and syncs the right panel and
    ''' the detail grid.
    ''' </summary>
    Private Sub btnTimkiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimkiem.Click
        Try
            Dim strDK As String
            Dim strDK1 As String
            Dim strDK2 As String
            strDK = " AND Agent_Code =N'" & cboTKDaiLy.SelectedValue & "'"
            If txtTKMa.Text.Trim <> "" Then
                strDK &= " AND MABIEUGIA LIKE N'%" & txtTKMa.Text.Trim.Replace("'", "''") & "%'"
            End If
            ' A date range is applied only when both pickers are checked. With only one checked,
            ' no date condition is added.
            If dtDenNgay.Checked And dtTuNgay.Checked Then
                If dtTuNgay.Value.Date > dtDenNgay.Value.Date Then
                    clsCommon.uMsgboxInfo(" Bạn phải chọn ngày kết thúc sau ngày bắt đầu")
                    ' For an inverted range, the end date is unchecked and the handler exits
                    ' before LoadData, so the grids keep their previous contents.
                    dtDenNgay.Checked = False
                    dtDenNgay.Focus()
                    Exit Sub
                Else
                    ' The dates are formatted as dd/MM/yyyy to match SQL Server's convert style
                    ' 103.
                    strDK1 = Format(dtTuNgay.Value.Date, "dd/MM/yyyy")
                    strDK2 = Format(dtDenNgay.Value.Date, "dd/MM/yyyy")
                    ' The condition keeps a table whose TUNGAY..DENNGAY period overlaps the
                    ' searched range. It matches if the start lies inside the period, if the end
                    ' lies inside it, or if the range covers the whole period. Searching
                    ' 01/03-31/03 matches 15/02-10/03 through the first test.
                    strDK &= " AND ((convert(datetime,'" & strDK1 & "',103) >= convert(datetime,TUNGAY,103) AND " & _
                                    " convert(datetime,'" & strDK1 & "',103) <= convert(datetime,DENNGAY,103)) OR ( " & _
                                    "convert(datetime,'" & strDK2 & "',103) >= convert(datetime,TUNGAY,103) AND " & _
                                    " convert(datetime,'" & strDK2 & "',103) <= convert(datetime,DENNGAY,103)) OR ( " & _
                                    "convert(datetime,'" & strDK1 & "',103) <= convert(datetime,TUNGAY,103) AND " & _
                                    " convert(datetime,'" & strDK2 & "',103) >= convert(datetime,DENNGAY,103)))"
                End If
            End If
            LoadData(strDK)

            'Load Data vào mội dung bên phải
            If fpsCha_Sheet1.RowCount > 0 And fpsCha_Sheet1.SelectionCount > 0 And _
               fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 0) <> "" Then
                LoadDataToRight(CInt(fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3)))
                LoadDataCon(" AND HEADER_ID = " & fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3))
            Else
                txtMaSoKiemSoat.Text = ""
                txtLoaiTien.Text = ""
                txtHoaHong.Text = ""
                txtDKKhac.Text = ""
                fpsCon_Sheet1.RowCount = 0
            End If
            ' Only the start date is unchecked after each search, which turns the date filter off
            ' for the next search until it is ticked again.
            dtTuNgay.Checked = False
        Catch ex As Exception
            clsCommon.uError("btnTimkiem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnThemCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThemCon.Click
        Try
            ' -1 marks a new detail row. The header ID and the agent code are passed so that the
            ' dialog can attach the row, and its saveCon event reloads the detail grid.
            Dim frm As New frmThemSuaCon(-1, CInt(fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3)), cboTKDaiLy.SelectedValue)
            frm.Text = "Thêm mới thông tin bảng giá chi tiết "
            AddHandler frm.saveCon, AddressOf TempsLoadCon
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            clsCommon.uError("btnThemCon_Click : " & ex.Message)
        End Try

    End Sub

    Private Sub txtTKMa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTKMa.KeyDown
        If e.KeyCode = Keys.Enter Then btnTimkiem.PerformClick()
    End Sub

    Private Sub btnSuaCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuaCon.Click
        Try
            ' Reads the detail ID from hidden column 10 and the header ID from column 3. The
            ' detail grid is reloaded after the dialog closes, whether or not anything was saved.
            Dim frm As New frmThemSuaCon(CInt(fpsCon_Sheet1.GetValue(fpsCon_Sheet1.ActiveRowIndex, 10)), CInt(fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3)), cboTKDaiLy.SelectedValue)
            frm.Text = "Sửa thông tin bảng giá chi tiết"
            frm.ShowDialog()
            frm.Dispose()
            TempsLoadCon()
        Catch ex As Exception
            clsCommon.uError("btnSuaCon_Click : " & ex.Message)
        End Try

    End Sub

    Private Sub btnXoaCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoaCon.Click
        Try
            ' Column 1 of the detail grid is the route, which is shown in the confirmation.
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa bảng giá chi tiết cho hành trình " & fpsCon_Sheet1.GetValue(fpsCon_Sheet1.ActiveRowIndex, 1) & " đi không") = DialogResult.Yes Then
                Dim clsCon As New clsTC_BangGiaChiTiet(CInt(fpsCon_Sheet1.GetValue(fpsCon_Sheet1.ActiveRowIndex, 10)), "tblTC_BangGiaChiTiet")
                If clsCon.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xóa thành công")
                Else : clsCommon.uMsgboxInfo("Xóa không thành công")
                End If
                clsCon = Nothing
                ' Reloads the details whether the delete succeeded or not, so the grid matches the
                ' database either way.
                TempsLoadCon()
            End If
        Catch ex As Exception
            clsCommon.uError("btnXoaCon_Click : " & ex.Message)
        End Try

    End Sub

    Private Sub fpsCon_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpsCon.CellDoubleClick
        ' Double-clicking a detail cell goes through the edit button, so both ways of editing
        ' share one code path.
        btnSuaCon.PerformClick()
    End Sub

    Private Sub btnTimKiemCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiemCon.Click
        Try
            Dim strDK As String
            strDK = " AND Agent_Code =N'" & cboTKDaiLy.SelectedValue & "'"
            ' btnSua.Enabled is used as proof that a header row with a code is selected, because
            ' prcSetting enables it only in that case, and also requires the edit right. The
            ' assignment replaces the agent condition with a HEADER_ID filter.
            If btnSua.Enabled Then
                strDK = " AND HEADER_ID =" & fpsCha_Sheet1.GetValue(fpsCha_Sheet1.ActiveRowIndex, 3)
            Else : clsCommon.uMsgboxInfo("Bạn phải chọn bảng giá trước khi tìm kiếm bảng giá chi tiết!")
                Exit Sub
            End If

            ' Each non-empty box adds a contains-match on its column with single quotes doubled.
            ' All conditions are combined with AND.
            If txtTK_IDHT.Text.Trim <> "" Then
                strDK &= " AND ROUTE_CODE LIKE N'%" & txtTK_IDHT.Text.Replace("'", "''") & "%'"
            End If
            If txtTKLoaiGia.Text.Trim <> "" Then
                strDK &= " AND FAREBASIC LIKE N'%" & txtTKLoaiGia.Text.Replace("'", "''") & "%'"
            End If
            If txtTKHanhTrinh.Text.Trim <> "" Then
                strDK &= " AND ROUTE LIKE N'%" & txtTKHanhTrinh.Text.Replace("'", "''") & "%'"
            End If
            If txtTKVN.Text.Trim <> "" Then
                strDK &= " AND FARE_CLASS LIKE N'%" & txtTKVN.Text.Replace("'", "''") & "%'"
            End If
            If txtTKA.Text.Trim <> "" Then
                strDK &= " AND A LIKE N'%" & txtTKA.Text.Replace("'", "''") & "%'"
            End If
            If txtTKOAL.Text.Trim <> "" Then
                strDK &= " AND OAL LIKE N'%" & txtTKOAL.Text.Replace("'", "''") & "%'"
            End If
            If txtTKGhiChu.Text.Trim <> "" Then
                strDK &= " AND GHICHU LIKE N'%" & txtTKGhiChu.Text.Replace("'", "''") & "%'"
            End If
            LoadDataCon(strDK)
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("btnTimKiemCon_Click : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves all seven detail search boxes, so pressing Enter in any of them runs the
    ''' detail search.
    ''' </summary>
    Private Sub txtTK_IDHT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTK_IDHT.KeyDown, txtTKLoaiGia.KeyDown, txtTKHanhTrinh.KeyDown, txtTKVN.KeyDown, txtTKA.KeyDown, txtTKOAL.KeyDown, txtTKGhiChu.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then btnTimKiemCon.PerformClick()
        Catch ex As Exception
            clsCommon.uError("txtTK_IDHT_KeyDown : " & ex.Message)
        End Try
    End Sub
End Class
