Imports obvezo.DAL

''' <summary>
''' Shared helpers that query tblKT_TaiKhoan; each call makes its own clsDAL for "SQLSERVER" and
''' drops it when done.
''' </summary>
Public Class clsTaiKhoan_BUS
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim dsData As DataSet
        Dim clsMyDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "SELECT MA_TK,TEN_TK,BAC_TK,TK_ME,TK_THUCHI,TK_NGOAITE,TK_CONGNO,TK_GIATHANH,TK_SOCAI,NGUOINHAP,NGAYNHAP,NGUOISUA,NGAYSUA,ID FROM tblKT_TaiKhoan"
            ' The always-true "1=1" lets any caller condition be appended as-is, so strDieuKien
            ' must start with a connector such as " AND ".
            strSQL += " WHERE 1=1 "
            If strDieuKien.Trim() <> "" Then
                strSQL += strDieuKien
            End If
            strSQL += " order by MA_TK"
            dsData = clsMyDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            ' On failure the message is shown and dsData stays Nothing, so callers get Nothing
            ' back rather than an exception.
            MsgBox("clsTaiKhoan_BUS.LoadData:: " & ex.Message)
        Finally
            clsMyDAL = Nothing
        End Try
        Return dsData
    End Function

    Public Shared Function fcnCheckTenTKExist(ByVal strTenTaiKhoanMoi As String, ByVal strTenTaiKhoanHienTai As String) As Boolean
        Dim clsMyDAL As New clsDAL("SQLSERVER")
        Dim dsExist As New DataSet
        Try
            Dim strSQL As String = "SELECT * FROM tblKT_TaiKhoan WHERE TEN_TK = N'" & Replace(strTenTaiKhoanMoi, "'", "''") & "'"
            ' An empty current name means a new account; otherwise the account's own name is
            ' excluded, so editing it without renaming is not reported as a duplicate.
            If strTenTaiKhoanHienTai.Trim() <> "" Then
                strSQL = strSQL & " AND TEN_TK <> N'" & Replace(strTenTaiKhoanHienTai, "'", "''") & "'"
            End If
            dsExist = clsMyDAL.fcnExecQuery(strSQL, "tbl")
            If dsExist.Tables(0).Rows.Count > 0 Then
                fcnCheckTenTKExist = True
            Else
                fcnCheckTenTKExist = False
            End If

        Catch ex As Exception
            ' Any query error reports the name as taken, which keeps callers from saving when the
            ' check could not run.
            fcnCheckTenTKExist = True
            clsCommon.uMsgboxInfo("fcnCheckExist:: " & ex.Message)
        End Try
    End Function

    Public Shared Function fcnCheckMaTKExist(ByVal strMaTaiKhoanMoi As String, ByVal strMaTaiKhoanHienTai As String) As Boolean
        Dim clsMyDAL As New clsDAL("SQLSERVER")
        Dim dsExist As New DataSet
        Try
            Dim strSQL As String = "SELECT * FROM tblKT_TaiKhoan WHERE MA_TK = N'" & Replace(strMaTaiKhoanMoi, "'", "''") & "'"
            ' Same rule as the name check: a non-empty current code excludes the record being
            ' edited, e.g. editing code "111" to "111" finds no other row and returns False.
            If strMaTaiKhoanHienTai.Trim() <> "" Then
                strSQL = strSQL & " AND MA_TK <> N'" & Replace(strMaTaiKhoanHienTai, "'", "''") & "'"
            End If
            dsExist = clsMyDAL.fcnExecQuery(strSQL, "tbl")
            If dsExist.Tables(0).Rows.Count > 0 Then
                fcnCheckMaTKExist = True
            Else
                fcnCheckMaTKExist = False
            End If

        Catch ex As Exception
            fcnCheckMaTKExist = True
            clsCommon.uMsgboxInfo("fcnCheckExist:: " & ex.Message)
        End Try
    End Function


End Class
