Imports obvezo.DAL

Public Class clsLoaiCV_BUS


    ''' <summary>
    ''' Builds one query on tblDM_LoaiCV, appends the caller's condition only when it is not blank,
    ''' and sorts by NgayNhap then TenLoaiCV. On an exception it shows a message box and falls
    ''' through to the final Return, so the caller receives Nothing instead of a DataSet.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim dsData As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            strSQL = "SELECT TenLoaiCV,NguoiNhap,NgayNhap,NguoiSua,NgaySua,ID FROM tblDM_LoaiCV "
            ' The always-true "1=1" lets the optional condition be added with a plain "AND"
            ' prefix, so the SQL stays valid whether or not a condition is given.
            strSQL = strSQL & " WHERE 1=1 "
            If strDieuKien.Trim <> "" Then
                strSQL = strSQL & "AND " & strDieuKien
            End If
            strSQL = strSQL + " order by NgayNhap,TenLoaiCV"
            dsData = clsDAL.fcnExecQuery(strSQL, "tbl")
            Return dsData
        Catch ex As Exception
            MsgBox("clsLoaiCV_BUS.LoadData:: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
        Return dsData
    End Function

    ''' <summary>
    ''' Returns True when another row already uses the new name. Example: new "A" and current "A"
    ''' produce WHERE TenLoaiCV = N'A' AND TenLoaiCV &lt;&gt; N'A', which matches nothing, so
    ''' keeping the same name on edit is not a duplicate.
    ''' </summary>
    Public Shared Function fcnCheckExist(ByVal strTenLoaiCVMoi As String, ByVal strTenLoaiCVHienTai As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet
        Try
            Dim strSQL As String
            ' Doubling single quotes keeps names such as O'Neil inside the literal. The N prefix
            ' sends the text as Unicode.
            strSQL = "SELECT * FROM tblDM_LoaiCV WHERE TenLoaiCV = N'" & Replace(strTenLoaiCVMoi, "'", "''") & "'"
            If strTenLoaiCVHienTai.Trim <> "" Then
                strSQL = strSQL & " AND TenLoaiCV <> N'" & Replace(strTenLoaiCVHienTai, "'", "''") & "'"
            End If

            dsData = clsDAL.fcnExecQuery(strSQL, "tbl")
            If dsData.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fcnCheckExist:: " & ex.Message)
            ' An error reports True, so the caller treats the name as taken.
            Return True
        End Try
        Return False
    End Function

    ''' <summary>
    ''' True when any tblCV_Gui row references this ID through LoaiCongVanID. An error also returns
    ''' True.
    ''' </summary>
    Public Shared Function fcnCheckXoa1(ByVal intID As Integer) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet
        Try
            Dim strSQL As String
            strSQL = "select ID " & _
                     " from tblCV_Gui " & _
                     "where LoaiCongVanID = " & intID & " "

            dsData = clsDAL.fcnExecQuery(strSQL, "tbl")
            If dsData.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsLoaiCV_BUS.fcnCheckXoa:: " & ex.Message)
            Return True
        Finally
            clsDAL = Nothing
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Same test as fcnCheckXoa1 against tblCV_Nhan; the two results together cover both tables.
    ''' </summary>
    Public Shared Function fcnCheckXoa2(ByVal intID As Integer) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet
        Try
            Dim strSQL As String
            strSQL = "select ID " & _
                     " from tblCV_Nhan " & _
                     "where LoaiCongVanID = " & intID & " "

            dsData = clsDAL.fcnExecQuery(strSQL, "tbl")
            If dsData.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsLoaiCV_BUS.fcnCheckXoa:: " & ex.Message)
            Return True
        Finally
            clsDAL = Nothing
        End Try
        Return False
    End Function

End Class
