''' <summary>
''' Lists customer commission-rate rows from vwKH_TLHoaHong in a spread grid and lets the user
''' search, add, edit and delete them. On load the form reads the user's add, edit and delete rights
''' for the function code and fills the agent combo, limited to the agent list. It then loads every
''' row through LoadData, which appends an optional WHERE fragment and re-splits the column widths.
''' Add and edit open frmUpdate as a modal dialog with tempsLoad subscribed to its save event, so
''' the grid reloads while the dialog is still open. prcSetting recomputes the button states after
''' loads, deletes and selection changes. A customer code typed in the search box is matched exactly
''' in tblKH_KhachHang or, failing that, chosen through a customer picker dialog.
''' </summary>
Public Class frmMain
    Private strUserName As String
    Private strFunctionCOde As String
    Private strAgentCode As String
    Const TABLE_NAME As String = "tblKH_TLHoaHong"
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean

    ''' <summary>
    ''' AgentCode must be a parenthesised, quoted list such as "('A','B')", because it is appended
    ''' directly after "IN" in SQL here and in the agent combo filter.
    ''' </summary>
    Public Sub New(Optional ByVal User As String = "USER01", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()
        InitializeComponent()
        strUserName = User
        strFunctionCOde = FunctionCode
        strAgentCode = AgentCode
    End Sub

    'Hàm này dùng chung
    Private Sub LoadData(ByVal strDK As String)
        Try
            Dim objDS As New DataSet
            Dim objDAL As New clsDAL("SQLSERVER")
            ' "1 =1" lets every filter fragment begin with " AND", so strDK may be empty or hold
            ' any number of conditions.
            Dim strSQL As String = "SELECT * from vwKH_TLHoaHong WHERE 1 =1 "
            strSQL &= strDK
            ' There is no leading space before ORDER BY, so strDK must end in a space; every
            ' fragment built in btnTimKiem_Click does.
            strSQL &= "ORDER BY TenKhachHang,NgayApDung"
            objDS = objDAL.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = objDS
            ' Selecting the first cell and the whole sheet makes SelectionCount non-zero after a
            ' load, which prcSetting needs before it enables edit and delete.
            fps_Sheet1.SetActiveCell(0, 0)
            fps_Sheet1.AddSelection(0, 0, fps_Sheet1.RowCount, fps_Sheet1.ColumnCount)
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("frmMain.LoadData : " + ex.Message)
        End Try
    End Sub
    Private Sub tempsLoad()
        LoadData("")
    End Sub
    'Hàm này dùng chung
    Private Sub ColWidth()
        Try
            Dim intSum As Integer
            ' The usable width is the grid width minus the row header and a 20-pixel margin; with
            ' a 1040 grid and a 40 header, intSum is 980.
            intSum = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            ' Columns 0 to 7 take 7, 33 and six times 10 percent, which is 100 percent; with
            ' intSum 980 column 0 gets 68.6 and column 1 gets 323.4.
            fps_Sheet1.Columns(0).Width = intSum / 100 * 7
            fps_Sheet1.Columns(1).Width = intSum / 100 * 33
            fps_Sheet1.Columns(2).Width = intSum / 100 * 10
            fps_Sheet1.Columns(3).Width = intSum / 100 * 10
            fps_Sheet1.Columns(4).Width = intSum / 100 * 10
            fps_Sheet1.Columns(5).Width = intSum / 100 * 10
            fps_Sheet1.Columns(6).Width = intSum / 100 * 10
            fps_Sheet1.Columns(7).Width = intSum / 100 * 10
            ' Column 8 holds the record ID read by the edit and delete handlers, so it stays in
            ' the grid with zero width.
            fps_Sheet1.Columns(8).Width = 0
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.ColWidth : " + ex.Message)
        End Try
    End Sub
    'Hàm này dùng chung
    Private Sub prcSetting()
        Try
            btnThem.Enabled = blnThem
            ' An empty value in column 0 of the active row means no real record is selected, so
            ' edit and delete are disabled whatever the user's rights.
            Dim strCUSTOMERNAME As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            If strCUSTOMERNAME <> "" Then
                ' Edit and delete need both a selection and the matching right, while add depends
                ' on the right alone.
                btnSua.Enabled = (fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0) And blnSua
                btnXoa.Enabled = (fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0) And blnXoa
            Else
                btnXoa.Enabled = False
                btnSua.Enabled = False
            End If

        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.prcSetting : " + ex.Message)
        End Try
    End Sub
    'Hàm này dùng chung
    Private Sub subFind()
    End Sub
    'Hàm này dùng chung
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    'Hàm này dùng chung
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The rights must be read before prcSetting runs, because prcSetting only copies these
            ' flags onto the buttons.
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCOde)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCOde)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCOde)

            ' "CODE IN" has no trailing space and relies on strAgentCode starting with "(".
            clsCommon.subLoadComboData(cboTKDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" + strAgentCode)
            fps_Sheet1.Columns(-1).AllowAutoSort = True
            ' Both date pickers start unchecked, so a search adds no date bounds until the user
            ' ticks one.
            dtTuNgay.Checked = False
            dtDenNgay.Checked = False
            LoadData("")
            prcSetting()
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("frmMain_load : " + ex.Message)
        End Try
    End Sub
    'Hàm này dùng chung
    Private Sub frmDM_TienTe_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Column widths are percentages of the grid width, so they are recomputed on every resize.
        ColWidth()
    End Sub
    'Hàm này dùng chung
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' -1 is passed where the edit path passes the record ID from column 8.
            Dim objfrmUpdate As New frmUpdate(-1, strUserName, strAgentCode)
            clsCommon.subLoadComboData(objfrmUpdate.cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" + strAgentCode)
            objfrmUpdate.txtMaKH.Text = ""
            objfrmUpdate.txtTenKH.Text = ""
            objfrmUpdate.dtDate.Value = Today
            objfrmUpdate.txtTLHHQNCT.Text = ""
            objfrmUpdate.txtTLHHQNNM.Text = ""
            objfrmUpdate.txtTLHHQTCT.Text = ""
            objfrmUpdate.txtTLHHQTNM.Text = ""
            objfrmUpdate.Text = "Thêm mới tỷ lệ hoa hồng "
            ' Each save raised by the dialog reloads the grid with no filter.
            AddHandler objfrmUpdate.save, AddressOf Me.tempsLoad
            objfrmUpdate.ShowDialog()
            ' The handler is removed before Dispose so the disposed dialog keeps no reference back
            ' to this form.
            RemoveHandler objfrmUpdate.save, AddressOf Me.tempsLoad
            objfrmUpdate.Dispose()
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.btnThem_Click : " + ex.Message)
        End Try
    End Sub
    'Hàm này dùng chung
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
    End Sub
    'Hàm này dùng chung
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' Column 8 is the hidden ID column set to zero width in ColWidth.
            Dim intTermCode As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 8)
            Dim objfrmUpdate As New frmUpdate(intTermCode, strUserName, strAgentCode)
            AddHandler objfrmUpdate.save, AddressOf Me.tempsLoad
            objfrmUpdate.Text = "Sửa thông tin tỷ lệ hoa hồng"
            objfrmUpdate.ShowDialog()
            RemoveHandler objfrmUpdate.save, AddressOf Me.tempsLoad
            objfrmUpdate.Dispose()
            ' Re-running the search after the dialog closes replaces the unfiltered reload done by
            ' tempsLoad with the user's current filters.
            btnTimKiem.PerformClick()
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.btnSua_Click : " + ex.Message)
        End Try
    End Sub
    'Hàm này dùng chung
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Columns 1 and 6 only feed the confirmation text; the delete itself uses the ID from
            ' column 8.
            Dim strMaTLHoaHong As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            Dim strNgayApDung As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 6)
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa tỷ lệ hoa hồng của khách " & strMaTLHoaHong & " được áp dụng ngày " & strNgayApDung & " đi không ") = DialogResult.Yes Then
                Dim strID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 8)
                Dim objTyGia As New clsKH_TLHoaHong(strID, TABLE_NAME)
                ' Delete returns True on success, and only then is the grid reloaded.
                If objTyGia.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xóa dữ liệu thành công")
                    LoadData("")
                    ' The deleted row may have been the active one, so the buttons are
                    ' re-evaluated against the reloaded grid.
                    prcSetting()
                Else
                    clsCommon.uMsgboxInfo("Xóa dữ liệu không thành công")
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainDM_Tygia.btnXoa_Click : " + ex.Message)
        End Try
    End Sub
    'Hàm này dùng chung
    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Dim strDK As String = ""
            ' Single quotes are doubled so the typed text stays inside the N'...' literal; the %
            ' on both sides turns it into a contains match.
            If txtMaTKKH.Text.Trim <> "" Then strDK &= " AND MaKhachHang LIKE N'%" & Replace(txtMaTKKH.Text, "'", "''") & "%' "

            'tim kiem tương đối
            If txtTKTenKH.Text.Trim <> "" Then strDK &= " AND TenKhachHang LIKE N'%" & Replace(txtTKTenKH.Text, "'", "''") & "%' "

            ' The selected agent code is also matched with a contains pattern rather than for
            ' equality.
            If cboTKDaily.SelectedValue <> "" Then strDK &= " AND Agent_Code LIKE N'%" & Replace(CStr(cboTKDaily.SelectedValue), "'", "''") & "%' "

            ' Both sides are converted with style 103 (dd/mm/yyyy), so the comparison is by date
            ' rather than by text; the Format pattern must stay dd/MM/yyyy to match that style.
            If dtTuNgay.Checked Then strDK &= " AND Convert(datetime,NgayApDung,103) >= convert(datetime,'" & Format(dtTuNgay.Value, "dd/MM/yyyy") & "',103) "
            ' Both bounds are inclusive, and an unchecked picker leaves that side of the range
            ' open.
            If dtDenNgay.Checked Then strDK &= " AND Convert(datetime,NgayApDung,103) <= convert(datetime,'" & Format(dtDenNgay.Value, "dd/MM/yyyy") & "',103) "
            LoadData(strDK)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try

    End Sub
    'Hàm này dùng chung
    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        Try
            btnSua.PerformClick()
        Catch ex As Exception
            clsCommon.uError("frmUpdate.fps_CellDoubleClick : " & ex.Message)
        End Try
    End Sub

    Private Sub btnKH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKH.Click
        Dim objDS As New DataSet
        Try
            objDS = GetKH(txtMaTKKH.Text)
            Dim intKhachHangID As Integer = 0
            ' The picker is filtered by a partial match on the typed code and by the selected
            ' agent, wrapped as a one-item list.
            Dim objfrmKhachHang As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(txtMaTKKH.Text, "'", "''") & "%'", "('" & cboTKDaily.SelectedValue & "')")
            objfrmKhachHang.ShowDialog()
            ' The ID is read after the dialog closes but before Dispose; a value of 0 or less
            ' means nothing was picked, and the search fields stay unchanged.
            intKhachHangID = objfrmKhachHang.KhachHangID
            objfrmKhachHang.Dispose()
            If intKhachHangID > 0 Then
                ' The chosen record is loaded by ID to fill both the code and the name.
                Dim objKHNhanVien As New clsKH_KhachHang(intKhachHangID, "tblKH_KhachHang")
                txtMaTKKH.Text = objKHNhanVien.MaKhachHang
                txtTKTenKH.Text = objKHNhanVien.TenKhachHang
                objKHNhanVien = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiSoan_KeyDown:: " & ex.Message)
        End Try
        objDS = Nothing
    End Sub
    Private Function GetKH(ByVal strMaKhachHang As String) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            ' This is an exact match on the code, limited to the form's agent list, unlike the
            ' contains match used by the search.
            strSQL = "SELECT MaKhachHang, TenKhachHang FROM tblKH_KhachHang WHERE MaKhachHang =N'" & Replace(strMaKhachHang, "'", "''") & "' AND AGent_Code In " & strAgentCode
            Return objDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            ' On failure a message is shown and the function returns Nothing, which the KeyDown
            ' handler checks for.
            clsCommon.uMsgboxInfo("GetNhanVien:: " & ex.Message)
        End Try
    End Function

    Private Sub txtMaTien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTKKH.KeyDown
        Dim objDS As New DataSet
        Dim intKhachHangID As Integer = 0
        Try
            ' Only the Enter key triggers a lookup; other keys just edit the text.
            If e.KeyCode = Keys.Enter Then
                objDS = GetKH(txtMaTKKH.Text)
                If objDS Is Nothing Then Exit Sub
                ' When an exact match exists, the first row fills both fields without opening the
                ' picker.
                If objDS.Tables(0).Rows.Count > 0 Then
                    txtMaTKKH.Text = objDS.Tables(0).Rows(0)("MaKhachHang")
                    txtTKTenKH.Text = objDS.Tables(0).Rows(0)("TenKhachHang")
                Else
                    ' When there is no exact match, the customer picker opens with the same
                    ' partial-code filter used by btnKH_Click.
                    Dim objfrmKhachHang As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(txtMaTKKH.Text, "'", "''") & "%'", "('" & cboTKDaily.SelectedValue & "')")
                    objfrmKhachHang.ShowDialog()
                    intKhachHangID = objfrmKhachHang.KhachHangID
                    objfrmKhachHang.Dispose()
                    If intKhachHangID > 0 Then
                        Dim objKHNhanVien As New clsKH_KhachHang(intKhachHangID, "tblKH_KhachHang")
                        txtMaTKKH.Text = objKHNhanVien.MaKhachHang
                        txtTKTenKH.Text = objKHNhanVien.TenKhachHang
                        objKHNhanVien = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiDuyet_KeyDown:: " & ex.Message)
        End Try
    End Sub

End Class
