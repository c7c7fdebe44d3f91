''' <summary>
''' Loads database connection settings from DatabaseInfo.xml into the text boxes, passing each
''' stored value through clsAlgorithm.DecryptString. Saving runs each box through EncryptString and
''' rewrites the file as a single-row table.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Resolved against the application base directory, so loading and saving use the same file
    ''' whatever the working directory.
    ''' </summary>
    Private strFile As String = AppDomain.CurrentDomain.BaseDirectory & "DatabaseInfo.xml"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objAlg As New clsAlgorithm()
        Try
            ' With no file, the boxes stay empty; the empty Catch below also hides a missing
            ' table, row or column.
            If Not IO.File.Exists(strFile) Then Exit Sub
            Dim ds As New DataSet
            ds.ReadXml(strFile)
            ' Only the first row is read, matching the single row the save writes.
            With ds.Tables(0).Rows(0)
                txtServer.Text = objAlg.DecryptString(.Item("ServerName").ToString())
                txtDatabase.Text = objAlg.DecryptString(.Item("DataBaseName").ToString())
                txtUser.Text = objAlg.DecryptString(.Item("UserName").ToString())
                txtPassword.Text = objAlg.DecryptString(.Item("Password").ToString())
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim objAlg As New clsAlgorithm()
        Try
            Dim tbl As New DataTable("DatabaseInfo")
            Dim ds As New DataSet("Information")
            tbl.Columns.Add("ServerName")
            tbl.Columns.Add("DataBaseName")
            tbl.Columns.Add("UserName")
            tbl.Columns.Add("Password")
            ' Values follow the column order above; the password alone is not trimmed, keeping its
            ' spaces.
            tbl.Rows.Add(objAlg.EncryptString(txtServer.Text.Trim), objAlg.EncryptString(txtDatabase.Text.Trim), objAlg.EncryptString(txtUser.Text.Trim), objAlg.EncryptString(txtPassword.Text))
            ds.Tables.Add(tbl)
            ds.WriteXml(strFile)
            ' Reached only if the write succeeds; on an exception DialogResult is left unchanged.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            uError(ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
