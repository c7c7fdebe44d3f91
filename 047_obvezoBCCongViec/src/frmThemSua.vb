' Shows a dialog that adds or edits one work-report row, with date, task, time spent, result,
' agent and two recipient employees. A positive ID passed to the constructor switches on edit
' mode: Load fills the controls from the stored record, and btnGhi updates that record. Otherwise
' btnGhi inserts a new record. Before either write, fcnCheckExist looks for a row with the same
' date, creator and task text. Recipient codes are resolved to a code and name through
' GetNhanVien, and the frmEmloyViewer picker is the fallback. strAgentCode limits the agent combo,
' the exact employee lookups and the Enter-key picker.
Imports System.Windows.Forms
Public Class frmThemSua

    'Kieu chuoi
    Event Save()
    ''' <summary>
    ''' Passed to clsNS_BCCongViec on load and save. fcnCheckExist names the same table in its own
    ''' SQL, so renaming here also requires editing that query.
    ''' </summary>
    Private Const TABLE_NAME As String = "tblNS_BCCongViec"

    'Kieu so
    Private intID As Int32 'So_ID
    Private strUserName As String
    Private strTenCongViec As String = ""
    ''' <summary>
    ''' Appended directly after "IN" in SQL, so it must be a parenthesised list of quoted codes. The
    ''' default gives "CODE IN('HYV')".
    ''' </summary>
    Private strAgentCode As String

#Region "Begin Sub"
    ''' <summary>
    ''' Stores the record ID, the creator name written to NguoiLap, and the agent list. These are
    ''' kept for Load and the later handlers.
    ''' </summary>
    Public Sub New(ByVal ID As Int32, ByVal UserName As String, Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()
        InitializeComponent()

        intID = ID
        strUserName = UserName
        strAgentCode = AgentCode
    End Sub

    ''' <summary>
    ''' Fills the agent combo first, because fcnComboIndex at the end selects the record's agent
    ''' among the items loaded here. Each stored recipient code is then looked up again to show its
    ''' name. If the code matches no employee in strAgentCode, the code stays as stored and the name
    ''' box stays empty. Any exception ends loading with a message box.
    ''' </summary>
    Private Sub frmThemSua_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objData As DataSet
        Dim objKH As clsNS_BCCongViec
        Try
            clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
            If intID > 0 Then
                objData = New DataSet
                objKH = New clsNS_BCCongViec(intID, TABLE_NAME)
                dtNgayBC.Value = CDate(objKH.NgayLap.ToString())
                strTenCongViec = objKH.CongViec
                txtCongViec.Text = objKH.CongViec
                txtThoiGian.Text = objKH.ThoiGianTH
                txtKetQua.Text = objKH.KetQua
                txtMaNguoiNhan1.Text = objKH.NguoNhan1
                txtMaNguoiNhan2.Text = objKH.NguoiNhan2

                objData = GetNhanVien(txtMaNguoiNhan1.Text)
                If objData.Tables(0).Rows.Count > 0 Then
                    txtMaNguoiNhan1.Text = objData.Tables(0).Rows(0).Item("MaNhanVien")
                    txtTenNguoiNhan1.Text = objData.Tables(0).Rows(0).Item("TenNhanVien")
                End If

                objData = GetNhanVien(txtMaNguoiNhan2.Text)
                If objData.Tables(0).Rows.Count > 0 Then
                    txtMaNguoiNhan2.Text = objData.Tables(0).Rows(0).Item("MaNhanVien")
                    txtTenNguoiNhan2.Text = objData.Tables(0).Rows(0).Item("TenNhanVien")
                End If

                ' Runs after the combo was filled above. Moving the combo load after this call
                ' would leave no item to select.
                clsCommon.fcnComboIndex(cboDaiLy, objKH.AgentCode)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Button"
    ''' <summary>
    ''' An empty task stops here through Exit Try, and nothing is written. In edit mode the
    ''' duplicate check accepts 0 or the record's own ID. For example, when editing ID 15 and the
    ''' check finds 15, saving an unchanged date and task still works, but if it finds 22 the save
    ''' is refused. Edit mode closes the form after success, failure or refusal. Add mode keeps it
    ''' open and clears the text fields.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim intTemp As Int32
        Try
            If txtCongViec.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập nội dung công việc, Xin nhập lại!")
                txtCongViec.Focus()
                Exit Try
            End If
            If intID > 0 Then
                intTemp = fcnCheckExist()
                ' Finding the record being edited is not a conflict, because it only means the
                ' date, creator and task text were left unchanged.
                If intTemp = 0 Or intTemp = intID Then
                    'update
                    Dim objKH As New clsNS_BCCongViec(intID, TABLE_NAME)
                    objKH.AgentCode = cboDaiLy.SelectedValue
                    objKH.NgayLap = dtNgayBC.Value.Date
                    objKH.CongViec = txtCongViec.Text
                    objKH.ThoiGianTH = txtThoiGian.Text
                    objKH.KetQua = txtKetQua.Text
                    objKH.NguoNhan1 = txtMaNguoiNhan1.Text
                    objKH.NguoiNhan2 = txtMaNguoiNhan2.Text
                    objKH.NguoiLap = strUserName
                    ' Both the update and insert paths set Status_Post to "00", so any edit resets
                    ' this field.
                    objKH.Status_Post = "00"
                    'Begin Thực hiện update
                    If objKH.Update(Nothing, "") = True Then
                        'Kick su kien cho form goi biet
                        RaiseEvent Save()
                        clsCommon.uMsgboxInfo("Sửa thông tin báo cáo công việc thành công")
                        Me.Close()
                    Else
                        clsCommon.uMsgboxInfo("Sửa không thành công")
                        Me.Close()
                    End If
                Else
                    clsCommon.uMsgboxInfo("Dữ liệu đã có! Hãy nhập lại")
                    Me.Close()
                End If
            Else
                intTemp = fcnCheckExist()
                If intTemp = 0 Then
                    'Thêm mới
                    Dim objKH As New clsNS_BCCongViec()
                    ' The parameterless constructor receives no table name, unlike the ID overload
                    ' used in edit mode, so sTenBang is set before Update.
                    objKH.sTenBang = TABLE_NAME
                    objKH.AgentCode = cboDaiLy.SelectedValue
                    objKH.NgayLap = dtNgayBC.Value.Date
                    objKH.CongViec = txtCongViec.Text
                    objKH.ThoiGianTH = txtThoiGian.Text
                    objKH.KetQua = txtKetQua.Text
                    objKH.NguoNhan1 = txtMaNguoiNhan1.Text
                    objKH.NguoiNhan2 = txtMaNguoiNhan2.Text
                    objKH.NguoiLap = strUserName
                    objKH.Status_Post = "00"

                    If objKH.Update(Nothing, "") = True Then
                        clsCommon.uMsgboxInfo("Thêm mới dữ liệu thành công")
                        'Kick su kien cho form goi biet
                        RaiseEvent Save()
                    Else
                        clsCommon.uMsgboxInfo("Thêm mới không thành công")
                    End If
                    ' Only the text fields are cleared after an insert attempt. The agent and date
                    ' are kept, so the next report for the same day needs only new text. This
                    ' happens whether or not the insert succeeded.
                    txtCongViec.Text = ""
                    txtThoiGian.Text = ""
                    txtKetQua.Text = ""
                    txtMaNguoiNhan1.Text = ""
                    txtTenNguoiNhan1.Text = ""
                    txtMaNguoiNhan2.Text = ""
                    txtTenNguoiNhan2.Text = ""
                Else
                    clsCommon.uMsgboxInfo("Dữ liệu đã có! Hãy nhập lại")
                End If
            End If
            Exit Try
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On Enter, an exact code match fills the code and name. Otherwise the picker opens, filtered
    ''' by the typed fragment and strAgentCode. The KeyPress handler for this box also reacts to
    ''' Enter and moves focus on to the second recipient once this lookup is done.
    ''' </summary>
    Private Sub txtMaNguoiNhan1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNguoiNhan1.KeyDown
        Dim objData As New DataSet
        Try
            If e.KeyCode = Keys.Enter Then
                objData = GetNhanVien(txtMaNguoiNhan1.Text)
                If objData.Tables(0).Rows.Count > 0 Then
                    txtMaNguoiNhan1.Text = objData.Tables(0).Rows(0).Item("MaNhanVien")
                    txtTenNguoiNhan1.Text = objData.Tables(0).Rows(0).Item("TenNhanVien")
                Else
                    Dim fViewer As obvezo.EmployViewer.frmEmloyViewer
                    Dim intEmployID As Integer = 0
                    ' Single quotes are doubled so the typed text stays inside the SQL literal.
                    ' The % on both sides matches the fragment anywhere in the code. For example,
                    ' typing "12" lists every code containing "12".
                    fViewer = New obvezo.EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & Replace(txtMaNguoiNhan1.Text, "'", "''") & "%'", strAgentCode)
                    fViewer.ShowDialog()
                    ' A value above zero means an employee was picked. Otherwise, the code box
                    ' keeps what was typed and the name is left unchanged.
                    intEmployID = fViewer.NhanVienID
                    fViewer.Dispose()
                    If intEmployID > 0 Then
                        Dim objEmploy As New clsNS_NhanVien(intEmployID, "tblNS_NhanVien")
                        txtMaNguoiNhan1.Text = objEmploy.MaNhanVien
                        txtTenNguoiNhan1.Text = objEmploy.TenNhanVien

                        'Giải phóng bộ nhớ
                        objEmploy = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiNhan_KeyDown:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as the first recipient, writing to the second recipient's boxes. Its KeyPress
    ''' handler then moves focus to the save button.
    ''' </summary>
    Private Sub txtMaNguoiNhan2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaNguoiNhan2.KeyDown
        Dim objData As New DataSet
        Try
            If e.KeyCode = Keys.Enter Then
                objData = GetNhanVien(txtMaNguoiNhan2.Text)
                If objData.Tables(0).Rows.Count > 0 Then
                    txtMaNguoiNhan2.Text = objData.Tables(0).Rows(0).Item("MaNhanVien")
                    txtTenNguoiNhan2.Text = objData.Tables(0).Rows(0).Item("TenNhanVien")
                Else
                    Dim fViewer As obvezo.EmployViewer.frmEmloyViewer
                    Dim intEmployID As Integer = 0
                    fViewer = New obvezo.EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & Replace(txtMaNguoiNhan2.Text, "'", "''") & "%'", strAgentCode)
                    fViewer.ShowDialog()
                    intEmployID = fViewer.NhanVienID
                    fViewer.Dispose()
                    If intEmployID > 0 Then
                        Dim objEmploy As New clsNS_NhanVien(intEmployID, "tblNS_NhanVien")
                        txtMaNguoiNhan2.Text = objEmploy.MaNhanVien
                        txtTenNguoiNhan2.Text = objEmploy.TenNhanVien

                        'Giải phóng bộ nhớ
                        objEmploy = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiNhan_KeyDown:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike pressing Enter, this always opens the picker. The picker is limited to the agent
    ''' currently chosen in the combo, not to strAgentCode.
    ''' </summary>
    Private Sub btnDSNhanVienNhan1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSNhanVienNhan1.Click
        Dim objData As New DataSet
        Try
            objData = GetNhanVien(txtMaNguoiNhan1.Text)

            Dim fViewer As obvezo.EmployViewer.frmEmloyViewer
            Dim intEmployID As Integer = 0
            ' The selected agent code is wrapped as a one-item list, so "A1" becomes "('A1')".
            fViewer = New obvezo.EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & Replace(txtMaNguoiNhan1.Text, "'", "''") & "%'", "('" & cboDaiLy.SelectedValue & "')")
            fViewer.ShowDialog()
            intEmployID = fViewer.NhanVienID
            fViewer.Dispose()
            If intEmployID > 0 Then
                Dim objEmploy As New clsNS_NhanVien(intEmployID, "tblNS_NhanVien")
                txtMaNguoiNhan1.Text = objEmploy.MaNhanVien
                txtTenNguoiNhan1.Text = objEmploy.TenNhanVien

                'Giải phóng bộ nhớ
                objEmploy = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiSoan_KeyDown:: " & ex.Message)
        End Try
        objData = Nothing
    End Sub

    ''' <summary>
    ''' Same picker flow as the first recipient button, filling the second recipient's code and
    ''' name.
    ''' </summary>
    Private Sub btnDSNhanVienNhan2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSNhanVienNhan2.Click
        Dim objData As New DataSet
        Try
            objData = GetNhanVien(txtMaNguoiNhan2.Text)

            Dim fViewer As obvezo.EmployViewer.frmEmloyViewer
            Dim intEmployID As Integer = 0
            fViewer = New obvezo.EmployViewer.frmEmloyViewer("MaNhanVien LIKE '%" & Replace(txtMaNguoiNhan2.Text, "'", "''") & "%'", "('" & cboDaiLy.SelectedValue & "')")
            fViewer.ShowDialog()
            intEmployID = fViewer.NhanVienID
            fViewer.Dispose()
            If intEmployID > 0 Then
                Dim objEmploy As New clsNS_NhanVien(intEmployID, "tblNS_NhanVien")
                txtMaNguoiNhan2.Text = objEmploy.MaNhanVien
                txtTenNguoiNhan2.Text = objEmploy.TenNhanVien

                'Giải phóng bộ nhớ
                objEmploy = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiSoan_KeyDown:: " & ex.Message)
        End Try
        objData = Nothing
    End Sub
#End Region
#Region "Su kien key"
    ''' <summary>
    ''' Enter moves focus through the fields in this order: agent, date, task, time, result,
    ''' recipient 1, recipient 2, and then the save button.
    ''' </summary>
    Private Sub cboDaiLy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDaiLy.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            dtNgayBC.Focus()
        End If
    End Sub
    Private Sub dtNgayBC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtNgayBC.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtCongViec.Focus()
        End If
    End Sub
    Private Sub txtCongViec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCongViec.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtThoiGian.Focus()
        End If
    End Sub
    Private Sub txtThoiGian_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThoiGian.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtKetQua.Focus()
        End If
    End Sub
    Private Sub txtKetQua_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKetQua.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtMaNguoiNhan1.Focus()
        End If
    End Sub
    Private Sub txtMaNguoiNhan1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaNguoiNhan1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtMaNguoiNhan2.Focus()
        End If
    End Sub
    Private Sub txtMaNguoiNhan2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaNguoiNhan2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            btnGhi.Focus()
        End If
    End Sub
#End Region
#Region "Begin Function"
    ''' <summary>
    ''' Returns the ID of the first existing report with the same day, the same creator
    ''' (strUserName) and the same task text, or 0 if none exists. The agent and recipients are not
    ''' compared, so one user cannot keep two reports with identical text on one day.
    ''' </summary>
    Private Function fcnCheckExist() As Int32
        'Begin Khai bao bien
        Dim objData As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim intReturn As Int32

        Try
            'Check trong table xem da co thong tin nay chua
            Dim strQuery As String

            strQuery = "SELECT ID FROM tblNS_BCCongViec WHERE 1 = 1 "
            ' Formats the day as two-digit day/month and four-digit year, which is SQL Server
            ' style 103. Both sides are converted with that style, so the match is on the calendar
            ' day of the picker value.
            Dim day As String = Format(dtNgayBC.Value, "dd/MM/yyyy")
            strQuery += " AND convert(datetime,NgayLap,103) = convert(datetime,'" & day & "',103)"
            strQuery += " AND NguoiLap =N'" & Replace(strUserName, "'", "''") & "'"
            ' Task text is compared exactly as typed after quote doubling. The save check passes
            ' the same text as it is about to store.
            strQuery += " AND CongViec =N'" & Replace(txtCongViec.Text, "'", "''") & "'"

            'Begin TH ket noi khac nguon
            objData = objDAL.fcnExecQuery(strQuery, "tbl")
            If objData.Tables(0).Rows.Count > 0 Then
                ' Only the first row's ID column is used. If several rows match, the others are
                ' ignored.
                intReturn = CInt(objData.Tables(0).Rows(0).Item(0))
                Return intReturn
            Else
                Return 0
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fcnCheckExist:: " & ex.Message)
        End Try
    End Function
#End Region
#Region "Get data from table"
    ''' <summary>
    ''' Returns the employee rows whose code equals the given text exactly, limited to the agents in
    ''' strAgentCode. Callers read Tables(0) and take row 0 when Rows.Count is above zero, and they
    ''' treat an empty result as "not found".
    ''' </summary>
    Private Function GetNhanVien(ByVal strMaNhanVien As String) As DataSet
        'Begin Khai bao bien
        Dim objData As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            'List data
            Dim strQuery As String = "SELECT MaNhanVien, TenNhanVien FROM tblNS_NhanVien WHERE MaNHanVien=N'" & Replace(strMaNhanVien, "'", "''") & "' AND AGent_Code In " & strAgentCode
            objData = objDAL.fcnExecQuery(strQuery, "tbl")
            Return objData
        Catch ex As Exception
            clsCommon.uMsgboxInfo("GetNhanVien:: " & ex.Message)
        End Try
    End Function
#End Region

End Class
