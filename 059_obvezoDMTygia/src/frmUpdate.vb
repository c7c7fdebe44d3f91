' Edits one currency rate row of tblRC_Roe_7Days through a Windows form. It works in add mode when
' built with a negative id and in edit mode when the id is positive. The constructor stores the id
' and user, and Load fills the controls from the stored row in edit mode. The Ghi button validates
' the input, checks the currency code against tblRC_Currencies, refuses a second rate for the same
' code and date, then saves through clsRC_Roe_7Days.Update. The lookup button and the Enter key in
' the code box fill the read-only currency name, falling back to a picker dialog.
Imports obvezo.DAL
Public Class frmUpdate
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row id chosen by the constructor: below zero selects add mode, above zero edit mode; at zero
    ''' neither branch of the save handler runs.
    ''' </summary>
    Dim intID As Integer
    Dim strUser As String
    ''' <summary>
    ''' Raised only after a successful add, so a listener can reload its rows; edits do not raise
    ''' it.
    ''' </summary>
    Public Event save()
    Public Sub New(Optional ByVal id As Integer = -1, Optional ByVal User As String = "USER01")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        intID = id
        strUser = User
        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Returns True when the code exists in tblRC_Currencies. Quotes are doubled so the value stays
    ''' inside the N'' literal, e.g. A'B becomes N'A''B'. If the query throws, the error is reported
    ''' and the function ends without a Return, which gives False.
    ''' </summary>
    Private Function fcnKiemTraMaTien(ByVal strKT As String) As Boolean
        Try
            Dim ds As New DataSet
            Dim clsDAL As New clsDAL("SQLSERVER")
            Dim sSQL As String = "SELECT * FROM tblRC_Currencies WHERE CODE =N'" & strKT.Replace("'", "''") & "'"
            ds = clsDAL.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            uError("Update.KiemTraMaTien : " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' strKT must hold the whole WHERE clause. Returns the first column of the first matching row,
    ''' or 0 when none matches; a failed query is reported and passed on.
    ''' </summary>
    Private Function fcnKiemTra(ByVal strKT As String) As Integer
        Try
            Dim ds As New DataSet
            Dim intID As Integer
            Dim clsDAL As New clsDAL("SQLSERVER")
            Dim sSQL As String = "SELECT * FROM tblRC_Roe_7Days "
            sSQL = sSQL & strKT
            ds = clsDAL.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' First column of the first matching row; the edit path compares it with intID to
                ' tell the row being edited from another one.
                intID = ds.Tables(0).Rows(0).Item(0)
                Return intID
            Else
                intID = 0
                Return intID
            End If
        Catch ex As Exception
            uError("frmUpdate.fcnKiemTra : " & ex.Message)
            Throw
        End Try
    End Function
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The name box is filled only by the lookup in btnTenTien_Click, never typed; in edit
            ' mode it stays empty at load.
            txtTenTien.ReadOnly = True
            dtDate.Value = Today
            If intID > 0 Then
                Dim obj As New clsRC_Roe_7Days(intID, "tblRC_Roe_7Days")
                dtDate.Value = obj.FROMDATE
                txtMaTien.Text = obj.CURR_CODE
                txtTygia.Text = obj.VNDRATE.ToString
            End If
        Catch ex As Exception
            uError("frmUpdate.frmUpdate_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            Dim strKT As String
            ' Prefixing 0 lets an empty box pass here, so the later empty-rate check gives its own
            ' message; a leading minus fails because 0-5 is not numeric, so negative rates are
            ' refused.
            If IsNumeric("0" & txtTygia.Text.Trim) = False Then
                uMsgboxInfo("Tỷ giá phải là số")
                Exit Sub
            End If
            If intID < 0 Then
                Dim obj As New clsRC_Roe_7Days
                If txtMaTien.Text.Trim <> "" Then
                    obj.CURR_CODE = txtMaTien.Text.Trim
                Else
                    uMsgboxInfo("Bạn chưa nhập mã tiền và tên tiền")
                    txtMaTien.Focus()
                    Exit Sub
                End If
                If txtTygia.Text.Trim <> "" Then
                    obj.VNDRATE = CType(txtTygia.Text.Trim, Decimal)
                Else
                    uMsgboxInfo("Bạn chưa nhập tỷ giá")
                    txtTygia.Focus()
                    Exit Sub
                End If

                ' The time is dropped so the stored FROMDATE is midnight, which is what the
                ' duplicate query built from the same date matches.
                obj.FROMDATE = dtDate.Value.Date
                obj.CREATED_DATE = Today
                obj.CREATED_USER = strUser
                obj.sTenBang = "tblRC_Roe_7Days"
                If fcnKiemTraMaTien(obj.CURR_CODE) = False Then
                    uMsgboxInfo("Bạn đã nhập sai mã tiền, hãy nhập lại ")
                    txtMaTien.Focus()
                    Exit Sub
                End If
                ' Style 103 makes SQL Server read the string as day/month/year, the same order
                ' ToString writes, so the date is not read by the server's language setting.
                strKT = "WHERE FROMDATE = convert(datetime,'" & dtDate.Value.Date.ToString("dd/MM/yyyy") & "',103) "
                strKT = strKT & "AND CURR_CODE =N'" & obj.CURR_CODE.Replace("'", "''") & "'"
                ' In add mode any matching row counts as a duplicate, because the new row does not
                ' exist yet.
                If fcnKiemTra(strKT) > 0 Then
                    uMsgboxInfo("Loại tiền này trong ngày " & dtDate.Value.Date.ToString("dd/MM/yyyy") & " đã được nhập ")
                    dtDate.Focus()
                    Exit Sub
                Else
                    If obj.Update() Then
                        RaiseEvent save()
                        uMsgboxInfo("Thêm mới thành công ")
                        ' After a successful add the form stays open and clears its inputs for the
                        ' next entry; the date is kept.
                        txtMaTien.Text = ""
                        txtTenTien.Text = ""
                        txtTygia.Text = ""
                        txtMaTien.Focus()
                    Else
                        uMsgboxInfo("Thêm mới không thành công ")
                    End If

                End If

            End If
            If intID > 0 Then
                ' The record is reloaded from the table, so fields not set below keep their stored
                ' values.
                Dim obj As New clsRC_Roe_7Days(intID, "tblRC_Roe_7Days")
                obj.LATEST_DATE = Today
                obj.LATEST_USER = strUser
                obj.FROMDATE = dtDate.Value.Date
                obj.sTenBang = "tblRC_Roe_7Days"
                If txtMaTien.Text.Trim <> "" Then
                    obj.CURR_CODE = txtMaTien.Text.Trim
                Else
                    uMsgboxInfo("Bạn chưa nhập mã tiền và tên tiền")

                    txtMaTien.Focus()
                    Exit Sub
                End If

                If txtTygia.Text.Trim <> "" Then
                    obj.VNDRATE = CType(txtTygia.Text.Trim, Decimal)
                Else
                    uMsgboxInfo("Bạn chưa nhập tỷ giá")
                    txtTygia.Focus()
                    Exit Sub
                End If
                If fcnKiemTraMaTien(obj.CURR_CODE) = False Then
                    uMsgboxInfo("Bạn đã nhập sai mã tiền, hãy nhập lại ")
                    txtMaTien.Focus()
                    Exit Sub
                End If

                strKT = "WHERE FROMDATE = convert(datetime,'" & dtDate.Value.Date.ToString("dd/MM/yyyy") & "',103) "
                strKT = strKT & "AND CURR_CODE =N'" & obj.CURR_CODE.Replace("'", "''") & "'"
                ' A match is a conflict only when it is another row: an edit that keeps its own
                ' code and date finds itself, whose first column equals intID, and may save.
                If fcnKiemTra(strKT) > 0 And fcnKiemTra(strKT) <> intID Then
                    uMsgboxInfo("Loại tiền này trong ngày " & dtDate.Value.Date.ToString("dd/MM/yyyy") & " đã được nhập ")
                    dtDate.Focus()
                    Exit Sub
                Else
                    If obj.Update() Then
                        uMsgboxInfo("Sửa thành công ")
                    Else
                        uMsgboxInfo("Sửa không thành công ")
                    End If

                End If
                ' The edit path closes the window after every save attempt, even a failed update,
                ' and does not raise save.
                Me.Close()
            End If

        Catch ex As Exception
            uError("frmUpdate.btnGhi_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnTenTien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTenTien.Click
        Try
            Dim ds As New DataSet
            Dim clsDAL As New clsDAL("SQLSERVER")
            ' Looks up the typed code; on a hit, the stored code and meaning replace the box
            ' contents.
            Dim sSQL As String = " SELECT CODE,MEANING FROM tblRC_Currencies WHERE CODE =N'" & txtMaTien.Text.Trim.Replace("'", "''") & "'"
            ds = clsDAL.fcnExecQuery(sSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtMaTien.Text = ds.Tables(0).Rows(0).Item(0)
                txtTenTien.Text = ds.Tables(0).Rows(0).Item(1)
            Else
                ' No match opens the picker seeded with the typed text; whatever MATIEN and
                ' TENTIEN hold after the modal dialog closes is copied back, then the dialog is
                ' disposed.
                Dim frmTygia As New obvezo.CurrenciesView.frmCurrenciesView(txtMaTien.Text.Trim)
                frmTygia.ShowDialog()
                txtMaTien.Text = frmTygia.MATIEN
                txtTenTien.Text = frmTygia.TENTIEN
                frmTygia.Dispose()

            End If

        Catch ex As Exception
            uError("frmUpdate.btnTenTien_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub txtMaTien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTien.KeyDown
        Try
            ' Enter in the code box runs the same lookup as the button.
            If e.KeyCode = Keys.Enter Then
                Me.btnTenTien.PerformClick()

            End If
        Catch ex As Exception
            uError("frmUpdate.txtMaTien_Keydown: " & ex.Message)
        End Try
    End Sub
End Class
