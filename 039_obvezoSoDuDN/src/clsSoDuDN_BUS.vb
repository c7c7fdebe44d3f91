Imports System

Public Class clsSoDuDN_BUS
    ''' <summary>
    ''' Looks up the ID of the tblKT_DuDK row matching MaTK, MaTT, AgentCode and year Nam, and
    ''' returns the first row's ID. It returns 0 both when no row matches and when the query throws;
    ''' the error is passed to clsCommon.uError. Single quotes in the text arguments are doubled so
    ''' each value stays inside its SQL string literal.
    ''' </summary>
    Public Shared Function GetSoDuDN_ID(ByVal MaTK As String, ByVal MaTT As String, ByVal AgentCode As String, ByVal Nam As Integer) As Long
        Dim obj As New clsDAL("SQLSERVER")
        Dim objDataSet As New DataSet
        Try
            Dim strSQL As String = "SELECT ID FROM tblKT_DuDK WHERE MA_TK=N'" + Replace(MaTK, "'", "''") + "' " + _
                    "AND MA_TT=N'" + Replace(MaTT, "'", "''") + "' " + _
                "AND AGENT_CODE='" + Replace(AgentCode, "'", "''") + "' AND NAM =" + Nam.ToString() + " "
            objDataSet = obj.fcnExecQuery(strSQL, "tbl")
            If objDataSet.Tables(0).Rows.Count > 0 Then
                Return CType(objDataSet.Tables(0).Rows(0)(0), Long)
            Else
                Return 0
            End If
        Catch ex As Exception
            clsCommon.uError("GetSoDuDN_ID: " & ex.Message)
            Return 0
        Finally
            obj = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Deletes every tblKT_DuDK_DT detail row for header DuDKID and returns fcnExecNonQuery's
    ''' result. On an exception it logs the error and falls through, returning the Boolean default
    ''' False.
    ''' </summary>
    Public Shared Function DeleteLinesData(ByVal DuDKID As Integer) As Boolean
        Dim obj As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            strSQL = "DELETE FROM tblKT_DuDK_DT WHERE DuDK_ID=" & DuDKID
            Return obj.fcnExecNonQuery(strSQL)
        Catch ex As Exception
            clsCommon.uError("DeleteLinesData: " & ex.Message)
        Finally
            obj = Nothing
        End Try
    End Function
    Public Shared Function DeleteHeadersData(ByVal DuDKID As Integer) As Boolean
        Dim obj As New clsDAL("SQLSERVER")
        ' The array has indices 0 to 2, and only the first two entries are filled.
        Dim arrSQL(2) As String
        Try
            ' Detail rows are deleted before the header so that no tblKT_DuDK_DT rows are left
            ' referring to the removed ID. On an exception the function logs the error and returns
            ' False.
            arrSQL(0) = "DELETE FROM tblKT_DuDK_DT WHERE DuDK_ID=" & DuDKID
            arrSQL(1) = "DELETE FROM tblKT_DuDK WHERE ID=" & DuDKID
            Return obj.fcnExecNonQueries(arrSQL)
        Catch ex As Exception
            clsCommon.uError("DeleteReceiptsData: " & ex.Message)
        Finally
            obj = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True when a tblKT_DuDK row exists for this account, MA_TT, agent code and year. On a
    ''' query error it also returns True, so callers treat a failed check as "already exists".
    ''' </summary>
    Public Shared Function KiemtraSODUDN(ByVal MaTK As String, ByVal MaTT As String, ByVal AgentCode As String, ByVal Nam As Integer) As Boolean
        Dim obj As New clsDAL("SQLSERVER")
        Dim objDataSet As New DataSet
        Try
            Dim strSQL As String = "SELECT ID FROM tblKT_DuDK WHERE MA_TK =N'" + Replace(MaTK, "'", "''") + "' AND MA_TT =N'" + Replace(MaTT, "'", "''") + "' AND AGENT_CODE=N'" + Replace(AgentCode, "'", "''") + "' AND [NAM]=" + CStr(Nam)
            objDataSet = obj.fcnExecQuery(strSQL, "tbl")
            If objDataSet.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("KiemtraSOCT: " & ex.Message)
            Return True
        Finally
            obj = Nothing
        End Try
    End Function
    ''' <summary>
    ''' strDieuKien is appended raw after "WHERE 1=1", so it must begin with a connector such as "
    ''' AND MA_TK='111'". A blank condition returns all rows ordered by MA_TK. On an error,
    ''' including a Nothing argument failing at Trim, a message box is shown and Nothing is
    ''' returned.
    ''' </summary>
    Public Shared Function fcnGetData(ByVal strDieuKien As String) As DataSet
        Dim obj As New clsDAL("SQLSERVER")
        Dim strSQL As String
        Try
            strSQL = "SELECT MA_TK,TEN_TK,MA_TT,DUDK_NT,DUDK,NAM FROM tblKT_DuDK "
            strSQL &= " WHERE 1=1 "
            If strDieuKien.Trim <> "" Then
                strSQL &= strDieuKien
            End If
            strSQL &= " order by MA_TK"
            Return obj.fcnExecQuery(strSQL, "tbl")

        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsNSNhanVien_BUS.fcnGetData:: " & ex.Message)

        Finally
            obj = Nothing
            strSQL = Nothing
        End Try
    End Function
End Class
