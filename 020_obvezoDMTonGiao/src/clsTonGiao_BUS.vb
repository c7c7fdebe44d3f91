Public Class clsTonGiao_BUS
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Try
            Dim strSelect As String = _
            "SELECT TenTonGiao,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung,ID " & _
                "FROM tblDM_TonGiao"
            strSelect = strSelect & " WHERE 1=1 "
            If strDieuKien.Trim <> "" Then
                strSelect = strSelect & "AND " & strDieuKien
            End If
            strSelect = strSelect & " order by TenTonGiao"
            Return objData.fcnExecQuery(strSelect, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTonGiao_BUS.LoadData:: " & ex.Message)
        Finally
            objData = Nothing
        End Try
    End Function

    Public Shared Function fcnCheckExist(ByVal strTenTonGiaoMoi As String, ByVal strTenTonGiaoHienTai As String) As Boolean
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Dim dtTemp As New DataSet
        Try
            Dim strSelect As String = "SELECT * FROM tblDM_TonGiao WHERE TenTonGiao = N'" & Replace(strTenTonGiaoMoi, "'", "''") & "'"
            If strTenTonGiaoHienTai.Trim <> "" Then
                strSelect = strSelect & " AND TenTonGiao <> N'" & Replace(strTenTonGiaoHienTai, "'", "''") & "'"
            End If
            dtTemp = objData.fcnExecQuery(strSelect, "tbl")
            If dtTemp.Tables(0).Rows.Count > 0 Then Return True
            Return False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTonGiao_BUS.fcnCheckExist:: " & ex.Message)
        Finally
            objData = Nothing
        End Try
    End Function
    Public Shared Function fcnCheckXoa(ByVal intID As Integer) As Boolean
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Dim dtTemp As New DataSet
        Try
            Dim strSelect As String = "select ID " & _
                                      " from tblNS_NhanVien where TonGiaoID = " & intID & " "
            dtTemp = objData.fcnExecQuery(strSelect, "tbl")
            If dtTemp.Tables(0).Rows.Count > 0 Then Return True
            Return False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTonGiao_BUS.fcnCheckXoa:: " & ex.Message)
        Finally
            objData = Nothing
        End Try
    End Function
End Class
