' Adds or edits one row of tblDM_Tinh, which holds a province name and an in-use flag. The
' constructor stores the row ID and user name; Load fills the textbox and checkbox from clsDM_Tinh
' when the ID is positive, and the save button writes back through clsDM_Tinh.Update. Before
' either write, fcnKiemTra looks the name up to refuse duplicates. Edit mode closes after a
' successful save, while add mode clears the name and stays open.
Imports VB = Microsoft.VisualBasic
Imports System.Data
Public Class frmUpdate
    ''' <summary>
    ''' Raised after each successful Update, in both add and edit mode.
    ''' </summary>
    Public Event save()

    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName
    End Sub

    ''' <summary>
    ''' A value above zero means edit that row; zero or below means add a new one.
    ''' </summary>
    Dim intID As Integer
    ''' <summary>
    ''' Written as NguoiSua on edits and NguoiNhap on inserts.
    ''' </summary>
    Dim strUserName As String

    Private Sub Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'thiết lập con trỏ đến đối tượng đặt đầu tiên
            Me.txtTenTinh.Focus()
            If intID > 0 Then
                Dim objDMTinh As New clsDM_Tinh(intID, "tblDM_Tinh")
                ' Only 1 maps to checked, matching the 1 or 0 written on save.
                If objDMTinh.TTSuDung = 1 Then
                    Me.chkTTSuDung.Checked = True
                Else
                    Me.chkTTSuDung.Checked = False
                End If
                Me.txtTenTinh.Text = objDMTinh.TenTinh
            End If
        Catch exc As Exception
            clsCommon.uError("Update.Update_load" & exc.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first column of the first row whose TenTinh equals the text, or 0 when none
    ''' matches; a failed query is shown and rethrown.
    ''' </summary>
    Private Function fcnKiemTra(ByVal strKiemTra As String) As Integer
        Try
            Dim dbl As New clsDAL("SQLSERVER")
            Dim ds As New DataSet

            Dim strSQL As String
            ' Doubling single quotes turns a name like A'B into A''B, so it stays one literal; the
            ' N prefix keeps Vietnamese text Unicode.
            strSQL = "SELECT * FROM tblDM_Tinh" _
                        & " WHERE TenTinh = N'" & Replace(strKiemTra, "'", "''") & "'"
            ds = dbl.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' Column 0 is used as the row ID that btnGhi compares with intID.
                Dim intData As Integer = CInt(ds.Tables(0).Rows(0)(0))
                fcnKiemTra = intData
                Exit Function
            Else
                fcnKiemTra = 0
                Exit Function
            End If
        Catch exc As Exception
            clsCommon.uError("Update.fcnKiemtra" & exc.Message)
            ' Rethrowing lets btnGhi's catch show the message and skip the save.
            Throw
        End Try
    End Function
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            ' Only the blank check trims; the untrimmed text is what gets looked up and stored.
            If Me.txtTenTinh.Text.Trim() <> "" Then
                If intID > 0 Then
                    ' Editing ID 5 named X passes because the lookup returns 5, while X owned by
                    ' ID 7 returns 7 and is refused. Or evaluates both sides, so the lookup runs
                    ' twice.
                    If fcnKiemTra(Me.txtTenTinh.Text) = 0 _
                       Or fcnKiemTra(Me.txtTenTinh.Text) = intID Then
                        Dim objDMTinh As New clsDM_Tinh(intID, "tblDM_Tinh")
                        objDMTinh.TenTinh = Me.txtTenTinh.Text
                        ' Starting at 0 lets an unchecked box clear a flag that was set before.
                        objDMTinh.TTSuDung = 0
                        If Me.chkTTSuDung.Checked = True Then
                            objDMTinh.TTSuDung = 1
                        End If
                        objDMTinh.NguoiSua = strUserName
                        objDMTinh.NgaySua = Today
                        ' If Update returns False, no message is shown and the form stays open.
                        If objDMTinh.Update(Nothing, "") Then
                            clsCommon.uMsgboxInfo("Ghi dữ liệu thành công")
                            RaiseEvent save()
                            Me.Close()
                        End If

                    Else
                        clsCommon.uMsgboxInfo("Trùng tên Tỉnh/Thành , hãy nhập lại")
                        Me.txtTenTinh.Focus()
                    End If
                Else
                    ' Errors in add mode, including a rethrown lookup failure, are shown here and
                    ' leave the form open.
                    Try
                        If fcnKiemTra(Me.txtTenTinh.Text) = 0 Then
                            Dim objDMTinh As New clsDM_Tinh
                            objDMTinh.sTenBang = "tblDM_Tinh"
                            objDMTinh.TenTinh = Me.txtTenTinh.Text
                            objDMTinh.TTSuDung = 0
                            If Me.chkTTSuDung.Checked = True Then
                                objDMTinh.TTSuDung = 1
                            End If
                            objDMTinh.NguoiNhap = strUserName
                            objDMTinh.NgayNhap = Today
                            If objDMTinh.Update(Nothing, "") Then
                                RaiseEvent save()
                                clsCommon.uMsgboxInfo("Ghi dữ liệu thành công")
                                ' The cleared name makes the form ready for the next entry.
                                Me.txtTenTinh.Text = ""
                            End If
                        Else
                            clsCommon.uMsgboxInfo("Trùng tên Tỉnh/Thành, hãy nhập lại")
                            Me.txtTenTinh.Focus()
                        End If
                    Catch ex As Exception
                        clsCommon.uMsgboxInfo(ex.Message)
                    End Try
                End If
            Else
                clsCommon.uMsgboxInfo("Tên Tỉnh/Thành không được trống")
                Me.txtTenTinh.Focus()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo(ex.Message)
        End Try
    End Sub
End Class
