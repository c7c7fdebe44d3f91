Imports obvezo.DAL.clsDAL
Imports System.Data.SqlDbType
Public Class clsCities_BUS
    ''' <summary>
    ''' Builds the city query over vwCities. The " WHERE 1=1 " lets strDieuKien be appended
    ''' unchanged, so a non-blank condition must start with its own connector, such as " AND
    ''' CITY_NAME LIKE ...". A blank or all-space condition adds nothing. If an exception occurs, a
    ''' message box is shown and the function returns Nothing.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim dl As New obvezo.clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "SELECT COUNTRY_CODE,COUNTRY_NAME,CODE,CITY_NAME,LOCAL_TIME,IATA_AREA,AREA,AREA_IN,AREA_OUT,CREATED_USER,CREATED_DATE,LATEST_USER,LATEST_DATE,ID FROM vwCities"
            strSQL += " WHERE 1=1 "
            If strDieuKien.Trim() <> "" Then
                strSQL += strDieuKien
            End If
            strSQL += " order by COUNTRY_NAME,CITY_NAME"
            Return dl.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            MsgBox("clsCities_BUS.LoadData:: " & ex.Message)
        Finally
            dl = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True when vwCities already holds strCodeMoi. A non-blank strCodeHienTai is excluded,
    ''' so an edited record that keeps its own code is not counted as a duplicate. For example, new
    ''' "HAN" with current "HAN" gives CODE = 'HAN' AND CODE &lt;&gt; 'HAN', which matches no rows,
    ''' so the result is False.
    ''' </summary>
    Public Shared Function fcnCheckExistCode(ByVal strCodeMoi As String, ByVal strCodeHienTai As String) As Boolean
        Dim dl As New obvezo.clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            ' Each single quote is doubled so the value stays inside the N'...' literal.
            Dim strSql As String = "SELECT * FROM vwCities WHERE CODE = N'" & Replace(strCodeMoi, "'", "''") & "'"
            If strCodeHienTai.Trim() <> "" Then
                strSql += " AND CODE <> N'" & Replace(strCodeHienTai, "'", "''") & "'"
            End If
            ds = dl.fcnExecQuery(strSql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("fcnCheckExistCode: " & ex.Message)
            ' On failure the code is reported as existing, so callers treat it as unavailable.
            Return True
        Finally
            dl = Nothing
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as fcnCheckExistCode but compares CITY_NAME, so a blank current
    ''' name checks the new name against every city.
    ''' </summary>
    Public Shared Function fcnCheckExistCityName(ByVal strCityNameMoi As String, ByVal strCityNameHienTai As String) As Boolean
        Dim dl As New obvezo.clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSql As String = "SELECT * FROM vwCities WHERE CITY_NAME = N'" & Replace(strCityNameMoi, "'", "''") & "'"
            If strCityNameHienTai.Trim() <> "" Then
                strSql += " AND CITY_NAME <> N'" & Replace(strCityNameHienTai, "'", "''") & "'"
            End If
            ds = dl.fcnExecQuery(strSql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
            ' A query error is reported as an existing name.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Returns True when any row in tblRC_Airports has this city code in CITY_CODE, meaning the
    ''' city is still referenced.
    ''' </summary>
    Public Shared Function fcnCheckXoa(ByVal stringCODE As String) As Boolean
        Dim dl As New obvezo.clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSql As String
            strSql = "select ID  from tblRC_Airports where CITY_CODE = N'" & Replace(stringCODE, "'", "''") & "' "
            ds = dl.fcnExecQuery(strSql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTrinhDo_BUS.fcnCheckXoa:: " & ex.Message)
            ' On error it also returns True, so the city is treated as referenced.
            Return True
        Finally
            dl = Nothing
        End Try
    End Function

End Class
