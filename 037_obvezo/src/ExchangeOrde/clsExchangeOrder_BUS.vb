Imports System.Data.SqlClient
Namespace ExchangeOrde
Public Class clsExchangeOrder_BUS
    Private Shared Function fcnExec(ByVal strSQL As String, ByVal ParamArray arrValue() As Object) As Object
        Dim objDAL As New clsDAL("SQLSERVER")
        Using cn As New SqlConnection(objDAL.sConn)
            Dim cmd As New SqlCommand(strSQL, cn)
            For i As Integer = 0 To UBound(arrValue)
                cmd.Parameters.AddWithValue("@p" & i, arrValue(i))
            Next
            cn.Open()
            If strSQL.StartsWith("SELECT") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Shared Function fcnCheckExistNo(ByVal strSoMoi As String, ByVal strSoHienTai As String) As Boolean
        Try
            ' True when another order already holds the new number. Rows matching the current
            ' number are excluded, so an edit that keeps its own number passes.
            Return fcnExec("SELECT COUNT(*) FROM tblTI_EX_Order WHERE SERIAL_NO = @p0 AND SERIAL_NO <> @p1", strSoMoi, strSoHienTai.Trim) > 0
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsExchangeOrder_BUS.fcnCheckExistNo:: " & ex.Message)
            ' Returning True on error makes callers treat the number as taken.
            Return True
        End Try
    End Function

    ''Xoa cac chi tiet
    Public Shared Function DeleteLinesData(ByVal SerialNo As String) As Boolean
        Try
            ' Returns True even when no line matched.
            fcnExec("DELETE FROM tblTI_EX_Itineary WHERE SERIAL_NO = @p0", SerialNo)
            Return True
        Catch ex As Exception
            clsCommon.uError("DeleteLinesData: " & ex.Message)
        End Try
    End Function

    ''Xoa order va cac chi tiet
    Public Shared Function DeleteHeadersData(ByVal HeaderID As Integer, ByVal SerialNo As String) As Boolean
        Try
            ' Lines are deleted first; if that fails, AndAlso skips the header delete. The result
            ' is True only when a header row with this ID was removed.
            Return DeleteLinesData(SerialNo) AndAlso fcnExec("DELETE FROM tblTI_EX_Order WHERE ID = @p0", HeaderID) > 0
        Catch ex As Exception
            clsCommon.uError("DeleteHeadersData: " & ex.Message)
        End Try
    End Function
End Class
End Namespace
