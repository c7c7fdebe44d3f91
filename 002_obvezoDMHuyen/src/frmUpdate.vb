' Edits or adds one row of tblDM_Huyen, whose fields are a name, a TinhID taken from a combo
' filled from tblDM_Tinh, and a 0/1 TTSuDung flag. The constructor's ID decides the mode: above
' zero, the load handler fills the controls from that record and Ghi updates it; zero or less, Ghi
' inserts a new row. Before either write, fcnKiemTra looks up the typed name. After a successful
' write the form raises save so the opener can react.
Imports obvezo.DAL
Public Class frmUpdate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Above zero means edit mode for the row with this ID; zero or less means insert mode.
    ''' </summary>
    Dim intID As Integer
    ''' <summary>
    ''' Written to NguoiSua on update or NguoiNhap on insert.
    ''' </summary>
    Dim strUserName As String
    Public Event save()

    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName
    End Sub

    Private Sub Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtTenHuyen.Focus()
            subLoadComboData(cboTinh, "ID", "TenTinh", "tblDM_Tinh", "")
            ' Only edit mode reads an existing record; in insert mode the controls keep their
            ' defaults.
            If intID > 0 Then
                Dim clsDM_Huyen2 As New clsDM_Huyen(intID, "tblDM_Huyen")
                ' Any TTSuDung other than 1 leaves the box unchecked.
                If clsDM_Huyen2.TTSuDung = 1 Then
                    chkTTSuDung.Checked = True
                Else
                    chkTTSuDung.Checked = False
                End If
                txtTenHuyen.Text = clsDM_Huyen2.TenHuyen
                fcnComboIndex(cboTinh, clsDM_Huyen2.TinhID)
            End If
        Catch ex As Exception
            uError("Update.Update_Load" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first column of the first row whose TenHuyen equals the text, or 0 when no row
    ''' matches.
    ''' </summary>
    Private Function fcnKiemTra(ByVal strKiemTra As String) As Integer
        Try
            Dim intTinhCount As Integer
            Dim objDAL As New clsDAL("SQLSERVER")
            Dim objDS As New DataSet
            Dim strSQLCommand As String
            ' Single quotes are doubled to keep the name inside the SQL literal, and the N prefix
            ' keeps Vietnamese characters as a Unicode literal.
            strSQLCommand = "SELECT * FROM tblDM_Huyen WHERE TenHuyen = N'" & strKiemTra.Replace("'", "''") & "'"
            objDS = objDAL.fcnExecQuery(strSQLCommand, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                intTinhCount = objDS.Tables(0).Rows(0).Item(0)
                Return intTinhCount
            Else
                intTinhCount = 0
                Return intTinhCount
            End If
        Catch ex As Exception
            ' After an error the exception is passed on, so callers never treat the name as free.
            uError("Update.fcnKiemTra" & ex.Message)
            Throw
        End Try
    End Function


    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If txtTenHuyen.Text.Trim() <> "" Then
                If intID > 0 Then    'Cap nhat
                    ' A match is allowed when it is the record being edited. For example, editing
                    ' ID 7 to a name whose only match has 7 in its first column passes, while a
                    ' match with 9 there shows the duplicate message.
                    If fcnKiemTra(txtTenHuyen.Text) = 0 Or fcnKiemTra(txtTenHuyen.Text) = intID Then
                        Dim clsDM_Huyen2 As New clsDM_Huyen(intID, "tblDM_Huyen")
                        clsDM_Huyen2.TenHuyen = txtTenHuyen.Text
                        clsDM_Huyen2.TinhID = cboTinh.SelectedValue
                        ' Start at 0 and set 1 only when checked, so the stored flag is always 0
                        ' or 1.
                        clsDM_Huyen2.TTSuDung = 0
                        If chkTTSuDung.Checked = True Then
                            clsDM_Huyen2.TTSuDung = 1
                        End If
                        clsDM_Huyen2.NguoiSua = strUserName
                        clsDM_Huyen2.NgaySua = Today
                        If clsDM_Huyen2.Update(Nothing, "") Then
                            uMsgboxInfo("Ghi dữ liệu thành công")
                            ' Listeners are notified before the form closes.
                            RaiseEvent save()
                            Me.Close()
                        End If
                    Else
                        uMsgboxInfo("Trùng tên Quận/huyện/thị xã , hãy nhập lại")
                        txtTenHuyen.Focus()
                    End If
                Else                 'them moi
                    ' Errors on the insert path are shown here with the "Update.Ghi::" prefix and
                    ' do not reach the outer handler.
                    Try
                        If fcnKiemTra(txtTenHuyen.Text.Trim()) = 0 Then
                            Dim clsDM_Huyen2 As New clsDM_Huyen
                            clsDM_Huyen2.sTenBang = "tblDM_Huyen"
                            clsDM_Huyen2.TenHuyen = txtTenHuyen.Text
                            clsDM_Huyen2.TinhID = cboTinh.SelectedValue
                            clsDM_Huyen2.TTSuDung = 0
                            If chkTTSuDung.Checked = True Then
                                clsDM_Huyen2.TTSuDung = 1
                            End If
                            clsDM_Huyen2.NguoiNhap = strUserName
                            clsDM_Huyen2.NgayNhap = Today
                            If clsDM_Huyen2.Update(Nothing, "") Then
                                RaiseEvent save()
                                uMsgboxInfo("Ghi dữ liệu thành công")
                                ' The form stays open after an insert, and clearing the name
                                ' readies it for the next entry.
                                txtTenHuyen.Text = ""
                            End If
                        Else
                            uMsgboxInfo("Trùng tên Quận/Huyện/Thị xã, hãy nhập lại")
                            txtTenHuyen.Focus()
                        End If
                    Catch ex As Exception
                        uMsgboxInfo("Update.Ghi::" & ex.Message)
                    End Try
                End If
            Else
                ' A name that is only spaces counts as empty.
                uMsgboxInfo("Tên Quận/huyện/thị xã  không được trống")
                txtTenHuyen.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Sub

End Class
