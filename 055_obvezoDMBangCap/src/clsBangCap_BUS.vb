Imports obvezo.DAL

Public Class clsBangCap_BUS

	''' <summary>
	''' LoadData lists every record, with TTSuDung shown as 'Có' or 'Không', sorted by name.
	''' strDieuKien is appended unchanged after "AND", so it must be a complete SQL predicate. On
	''' error it shows a message and returns Nothing.
	''' </summary>
	Public Shared Function LoadData(ByVal strDieuKien As String) As DataSet
		Dim objDAL As New clsDAL("SQLSERVER")
		Try
			Dim sql As String = "SELECT TenBangCap,NguoiNhap,NgayNhap,NguoiSua,NgaySua,CASE TTSuDung WHEN 1 THEN 'Có' ELSE 'Không' END AS TTSuDung,ID FROM tblDM_BangCap"
			' The always-true "1=1" lets the optional condition be joined with a plain AND.
			sql &= " WHERE 1=1 "
			If strDieuKien.Trim() <> "" Then
				sql &= "AND " & strDieuKien
			End If
			sql &= " order by TenBangCap"
			Return objDAL.fcnExecQuery(sql, "tbl")
		Catch ex As Exception
			clsCommon.uMsgboxInfo("clsBangCap_BUS.LoadData:: " & ex.Message)
		Finally
			objDAL = Nothing
		End Try
	End Function

	''' <summary>
	''' Returns True when a different row already holds the new name. Passing the current name
	''' excludes it, e.g. new "A" with current "A" finds no rows and gives False. Errors also return
	''' True, so a failed check counts as a duplicate.
	''' </summary>
	Public Shared Function fcnCheckExist(ByVal strTenBangCapMoi As String, ByVal strTenBangCapHienTai As String) As Boolean
		Dim objDAL As New clsDAL("SQLSERVER")
		Dim dsTmp As New DataSet
		Try
			Dim sql As String
			' Single quotes are doubled so names containing an apostrophe stay inside the N''
			' literal.
			sql = "SELECT * FROM tblDM_BangCap WHERE TenBangCap = N'" & strTenBangCapMoi.Replace("'", "''") & "'"
			If strTenBangCapHienTai.Trim <> "" Then
				sql &= " AND TenBangCap <> N'" & strTenBangCapHienTai.Replace("'", "''") & "'"
			End If
			dsTmp = objDAL.fcnExecQuery(sql, "tbl")
			If dsTmp.Tables(0).Rows.Count > 0 Then
				Return True
			Else
				Return False
			End If
		Catch ex As Exception
			clsCommon.uMsgboxInfo("clsBangCap_BUS.fcnCheckExist:: " & ex.Message)
			Return True
		Finally
			objDAL = Nothing
		End Try
	End Function

	''' <summary>
	''' Returns True while tblNS_NV_Bang still has rows whose BangID equals intID. Errors also
	''' return True, so a failed check counts as "still in use".
	''' </summary>
	Public Shared Function fcnCheckXoa(ByVal intID As Integer) As Boolean
		Dim objDAL As New clsDAL("SQLSERVER")
		Dim dsTmp As New DataSet
		Try
			Dim sql As String
			sql = "select ID  from tblNS_NV_Bang where BangID = " & intID & " "
			dsTmp = objDAL.fcnExecQuery(sql, "tbl")
			If dsTmp.Tables(0).Rows.Count > 0 Then
				Return True
			Else
				Return False
			End If
		Catch ex As Exception
			clsCommon.uMsgboxInfo("clsBangCap_BUS.fcnCheckXoa:: " & ex.Message)
			Return True
		Finally
			objDAL = Nothing
		End Try
	End Function

End Class
