''' <summary>
''' A small dialog whose search and exit buttons both only close it; pressing Enter while the form
''' receives the key clicks the search button, and any error from that is passed to
''' clsCommon.uError.
''' </summary>
Public Class frmTimKiem

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnTim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTim.Click
        Me.Close()
    End Sub

    Private Sub frmTimKiem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' PerformClick sends Enter through btnTim's handler, so Enter closes the form as
                ' well.
                btnTim.PerformClick()
            End If
        Catch exc As Exception
            clsCommon.uError("Timkiem.TimKiem_Keydown" & exc.Message)
        End Try
    End Sub

    Private Sub frmTimKiem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
