Imports obvezo.DAL

Public Class clsCVNhan_BUS

    ''' <summary>
    ''' Agent_Code is filtered with strAgentCode inserted verbatim, so the caller must pass a
    ''' parenthesized list such as ('A','B'). strDieuKien is appended as-is and must begin with its
    ''' own AND.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim db As New clsDAL("SQLSERVER")
        Dim sSQL As String
        Try
            sSQL = "SELECT TenLoaiCV,SoCongVan,NgayNhan,NoiGui,NoiDung,CASE Khoa WHEN 1 THEN N'Đã nhận' ELSE N'Chưa nhận' END AS Khoa,NguoiNhan,NguoiNhap,NgayNhap,NguoiSua,NgaySua,GhiChu,ID FROM vwCV_Nhan "
            sSQL = sSQL + " WHERE Agent_Code IN " & strAgentCode & " "
            ' A blank or whitespace-only condition adds nothing, so only the agent filter applies.
            If strDieuKien.Trim() <> "" Then
                sSQL += strDieuKien
            End If
            sSQL += " order by NgayNhan"
            Return db.fcnExecQuery(sSQL, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsCVNhan_BUS.LoadData:: " & ex.Message)
            ' On any error the caller still gets a DataSet holding one table named "tbl", so code
            ' reading Tables(0) or Tables("tbl") finds an empty table.
            Dim dsEmpty As New DataSet()
            dsEmpty.Tables.Add("tbl")
            Return dsEmpty
        Finally
            db = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True when a received document already uses strSoCongVanMoi. When editing, the
    ''' record's current number is excluded so it does not match itself.
    ''' </summary>
    Public Shared Function fcnCheckExist(ByVal strSoCongVanMoi As String, ByVal strSoCongVanHienTai As String) As Boolean
        Dim db As New clsDAL("SQLSERVER")
        Dim sSQL As String
        Dim ds As DataSet = New DataSet()
        Try
            ' Single quotes are doubled before embedding, so "12'A" becomes N'12''A'.
            sSQL = "SELECT * FROM tblCV_Nhan WHERE SoCongVan = N'" & Replace(strSoCongVanMoi, "'", "''") & "'"
            If strSoCongVanHienTai.Trim() <> "" Then
                sSQL += " AND SoCongVan <> N'" & Replace(strSoCongVanHienTai, "'", "''") & "'"
            End If
            ds = db.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsCVNhan_BUS.fcnCheckExist:: " & ex.Message)
            ' An error counts as "exists", which blocks the save rather than letting a possible
            ' duplicate through.
            Return True
        Finally
            db = Nothing
        End Try
    End Function
    Public Shared Function fcnGetData(ByVal strDieuKien As String) As DataSet
        Dim db As New clsDAL("SQLSERVER")
        Dim sSQL As String
        Try
            ' Unlike LoadData, this returns fewer columns, has no agent filter and labels the
            ' status column TinhTrang.
            sSQL = "SELECT TenLoaiCV,SoCongVan,NoiGui,NoiDung, convert(datetime,NgayNhan,103) as NgayNhan, CASE Khoa WHEN 1 THEN N'Đã nhận' ELSE N'Chưa nhận' END AS TinhTrang,NguoiNhan FROM vwCV_Nhan"
            ' The always-true "1=1" lets strDieuKien be appended directly when it starts with AND,
            ' and does nothing when the condition is empty.
            sSQL += " WHERE 1=1 "
            If strDieuKien.Trim() <> "" Then
                sSQL += strDieuKien
            End If
            sSQL += " order by NgayNhan"
            Return db.fcnExecQuery(sSQL, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsNSNhanVien_BUS.fcnGetData:: " & ex.Message)
        Finally
            db = Nothing
            sSQL = Nothing
        End Try
    End Function

End Class
