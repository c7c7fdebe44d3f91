''' <summary>
''' Runs SQL queries against vwCV_Gui and tblCV_Gui through a new clsDAL("SQLSERVER") created in
''' each call, and returns the rows in a DataSet table named "tbl". LoadData and fcnGetData add a
''' caller-supplied WHERE fragment exactly as given and sort by NgayGui. fcnCheckExist tests whether
''' a SoCongVan value is already taken. Every method catches its own exceptions, shows them through
''' clsCommon.uMsgboxInfo and returns a fallback value instead of rethrowing.
''' </summary>
Public Class clsCVGui_BUS
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim dstData As DataSet
        Dim objData As New clsDAL("SQLSERVER")
        Try
            Dim strSql As String = "SELECT TenLoaiCV,SoCongVan,NgayGui,Noigui,NoiDung,CASE Khoa WHEN 1 THEN N'Đã gửi' ELSE N'Chưa gửi' END AS Khoa,NguoiSoan,NguoiDuyet,NguoiNhap,NgayNhap,NguoiSua,NgaySua,GhiChu,ID FROM vwCV_Gui "
            ' strAgentCode goes into the SQL as is, so it must already be a parenthesized list
            ' such as ('A1','A2'). strDieuKien follows right after it and so needs its own leading
            ' AND, e.g. " AND NguoiSoan = N'x'".
            strSql += " WHERE Agent_Code IN " & strAgentCode & " "
            If (strDieuKien.Trim <> "") Then
                strSql += strDieuKien
            End If
            strSql += " order by NgayGui"
            dstData = objData.fcnExecQuery(strSql, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsCVGui_BUS.LoadData:: " + ex.Message)
            ' On failure an empty DataSet holding an empty "tbl" table is returned, so callers
            ' that read Tables(0) still find a table.
            dstData = New DataSet()
            dstData.Tables.Add("tbl")
        Finally
            objData = Nothing
        End Try
        Return dstData
    End Function

    Public Shared Function fcnCheckExist(ByVal strSoCongVanMoi As String, ByVal strSoCongVanHienTai As String) As Boolean
        Dim objData As New clsDAL("SQLSERVER")
        Dim dstData As New DataSet
        Try
            Dim strSql As String = "SELECT * FROM tblCV_Gui WHERE SoCongVan = N'" + strSoCongVanMoi.Replace("'", "''") + "'"
            ' A blank current number checks the whole table. Otherwise the record's own number is
            ' excluded, so saving new "12/CV" over current "12/CV" finds no rows and returns
            ' False.
            If (strSoCongVanHienTai.Trim <> "") Then
                strSql += " AND SoCongVan <> N'" + strSoCongVanHienTai.Replace("'", "''") + "'"
            End If
            dstData = objData.fcnExecQuery(strSql, "tbl")
            If dstData.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsCVGui_BUS.fcnCheckExist:: " + ex.Message)
            ' A failed query is reported as the number already existing.
            Return True
        Finally
            objData = Nothing
        End Try
    End Function
    Public Shared Function fcnGetData(ByVal strDieuKien As String) As DataSet
        Dim strSql As String
        Dim dstData As DataSet
        Dim objData As New clsDAL("SQLSERVER")
        Try
            strSql = "SELECT TenLoaiCV,SoCongVan,NoiGui,NoiDung, CASE Khoa WHEN 1 THEN N'Đã gửi' ELSE N'Chưa gửi' END AS TinhTrang,convert(datetime,NgayGui,103) as NgayGui, NguoiSoan,NguoiDuyet FROM vwCV_Gui"
            ' WHERE 1=1 lets strDieuKien begin with AND whether or not any other condition is
            ' present.
            strSql = strSql + " WHERE 1=1 "

            If strDieuKien.Trim <> "" Then
                strSql = strSql & strDieuKien
            End If
            strSql = strSql + " order by NgayGui"
            dstData = objData.fcnExecQuery(strSql, "tbl")
            Return dstData
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsNSNhanVien_BUS.fcnGetData:: " & ex.Message)
            ' Unlike LoadData, a failure here returns Nothing rather than an empty DataSet.
            Return Nothing
        Finally
            objData = Nothing
            strSql = Nothing
        End Try
    End Function
End Class
