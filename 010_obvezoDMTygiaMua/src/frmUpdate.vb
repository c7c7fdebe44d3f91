Imports obvezo.DAL
Imports PinkieControls
Partial Public Class frmUpdate

    ''' <summary>
    ''' Defaults put the form in new-entry mode because every later branch tests intID against zero:
    ''' a positive id edits that record, a negative one adds rates, and zero does neither on save.
    ''' AgentCode is appended after "AGENT_CODE IN" in the load filter, so it has to be a
    ''' parenthesised SQL list.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = -1, Optional ByVal User As String = "USER01", Optional ByVal AgentCode As String = "HYV")
        MyBase.New()

        Call InitializeComponent()

        intID = id
        strUser = User
        strAgentCode = AgentCode
    End Sub

    Private intID As Integer
    Private strUser As String
    Private strAgentCode As String
    ''' <summary>
    ''' Raised after each successful add in new-entry mode so a listener can refresh. The edit path
    ''' closes the form without raising it.
    ''' </summary>
    Public Event save()
    ''' <summary>
    ''' Resets the inputs after a successful add. Putting the combo back to index 0 also undoes the
    ''' selection changes made by the looping helpers. Any exception is ignored.
    ''' </summary>
    Private Sub deleteRight()
        Try
            cboNhaCC.SelectedIndex = 0
            txtMaTien.Text = ""
            txtTenTien.Text = ""
            txtTygia.Text = ""
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves one rate row for the supplier selected in cboNhaCC. Returns False when Update reports
    ''' failure or when anything throws.
    ''' </summary>
    Private Function InsertOnePro() As Boolean
        Dim objTyGia As New clsRC_Roe_7Days_Buy
        Try
            objTyGia.PRO_CODE = cboNhaCC.SelectedValue
            GetData(objTyGia)
            If objTyGia.Update(Nothing, "") Then
                InsertOnePro = True
            Else
                InsertOnePro = False
            End If
        Catch ex As Exception
            InsertOnePro = False
        Finally
            objTyGia = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when no row exists yet for this date, currency and supplier, meaning an
    ''' insert is allowed. An existing row or a failed query both return False.
    ''' </summary>
    Private Function fcnCheckProCode(ByVal strProCode As String) As Boolean
        Dim db As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSQL As String = " SeLECT * FROM tblRC_Roe_7Days_Buy where "
            ' The date is written as dd/MM/yyyy and converted with style 103, which reads that
            ' same day-month-year order, so the match does not depend on the server's date
            ' settings.
            strSQL &= " FROMDATE = convert(datetime,'" & dtDate.Value.Date.ToString("dd/MM/yyyy") & "',103)"
            ' Doubling each single quote keeps the typed code inside the N'...' literal.
            strSQL &= " And CURR_CODE =N'" & Replace(txtMaTien.Text, "'", "''") & "'"
            strSQL &= " And PRO_CODE =N'" & Replace(strProCode, "'", "''") & "'"
            ds = db.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        Finally
            db = Nothing
            ds = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Adds rows only for suppliers that have no rate yet on this date, leaving existing rows
    ''' untouched. One failed Update makes the result False, but the loop goes on with the rest.
    ''' </summary>
    Private Function InsertNewData() As Boolean
        Dim objTyGia As clsRC_Roe_7Days_Buy
        Dim blnOK As Boolean = True
        Try
            ' Index 0 is skipped in every loop. In new-entry mode btnGhi treats index 0 as the
            ' choice that applies to all suppliers. Selecting each item leaves the combo on the
            ' last supplier afterwards.
            For i As Integer = 1 To cboNhaCC.Items.Count - 1
                cboNhaCC.SelectedIndex = i
                If fcnCheckProCode(cboNhaCC.SelectedValue) Then
                    objTyGia = New clsRC_Roe_7Days_Buy
                    objTyGia.PRO_CODE = cboNhaCC.SelectedValue
                    GetData(objTyGia)
                    If Not objTyGia.Update(Nothing, "") Then blnOK = False
                End If
            Next
            Return blnOK
        Catch ex As Exception
            Return False
        Finally
            objTyGia = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Copies the shared form fields into the object. PRO_CODE is set by the caller beforehand. Any
    ''' exception is swallowed, so fields assigned before the failure keep their new values.
    ''' </summary>
    Private Sub GetData(ByRef objTyGia As clsRC_Roe_7Days_Buy)
        Try
            objTyGia.CREATED_DATE = Today
            objTyGia.CREATED_USER = strUser
            objTyGia.CURR_CODE = txtMaTien.Text
            objTyGia.FROMDATE = dtDate.Value.Date
            objTyGia.sTenBang = "tblRC_Roe_7Days_Buy"
            ' Prefixing "0" lets an empty box convert to 0, and "25.5" becomes "025.5", which is
            ' 25.5.
            objTyGia.VNDRATE = CDec("0" & txtTygia.Text.Trim)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes a row for every supplier, with no check for existing rows. btnGhi calls it when
    ''' nothing exists yet, or right after DeleteData has cleared the old rows.
    ''' </summary>
    Private Function InsertAllData() As Boolean
        Dim objTyGia As clsRC_Roe_7Days_Buy
        Dim blnOK As Boolean = True
        Try
            For i As Integer = 1 To cboNhaCC.Items.Count - 1
                cboNhaCC.SelectedIndex = i
                objTyGia = New clsRC_Roe_7Days_Buy
                objTyGia.PRO_CODE = cboNhaCC.SelectedValue
                GetData(objTyGia)
                If Not objTyGia.Update(Nothing, "") Then blnOK = False
            Next
            Return blnOK
        Catch ex As Exception
            Return False
        Finally
            objTyGia = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Removes this date's rows for the typed currency across all listed suppliers, so that
    ''' InsertAllData can overwrite them. Errors are swallowed silently.
    ''' </summary>
    Private Sub DeleteData()
        Dim db As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = " DELETE tblRC_Roe_7Days_Buy where "
            strSQL &= " FROMDATE = convert(datetime,'" & dtDate.Value.Date.ToString("dd/MM/yyyy") & "',103)"
            strSQL &= " And CURR_CODE =N'" & Replace(txtMaTien.Text, "'", "''") & "'"
            Dim strProList As String = ""
            For i As Integer = 1 To cboNhaCC.Items.Count - 1
                cboNhaCC.SelectedIndex = i
                If strProList <> "" Then strProList &= ","
                ' For example, items 1 and 2 with values A and O'K produce N'A',N'O''K'.
                strProList &= "N'" & Replace(cboNhaCC.SelectedValue & "", "'", "''") & "'"
            Next
            strSQL &= " And PRO_CODE IN (" & strProList & ")"
            db.fcnExecNonQuery(strSQL)
        Catch ex As Exception
        Finally
            db = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first combo index (1 or more) whose supplier already has a row for this date and
    ''' currency. Returns -1 when none does and -2 when a query throws.
    ''' </summary>
    Private Function fcnCheckCbo() As Integer
        Dim db As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSQL As String
            Dim intItemCount As Integer = cboNhaCC.Items.Count - 1
            For intN As Integer = 1 To intItemCount
                cboNhaCC.SelectedIndex = intN
                strSQL = " SeLECT * FROM tblRC_Roe_7Days_Buy where "
                strSQL &= " FROMDATE = convert(datetime,'" & dtDate.Value.Date.ToString("dd/MM/yyyy") & "',103)"
                strSQL &= " And CURR_CODE =N'" & Replace(txtMaTien.Text, "'", "''") & "'"
                strSQL &= " And PRO_CODE =N'" & Replace(cboNhaCC.SelectedValue & "", "'", "''") & "'"
                ds = db.fcnExecQuery(strSQL, "tbl")
                If ds.Tables(0).Rows.Count > 0 Then
                    fcnCheckCbo = intN
                    Exit Function
                End If
            Next
            ' Reached only when no supplier matched in the loop.
            fcnCheckCbo = -1
        Catch ex As Exception
            fcnCheckCbo = -2
        Finally
            db = Nothing
            ds = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Confirms the code exists in tblRC_Currencies. A failed query counts as not found.
    ''' </summary>
    Private Function fcnKiemTraMaTien(ByVal strKT As String) As Boolean
        Try
            Dim ds As New DataSet
            Dim db As New clsDAL("SQLSERVER")
            Dim strSQL As String = "SELECT * FROM tblRC_Currencies WHERE CODE =N'" & Replace(strKT, "'", "''") & "'"
            ds = db.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                fcnKiemTraMaTien = True
            Else
                fcnKiemTraMaTien = False
            End If
        Catch ex As Exception
            fcnKiemTraMaTien = False
        End Try

    End Function

    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' In edit mode the combo is filled with only the record's own supplier. In any other
            ' case it gets the all-suppliers list with its extra first entry, filtered by the
            ' agent codes.
            If intID > 0 Then
                Dim objTyGia As New clsRC_Roe_7Days_Buy(intID, "tblRC_Roe_7Days_Buy")
                dtDate.Value = objTyGia.FROMDATE
                txtMaTien.Text = objTyGia.CURR_CODE
                txtTygia.Text = objTyGia.VNDRATE.ToString
                Call subLoadComboData(cboNhaCC, "MAKHACHHANG", "TENKHACHHANG", "TBLKH_KHACHHANG", "MAKHACHHANG =N'" & Replace(objTyGia.PRO_CODE, "'", "''") & "'")
            Else
                Call subLoadComboData_IncludeAll_String(cboNhaCC, "MAKHACHHANG", "TENKHACHHANG", "TBLKH_KHACHHANG", "NHACC = 1 AND AGENT_CODE IN " & strAgentCode)
                txtTenTien.ReadOnly = True
            End If
        Catch ex As Exception
            uError("frmUpdate.frmUpdate_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim db As New clsDAL("SQLSERVER")

        Try
            ' The same "0" prefix as in GetData lets an empty rate pass here and then be saved as
            ' 0.
            If Not IsNumeric("0" & txtTygia.Text.Trim) Then
                uMsgboxInfo("Tỷ giá phải là số")
                txtTygia.Focus()
                Exit Sub
            End If
            If fcnKiemTraMaTien(txtMaTien.Text) = False Then
                uMsgboxInfo("Sai mã tiền tệ. Hãy kiểm tra lại!")
                txtMaTien.Focus()
                Exit Sub
            End If

            '-------Thêm mới tại đây--------
            If intID < 0 Then
                ' Index 0 means every supplier is targeted, so existing rows must be checked
                ' across the whole list first.
                If cboNhaCC.SelectedIndex = 0 Then
                    Dim intCheck As Integer = fcnCheckCbo()
                    ' Only a positive index counts as existing data. Both -1 and -2 fall through
                    ' to InsertAllData.
                    If intCheck > 0 Then
                        If uQuestionYesNo("Tồn tại dữ liệu. Bạn có muốn ghi đè lên không?") = DialogResult.Yes Then
                            ' Yes deletes the old rows and rewrites all of them. No keeps the
                            ' existing rows and fills in only the missing suppliers through
                            ' InsertNewData.
                            DeleteData()
                            If InsertAllData() Then
                                uMsgboxInfo("Thêm mới thành công")
                                deleteRight()
                                RaiseEvent save()
                            Else
                                uMsgboxInfo("Thêm mới không thành công")
                            End If
                        Else
                            If InsertNewData() Then
                                uMsgboxInfo("Thêm mới thành công")
                                deleteRight()
                                RaiseEvent save()
                            Else
                                uMsgboxInfo("Thêm mới không thành công")
                            End If
                        End If
                    Else
                        If InsertAllData() Then
                            uMsgboxInfo("Thêm mới thành công")
                            deleteRight()
                            RaiseEvent save()
                        Else
                            uMsgboxInfo("Thêm mới không thành công")
                        End If
                    End If
                Else
                    ' A single supplier is rejected outright when its row for this date already
                    ' exists; no overwrite is offered.
                    If fcnCheckProCode(cboNhaCC.SelectedValue) Then
                        If InsertOnePro() Then
                            uMsgboxInfo("Thêm mới thành công")
                            deleteRight()
                            RaiseEvent save()
                        Else
                            uMsgboxInfo("Thêm mới không thành công")
                        End If
                    Else
                        uMsgboxInfo("Tỷ giá cho loại tiền này trong ngày " & dtDate.Value.Date.ToString("dd/MM/yyyy") & " đã được nhập. Hãy kiểm tra lại!")
                        Exit Sub
                    End If

                End If
            End If

            '-----Update dữ liệu ở đây
            If intID > 0 Then
                ' Reloads the stored record by id, so GetData overwrites only the date, currency,
                ' rate and created fields. The supplier stays as loaded.
                Dim objtygia As New clsRC_Roe_7Days_Buy(intID, "tblRC_Roe_7Days_Buy")
                GetData(objtygia)
                If objtygia.Update(Nothing, "") Then
                    uMsgboxInfo("Cập nhật thông tin tỷ giá thành công.")
                Else
                    uMsgboxInfo("Cập nhật thông tin tỷ giá không thành công.")
                End If
                Me.Close()
            End If
        Catch ex As Exception
            uError("frmUpdate.btnGhi_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the currency name from tblRC_Currencies when the code exists. Otherwise it opens the
    ''' currency form seeded with the typed code.
    ''' </summary>
    Private Sub btnTenTien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTenTien.Click
        Try
            Dim ds As New DataSet
            Dim db As New clsDAL("SQLSERVER")
            Dim strSQL As String

            strSQL = " SELECT CODE,MEANING FROM tblRC_Currencies WHERE CODE =N'" & Replace(txtMaTien.Text.Trim, "'", "''") & "'"
            ds = db.fcnExecQuery(strSQL, "tbl")

            If ds.Tables(0).Rows.Count > 0 Then
                txtMaTien.Text = CType(ds.Tables(0).Rows(0).Item(0), String)
                txtTenTien.Text = CType(ds.Tables(0).Rows(0).Item(1), String)
            Else
                '--------Mở form thêm loại tiền mới--------
                Dim f As New obvezo.CurrenciesView.frmCurrenciesView(txtMaTien.Text.Trim)
                ' The dialog is modal, so the code and name are read only after it closes.
                ' Disposing it comes after those reads.
                f.ShowDialog()
                txtMaTien.Text = f.MATIEN
                txtTenTien.Text = f.TENTIEN
                f.Dispose()
            End If
        Catch ex As Exception
            uError("frmUpdate.btnTenTien_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in the code box runs the same lookup as the button.
    ''' </summary>
    Private Sub txtMaTien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTien.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                btnTenTien.PerformClick()
            End If
        Catch ex As Exception
            uError("frmUpdate.txtMaTien_Keydown: " & ex.Message)
        End Try
    End Sub
End Class
