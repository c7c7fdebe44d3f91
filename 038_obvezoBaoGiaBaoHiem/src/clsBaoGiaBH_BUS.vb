Imports System.Data.SqlClient
Public Class clsBaoGiaBH_BUS
    ''' <summary>
    ''' True means at least one detail row has FK_LoaiBHID equal to intID; any error shows its
    ''' message and also returns True.
    ''' </summary>
    Public Shared Function fcnCheckXoa(ByVal intID As Integer) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Using cn As New SqlConnection(objDAL.sConn)
                Dim cmd As New SqlCommand("SELECT COUNT(*) FROM tblTI_BGBaoHiemDetail WHERE FK_LoaiBHID = @ID", cn)
                cmd.Parameters.AddWithValue("@ID", intID)
                cn.Open()
                ' The Object count is compared late-bound, which needs Option Strict Off.
                Return cmd.ExecuteScalar() > 0
            End Using
        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsBaoGiaBH_BUS.fcnCheckXoa:: " & ex.Message)
            Return True
        End Try
    End Function
End Class
