Imports Microsoft.VisualBasic
Imports System.Data
''' <summary>
''' Shared functions build SQL text over vwNhanVien and tblNS_NhanVien, run it through a fresh
''' clsDAL("SQLSERVER") via fcnExecQuery, and hand back a DataSet or a Boolean. Two functions return
''' employee rows filtered by caller-supplied clause text; the other two report whether a MaNhanVien
''' or SoCMND value is already held by another row. Nothing is shared between calls, and errors are
''' shown through clsCommon.uMsgboxInfo instead of being rethrown.
''' </summary>
Public Class clsNSNhanVien_BUS

	Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim clsSQL As New clsDAL("SQLSERVER")
        Dim strSQL As String
        strSQL = "SELECT  MaNhanVien,TenNhanVien,NgaySinh,TenPhong,TenChucVu,TenTrinhDo,NgayVaoCongTy,HoKhauTT,DiaChi,DienThoaiNR,DienThoaiDD,Email,YMnick,SoTaiKhoan,NganHang,GioiTinhChu,TenTonGiao,TenDanToc,SoCMND,TenTinh,TenHuyen,convert(bit,DoanVien) AS DoanVien,convert(bit,DangVien) AS DangVien,Agent_Code,GhiChu,CASE TTSuDung WHEN 1 THEN N'Có' ELSE N'Không' END AS TTSuDung,vwNhanVien.ID FROM vwNhanVien "
        ' strAgentCode follows IN unchanged, so the caller must pass a parenthesized list such as
        ' "('A1','B2')".
        strSQL = strSQL & " WHERE Agent_Code IN " & strAgentCode & " "

        ' strDieuKien is appended raw after the agent filter, so it must begin with a connective
        ' like " AND ...".
        If strDieuKien.Trim <> "" Then
            strSQL = strSQL & strDieuKien
        End If
        strSQL = strSQL & " order by TenNhanVien"
        Try
            Return clsSQL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            ' After the message, no Return runs, so the caller receives Nothing.
            clsCommon.uMsgboxInfo("clsNSNhanVien_BUS.LoadData:: " & ex.Message)
        Finally
            clsSQL = Nothing
        End Try
    End Function

	Public Shared Function fcnCheckExistMNV(ByVal strMaNhanVienMoi As String, ByVal strMaNhanVienHienTai As String) As Boolean
		'True = Exist
		Dim clsSQL As New clsDAL("SQLSERVER")
		Dim DS As New DataSet
		Dim strSQL As String
		Try
			' Doubling single quotes keeps the value inside the N'' literal, e.g. O'Hara becomes
			' O''Hara.
			strSQL = "SELECT * FROM tblNS_NhanVien WHERE MaNhanVien = N'" & Replace(strMaNhanVienMoi, "'", "''") & "'"
			' A non-empty current code excludes the row being edited, so keeping its own code is
			' not counted as a duplicate.
			If strMaNhanVienHienTai.Trim <> "" Then
				strSQL = strSQL & " AND MaNhanVien <> N'" & Replace(strMaNhanVienHienTai, "'", "''") & "'"
			End If
			DS = clsSQL.fcnExecQuery(strSQL, "tbl")
			If Not DS.Tables(0).Rows.Count > 0 Then
				Return False
			Else
				Return True
			End If
		Catch ex As Exception
			clsCommon.uMsgboxInfo("clsNSNhanVien_BUS.fcnCheckExistMNV:: " & ex.Message)
			' A failed query returns True, so it reads the same as a duplicate.
			Return True
		Finally
			clsSQL = Nothing
		End Try
	End Function
	Public Shared Function fcnCheckExistCMTND(ByVal strSoCMNDMoi As String, ByVal strSoCMNDHienTai As String) As Boolean
		'True = Exist
		Dim clsSQL As New clsDAL("SQLSERVER")
		Dim DS As New DataSet
		Dim strSQL As String
		Try
			strSQL = "SELECT * FROM tblNS_NhanVien WHERE SoCMND = N'" & Replace(strSoCMNDMoi, "'", "''") & "'"
			If strSoCMNDHienTai.Trim <> "" Then
				strSQL = strSQL & " AND SoCMND <> N'" & Replace(strSoCMNDHienTai, "'", "''") & "'"
			End If
			DS = clsSQL.fcnExecQuery(strSQL, "tbl")
			If DS.Tables(0).Rows.Count > 0 Then
				Return True
			Else
				Return False
			End If
		Catch ex As Exception
			clsCommon.uMsgboxInfo("clsNSNhanVien_BUS.fcnCheckExistCMTND:: " & ex.Message)
			Return True
		Finally
			clsSQL = Nothing
			strSQL = Nothing
		End Try
	End Function
	Public Shared Function fcnGetData(ByVal strDieuKien As String) As DataSet
		Dim clsSQL As New clsDAL("SQLSERVER")
		Dim strSQL As String
		Try
			' Style 103 turns the dates into dd/mm/yyyy text.
			strSQL = "SELECT MaNhanVien,TenNhanVien,GioiTinhChu as GioiTinh, convert(nvarchar, NgaySinh,103) as NgaySinh, DiaChi,DienThoaiDD,DienThoaiNR,SoCMND,TenChucVu as ChucVu,convert(nvarchar,NgayVaoCongTy,103) as NgayVaoCongTy, TenPhong as PhongBan FROM vwNhanVien"
			' "1=1" lets strDieuKien always start with AND.
			strSQL = strSQL & " WHERE 1=1 "
			If strDieuKien.Trim <> "" Then
				strSQL = strSQL & strDieuKien
			End If
			Return clsSQL.fcnExecQuery(strSQL, "tbl")
		Catch ex As Exception
			' On error the function ends without Return, yielding Nothing.
			clsCommon.uMsgboxInfo("clsNSNhanVien_BUS.fcnGetData:: " & ex.Message)
		Finally
			clsSQL = Nothing
			strSQL = Nothing
		End Try
	End Function


End Class
