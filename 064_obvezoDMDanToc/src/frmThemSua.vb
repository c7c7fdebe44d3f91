''' <summary>
''' Dialog for adding or editing one record of the tblDM_DanToc catalogue, which has a name
''' (TenDanToc) and an in-use flag (TTSuDung). A positive ID puts it in edit mode: Load reads that
''' record, and Ghi writes it back and closes the form. Otherwise each Ghi inserts a new record and
''' clears the inputs, so several records can be entered in a row. Every successful write raises
''' Save so the opener can refresh its list.
''' </summary>
Public Class frmThemSua

    ''' <summary>
    ''' ID 0 or less means a new record; UserName is stamped into NguoiNhap or NguoiSua when saving.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        InitializeComponent()

        intID = ID
        strUserName = UserName
    End Sub

    Private Const TABLE_NAME As String = "tblDM_DanToc"
    Private intID As Integer
    Dim strUserName As String
    ''' <summary>
    ''' Name as loaded in edit mode, passed to the duplicate check so the record's own current name
    ''' can be told apart; it stays "" for new records.
    ''' </summary>
    Private strTenDanToc As String = ""
    Public Event Save()

    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' New records default to in use; in edit mode TTSuDung = 1 ticks the box and any other
            ' value clears it.
            chkTTSuDung.Checked = True
            If intID > 0 Then  'Sua
                Dim objdantoc As New clsDM_DanToc(intID, TABLE_NAME)
                strTenDanToc = objdantoc.TenDanToc
                txtTenDanToc.Text = objdantoc.TenDanToc
                If objdantoc.TTSuDung = 1 Then
                    chkTTSuDung.Checked = True
                Else
                    chkTTSuDung.Checked = False
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmThemSua_Load:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If intID > 0 Then ' sua
                ' In edit mode the blank-name check runs before the duplicate check; the add
                ' branch below checks in the opposite order.
                If txtTenDanToc.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên dân tộc!")
                    txtTenDanToc.Focus()
                    Exit Sub
                End If
                If clsDanToc_BUS.fcnCheckExist(txtTenDanToc.Text, strTenDanToc) Then
                    clsCommon.uMsgboxInfo("Tên dân tộc này đã có!")
                    Exit Sub
                End If

                ' The record is re-read by ID, and only the name, the flag and the edit stamp are
                ' overwritten before Update.
                Dim objdantoc As New clsDM_DanToc(intID, TABLE_NAME)
                objdantoc.TenDanToc = txtTenDanToc.Text
                If chkTTSuDung.Checked Then objdantoc.TTSuDung = 1 Else objdantoc.TTSuDung = 0
                objdantoc.NguoiSua = strUserName
                objdantoc.NgaySua = Today

                If objdantoc.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                    ' Edit mode closes after a successful update; add mode stays open for the next
                    ' entry.
                    Me.Close()
                End If
            Else 'them moi
                If clsDanToc_BUS.fcnCheckExist(txtTenDanToc.Text, "") Then
                    clsCommon.uMsgboxInfo("Tên dân tộc này đã có!")
                    Exit Sub
                End If
                If txtTenDanToc.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên dân tộc!")
                    txtTenDanToc.Focus()
                    Exit Sub
                End If
                ' New records get their table name through sTenBang instead of the constructor
                ' used in edit mode.
                Dim objdantoc As New clsDM_DanToc()
                objdantoc.sTenBang = TABLE_NAME

                objdantoc.TenDanToc = txtTenDanToc.Text
                If chkTTSuDung.Checked Then objdantoc.TTSuDung = 1 Else objdantoc.TTSuDung = 0
                objdantoc.NguoiNhap = strUserName
                objdantoc.NgayNhap = Today
                If objdantoc.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    ' The inputs are reset to the state Load gives a new record.
                    txtTenDanToc.Text = ""
                    chkTTSuDung.Checked = True
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

End Class
