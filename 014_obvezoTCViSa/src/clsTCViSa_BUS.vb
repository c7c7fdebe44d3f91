''' <summary>
''' Data-access helpers for the visa price table. LoadData returns an agent set's rows sorted by
''' type, and fcnCheckExist tells the edit form whether a type name is taken. Each call builds SQL
''' text, runs it through a new clsDAL, and reports errors in a message box instead of throwing.
''' </summary>
Public Class clsTCViSa_BUS
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim sSQLString As String
        Try
            sSQLString = "SELECT LOAI,GIA,NGAY,GHICHU,ID FROM tblTC_Visa "
            ' strAgentCode is pasted in unquoted, so it must already be a parenthesised list such
            ' as ('STA','ALS'). Any condition in strDieuKien follows it directly, so it must begin
            ' with a connector like AND.
            sSQLString += " WHERE Agent_Code IN " & strAgentCode & " "
            If strDieuKien.Trim <> "" Then
                sSQLString += strDieuKien
            End If
            sSQLString += " order by LOAI"

            Return objDAL.fcnExecQuery(sSQLString, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTCViSa_BUS.LoadData:: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Shared Function fcnCheckExist(ByVal strLoaiVisaMoi As String, ByVal strLoaiVisaHienTai As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objTable As New DataSet
        Dim sSQLString As String
        Try
            sSQLString = "SELECT * FROM tblTC_Visa WHERE LOAI = N'" & Replace(strLoaiVisaMoi, "'", "''") & "'"
            If Not strLoaiVisaHienTai.Trim = "" Then
                ' Excluding the current name lets an edited record keep its own name: for an
                ' unchanged name X the query asks LOAI = X AND LOAI <> X and finds nothing.
                sSQLString += " AND LOAI <> N'" & Replace(strLoaiVisaHienTai, "'", "''") & "'"
            End If
            objTable = objDAL.fcnExecQuery(sSQLString, "tbl")
            If objTable.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fcnCheckExist:: " & ex.Message)
            ' Returning True on error makes the caller treat the name as taken and refuse to save.
            Return True
        End Try
    End Function

End Class
