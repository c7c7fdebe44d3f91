''' <summary>
''' Small dialog whose OK and Exit buttons both simply close the form. Pressing Enter in the form
''' clicks OK through PerformClick, so it closes by the same path.
''' </summary>
Public Class frmFind

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Code xu ly cua cac control on frmFind"

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnDongY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDongY.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only Enter is acted on; other keys are left to normal handling.
    ''' </summary>
    Private Sub frmFind_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnDongY.PerformClick()
        End If
    End Sub

    Private Sub frmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region

End Class
