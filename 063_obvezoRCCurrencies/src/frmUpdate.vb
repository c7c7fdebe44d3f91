' Form for adding a row to tblRC_Currencies or editing an existing one. The constructor's id
' chooses the mode, and the user name goes into the audit fields. On save, each entered value is
' checked against existing rows with fcnKiemTra, which appends a WHERE clause to a SELECT ID
' query. The row is then written with clsRC_Currencies.Update, and save is raised so a listener
' can react. intID and strUser are set once in the constructor and read by the Load and save
' handlers.
Option Strict Off
Option Explicit On 

Imports obvezo.DAL
Imports System.Data.SqlClient
Public Class frmUpdate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An id of -1 (the default) means add mode and a positive id is the row to edit. Zero or
    ''' another negative value matches neither branch of btnGhi_Click, so saving does nothing.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = -1, Optional ByVal User As String = "USER1")

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = id
        strUser = User
    End Sub

    ''' <summary>
    ''' Raised after a successful insert or edit.
    ''' </summary>
    Public Event save()
    Private intID As Integer
    Private strUser As String
    ''' <summary>
    ''' Returns the ID of the first row matching the given clause, or 0 when none match; after an
    ''' error it reports and rethrows.
    ''' </summary>
    Private Function fcnKiemTra(ByVal strKT As String) As Integer
        Try
            Dim ds As New DataSet, intKey As Integer, dal As New clsDAL("SQLSERVER")
            Dim strSQL As String = "SELECT ID FROM tblRC_Currencies"
            ' strKT must start with a space, e.g. " WHERE CODE =N'USD'" gives "SELECT ID FROM
            ' tblRC_Currencies WHERE CODE =N'USD'".
            strSQL += strKT
            ds = dal.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' Only the first column of the first returned row is read.
                intKey = CInt(ds.Tables(0).Rows(0).Item(0))
                Return intKey
            Else
                intKey = 0
                Return intKey
            End If
        Catch ex As Exception
            uError("frmUpdate.fcnKiemTra : " & ex.Message)
            ' Rethrown, so the catch in btnGhi_Click reports the error again and the save stops.
            Throw
        End Try
    End Function
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The code is locked in edit mode because the edit branch never checks or assigns
            ' CODE.
            If intID > 0 Then
                txtMa.ReadOnly = True
            End If

        Catch ex As Exception
            uError("frmUpdate.frmUpdate_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            Dim strSQL As String
            ' Add mode: code and name must be non-empty and unique, while the number may be empty
            ' but must be unique if given.
            If intID < 0 Then
                Dim clsCurrency As clsRC_Currencies = New clsRC_Currencies()
                If txtMa.Text.Trim <> "" Then
                    ' Single quotes are doubled so that input such as O'X stays inside the N''
                    ' literal, and the N prefix marks the literal as Unicode.
                    strSQL = " WHERE CODE =N'" & txtMa.Text.Trim.Replace("'", "''") & "'"
                    If fcnKiemTra(strSQL) > 0 Then
                        uMsgboxInfo("Mã tiền không được trùng nhau. Hãy nhập lại")
                        txtMa.Focus()
                        Return
                    End If
                    clsCurrency.CODE = txtMa.Text.Trim()
                Else
                    uMsgboxInfo("Mã tiền không được trống. Hãy nhập lại")
                    txtMa.Focus()
                    Exit Sub
                End If
                If txtTen.Text.Trim <> "" Then
                    strSQL = " WHERE MEANING =N'" & txtTen.Text.Trim.Replace("'", "''") & "'"
                    If fcnKiemTra(strSQL) > 0 Then
                        uMsgboxInfo("Tên tiền không được trùng nhau. Hãy nhập lại")
                        txtTen.Focus()
                        Exit Sub
                    End If
                    clsCurrency.MEANING = txtTen.Text.Trim()
                Else
                    uMsgboxInfo("Tên tiền không được trống. Hãy nhập lại")
                    txtTen.Focus()
                    Exit Sub
                End If
                If txtMaso.Text.Trim <> "" Then
                    strSQL = " WHERE CODE_NUMBER =N'" & txtMaso.Text.Trim.Replace("'", "''") & "'"
                    If fcnKiemTra(strSQL) > 0 Then
                        uMsgboxInfo("Mã số không được trùng nhau. Hãy nhập lại")
                        txtMaso.Focus()
                        Exit Sub
                    End If
                Else : ' Khi Mã số để trống thì lưu là ""
                End If
                ' Assigned outside the check, so an empty number is stored as "".
                clsCurrency.CODE_NUMBER = txtMaso.Text.Trim()

                clsCurrency.CREATED_DATE = Today
                clsCurrency.CREATED_USER = strUser
                clsCurrency.sTenBang = "tblRC_Currencies"
                ' On success the fields are cleared and the form stays open for the next entry.
                If clsCurrency.Update(Nothing, "") Then
                    RaiseEvent save()
                    uMsgboxInfo("Thêm mới thành công ")
                    txtMa.Text = ""
                    txtTen.Text = ""
                    txtMaso.Text = ""
                    txtMa.Focus()
                Else
                    uMsgboxInfo("Thêm mới không thành công ")
                End If
            End If
            If intID > 0 Then
                ' This branch never assigns CODE, so only MEANING, CODE_NUMBER and the LATEST
                ' fields are changed here.
                Dim clsCurrency As clsRC_Currencies = New clsRC_Currencies(intID, "tblRC_Currencies")
                clsCurrency.CODE_NUMBER = txtMaso.Text.Trim()
                If txtTen.Text.Trim <> "" Then
                    strSQL = " WHERE MEANING =N'" & txtTen.Text.Trim.Replace("'", "''") & "'"
                    ' A match conflicts only when it belongs to another row. For intID 5, a name
                    ' found on row 5 passes and one found on row 7 is rejected. And evaluates both
                    ' calls, so the query runs twice.
                    If fcnKiemTra(strSQL) > 0 And fcnKiemTra(strSQL) <> intID Then
                        uMsgboxInfo("Tên tiền không được trùng nhau. Hãy nhập lại")
                        txtTen.Focus()
                        Exit Sub
                    End If
                    clsCurrency.MEANING = txtTen.Text.Trim()
                Else
                    uMsgboxInfo("Tên tiền không được trống. Hãy nhập lại")
                    txtTen.Focus()
                    Exit Sub
                End If
                If txtMaso.Text.Trim <> "" Then
                    strSQL = " WHERE CODE_NUMBER =N'" & txtMaso.Text.Trim.Replace("'", "''") & "'"
                    If fcnKiemTra(strSQL) > 0 And fcnKiemTra(strSQL) <> intID Then
                        uMsgboxInfo("Mã số không được trùng nhau. Hãy nhập lại")
                        txtMaso.Focus()
                        Exit Sub
                    End If

                Else : ' Khi Mã số để trống thì lưu là ""
                End If
                clsCurrency.LATEST_DATE = Today
                clsCurrency.LATEST_USER = strUser
                ' On success the form closes before save is raised.
                If clsCurrency.Update(Nothing, "") Then
                    uMsgboxInfo("Sửa thành công ")
                    Me.Close()
                    RaiseEvent save()
                Else
                    uMsgboxInfo("Sửa không thành công ")

                End If
            End If
        Catch ex As Exception
            uError("frmUpdate.btnGhi_Click : " & ex.Message)
        End Try
    End Sub
End Class
