Imports obvezo.DAL.clsDAL
Imports obvezo.DAL.clsTaoChuoiThamSo
Imports System.Data.SqlDbType
Public Class frmFind
    Inherits System.Windows.Forms.Form

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Confirming only closes the form, and the entered values remain in its controls.
    ''' </summary>
    Private Sub btnDongY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDongY.Click
        Me.Close()
    End Sub

    Private Sub frmFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Pressing Enter acts like clicking the confirm button.
        If e.KeyCode = Keys.Enter Then
            btnDongY.PerformClick()
        End If
    End Sub

    Private Sub frmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtTenTP.Focus()

        ' Fills the country combo from tblRC_Countries with CODE as the value and COUNTRY_NAME as
        ' the displayed text, using an empty filter.
        Call clsCommon.subLoadComboData_IncludeAll_String(cboTenQuocGia, "CODE", "COUNTRY_NAME", "tblRC_Countries", "")
    End Sub
End Class
