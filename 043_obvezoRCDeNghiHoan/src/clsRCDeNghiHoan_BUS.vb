Option Explicit On 

Imports System.Data.SqlClient
Public Class clsRCDeNghiHoan_BUS
    ''' <summary>
    ''' Returns the rows of tblRC_DeNghiHoan sorted by TICKET_NO as table "tbl". If anything throws,
    ''' the error is shown and Nothing is returned, so callers must handle a missing DataSet.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim strQuery As String
            strQuery = "SELECT TICKET_NO,SODN,NGUOIDN,CREATED_DATE,OLD_ROUTE,REF_ROUTE,CREATED_USER,ID FROM tblRC_DeNghiHoan "
            ' strAgentCode goes directly after IN, so it must already be a parenthesised value
            ' list.
            strQuery = strQuery & " WHERE Agent_Code IN " & strAgentCode & " "
            ' strDieuKien is appended verbatim after the agent filter, so a non-blank condition
            ' must start with its own connector such as AND.
            If strDieuKien.Trim <> "" Then
                strQuery = strQuery & strDieuKien
            End If
            strQuery = strQuery & " order by TICKET_NO"
            LoadData = objDAL.fcnExecQuery(strQuery, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsRCDeNghiHoan_BUS.LoadData:: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Shared Function fcnCheckSDNExist(ByVal strSoDNMoi As String, ByVal strSoDNHienTai As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dsExist As New DataSet
        Try
            Dim strSQL As String
            ' Quotes are doubled so the value stays inside one N'' literal.
            strSQL = "SELECT * FROM tblRC_DeNghiHoan WHERE SODN = N'" & Replace(strSoDNMoi, "'", "''") & "'"
            ' When editing, the record's current number is excluded so it can keep its own value:
            ' new "X1" with current "X1" matches no row and returns False.
            If strSoDNHienTai.Trim <> "" Then strSQL = strSQL & " AND SODN <> N'" & Replace(strSoDNHienTai, "'", "''") & "'"
            dsExist = objDAL.fcnExecQuery(strSQL, "tbl")
            If dsExist.Tables(0).Rows.Count > 0 Then
                fcnCheckSDNExist = True
            Else
                fcnCheckSDNExist = False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsRCDeNghiHoan_BUS.fcnCheckSDNExist:: " & ex.Message)
            ' A failed check reports True, so callers treat the number as taken.
            fcnCheckSDNExist = True
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same duplicate check as fcnCheckSDNExist, applied to TICKET_NO.
    ''' </summary>
    Public Shared Function fcnCheckSVExist(ByVal strSoVeMoi As String, ByVal strSoVeHienTai As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dsExist As New DataSet
        Try
            Dim strSQL As String
            strSQL = "SELECT * FROM tblRC_DeNghiHoan WHERE TICKET_NO = N'" & Replace(strSoVeMoi, "'", "''") & "'"
            If strSoVeHienTai.Trim <> "" Then strSQL = strSQL & " AND TICKET_NO <> N'" & Replace(strSoVeHienTai, "'", "''") & "'"
            dsExist = objDAL.fcnExecQuery(strSQL, "tbl")
            If dsExist.Tables(0).Rows.Count > 0 Then
                fcnCheckSVExist = True
            Else
                fcnCheckSVExist = False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsRCDeNghiHoan_BUS.fcnCheckSVExist:: " & ex.Message)
            ' As with the SODN check, an error counts as a duplicate.
            fcnCheckSVExist = True
        Finally
            objDAL = Nothing
        End Try
    End Function
End Class
