' Shows a searchable grid of rows joined from tblRC_ROE_7DAYS_BUY, tblRC_Currencies and
' tblKH_KHACHHANG, and lets the user add, edit or delete a row through frmUpdate and
' clsRC_Roe_7Days_Buy. On load, three flags come from fcnQuyenThem/Sua/Xoa, and prcSetting
' combines them with the grid's selection to enable the buttons. btnTimKiem_Click turns the filter
' boxes into an extra WHERE fragment and passes it to LoadData, which requeries and rebinds the
' grid. Pressing Enter, changing the date, deleting a row and closing the add or edit dialogs all
' rerun that search, while typing in a filter box only moves the selection through subFind.
Imports obvezo.DAL

Public Class frmDM_Tygia_Mua

#Region " Windows.Forms Designer Generated Code "

    ''' <summary>
    ''' The three arguments are stored in fields: user and function code feed the flag lookups on
    ''' Load, and user and agent code are passed on to each frmUpdate.
    ''' </summary>
    Public Sub New(Optional ByVal User As String = "USER01", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = User
        strFunctionCOde = FunctionCode
        strAgentCode = AgentCode
    End Sub

#End Region

    Dim strUserName, strFunctionCOde, strAgentCode As String
    ''' <summary>
    ''' These flags are set once on Load and read by prcSetting each time the selection or the data
    ''' changes.
    ''' </summary>
    Dim blnThem As Boolean
    Dim blnSua As Boolean
    Dim blnXoa As Boolean

#Region "Load data"

    ''' <summary>
    ''' strDK is appended directly after the fixed join conditions, so it must be empty or start
    ''' with " AND". An empty value returns every joined row. The selected column order (0 code, 1
    ''' meaning, 2 rate, 3 from date, 4 name, 9 ID) is the one the index-based reads elsewhere in
    ''' this form rely on.
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)
        Try
            Dim ds As New Data.DataSet            'Khai bao doi tuong DataSet
            Dim dt As New clsDAL("SQLSERVER")
            Dim strSQL As String
            strSQL = "SELECT A.CURR_CODE,B.MEANING,A.VNDRATE,A.FROMDATE,C.TENKHACHHANG,A.CREATED_USER,A.CREATED_DATE,A.LATEST_USER,A.LATEST_DATE,A.ID " & _
                     " FROM tblRC_ROE_7DAYS_BUY A,tblRC_Currencies B,tblKH_KHACHHANG C " & _
                     " WHERE A.CURR_CODE = B.CODE And A.PRO_CODE = C.MAKHACHHANG "
            strSQL += strDK
            strSQL += " ORDER BY A.CURR_CODE,A.FROMDATE DESC,C.TENKHACHHANG "
            ' Each call replaces the grid's data source, and the column widths are then set again.
            ds = dt.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = ds
            Call ColWidth()
        Catch ex As Exception
            uError("MainDM_Tygia.LoadData : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Handler for frmUpdate's save event. It calls the search handler, so the reload keeps
    ''' whatever filters are currently entered.
    ''' </summary>
    Private Sub tempsLoad()
        btnTimKiem_Click(Nothing, Nothing)
    End Sub

    Private Sub ColWidth()
        Try
            Dim x As Integer
            ' Columns 0 to 8 share x in 20 parts (1.5+2.5+2+2+4+2+2+2+2 = 20). For example, a grid
            ' 820 wide with a 40-wide row header gives x = 760 and one part = 38, so column 0 is
            ' 57 and column 4 is 152. Column 9 holds the ID and is hidden with width 0.
            x = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20

            fps_Sheet1.Columns(0).Width = x / 20 * 1.5
            fps_Sheet1.Columns(1).Width = x / 20 * 2.5
            fps_Sheet1.Columns(2).Width = x / 20 * 2
            fps_Sheet1.Columns(3).Width = x / 20 * 2
            fps_Sheet1.Columns(4).Width = x / 20 * 4
            fps_Sheet1.Columns(5).Width = x / 20 * 2
            fps_Sheet1.Columns(6).Width = x / 20 * 2
            fps_Sheet1.Columns(7).Width = x / 20 * 2
            fps_Sheet1.Columns(8).Width = x / 20 * 2
            fps_Sheet1.Columns(9).Width = 0

            ' Label1 and the filter controls are sized to match the row header and columns 0 to 4,
            ' so each filter lines up with its column.
            Label1.Width = fps_Sheet1.RowHeader.Columns(0).Width - 2
            txtMaTien.Width = fps_Sheet1.Columns(0).Width
            txtTenTien.Width = fps_Sheet1.Columns(1).Width
            txtTyGia.Width = fps_Sheet1.Columns(2).Width
            dtNgay.Width = fps_Sheet1.Columns(3).Width + 1
            txtNhaCC.Width = fps_Sheet1.Columns(4).Width

        Catch ex As Exception
            uError("MainDM_Tygia.ColWidth : " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Cac ham su dung chung"

    Private Sub prcSetting()
        Try
            btnThem.Enabled = blnThem
            ' When the grid has no value here, VB compares a Nothing string as equal to "", so
            ' edit and delete are disabled just as for a blank code.
            Dim temps As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            If temps <> "" Then
                ' VB's And evaluates all three operands. The button is enabled only with rows
                ' present, a selection, and the matching flag.
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
            Else
                btnXoa.Enabled = False
                btnSua.Enabled = False
            End If
        Catch ex As Exception
            uError("MainDM_Tygia.prcSetting : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The search column is chosen from the focused box: 0, 1 or 2 over all rows. temp stays -1
    ''' when nothing matches or focus is on another control. In that case the selection is left
    ''' unchanged; otherwise the first match is selected and scrolled into view.
    ''' </summary>
    Private Sub subFind()
        Try
            Dim strSearch As String
            Dim temp As Integer = -1
            Dim actCol As Integer = -1
            Select Case Me.ActiveControl.Name
                Case "txtMaTien"
                    strSearch = txtMaTien.Text
                    fps.Search(0, strSearch, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, temp, actCol)
                Case "txtTenTien"
                    strSearch = txtTenTien.Text
                    fps.Search(0, strSearch, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 1, temp, actCol)
                Case "txtTyGia"
                    strSearch = txtTyGia.Text
                    fps.Search(0, strSearch, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 2, temp, actCol)
            End Select
            If temp >= 0 Then
                With fps_Sheet1
                    .SetActiveCell(temp, 0)
                    .AddSelection(temp, 0, 1, 1)
                End With
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
            End If
        Catch ex As Exception
            uError((ex.Message))
        End Try
    End Sub
#End Region

#Region "Cac su kien cua FORM"

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The flags are read before prcSetting runs, because it depends on them.
    ''' </summary>
    Private Sub frmDM_TienTe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnThem = fcnQuyenThem(strUserName, strFunctionCOde)
            blnSua = fcnQuyenSua(strUserName, strFunctionCOde)
            blnXoa = fcnQuyenXoa(strUserName, strFunctionCOde)

            fps_Sheet1.Columns(-1).AllowAutoSort = True
            ' With the date unchecked, the first load applies no date filter.
            dtNgay.Checked = False
            Call LoadData("")
            Call prcSetting()
            Call ColWidth()
        Catch ex As Exception
            uError("MainDM_Tygia.frmDM_Tygia_load : " & ex.Message)
        End Try
    End Sub

    Private Sub frmDM_TienTe_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Call ColWidth()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' Passing -1 as the ID marks a new record. The save handler reloads the grid while the
            ' dialog is still open.
            Dim frm As New frmUpdate(-1, strUserName, strAgentCode)
            frm.txtMaTien.Text = ""
            frm.txtTenTien.Text = ""
            frm.txtTygia.Text = ""

            frm.Text = "Thêm mới tỷ giá mua"
            AddHandler frm.save, AddressOf tempsLoad
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            uError("MainDM_Tygia.btnThem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Call prcSetting()
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim frm As frmUpdate
            ' The record ID is read from hidden column 9. Code, name, currency button and date are
            ' locked, so only the remaining fields can be edited. The search reruns after the
            ' dialog closes, whatever the user did in it.
            Dim id As Integer = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 9))
            frm = New frmUpdate(id, strUserName, strAgentCode)
            frm.txtTenTien.Text = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            frm.Text = "Sửa thông tin tỷ giá mua"
            frm.txtTenTien.ReadOnly = True
            frm.txtMaTien.ReadOnly = True
            frm.btnTenTien.Enabled = False
            frm.dtDate.Enabled = False
            frm.ShowDialog()
            frm.Dispose()

            btnTimKiem.PerformClick()
        Catch ex As Exception
            uError("MainDM_Tygia.btnSua_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim id As Integer
            Dim strTemp, temps As String
            ' The confirmation text uses the currency meaning from column 1 of the active row.
            strTemp = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            temps = "Bạn có muốn xóa tỷ giá của loại tiền " & strTemp & " đi hay không "
            If uQuestionYesNo(temps) = Windows.Forms.DialogResult.Yes Then
                id = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 9))
                Dim obj As New clsRC_Roe_7Days_Buy(id, "tblRC_Roe_7Days_Buy")
                ' The list is refreshed only when Delete reports success; a failure shows a
                ' message and leaves the grid as it was.
                If obj.Delete(Nothing, "") Then
                    uMsgboxInfo("Xóa dữ liệu thành công")
                    btnTimKiem.PerformClick()
                    Call prcSetting()

                Else
                    uMsgboxInfo("Xóa dữ liệu không thành công")
                End If
            End If
        Catch ex As Exception
            uError("MainDM_Tygia.btnXoa_Click : " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Cac su kien lien quan den viec tim kiem"

    ''' <summary>
    ''' Each non-empty box adds an AND ... LIKE '%text%' clause with single quotes doubled, so
    ''' "O'Neil" becomes N'%O''Neil%'. The N prefix keeps Unicode text in currency and supplier
    ''' names. A checked date is formatted as dd/MM/yyyy, and both sides are converted with style
    ''' 103 so they compare in that day-first order.
    ''' </summary>
    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Dim strDk As String
            strDk = ""
            If txtMaTien.Text.Trim <> "" Then
                strDk = strDk & " AND A.CURR_CODE LIKE N'%" & txtMaTien.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtTenTien.Text.Trim <> "" Then
                strDk = strDk & " AND B.MEANING LIKE N'%" & txtTenTien.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtTyGia.Text.Trim <> "" Then
                strDk = strDk & " AND A.VNDRATE LIKE '%" & txtTyGia.Text.Trim.Replace("'", "''") & "%'"
            End If
            If dtNgay.Checked = True Then
                strDk = strDk & " AND convert(datetime,A.FROMDATE,103) = convert(datetime,'" & Format(dtNgay.Value.Date, "dd/MM/yyyy") & "',103) "
            End If
            If txtNhaCC.Text.Trim <> "" Then
                strDk = strDk & " AND C.TENKHACHHANG LIKE N'%" & txtNhaCC.Text.Trim.Replace("'", "''") & "%'"
            End If
            LoadData(strDk)
            Call prcSetting()
        Catch ex As Exception
            uError("MainDMTygia.btnTimKiem_Click : " & ex.Message)
        End Try
    End Sub


    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        Try
            ' PerformClick raises Click only when the button can be selected, so double-clicking
            ' does nothing while editing is disabled.
            btnSua.PerformClick()
        Catch ex As Exception
            uError("frmUpdate.fps_CellDoubleClick : " & ex.Message)
        End Try
    End Sub
    Private Sub txtTimKiem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            btnTimKiem.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter in any of the three text filters runs the full database search, whereas each keystroke
    ''' only moves the selection through subFind.
    ''' </summary>
    Private Sub txtMaTien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTien.KeyDown, txtTenTien.KeyDown, txtTyGia.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                btnTimKiem.PerformClick()
            End If
        Catch ex As Exception
            uError(" txtMaTien_KeyDown : " & ex.Message)
        End Try
    End Sub
    Private Sub txtMaTien_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaTien.TextChanged, txtTenTien.TextChanged, txtTyGia.TextChanged
        Try
            Call subFind()
        Catch ex As Exception
            uError(" txtMaTien_TextChanged : " & ex.Message)
        End Try
    End Sub

    Private Sub dtNgay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtNgay.ValueChanged
        Try
            ' Any change to the date picker requeries the grid with all the current filters.
            btnTimKiem.PerformClick()
        Catch ex As Exception
            uError(" dtNgay_TextChanged : " & ex.Message)
        End Try

    End Sub
#End Region

End Class
