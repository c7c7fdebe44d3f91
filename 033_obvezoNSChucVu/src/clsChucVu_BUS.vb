Imports obvezo.DAL
Imports System.Data.SqlClient
Public Class clsChucVu_BUS
#Region "CODE_THU_TUC NGHIEP VU"
    ''' <summary>
    ''' Builds the position query and runs it through the data layer. strDieuKien is appended raw
    ''' after "AND", so it must be a complete SQL condition; blank or whitespace-only input adds no
    ''' filter. On any error it shows the message and returns Nothing.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
        Dim objData As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            Dim dsData As DataSet
            ' The CASE turns TTSuDung 1 into 'Có' and any other value into 'Không'.
            strSQL = "SELECT TenChucVu,PhuCap,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung,ID FROM tblNS_ChucVu"
            ' "WHERE 1=1" lets the optional condition always start with AND.
            strSQL &= " WHERE 1=1 "
            If strDieuKien.Trim <> "" Then strSQL &= "AND " & strDieuKien
            strSQL &= " order by TenChucVu"

            dsData = objData.fcnExecQuery(strSQL, "tbl")
            Return dsData
        Catch ex As Exception
            MsgBox("clsChucVu_BUS.LoadData:: " & ex.Message)
        Finally
            objData = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True when another row already uses the new name. For an edit, rows with the current
    ''' name are excluded, so keeping the same name is allowed. For example, new "A" and current "A"
    ''' query for TenChucVu='A' AND TenChucVu&lt;&gt;'A', which finds no rows and gives False.
    ''' Single quotes are doubled before building the query.
    ''' </summary>
    Public Shared Function fcnCheckExist(ByVal strTenChucVuMoi As String, ByVal strTenChucVuHienTai As String) As Boolean
        Dim objData As New clsDAL("SQLSERVER")
        Dim ds As DataSet = New DataSet
        Try
            'Kiểm tra tên sau khi Cập nhật có bị trùng với tên khác không
            Dim strKT As String = "SELECT * FROM tblNS_ChucVu WHERE TenChucVu = N'" & Replace(strTenChucVuMoi, "'", "''") & "'"
            'Nếu thực hiện Sửa
            If strTenChucVuHienTai.Trim <> "" Then
                strKT &= " AND TenChucVu <> N'" & Replace(strTenChucVuHienTai, "'", "''") & "'"
            End If

            ds = objData.fcnExecQuery(strKT, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                fcnCheckExist = True
                Exit Function
            Else
                fcnCheckExist = False
            End If
        Catch ex As Exception
            MsgBox("clsChucVu_BUS.fcnCheckExist:: " & ex.Message)
            ' Any failure returns True, so callers treat an error as a duplicate.
            fcnCheckExist = True
        End Try
    End Function

    ''' <summary>
    ''' Returns True while any tblNS_NhanVien row still points to this ID through ChucVuID. Query
    ''' errors also return True, which blocks the delete.
    ''' </summary>
    Public Shared Function fcnCheckXoa(ByVal intID As Integer) As Boolean
        Dim objData As New clsDAL("SQLSERVER")
        Dim ds As DataSet = New DataSet
        Try
            Dim strSQL As String = "select ID  from tblNS_NhanVien where ChucVuID = " & intID & " "
            ds = objData.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                fcnCheckXoa = True
                Exit Function
            Else
                fcnCheckXoa = False
                Exit Function
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsTrinhDo_BUS.fcnCheckXoa:: " & ex.Message)
            fcnCheckXoa = True
        Finally
            objData = Nothing
        End Try
    End Function
#End Region
End Class
