Option Strict Off
Option Explicit On 

Imports System.Data
''' <summary>
''' Offers shared queries on the department table tblNS_PhongBan: listing departments, checking
''' whether a name is already taken, and checking whether employees still reference a department.
''' Each call opens its own clsDAL on "SQLSERVER" and builds its SQL as text, so the calls share no
''' state and can run in any order.
''' </summary>
Public Class clsPhongBan_BUS

#Region "Properties"

#End Region

#Region "Functions"
    Public Sub New()
        MyBase.New()
    End Sub
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Try
            Dim ssql As String
            ' TTSuDung comes back as display text: 1 becomes 'Có', and any other value, NULL
            ' included, becomes 'Không'.
            ssql = "SELECT TenPhong,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung,ID FROM tblNS_PhongBan"
            ' "1=1" lets the optional filter always be appended with a leading AND; a blank or
            ' all-space strDieuKien adds no filter.
            ssql = ssql & " WHERE 1=1 "
            If strDieuKien.Trim() <> "" Then
                ssql = ssql & "AND " & strDieuKien
            End If
            ssql = ssql & " order by TenPhong"
            Return objData.fcnExecQuery(ssql, "tbl")
        Catch ex As Exception
            MsgBox("clsPhongBan_BUS.LoadData:: " & ex.Message())
        Finally
            objData = Nothing
        End Try
    End Function


    Public Shared Function fcnCheckExist(ByVal strTenPhongMoi As String, ByVal strTenPhongHienTai As String) As Boolean
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        Try
            Dim ssql As String
            ' Quotes are doubled, so O'Ha becomes O''Ha; the N prefix keeps Vietnamese names
            ' Unicode.
            ssql = "SELECT * FROM tblNS_PhongBan WHERE TenPhong = N'" & Replace(strTenPhongMoi, "'", "''") & "'"
            ' When editing, the current name is excluded: renaming "A" to "A" finds no row and
            ' returns False.
            If strTenPhongHienTai.Trim <> "" Then
                ssql = ssql & " AND TenPhong <> N'" & Replace(strTenPhongHienTai, "'", "''") & "'"
            End If
            objDS = objData.fcnExecQuery(ssql, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try

    End Function
    Public Shared Function fcnCheckXoa(ByVal intID As Integer) As Boolean
        Dim objData As clsDAL = New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        Try
            Dim ssql As String
            ' True means at least one employee row has this PhongBanID.
            ssql = "select ID  from tblNS_NhanVien where PhongBanID = " & intID & " "
            objDS = objData.fcnExecQuery(ssql, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTrinhDo_BUS.fcnCheckXoa:: " & ex.Message())
        Finally
            objData = Nothing
        End Try
    End Function
#End Region

End Class
