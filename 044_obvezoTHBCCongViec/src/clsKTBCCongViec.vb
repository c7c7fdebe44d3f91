''' <summary>
''' Queries employees of the given agent codes, each with a false Chon column, ordered by employee
''' code.
''' </summary>
Public Class clsKTBCCongViec
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            ' strAgentCode must already be a parenthesized list, since it follows IN directly.
            strSQL = "SELECT CONVERT(bit,0) AS Chon,MaNhanVien,TenNhanVien FROM tblNS_NhanVien " & _
                     " WHERE Agent_Code IN " & strAgentCode & " "
            If strDieuKien.Trim <> "" Then
                strSQL &= "AND " & strDieuKien
            End If
            strSQL &= " order by MaNhanVien"
            LoadData = objDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            ' On failure the message is shown and LoadData returns Nothing.
            clsCommon.uMsgboxInfo("clsKTBCCongViec.LoadData:: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function
End Class
