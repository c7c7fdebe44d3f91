Option Strict Off
Option Explicit On 

Imports obvezo.DAL

Public Class clsTrinhDo_BUS
    Public Sub New()
    End Sub
#Region "Various procedures"
    ''' <summary>
    ''' Builds the list query for tblDM_TrinhDo, showing TTSuDung as the text 'Có' when it is 1 and
    ''' 'Không' otherwise, sorted by TenTrinhDo; on any error it shows the message and returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Try
            Dim strSelect As String = _
            "SELECT TenTrinhDo,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung,ID " & _
                "FROM tblDM_TrinhDo"
            ' The always-true 1=1 lets an optional condition be joined with AND, so "ID=5" gives
            ' "WHERE 1=1 AND ID=5 order by TenTrinhDo".
            strSelect = strSelect & " WHERE 1=1 "
            If strDieuKien.Trim <> "" Then
                strSelect = strSelect & "AND " & strDieuKien
            End If
            strSelect = strSelect & " order by TenTrinhDo"
            Return objData.fcnExecQuery(strSelect, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTrinhDo_BUS.LoadData:: " & ex.Message)
        Finally
            objData = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True when a row already has the new name, leaving out the current name so saving a
    ''' record under its own name passes; errors also return True.
    ''' </summary>
    Public Shared Function fcnCheckExist(ByVal strTenTrinhDoMoi As String, ByVal strTenTrinhDoHienTai As String) As Boolean
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Dim dtTemp As New DataSet
        Try
            ' Quotes are doubled for SQL literals and the N prefix keeps Unicode names intact.
            Dim strSelect As String = "SELECT * FROM tblDM_TrinhDo WHERE TenTrinhDo = N'" & Replace(strTenTrinhDoMoi, "'", "''") & "'"
            If strTenTrinhDoHienTai.Trim <> "" Then
                strSelect = strSelect & " AND TenTrinhDo <> N'" & Replace(strTenTrinhDoHienTai, "'", "''") & "'"
            End If
            dtTemp = objData.fcnExecQuery(strSelect, "tbl")
            If dtTemp.Tables(0).Rows.Count > 0 Then Return True
            Return False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTrinhDo_BUS.fcnCheckExist:: " & ex.Message)
            Return True
        Finally
            objData = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True when any tblNS_NhanVien row references this ID through TrinhDoID; a failed
    ''' query also returns True.
    ''' </summary>
    Public Shared Function fcnCheckXoa(ByVal intID As Integer) As Boolean
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Dim dtTemp As New DataSet
        Try
            Dim strSelect As String = "select ID " & _
                                      " from tblNS_NhanVien where TrinhDoID = " & intID & " "
            dtTemp = objData.fcnExecQuery(strSelect, "tbl")
            If dtTemp.Tables(0).Rows.Count > 0 Then Return True
            Return False
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTrinhDo_BUS.fcnCheckXoa:: " & ex.Message)
            Return True
        Finally
            objData = Nothing
        End Try
    End Function
#End Region
End Class
