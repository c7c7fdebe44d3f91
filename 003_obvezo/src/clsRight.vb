' Checks whether a user holds a given action right (print, add, edit or delete) on a permission,
' through any permission group the user belongs to. Each check first turns the permission code and
' the user name into numeric IDs with the two lookup functions. It then asks whether any row in
' tblHT_Nhom_Quyen for one of the user's groups has that permission with the matching flag column
' set to 1. All members are Shared and keep no state between calls, and each call builds its own
' clsDAL for the "SQLSERVER" connection. Errors appear in a message box and come back as False or
' 0.
Option Explicit On 
Imports System.Data.OracleClient
Public Class clsRight
    ''' <summary>
    ''' Returns True when at least one of the user's groups has InAn=1 for the permission. Example:
    ''' user ID 7 and permission ID 3 give "WHERE NguoiDungID=7) AND QuyenID =3 AND InAn=1", and one
    ''' matching row yields True.
    ''' </summary>
    Public Shared Function fcnQuyenInAn(ByVal strUserName As String, ByVal strFuntionCode As String) As Boolean
        Dim sSQL As String
        Dim objAdp As OracleDataAdapter
        Dim objDataSet As New DataSet
        Dim objConnect As New clsDAL("SQLSERVER")
        Dim iQuyen As Integer
        Dim iNguoiDung As Integer
        Try
            ' Both lookups return 0 when nothing is found or an error occurs. The query then runs
            ' with 0 and matches only if the tables hold rows with that ID, so an unknown user or
            ' code normally ends as False.
            iQuyen = fcnGetQuyenID(strFuntionCode)
            iNguoiDung = fcnGetUserID(strUserName)


            ' The IDs are Integers, so they are concatenated straight into the SQL without quotes.
            sSQL = "SELECT * FROM tblHT_Nhom_Quyen " & _
              "WHERE NhomQuyenID IN (Select NhomQuyenID FROM tblHT_ND_Quyen " & _
              "WHERE NguoiDungID=" & iNguoiDung & ") AND QuyenID =" & iQuyen & " AND InAn=1"
            objDataSet = objConnect.fcnExecQuery(sSQL, "tbl")
            ' Only the row count matters. No column of the returned rows is read.
            If objDataSet.Tables(0).Rows.Count > 0 Then
                fcnQuyenInAn = True
            Else
                fcnQuyenInAn = False
            End If
        Catch ex As Exception
            MsgBox("clsRight.QuyenInAn:: " & ex.Message)
            fcnQuyenInAn = False
        Finally
            objDataSet = Nothing
            objConnect = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same steps as fcnQuyenInAn, but it tests the Them flag column.
    ''' </summary>
    Public Shared Function fcnQuyenThem(ByVal strUserName As String, ByVal strFuntionCode As String) As Boolean
        Dim sSQL As String
        Dim objAdp As OracleDataAdapter
        Dim objDataSet As New DataSet
        Dim objConnect As New clsDAL("SQLSERVER")
        Dim iQuyen As Integer
        Dim iNguoiDung As Integer
        Try
            iQuyen = fcnGetQuyenID(strFuntionCode)
            iNguoiDung = fcnGetUserID(strUserName)

            sSQL = "SELECT * FROM tblHT_Nhom_Quyen " & _
                "WHERE NhomQuyenID IN (Select NhomQuyenID FROM tblHT_ND_Quyen " & _
                "WHERE NguoiDungID=" & iNguoiDung & ") AND QuyenID =" & iQuyen & " AND Them=1"
            objDataSet = objConnect.fcnExecQuery(sSQL, "tbl")
            If objDataSet.Tables(0).Rows.Count > 0 Then
                fcnQuyenThem = True
            Else
                fcnQuyenThem = False
            End If
        Catch ex As Exception
            MsgBox("clsRight.QuyenThem:: " & ex.Message)
            fcnQuyenThem = False
        Finally
            objDataSet = Nothing
            objConnect = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same steps as fcnQuyenInAn, but it tests the Sua flag column.
    ''' </summary>
    Public Shared Function fcnQuyenSua(ByVal strUserName As String, ByVal strFuntionCode As String) As Boolean
        Dim sSQL As String
        Dim objAdp As OracleDataAdapter
        Dim objDataSet As New DataSet
        Dim objConnect As New clsDAL("SQLSERVER")
        Dim iQuyen As Integer
        Dim iNguoiDung As Integer
        Try
            iQuyen = fcnGetQuyenID(strFuntionCode)
            iNguoiDung = fcnGetUserID(strUserName)

            sSQL = "SELECT * FROM tblHT_Nhom_Quyen " & _
                "WHERE NhomQuyenID IN (Select NhomQuyenID FROM tblHT_ND_Quyen " & _
                "WHERE NguoiDungID=" & iNguoiDung & ") AND QuyenID =" & iQuyen & " AND Sua=1"
            objDataSet = objConnect.fcnExecQuery(sSQL, "tbl")
            If objDataSet.Tables(0).Rows.Count > 0 Then
                fcnQuyenSua = True
            Else
                fcnQuyenSua = False
            End If
        Catch ex As Exception
            MsgBox("clsRight.QuyenSua:: " & ex.Message)
            fcnQuyenSua = False
        Finally
            objDataSet = Nothing
            objConnect = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same steps as fcnQuyenInAn, but it tests the Xoa flag column.
    ''' </summary>
    Public Shared Function fcnQuyenXoa(ByVal strUserName As String, ByVal strFuntionCode As String) As Boolean
        Dim sSQL As String
        Dim objAdp As OracleDataAdapter
        Dim objDataSet As New DataSet
        Dim objConnect As New clsDAL("SQLSERVER")
        Dim iQuyen As Integer
        Dim iNguoiDung As Integer
        Try
            iQuyen = fcnGetQuyenID(strFuntionCode)
            iNguoiDung = fcnGetUserID(strUserName)

            sSQL = "SELECT * FROM tblHT_Nhom_Quyen " & _
                "WHERE NhomQuyenID IN (Select NhomQuyenID FROM tblHT_ND_Quyen " & _
                "WHERE NguoiDungID=" & iNguoiDung & ") AND QuyenID =" & iQuyen & " AND Xoa=1"
            objDataSet = objConnect.fcnExecQuery(sSQL, "tbl")
            If objDataSet.Tables(0).Rows.Count > 0 Then
                fcnQuyenXoa = True
            Else
                fcnQuyenXoa = False
            End If
        Catch ex As Exception
            MsgBox("clsRight.QuyenXoa:: " & ex.Message)
            fcnQuyenXoa = False
        Finally
            objDataSet = Nothing
            objConnect = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up the user by Ten and returns the first row's ID through CInt. When several users
    ''' share a name, whichever row comes back first wins, and no match returns 0.
    ''' </summary>
    Public Shared Function fcnGetUserID(ByVal strUserName As String) As Integer
        Dim strSQL As String
        Dim objDataSet As New DataSet
        Dim objConnect As New clsDAL("SQLSERVER")
        Try
            ' The name is trimmed and its single quotes are doubled so it stays inside the N''
            ' Unicode literal. For example, "O'Hara " becomes N'O''Hara'.
            strSQL = "SELECT ID FROM tblHT_NguoiDung WHERE Ten=N'" & strUserName.Trim.Replace("'", "''") & "'"
            objDataSet = objConnect.fcnExecQuery(strSQL, "tbl")
            If objDataSet.Tables(0).Rows.Count > 0 Then
                Return CInt(objDataSet.Tables(0).Rows(0)(0))
            Else
                Return 0
            End If
        Catch ex As Exception
            MsgBox("clsRight.fcnGetUserID:: " & ex.Message)
            Return 0
        Finally
            objDataSet = Nothing
            objConnect = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Resolves a permission code against tblHT_Quyen.Ma in the same way as fcnGetUserID, returning
    ''' the first matching ID or 0 when there is no match or an error occurs.
    ''' </summary>
    Public Shared Function fcnGetQuyenID(ByVal strMa As String) As Integer
        Dim strSQL As String
        Dim objDataSet As New DataSet
        Dim objConnect As New clsDAL("SQLSERVER")
        Try
            strSQL = "SELECT ID FROM tblHT_Quyen WHERE Ma=N'" & strMa.Trim.Replace("'", "''") & "'"
            objDataSet = objConnect.fcnExecQuery(strSQL, "tbl")
            If objDataSet.Tables(0).Rows.Count > 0 Then
                Return CInt(objDataSet.Tables(0).Rows(0)(0))
            Else
                Return 0
            End If
        Catch ex As Exception
            MsgBox("clsRight.fcnGetQuyenID:: " & ex.Message)
            Return 0
        Finally
            objDataSet = Nothing
            objConnect = Nothing
        End Try
    End Function

End Class
