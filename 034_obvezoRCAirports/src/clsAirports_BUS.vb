Imports obvezo.DAL

Public Class clsAirports_BUS


    ''' <summary>
    ''' Any text in strDieuKien is appended directly after "WHERE 1=1", so a caller must begin it
    ''' with " AND" and escape its own quotes. If an exception is caught, a message box is shown and
    ''' the function returns Nothing.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim strQuery As String = "SELECT CODE,AIRPORT_NAME,CITY_CODE,CITY_NAME,QTQN,KHU_VUC_VN" & _
                ",CREATED_USER,CREATED_DATE" & _
                ",LATEST_USER,LATEST_DATE,ID" & _
                " FROM vwAirports_Cities"
            ' "1=1" is always true, so the query stays valid when the condition is empty and lets
            ' any extra condition start with AND.
            strQuery += " WHERE 1=1 "
            If strDieuKien.Trim <> "" Then strQuery += strDieuKien
            strQuery &= " order by AIRPORT_NAME,CITY_NAME"
            Return objDAL.fcnExecQuery(strQuery, "tbl")

        Catch ex As Exception
            MsgBox("clsAirports_BUS.LoadData:: " + ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True when some other row already uses strCodeMoi. For a new record strCodeHienTai is
    ''' empty, so every row is checked. When editing, the row's own code is excluded, so keeping
    ''' "ABC" unchanged while editing "ABC" returns False.
    ''' </summary>
    Public Shared Function fcnCheckExistCode(ByVal strCodeMoi As String, ByVal strCodeHienTai As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim tbl As New DataSet
        Try
            ' Doubling each single quote keeps the value inside the N'...' literal.
            Dim strQuery As String = "SELECT * FROM vwAirports_Cities WHERE CODE = N'" + Replace(strCodeMoi, "'", "''") + "'"
            If strCodeHienTai.Trim <> "" Then
                strQuery &= " AND CODE <> N'" & Replace(strCodeHienTai, "'", "''") & "'"
            End If
            tbl = objDAL.fcnExecQuery(strQuery, "tbl")

            If tbl.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            clsCommon.uError("fcnCheckExistCode: " + ex.Message)
            ' On error the code is reported as existing, so a failed check blocks the save instead
            ' of allowing a duplicate.
            Return True
        Finally
            objDAL = Nothing
            tbl = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same pattern as fcnCheckExistCode on AIRPORT_NAME, and also returns True when an
    ''' error occurs.
    ''' </summary>
    Public Shared Function fcnCheckExistAirportsName(ByVal strAirportNameMoi As String, ByVal strAirportNameHienTai As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim tbl As New DataSet
        Try
            Dim strQuery As String = "SELECT * FROM vwAirports_Cities WHERE AIRPORT_NAME = N'" + Replace(strAirportNameMoi, "'", "''") + "'"
            If strAirportNameHienTai.Trim <> "" Then
                strQuery &= " AND AIRPORT_NAME <> N'" & Replace(strAirportNameHienTai, "'", "''") & "'"
            End If
            tbl = objDAL.fcnExecQuery(strQuery, "tbl")

            If tbl.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            clsCommon.uError(ex.Message)
            Return True
        End Try
    End Function


End Class
