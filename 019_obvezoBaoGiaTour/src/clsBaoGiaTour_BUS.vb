Imports System
Imports System.Data
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel

Public Class clsBaoGiaTour_BUS
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Builds one SELECT over tblTI_BaoGiaTour. strAgentCode is pasted in as it is after IN, so it
    ''' must already be a parenthesized list such as ('A','B'). strDieuKien is appended raw, so it
    ''' must begin with its own connective such as AND. On any failure a message is shown and the
    ''' function falls through to return Nothing.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQLString As String = "SELECT * FROM tblTI_BaoGiaTour "
            strSQLString &= " WHERE COMPANY_NAME IN " & strAgentCode & " "
            If strDieuKien.Trim <> "" Then
                strSQLString &= strDieuKien
            End If
            strSQLString &= " order by SERIAL_NO,Ngay "
            Return (clsDAL.fcnExecQuery(strSQLString, "tbl"))
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsBaoGiaTour_BUS.LoadData:: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True when some row other than strSoHienTai already uses serial strSoMoi. For
    ''' example, new 'A1' with current 'A1' excludes itself and gives False, while a blank current
    ''' number checks every row. Errors also return True, so the number is treated as taken.
    ''' </summary>
    Public Shared Function fcnCheckExistNo(ByVal strSoMoi As String, ByVal strSoHienTai As String) As Boolean
        Dim strSQLstring As String
        Dim ds As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        ds = New DataSet
        Try
            strSQLstring = "SELECT * FROM tblTI_BaoGiaTour WHERE SERIAL_NO = N'" & Replace(strSoMoi, "'", "''") & "'"
            If (strSoHienTai.Trim <> "") Then
                strSQLstring &= " AND SERIAL_NO <> N'" & Replace(strSoHienTai, "'", "''") & "'"
            End If
            ds = clsDAL.fcnExecQuery(strSQLstring, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return (True)
            Else
                Return (False)
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsCVGuiTour_BUS.fcnCheckExitNo:: " & ex.Message)
            Return (True)
        Finally
            clsDAL = Nothing
        End Try
    End Function
End Class
