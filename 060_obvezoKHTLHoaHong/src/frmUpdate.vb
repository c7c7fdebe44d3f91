''' <summary>
''' A form that adds or edits one row of tblKH_TLHoaHong, with the mode chosen by the id given to
''' the constructor. A positive id makes Load fill the controls from vwKH_TLHoaHong, and saving then
''' writes through a clsKH_TLHoaHong built from that id. A negative id starts an empty form and
''' saving inserts a new row, after a duplicate check on customer code and date. The customer name
''' box is filled only by the lookups (Enter in the code box, or the customer button), and both
''' lookups are limited by the agent list given to the constructor. A successful save raises the
''' save event.
''' </summary>
Public Class frmUpdate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' -1, the default, selects add mode and any positive value selects edit mode; 0 matches
    ''' neither branch of btnGhi_Click, so saving with it only closes the form.
    ''' </summary>
    Private intID As Integer
    ''' <summary>
    ''' strAgentCode is appended directly after IN in SQL text, so it must already be a
    ''' parenthesised list such as the default ('HYV').
    ''' </summary>
    Private strUser, strAgentCode As String
    Const TABLE_NAME As String = "tblKH_TLHoaHong"
    Public Sub New(Optional ByVal id As Integer = -1, Optional ByVal User As String = "USER01", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = id
        strUser = User
        strAgentCode = AgentCode
    End Sub

    Private Function fcnKiemTraMaTien(ByVal strKT As String) As Boolean

    End Function
    ''' <summary>
    ''' Appends the caller's WHERE clause to a SELECT on the table and returns the first column of
    ''' the first row as an Integer, or 0 when nothing matches; btnGhi_Click treats any value above
    ''' 0 as an existing duplicate.
    ''' </summary>
    Private Function fcnKiemTra(ByVal strKT As String) As Integer
        Try
            Dim dsTmp As DataSet = New DataSet()

            Dim strResult As Integer

            Dim myDAL As New clsDAL("SQLSERVER")
            ' The trailing space keeps the appended WHERE clause separate from the table name.
            Dim strSQL As String = "SELECT * FROM tblKH_TLHoaHong "
            strSQL &= strKT
            dsTmp = myDAL.fcnExecQuery(strSQL, "tbl")

            If dsTmp.Tables(0).Rows.Count > 0 Then
                strResult = dsTmp.Tables(0).Rows(0).Item(0)
                Return strResult
            Else
                strResult = 0
                Return strResult
            End If
        Catch ex As Exception
            ' After the error is reported, it is passed on to the caller.
            clsCommon.uError("frmUpdate.fcnKiemTra : " & ex.Message)
            ' btnGhi_Click catches this again and reports it under its own name, so the save is
            ' abandoned.
            Throw
        End Try
    End Function
    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Close()
    End Sub
    Private Sub frmUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String
        Dim dsTmp As DataSet = New DataSet()
        Try
            ' The name box is read-only because only a lookup fills it; btnGhi_Click requires it
            ' to be non-empty before saving.
            txtTenKH.ReadOnly = True

            dtDate.Value = Today
            ' With the default agent list the filter becomes CODE IN('HYV'), so only the listed
            ' agents appear in the combo.
            clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
            ' In add mode the form keeps today's date and empty boxes.
            If intID > 0 Then

                strSQL = "SELECT * FROM vwKH_TLHoaHong WHERE ID=" & intID
                dsTmp = myDAL.fcnExecQuery(strSQL, "tbl")
                Dim dtTmp As DataTable = dsTmp.Tables(0)

                If dtTmp.Rows.Count > 0 Then
                    ' Values are read by position, so the view's column order must stay: code,
                    ' name, four rates, date, agent code.
                    txtMaKH.Text = dtTmp.Rows(0).Item(0).ToString
                    txtTenKH.Text = dtTmp.Rows(0).Item(1).ToString
                    txtTLHHQTNM.Text = dtTmp.Rows(0).Item(2).ToString
                    txtTLHHQTCT.Text = dtTmp.Rows(0).Item(3).ToString
                    txtTLHHQNNM.Text = dtTmp.Rows(0).Item(4).ToString
                    txtTLHHQNCT.Text = dtTmp.Rows(0).Item(5).ToString
                    ' The date text is converted back to a Date by Visual Basic using the current
                    ' culture.
                    dtDate.Value = dtTmp.Rows(0).Item(6).ToString
                    cboDaily.SelectedValue = dtTmp.Rows(0).Item(7).ToString
                End If
                dtTmp = Nothing
            End If
        Catch ex As Exception
            ' Errors are only reported; the form stays open with whatever had been filled in.
            clsCommon.uError("frmUpdate.frmUpdate_Load : " & ex.Message)
        Finally
            myDAL = Nothing
            dsTmp = Nothing
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            ' Prefixing "0" lets an empty box pass as the number 0. The four checks run in a fixed
            ' order, and the first failure shows its message and stops the save.
            If Not (IsNumeric("0" & txtTLHHQNCT.Text.Trim)) Then
                clsCommon.uMsgboxInfo("Tỷ lệ hoa hồng vé quốc nội cho công ty phải là số")
                Exit Sub
            End If
            If Not (IsNumeric("0" & txtTLHHQNNM.Text.Trim)) Then
                clsCommon.uMsgboxInfo("Tỷ lệ hoa hồng vé quốc nội cho người mua phải là số")
                Exit Sub
            End If
            If Not (IsNumeric("0" & txtTLHHQTCT.Text.Trim)) Then
                clsCommon.uMsgboxInfo("Tỷ lệ hoa hồng vé quốc tế cho công ty phải là số")
                Exit Sub
            End If
            If Not (IsNumeric("0" & txtTLHHQTNM.Text.Trim)) Then
                clsCommon.uMsgboxInfo("Tỷ lệ hoa hồng vé quốc tế cho người mua phải là số")
                Exit Sub
            End If

            Dim myTienTK As clsKH_TLHoaHong
            Dim myTien As clsKH_TLHoaHong
            Dim strWhere As String
            If intID < 0 Then
                myTienTK = New clsKH_TLHoaHong()
                myTienTK.sTenBang = TABLE_NAME
                myTienTK.Agent_Code = cboDaily.SelectedValue
                ' The check is made on the name box, which only a lookup fills, while the value
                ' saved is taken from the code box.
                If txtTenKH.Text.Trim <> "" Then
                    myTienTK.MaKhachHang = txtMaKH.Text.Trim
                Else
                    clsCommon.uMsgboxInfo("Bạn chưa nhập mã khách hàng")
                    txtMaKH.Focus()
                    Exit Sub
                End If
                ' Only the date part is kept, so the time of day never takes part in the duplicate
                ' check.
                myTienTK.NgayApDung = dtDate.Value.Date
                ' When adding, blank rate boxes leave the property unset. When editing, a blank
                ' box is saved as 0.
                If txtTLHHQNCT.Text <> "" Then
                    myTienTK.TLQN_CongTy = txtTLHHQNCT.Text.Trim
                End If
                If txtTLHHQNNM.Text <> "" Then
                    myTienTK.TLQN_NguoiMua = txtTLHHQNNM.Text.Trim
                End If
                If txtTLHHQTCT.Text <> "" Then
                    myTienTK.TLQT_CongTy = txtTLHHQTCT.Text.Trim
                End If
                If txtTLHHQTNM.Text <> "" Then
                    myTienTK.TLQT_NguoiMua = txtTLHHQTNM.Text.Trim
                End If

                ' The date is formatted as dd/MM/yyyy and parsed back with SQL Server style 103,
                ' which keeps the order of day and month whatever the server's language setting.
                ' Quotes in the code are doubled.
                strWhere = "WHERE NgayApDung = convert(datetime,'" & dtDate.Value.Date.ToString("dd/MM/yyyy") & "',103) "
                strWhere &= "AND MaKhachHang =N'" & Replace(txtMaKH.Text.Trim, "'", "''") & "'"

                ' The duplicate test uses only customer code and date; the selected agent does not
                ' take part.
                If fcnKiemTra(strWhere) > 0 Then
                    clsCommon.uMsgboxInfo("Khách hàng này trong ngày " & dtDate.Value.Date.ToString("dd/MM/yyyy") & " đã được nhập ")
                    txtMaKH.Focus()
                    Exit Sub
                Else
                    If myTienTK.Update(Nothing, "") Then
                        ' The event is raised before the message box, so handlers run before the
                        ' user sees the confirmation.
                        RaiseEvent save()

                        clsCommon.uMsgboxInfo("Thêm mới thành công ")
                        txtMaKH.Text = ""
                        txtTenKH.Text = ""
                        dtDate.Value = Today
                        txtTLHHQNCT.Text = ""
                        txtTLHHQNNM.Text = ""
                        txtTLHHQTCT.Text = ""
                        txtTLHHQTNM.Text = ""
                    Else
                        clsCommon.uMsgboxInfo("Thêm mới không thành công ")
                    End If
                End If
            End If

            ' This is a separate If rather than an Else, so after an add (negative id) it is
            ' skipped and execution goes straight on to Close.
            If intID > 0 Then
                myTien = New clsKH_TLHoaHong(intID, TABLE_NAME)
                myTien.Agent_Code = cboDaily.SelectedValue
                If txtTenKH.Text.Trim <> "" Then
                    myTien.MaKhachHang = txtMaKH.Text.Trim
                Else
                    clsCommon.uMsgboxInfo("Bạn chưa nhập mã khách hàng")
                    txtMaKH.Focus()
                    Exit Sub
                End If
                myTien.NgayApDung = dtDate.Value.Date
                ' Prefixing "0" turns an empty box into "0" and, for example, "5" into "05" and
                ' "0.5" into "00.5"; this string is what gets assigned.
                myTien.TLQN_CongTy = "0" & txtTLHHQNCT.Text.Trim
                myTien.TLQN_NguoiMua = "0" & txtTLHHQNNM.Text.Trim
                myTien.TLQT_CongTy = "0" & txtTLHHQTCT.Text.Trim
                myTien.TLQT_NguoiMua = "0" & txtTLHHQTNM.Text.Trim

                If myTien.Update(Nothing, "") Then
                    RaiseEvent save()

                    clsCommon.uMsgboxInfo("Sửa thành công ")
                Else
                    clsCommon.uMsgboxInfo("Sửa không thành công ")
                End If
            End If
            ' Reached after a success or a failed update. Validation failures and duplicates exit
            ' earlier and keep the form open.
            Close()
        Catch ex As Exception
            clsCommon.uError("frmUpdate.btnGhi_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks for an exact customer-code match restricted to the constructor's agent list. On error
    ''' it shows a message and returns Nothing.
    ''' </summary>
    Private Function GetKH(ByVal strMaKhachHang As String) As DataSet
        Dim myDAL As New clsDAL("SQLSERVER")
        Dim ds As DataSet
        Try
            Dim strSQL As String
            strSQL = "SELECT MaKhachHang, TenKhachHang FROM tblKH_KhachHang" & _
                     " WHERE MaKhachHang =N'" & Replace(strMaKhachHang, "'", "''") & "' AND AGent_Code In " & strAgentCode
            ds = myDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("GetNhanVien:: " & ex.Message)
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Always opens the customer picker, even when the typed code would match exactly. A
    ''' KhachHangID above 0 means a customer was picked, and that customer's record is then loaded
    ''' by id.
    ''' </summary>
    Private Sub btnTenTien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKH.Click
        Dim myDS As DataSet = New DataSet
        Dim myEnity As clsKH_KhachHang
        Try
            myDS = GetKH(txtMaKH.Text)
            Dim myAddNew As Integer = 0
            ' For a typed code AB with agent HYV selected, the filters are MaKhachHang LIKE '%AB%'
            ' and ('HYV'), so only the selected agent is searched, not the whole constructor list.
            Dim myTyGia As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(txtMaKH.Text, "'", "''") & "%'", "('" & cboDaily.SelectedValue & "')")
            myTyGia.ShowDialog()
            myAddNew = myTyGia.KhachHangID
            ' A form shown with ShowDialog is not disposed when it closes, so its KhachHangID can
            ' still be read above before it is disposed here.
            myTyGia.Dispose()
            If myAddNew > 0 Then
                myEnity = New clsKH_KhachHang(myAddNew, "tblKH_KhachHang")
                txtMaKH.Text = myEnity.MaKhachHang
                txtTenKH.Text = myEnity.TenKhachHang
                myEnity = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiSoan_KeyDown:: " & ex.Message)
        End Try
        myDS = Nothing
    End Sub

    ''' <summary>
    ''' On Enter, an exact match fills code and name directly; otherwise the same picker as the
    ''' customer button is opened. KeyDown fires before the KeyPress handler for this box, so the
    ''' lookup finishes before focus moves to the date.
    ''' </summary>
    Private Sub txtMaTien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        Dim myDS As DataSet = New DataSet
        Dim myEnity As clsKH_KhachHang
        Try
            If e.KeyCode = Keys.Enter Then
                myDS = GetKH(txtMaKH.Text)
                If myDS.Tables(0).Rows.Count > 0 Then
                    txtMaKH.Text = myDS.Tables(0).Rows(0)("MaKhachHang")
                    txtTenKH.Text = myDS.Tables(0).Rows(0)("TenKhachHang")
                Else
                    Dim myAddNew As Integer = 0
                    Dim myTyGia As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & Replace(txtMaKH.Text, "'", "''") & "%'", "('" & cboDaily.SelectedValue & "')")
                    myTyGia.ShowDialog()
                    myAddNew = myTyGia.KhachHangID
                    myTyGia.Dispose()
                    If myAddNew > 0 Then
                        myEnity = New clsKH_KhachHang(myAddNew, "tblKH_KhachHang")
                        txtMaKH.Text = myEnity.MaKhachHang
                        txtTenKH.Text = myEnity.TenKhachHang
                        myEnity = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiDuyet_KeyDown:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus along a chain: agent, code, date, then txtTLHHQTNM, txtTLHHQTCT,
    ''' txtTLHHQNNM and txtTLHHQNCT, and finally the save button.
    ''' </summary>
    Private Sub cboDaily_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDaily.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtMaKH.Focus()
        End If
    End Sub

    Private Sub txtMaKH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaKH.KeyPress
        If e.KeyChar = ChrW(13) Then
            dtDate.Focus()
        End If
    End Sub

    Private Sub dtDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDate.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtTLHHQTNM.Focus()
        End If
    End Sub

    Private Sub txtTLHHQTNM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTLHHQTNM.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtTLHHQTCT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Its Handles clause attaches it to txtTLHHQTCT; Enter there moves on to txtTLHHQNNM.
    ''' </summary>
    Private Sub txtTLHHQNNM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTLHHQTCT.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtTLHHQNNM.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Its Handles clause attaches it to txtTLHHQNNM; Enter there moves on to txtTLHHQNCT.
    ''' </summary>
    Private Sub txtTLHHQNCT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTLHHQNNM.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtTLHHQNCT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Its Handles clause attaches it to txtTLHHQNCT, the last box in the chain, so Enter lands on
    ''' the save button without saving.
    ''' </summary>
    Private Sub btnGhi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTLHHQNCT.KeyPress
        If e.KeyChar = ChrW(13) Then
            btnGhi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Raised after each successful add or edit and carries no data, so handlers must query the
    ''' table themselves for the new values.
    ''' </summary>
    Public Event save()
End Class
