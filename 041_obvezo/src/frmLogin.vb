Imports System.Data.SqlClient
Imports obvezo.Framework.DAL
Imports obvezo.Framework.Common
Imports System.Windows.Forms

Public Class frmLogin

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Public Method "

    ''' <summary>
    ''' Enter in txtten moves focus on to txtmatkhau, so the form can be filled in from the
    ''' keyboard.
    ''' </summary>
    Private Sub txtten_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtten.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtmatkhau.Focus()
        End If
    End Sub

    Private Sub txtmatkhau_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmatkhau.KeyDown
        ' Enter in txtmatkhau submits the form through the same handler as the button, so both
        ' paths share its checks.
        If e.KeyCode = Keys.Enter Then btnChapnhan.PerformClick()
    End Sub

    ''' <summary>
    ''' Escape and F10 reach this handler only if the form's KeyPreview is on; they run the Exit and
    ''' accept button handlers.
    ''' </summary>
    Private Sub frmLogin_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then btnThoat.PerformClick()
        If e.KeyCode = Keys.F10 Then btnChapnhan.PerformClick()
    End Sub

    ''' <summary>
    ''' Both boxes are cleared on every load, so nothing typed earlier is shown when the form is
    ''' opened again.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtmatkhau.Text = ""
        txtten.Text = ""
        txtten.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' An empty sUsername means no sign-in has succeeded yet, so Exit ends the whole application;
    ''' after a sign-in it only closes this form.
    ''' </summary>
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        If sUsername <> "" Then
            Me.Close()
        Else
            End
        End If
    End Sub

    Private Sub btnChapnhan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChapnhan.Click
        Dim ds As New DataSet, sSql As String
        Dim dalcommon As New clsDAL("SQLSERVER"), lscommon As New clsAlgorithm
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Attempts are counted only before the first sign-in, and the check runs before the
            ' increment, even for an empty name: once Login has reached 3, the next press ends the
            ' application.
            If sUsername = "" Then
                If Login > 2 Then
                    uMsgboxInfo("Hãy xem lại các thông tin. Đăng nhập hệ thống sau !")
                    End
                End If
                Login += 1
            End If

            If Trim(txtten.Text) = "" Then
                uMsgboxInfo("Hãy nhập tên người sử dụng !")
                txtten.Focus()
                Exit Sub
            End If

            ' The trimmed name is compared in upper case, so " admin " also matches, and only that
            ' name skips the AgentCode filter.
            If Trim(txtten.Text).ToUpper() = "ADMIN" Then
                sSql = "SELECT * FROM tblHT_NguoiDung WHERE Ten='" & Trim(txtten.Text).Replace("'", "''") & "'"
            Else
                ' gAgentCode is appended as it stands, so it must already hold a parenthesised
                ' list that IN accepts.
                sSql = "SELECT * FROM tblHT_NguoiDung WHERE Ten='" & Trim(txtten.Text).Replace("'", "''") & "' AND AgentCode IN " + gAgentCode
            End If
            ds = dalcommon.fcnExecQuery(sSql, "tbl")
            If ds.Tables(0).Rows.Count <= 0 Then
                uMsgboxInfo("Tên bạn không có trong hệ thống. Hãy đăng ký với quản trị hệ thống")
            Else
                ' Only the first matching row is checked: its Matkhau value is decrypted and
                ' compared with the trimmed text of txtmatkhau.
                If Trim(txtmatkhau.Text) <> lscommon.DecryptString(ds.Tables(0).Rows(0)("Matkhau").ToString()) Then
                    uMsgboxInfo("Mật khẩu không đúng. Hãy xem lại phím CapsLock")
                    Exit Sub
                End If

                sUsername = Trim(txtten.Text)

                fSCREEN.stabUser.Text = sUsername + " " + GetTenDayDu(sUsername)
                fSCREEN.Refresh()

                Me.Close()
                Cursor.Current = Cursors.WaitCursor
                INIT_MENU()
                Call RemoveAll()
                Call LoadIcon()
                ' The counter is reset after a successful sign-in.
                Login = 0
                Cursor.Current = Cursors.Default
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("Login.ChapNhan:: " & ex.Message)
        Finally
            ' The Finally block runs after Exit Sub as well, dropping both helper references on
            ' every path.
            dalcommon = Nothing
            lscommon = Nothing
        End Try
    End Sub

    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtten.Focus()
    End Sub

    ''' <summary>
    ''' Returns the HoTen value wrapped in parentheses, for example "X" becomes "(X)", and returns
    ''' "" for a null value, no matching row or an error.
    ''' </summary>
    Private Function GetTenDayDu(ByVal Username As String) As String
        Dim dalcommon As New clsDAL("SQLSERVER"), ds As New DataSet, sSql As String
        Try
            ' The N prefix makes the name a Unicode literal, so names with non-ASCII letters still
            ' match.
            sSql = "SELECT HoTen FROM tblHT_NguoiDung WHERE Ten=N'" & sUsername.Replace("'", "''") & "'"
            ds = dalcommon.fcnExecQuery(sSql, "tbl")
            If (ds.Tables(0).Rows.Count > 0) Then
                Return IIf(IsDBNull(ds.Tables(0).Rows(0).Item(0)), "", "(" & ds.Tables(0).Rows(0).Item(0) & ")")
            Else
                Return ""
            End If
        Catch ex As Exception
            uError("GetTenDayDu:: " & ex.Message)
            Return ""
        Finally
            dalcommon = Nothing
            ds = Nothing
        End Try
    End Function

#End Region
End Class
