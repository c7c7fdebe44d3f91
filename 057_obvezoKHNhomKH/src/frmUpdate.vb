' Provides a dialog for adding or editing one customer-group record in tblKH_NhomKH. A positive ID
' opens the form in edit mode, and zero or less opens it in add mode. On load, the form fills the
' agent combo and, in edit mode, reads the existing record into the fields. Saving checks for
' empty fields and uses fcnKiemTra to look for duplicates before calling Update. After an edit the
' form closes; after an insert it clears the fields and raises save so listeners can react.
Partial Public Class frmUpdate

    Public Sub New(ByVal ID As Integer, ByVal UserName As String, Optional ByVal AgentCodeQuerry As String = "('STA')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName
        ' The agent value is appended directly after " Code in " in the combo filter, so it must
        ' be a parenthesised SQL list such as the default ('STA').
        strAgent = AgentCodeQuerry
    End Sub

    ''' <summary>
    ''' intID also selects the mode: any value above zero means edit, anything else means add.
    ''' </summary>
    Private intID As Integer, strUserName, strAgent As String

    ''' <summary>
    ''' Raised only after a successful insert; saving an edit closes the form without raising it.
    ''' </summary>
    Public Event save()

    Private Sub Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Nạp dữ liệu cho Combo Đại lí
            clsCommon.subLoadComboData(cboDaily, "Code", "Name", "tblRC_Agents", " Code in " & strAgent)
            ' Nếu là sửa
            If intID > 0 Then
                ' The group code is locked in edit mode, so on save only the name needs a
                ' duplicate check.
                txtMaNhomKH.ReadOnly = True
                Dim objKH_NhomKH As New clsKH_NhomKH(intID, "tblKH_NhomKH")
                txtMaNhomKH.Text = objKH_NhomKH.MaNhom
                txtTenNhomKH.Text = objKH_NhomKH.TenNhom
                clsCommon.fcnComboIndex(cboDaily, objKH_NhomKH.Agent_Code)
                txtGhiChu.Text = objKH_NhomKH.Ghichu
                objKH_NhomKH = Nothing
                txtTenNhomKH.Focus()
            End If
        Catch ex As Exception
            clsCommon.uError("Update_Load: " & ex.Message)
        End Try
    End Sub

    ' Phuong thuc kiem tra : trả về giá trị cột đầu của bản ghi thỏa điều kiện, 0 nếu không có
    Private Function fcnKiemTra(ByVal strKiemTra As String) As Integer
        Try
            Dim objDAL As New clsDAL("SQLSERVER"), ds As New DataSet, _
                iTest As Integer, strSql As String
            ' The caller passes in a raw SQL condition, so callers must double any quotes first;
            ' for example, the name O'Hara becomes TenNhom = N'O''Hara'.
            strSql = "SELECT * FROM tblKH_NhomKH WHERE " & strKiemTra
            ds = objDAL.fcnExecQuery(strSql, "tbl")
            ' Because no match returns 0, callers can treat zero as "no duplicate", which assumes
            ' no real group has ID 0.
            If ds.Tables(0).Rows.Count > 0 Then
                ' Returns the first column of the first matching row, read as the group ID. A
                ' failed query is reported and then passed on to the caller.
                iTest = ds.Tables(0).Rows(0).Item(0)
                Return iTest
            Else
                iTest = 0
                Return iTest
            End If

        Catch ex As Exception
            clsCommon.uError("Update::KiemTra" & ex.Message)
            Throw
        End Try
    End Function

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            ' Nếu intID >0 ta ghi dữ liệu sửa
            If intID > 0 Then
                If txtTenNhomKH.Text.Trim <> "" Then
                    Dim strTenND As String
                    strTenND = "TenNhom = N'" & Replace(txtTenNhomKH.Text.Trim, "'", "''") & "'"
                    txtTenNhomKH.Focus()
                    ' A name passes if nothing matches or if the first match is this record
                    ' itself; for example, editing ID 7 with a name found only on ID 7 returns 7 =
                    ' intID. Or does not short-circuit, so both queries always run.
                    If fcnKiemTra(strTenND) = 0 Or fcnKiemTra(strTenND) = intID Then
                        Dim Objkh As New clsKH_NhomKH(intID, "tblKH_NhomKH")
                        Objkh.MaNhom = txtMaNhomKH.Text.Trim
                        Objkh.TenNhom = txtTenNhomKH.Text.Trim
                        Objkh.Ghichu = txtGhiChu.Text.Trim
                        Objkh.Agent_Code = cboDaily.SelectedValue
                        Objkh.sTenBang = "tblKH_NhomKH"
                        Objkh.NguoiSua = strUserName
                        Objkh.NgaySua = Today
                        ' Success is announced only when Update returns True; a False result
                        ' leaves the form open with no message.
                        If Objkh.Update(Nothing, "") Then
                            clsCommon.uMsgboxInfo("Ghi dữ liệu thành công")
                            Me.Close()
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Trùng tên Nhóm , hãy nhập lại")
                        txtTenNhomKH.Focus()
                    End If
                Else
                    clsCommon.uMsgboxInfo("Tên nhóm không được trống")
                    txtTenNhomKH.Focus()
                    Exit Sub
                End If
            Else
                Try
                    If txtMaNhomKH.Text.Trim <> "" And txtTenNhomKH.Text.Trim <> "" Then
                        Dim strMaND, strTenND As String
                        ' Phát sinh câu lệnh kiểm tra mã nhóm và tên nhóm
                        strTenND = "TenNhom = N'" & Replace(txtTenNhomKH.Text.Trim, "'", "''") & "'"
                        strMaND = "MaNhom = N'" & Replace(txtMaNhomKH.Text.Trim, "'", "''") & "'"
                        ' Nếu ko có mã nhóm trùng và Tên nhóm trùng chèn thêm bản ghi
                        If fcnKiemTra(strMaND) = 0 And fcnKiemTra(strTenND) = 0 Then
                            Dim Objkh As New clsKH_NhomKH
                            Objkh.MaNhom = txtMaNhomKH.Text.Trim
                            Objkh.TenNhom = txtTenNhomKH.Text.Trim
                            Objkh.Ghichu = txtGhiChu.Text.Trim
                            Objkh.sTenBang = "tblKH_NhomKH"
                            Objkh.NguoiNhap = strUserName
                            Objkh.NgayNhap = Today
                            Objkh.Agent_Code = cboDaily.SelectedValue
                            If Objkh.Update(Nothing, "") Then
                                clsCommon.uMsgboxInfo("Ghi dữ liệu thành công")
                                ' Clearing the fields and focusing the code box readies the form
                                ' for the next new group.
                                txtTenNhomKH.Text = ""
                                txtMaNhomKH.Text = ""
                                txtGhiChu.Text = ""
                                txtMaNhomKH.Focus()
                                RaiseEvent save()
                            End If
                        ElseIf fcnKiemTra(strMaND) > 0 Then
                            clsCommon.uMsgboxInfo("Trùng Mã nhóm, hãy nhập lại")
                            txtMaNhomKH.Focus()
                        ElseIf fcnKiemTra(strTenND) > 0 Then
                            clsCommon.uMsgboxInfo("Trùng Tên nhóm, hãy nhập lại")
                            txtTenNhomKH.Focus()
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Mã nhóm hoặc tên nhóm không được trống")
                        txtMaNhomKH.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                    ' Add-mode errors are reported here, while edit-mode errors reach the outer
                    ' handler; since fcnKiemTra reports and rethrows, one failure can produce two
                    ' messages.
                    clsCommon.uError("frmUpdate::Ghi_Click" & ex.Message)
                End Try
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try

    End Sub

End Class
