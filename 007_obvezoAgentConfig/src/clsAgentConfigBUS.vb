Option Explicit On 
Option Strict On

Imports obvezo.DAL


Public Class clsAgentConfigBUS
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim objData As New clsDAL("SQLSERVER")
        Dim strSQL As String
        Try
            ' Each row gets a constant SELECTED column of 0 next to the agent fields.
            strSQL = "select CODE,NAME,PRT_CODE,AGE_TYPE,IATA_CODE,CITY_CODE,0 AS SELECTED,ID from tblRC_Agents "
            ' A blank or whitespace-only condition returns every agent; any other text is appended
            ' as the WHERE clause as is.
            If strDieuKien.Trim <> "" Then
                strSQL = strSQL & " WHERE " & strDieuKien
            End If
            Return objData.fcnExecQuery(strSQL, "tbl")

        Catch ex As Exception
            MsgBox("clsDanToc_BUS.LoadData:: " & ex.Message)
            ' Rethrowing after the message box still passes the error to the caller.
            Throw
        Finally
            objData = Nothing
        End Try
    End Function

End Class
