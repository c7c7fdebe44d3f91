''' <summary>
''' Queries the religion table for the religion forms: LoadData returns the grid's rows sorted by
''' name, and the two check functions answer yes or no through Query. An exception in a public
''' function is shown in a message box, and that function then returns Nothing or False.
''' </summary>
Public Class clsTonGiao_BUS
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Try
            Dim strSelect As String = _
            "SELECT TenTonGiao,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung,ID " & _
                "FROM tblDM_TonGiao"
            ' WHERE 1=1 lets any condition follow with AND, so "TTSuDung=1" gives ... WHERE 1=1
            ' AND TTSuDung=1 order by TenTonGiao.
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
        Try
            Dim strSelect As String = "SELECT * FROM tblDM_TonGiao WHERE TenTonGiao = @p0"
            ' A non-empty current name is excluded, so a row holding that same name is not
            ' reported as a clash.
            If strTenTonGiaoHienTai.Trim <> "" Then
                Return Query(strSelect & " AND TenTonGiao <> @p1", strTenTonGiaoMoi, strTenTonGiaoHienTai)
            End If
            Return Query(strSelect, strTenTonGiaoMoi)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTonGiao_BUS.fcnCheckExist:: " & ex.Message)
        End Try
    End Function
    Public Shared Function fcnCheckXoa(ByVal intID As Integer) As Boolean
        Try
            Return Query("select ID from tblNS_NhanVien where TonGiaoID = @p0", intID)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTonGiao_BUS.fcnCheckXoa:: " & ex.Message)
        End Try
    End Function

    Private Shared Function Query(ByVal strSQL As String, ByVal ParamArray arrValue() As Object) As Boolean
        Using cn As New SqlClient.SqlConnection(New clsDAL("SQLSERVER").sConn), cmd As New SqlClient.SqlCommand(strSQL, cn)
            For intI As Integer = 0 To arrValue.Length - 1
                cmd.Parameters.AddWithValue("@p" & intI, arrValue(intI))
            Next
            Dim dtTemp As New DataSet
            Call New SqlClient.SqlDataAdapter(cmd).Fill(dtTemp)
            Return dtTemp.Tables(0).Rows.Count > 0
        End Using
    End Function
End Class
