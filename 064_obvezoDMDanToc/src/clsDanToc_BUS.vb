Imports obvezo.DAL

Public Class clsDanToc_BUS
    ''' <summary>
    ''' Appends strDieuKien as a raw SQL fragment after "AND", so callers must pass a valid
    ''' condition with quotes already escaped. If the query throws, the message is shown and the
    ''' function returns Nothing.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim cls As New clsDAL("SQLSERVER")
        Try
            ' TTSuDung equal to 1 is shown as 'Có'; any other value, NULL included, falls to the
            ' ELSE branch and shows 'Không'.
            Dim strSql As String = "SELECT TenDanToc,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung,ID FROM tblDM_DanToc "
            ' The always-true "1=1" lets the optional condition always be joined with a leading
            ' AND.
            strSql = strSql + " WHERE 1=1 "
            If strDieuKien.Trim() <> "" Then
                strSql += "AND " & strDieuKien
            End If
            strSql += " order by TenDanToc"
            Return cls.fcnExecQuery(strSql, "tbl")
        Catch ex As Exception
            MsgBox("clsDanToc_BUS.LoadData:: " & ex.Message)
        Finally
            cls = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True when some row other than the current name already uses the new name. For
    ''' example, saving "Kinh" with current name "Kinh" yields no rows, so the result is False. On
    ''' error it returns True, so callers treat failure as a duplicate.
    ''' </summary>
    Public Shared Function fcnCheckExist(ByVal strTenDanTocMoi As String, ByVal strTenDanTocHienTai As String) As Boolean
        Dim cls As New clsDAL("SQLSERVER")
        Dim myDs As New DataSet
        Try
            Dim strSql As String = "SELECT * FROM tblDM_DanToc " & _
                                 "WHERE TenDanToc = N'" & Replace(strTenDanTocMoi, "'", "''") & "'"
            If strTenDanTocHienTai.Trim <> "" Then
                strSql += " AND TenDanToc <> N'" & Replace(strTenDanTocHienTai, "'", "''") & "'"
            End If
            myDs = cls.fcnExecQuery(strSql, "tbl")
            If myDs.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fcnCheckExist:: " & ex.Message)
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Returns True when any employee row references this ID; errors also give True.
    ''' </summary>
    Public Shared Function fcnCheckXoa(ByVal intID As Integer) As Boolean
        Dim cls As New clsDAL("SQLSERVER")
        Dim myDs As New DataSet
        Try
            Dim strSql As String = "select ID " & _
                                   " from tblNS_NhanVien where DanTocID = " & intID & " "

            myDs = cls.fcnExecQuery(strSql, "tbl")
            If myDs.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTrinhDo_BUS.fcnCheckXoa:: " & ex.Message)
            Return True
        Finally
            cls = Nothing
        End Try
    End Function
End Class
