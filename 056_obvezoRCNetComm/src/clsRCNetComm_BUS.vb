''' <summary>
''' Queries tblRC_NetComm into a DataSet, optionally filtered by caller text and sorted by origin
''' then destination.
''' </summary>
Public Class clsRCNetComm_BUS
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim objData As New obvezo.clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            strSQL = "SELECT ORI_POINT,DES_POINT,IN_CLASS,PAX_TYPE,APPLY_DATE,ADL,CHD,INF,NET_ADL,NET_CHD,NET_INF,COMM_TYPE,CREATED_USER,CREATED_DATE,LATEST_USER,LATEST_DATE,ID FROM tblRC_NetComm"
            ' With 1=1 fixed, the appended condition must start with AND.
            strSQL += " WHERE 1=1 "
            If strDieuKien.Trim <> "" Then
                strSQL += strDieuKien
            End If
            strSQL += " order by ORI_POINT,DES_POINT"
            Return objData.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            obvezo.clsCommon.uMsgboxInfo(" clsRCNetComm_BUS.LoadData:: " + ex.Message)
        Finally
            objData = Nothing
        End Try
        ' Reached only after a displayed exception, so callers get Nothing.
        Return Nothing
    End Function
End Class
