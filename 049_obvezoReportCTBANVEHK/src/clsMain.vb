Option Strict On

'Nơi đầu tiên tương tác với bên ngoài của một Project dưới dạng.DLL
Public Class clsMain
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Agent_Code defaults to a parenthesized list of quoted codes.
    ''' </summary>
    Public Sub ShowForm(Optional ByVal Agent_Code As String = "('HYV','STA')", Optional ByVal str_username As String = "USER01")
        '1. Khai báo và load Form, gọi hàm khởi tạo có tham số nếu cần
        Dim frmTmp As New frmMain(Agent_Code, str_username)
        ' Only ShowDialog is guarded, and its errors are reported, not rethrown; frmMain
        ' constructor failures reach the caller.
        Try
            '2. Sử dụng phương thức ShowDialog để hiển thị màn hình (Cách này hay nhất), hoặc Show
            frmTmp.ShowDialog()
        Catch ex As Exception
            clsCommon.uError("ShowForm:" & ex.Message)
        Finally
            '3. Giải phóng vùng nhớ, tránh Memory leak
            frmTmp.Dispose()
            frmTmp = Nothing
        End Try
    End Sub
End Class
