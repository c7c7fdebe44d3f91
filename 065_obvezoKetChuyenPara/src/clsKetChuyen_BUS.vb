' Shared functions that check and change carry-over parameter data in SQL Server: they check
' whether an account code exists, delete detail rows for a type and agent, delete a parameter row
' together with its details, and check whether a type is already used by an agent. Each call makes
' its own clsDAL, builds the SQL text by concatenation, and doubles single quotes in string
' values. Errors are reported through clsCommon and turned into a fixed return value.
Imports obvezo.DAL
Imports obvezo.BUS
Imports obvezo.Common

Public Class clsKetChuyen_BUS
    ' Return true neu ko tim thay tk va
    ' Return false neu tim thay tk
    Public Shared Function CheckTaiKhoan(ByVal Ma_TK As String) As Boolean
        Dim sSql As String

        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet()

        Try
            ' Doubling the quote keeps a code such as O'K inside the literal as N'O''K', so it
            ' cannot end the string early.
            sSql = "SELECT * " & _
                        "FROM TBLKT_TAIKHOAN " & _
                        "WHERE MA_TK=N'" & Replace(Ma_TK, "'", "''") & "'"

            dsData = clsDAL.fcnExecQuery(sSql, "tbl")
            If dsData.Tables(0).Rows.Count > 0 Then
                ' Ton tai tai khoan trong bang KT_Taikhoan
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            clsCommon.uError("CheckTaiKhoan" & ": " & ex.Message)
            ' An error returns True, the same answer as an undefined account, so the save stops.
            Return True

        Finally
            clsDAL = Nothing
            dsData = Nothing
        End Try

    End Function

    ' DeleteKT_KC_Para_DetailData
    Public Shared Function DeleteKT_KC_Para_DetailData(ByVal Loai_KC As String, ByVal strAgent As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")

        Dim sSql As String
        ' If the delete throws, nResult keeps the Boolean default of False, so the caller sees
        ' failure.
        Dim nResult As Boolean

        Try
            sSql = "DELETE FROM tblKT_KC_Para_Detail " & _
                   "WHERE LoaiKC= N'" & Replace(Loai_KC.ToString, "'", "''") & "' AND Agent_Code = N'" & Replace(strAgent, "'", "''") & "'"

            nResult = clsDAL.fcnExecNonQuery(sSql)
        Catch ex As Exception
            clsCommon.uError("DeleteKT_KC_Para_DetailData" & ": " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try

        DeleteKT_KC_Para_DetailData = nResult
    End Function

    ' DeleteKT_KC_ParaData
    Public Shared Function DeleteKT_KC_ParaData(ByVal intKT_KC_ParaID As Integer, ByVal Loai_KC As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim sSql(2) As String
        Dim nResult As Boolean

        Try
            ' The detail delete runs first because its subquery reads Agent_Code from the parent
            ' row; if the parent row were deleted first, the subquery would find nothing and no
            ' detail rows would match.
            sSql(0) = "DELETE FROM tblKT_KC_Para_Detail " & _
                            "WHERE LoaiKC ='" & Replace(Loai_KC.ToString, "'", "''") & "' AND Agent_Code = (SELECT Agent_Code FROM tblKT_KC_Para WHERE ID=" & intKT_KC_ParaID & ")"
            sSql(1) = "DELETE FROM tblKT_KC_Para " & _
                        "WHERE ID=" & intKT_KC_ParaID
            nResult = clsDAL.fcnExecNonQueries(sSql)

        Catch ex As Exception
            clsCommon.uError("DeleteKT_KC_ParaData" & ": " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try

        DeleteKT_KC_ParaData = nResult
    End Function

    ' fcnCheckExist
    Public Shared Function fcnCheckExist(ByVal strLoaiKCMoi As String, ByVal strLoaiKCHienTai As String, ByVal strAgent As String) As Boolean

        Dim sSql As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet()

        Try
            sSql = "SELECT * " & _
                        "FROM tblKT_KC_Para " & _
                        "WHERE LoaiKC = N'" & Replace(strLoaiKCMoi, "'", "''") & "'"
            ' When editing, the record's own current type is excluded, so it does not count as a
            ' duplicate of itself. For example, new "A" with current "A" matches no rows and
            ' returns False. A blank current value, as for a new record, checks all rows for the
            ' agent.
            If strLoaiKCHienTai.Trim() <> "" Then
                sSql = sSql & " AND LoaiKC <> N'" & Replace(strLoaiKCHienTai, "'", "''") & "'"
            End If
            sSql = sSql & " AND Agent_Code = N'" & Replace(strAgent, "'", "''") & "'"

            dsData = clsDAL.fcnExecQuery(sSql, "tbl")
            If dsData.Tables(0).Rows.Count > 0 Then
                ' Da ton tai
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' Unlike the other functions, this one shows the error in a message box instead of
            ' logging it through uError.
            clsCommon.uMsgboxInfo("clsKetChuyen_BUS.fcnCheckExit:: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try

        ' Reached only after an error, which is shown to the user and reported as taken.
        Return True
    End Function

End Class
