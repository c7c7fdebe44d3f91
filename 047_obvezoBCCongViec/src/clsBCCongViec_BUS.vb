''' <summary>
''' Queries one user's work-report rows for the given agent codes through the SQL Server data layer
''' and returns them as a DataSet ordered by NgayLap.
''' </summary>
Public Class clsBCCongViec_BUS
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String, ByVal strUserName As String) As DataSet
        Dim objDAL As New obvezo.clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            Try
                ' strAgentCode is inserted as is, so it must already be a parenthesised list;
                ' Status_Post '00' becomes 0 and any other value 1.
                strSQL = "SELECT NgayLap,CongViec,ThoiGianTH,KetQua,NguoNhan1,NguoiNhan2,CASE Status_Post WHEN '00' THEN 0 ELSE 1 END AS Status_Post,ID FROM tblNS_BCCongViec " & _
                         " WHERE AgentCode IN " & strAgentCode & " and NguoiLap = N'" & Replace(strUserName, "'", "''") & "'"
                ' An all-whitespace condition adds no filter.
                If strDieuKien.Trim <> "" Then
                    strSQL &= "AND " & strDieuKien
                End If
                strSQL &= " order by NgayLap"
                LoadData = objDAL.fcnExecQuery(strSQL, "tbl")

            Catch ex As Exception
                ' After the message, the function returns Nothing.
                MsgBox("clsBCCongViec_BUS.LoadData:: " & ex.Message)
            End Try
        Finally
            objDAL = Nothing
        End Try
    End Function
End Class
