Imports obvezo.dal
Public Class frmUserInfor
    ''' <summary>
    ''' Account whose password is checked and changed; set once in the constructor, shown on load,
    ''' and used as the key in both queries.
    ''' </summary>
    Private strUserName As String
    ''' <summary>
    ''' Callers that pass no name get DEMOUSER as the account.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEMOUSER")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Stored after InitializeComponent so the Load handler can show it in lblUser.
        strUserName = UserName
        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmUserInfor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lblUser.Text = strUserName
            ' Puts the cursor in the old password box first.
            txtmatkhau.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: old password, then that both new entries match, then the
    ''' trimmed new length; the first failure shows a message, refocuses its box and exits with the
    ''' form still open.
    ''' </summary>
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objAlg As New clsAlgorithm()
        Try
            ' The typed old password is encrypted before comparing, so the stored MatKhau value
            ' must be in that same encrypted form; an unknown user or failed read yields "" from
            ' fcnGetPassWord.
            If objAlg.EncryptString(txtmatkhau.Text) <> fcnGetPassWord(strUserName) Then
                MsgBox("Sai mật khẩu cũ!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, Me.Text)
                txtmatkhau.Focus()
                Exit Sub

            ElseIf txtmkmoi.Text <> txtmkmoilai.Text Then
                MsgBox("Mật khẩu nhập lại không giống mật khẩu đã nhập!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, Me.Text)
                txtmkmoi.Focus()
                Exit Sub

            ElseIf Trim(txtmkmoi.Text).Length < 5 Then
                MsgBox("Mật khẩu phải có độ dài tối thiểu là 5 ký tự!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, Me.Text)
                txtmkmoi.Focus()
                Exit Sub
            ElseIf fcnUpdatePassWord(strUserName, objAlg.EncryptString(Trim(txtmkmoi.Text))) Then
                MsgBox("Thay đổi mật khẩu thành công!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Thay đổi mật khẩu không thành công!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, Me.Text)
            End If
            ' Reached after any update attempt, whether it succeeded or not.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
        Finally
            objDAL = Nothing
            objAlg = Nothing
        End Try

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' One handler for all three password boxes: Enter moves focus to the next control, wrapping
    ''' around; the listed symbols are dropped by setting Handled; other keys pass through.
    ''' </summary>
    Private Sub Ctl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtmkmoi.KeyPress, txtmkmoilai.KeyPress, txtmatkhau.KeyPress
        Try
            Select Case e.KeyChar
                Case Chr(13) 'Phim Enter
                    Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)

                Case "/", "-", "+", "=", "@", "#", "!", "~", "`", "$", "%", "^", "&", "*"
                    e.Handled = True

                Case Else

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    Private Sub frmUserInfor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F10 runs the same path as clicking btnGhi.
        If e.KeyCode = Keys.F10 Then Me.btnGhi.PerformClick()
    End Sub
    ''' <summary>
    ''' Returns the first column of the first matching row, or "" when no row exists or any error
    ''' occurs, so a missing user and a database failure look the same.
    ''' </summary>
    Private Function fcnGetPassWord(ByVal strUserName As String) As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet()
        Try
            ' Doubling single quotes keeps the name inside the N'...' literal.
            Dim sSQL As String = "SELECT MatKhau FROM tblHT_NguoiDung WHERE Ten=N'" & Replace(strUserName, "'", "''") & "'"
            ds = objDAL.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return CStr(ds.Tables(0).Rows(0).Item(0))
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        Finally
            objDAL = Nothing
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns what fcnExecNonQuery reports; exceptions are rethrown to btnGhi_Click, whose Catch
    ''' shows the message.
    ''' </summary>
    Private Function fcnUpdatePassWord(ByVal strUserName As String, ByVal strNewPassword As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim sSQL As String = "UPDATE tblHT_NGuoiDung SET MatKhau = N'" & Replace(strNewPassword, "'", "''") & "' WHERE Ten=N'" & Replace(strUserName, "'", "''") & "'"
            If objDAL.fcnExecNonQuery(sSQL) = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Throw
        Finally
            objDAL = Nothing

        End Try
    End Function

End Class
