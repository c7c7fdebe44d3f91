Option Strict Off
Option Explicit On
Imports obvezo.DAL
Public Class clsBaoGia_BUS
    ''' <summary>
    ''' Returns the rows of tblTI_BaoGia for the given agents, sorted by So then Ngay; on any error
    ''' it shows the message and returns Nothing.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim o As New clsDAL("SQLSERVER")
        Try
            Dim strQuery As String
            strQuery = "SELECT So,Ngay,NoiNhan,NguoiNhan,NoiNhan_Tel,NoiNhan_Fax,NoiNhan_Email," & _
                            "NoiGui,NguoiGui,NoiGui_Tel,NoiGui_Fax,NoiGui_Email," & _
                            "Paxname,Route,Fare,Tax,TotalInUSD,Roe,TotalInVND,DieuKien,PPThanhToan,NguoiLap,TruongPhong,Agent_Code,ID,TotalPax " & _
                             "FROM tblTI_BaoGia "
            ' strAgentCode goes in verbatim, so it must already be a parenthesized SQL list such
            ' as "('A','B')".
            strQuery = strQuery & " WHERE Agent_Code IN " & strAgentCode & " "
            If strDieuKien.Trim <> "" Then
                ' The condition is appended after the agent filter, so it must begin with a
                ' connector such as " AND ".
                strQuery += strDieuKien
            End If
            strQuery += " order by So,Ngay "
            Return o.fcnExecQuery(strQuery, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsBaoGia_BUS.LoadData:: " & ex.Message)
        Finally
            o = Nothing
        End Try
    End Function

    ''' <summary>
    ''' True means some other row already uses strSoMoi; strSoHienTai, the record being edited, is
    ''' excluded unless blank.
    ''' </summary>
    Public Shared Function fcnCheckExistNo(ByVal strSoMoi As String, ByVal strSoHienTai As String) As Boolean
        Dim o As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            ' Doubling quotes keeps a value like O'Ha a literal, and N' makes it Unicode.
            Dim strSQL As String = "SELECT * FROM tblTI_BaoGia WHERE So = N'" & Replace(strSoMoi, "'", "''") & "'"
            If Not strSoHienTai.Trim = "" Then
                strSQL = strSQL & " AND So <> N'" & Replace(strSoHienTai, "'", "''") & "'"
            End If
            ds = o.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                fcnCheckExistNo = True
            Else
                fcnCheckExistNo = False
            End If
            Exit Function
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsCVGui_BUS.fcnCheckExitNo:: " & ex.Message)
            ' An error reports the number as taken, so callers treat it as unavailable.
            fcnCheckExistNo = True
        Finally
            o = Nothing
        End Try
    End Function
End Class
