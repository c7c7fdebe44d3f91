''' <summary>
''' Adds or edits one department. An ID of 0 opens an empty form that inserts, and a positive ID
''' loads that record and updates it. Both paths require a non-blank name, reject a name that
''' already exists, record the user and today's date, and raise Save so the caller can reload. After
''' an insert the form clears itself for the next entry, and after an update it closes.
''' </summary>
Public Class frmThemSua

    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName
    End Sub

    Private Const TABLE_NAME As String = "tblNS_PhongBan"
    ''' <summary>
    ''' 0 means insert, and any positive value is the ID of the record to edit.
    ''' </summary>
    Private intID As Integer
    Dim strUserName As String
    ''' <summary>
    ''' The name as loaded is passed to fcnCheckExist, so an edited record is not reported as a
    ''' duplicate of itself.
    ''' </summary>
    Private strTenPhong As String = ""
    ''' <summary>
    ''' Save is raised after each successful write, and frmMainPhongBan reloads its grid on it.
    ''' </summary>
    Public Event Save()

    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            chkTTSuDung.Checked = True
            If intID > 0 Then  'Sua
                Dim objPhongBan As New clsNS_PhongBan(intID, TABLE_NAME)
                strTenPhong = objPhongBan.TenPhong
                txtTenPhong.Text = objPhongBan.TenPhong
                ' Only a stored 1 shows as in use. Any other value leaves the box clear.
                If objPhongBan.TTSuDung = 1 Then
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
                If txtTenPhong.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên phòng ban!")
                    txtTenPhong.Focus()
                    Exit Sub
                End If
                If clsPhongBan_BUS.fcnCheckExist(txtTenPhong.Text, strTenPhong) Then
                    clsCommon.uMsgboxInfo("Tên phòng ban này đã có!")
                    Exit Sub
                End If

                Dim objPhongBan As New clsNS_PhongBan(intID, TABLE_NAME)
                objPhongBan.TenPhong = txtTenPhong.Text
                If chkTTSuDung.Checked Then objPhongBan.TTSuDung = 1 Else objPhongBan.TTSuDung = 0
                objPhongBan.NguoiSua = strUserName
                objPhongBan.NgaySua = Today

                ' A False result shows nothing and keeps the form open with the entered values.
                If objPhongBan.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                    Me.Close()
                End If
            Else 'them moi
                ' In this branch the existence check runs before the blank check, and there is no
                ' original name to exclude.
                If clsPhongBan_BUS.fcnCheckExist(txtTenPhong.Text, "") Then
                    clsCommon.uMsgboxInfo("Tên phòng ban này đã có!")
                    Exit Sub
                End If
                If txtTenPhong.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên phòng ban!")
                    txtTenPhong.Focus()
                    Exit Sub
                End If
                ' The object is created without an ID, so the table name is set through sTenBang
                ' before Update stores the new department.
                Dim objPhongBan As New clsNS_PhongBan()
                objPhongBan.sTenBang = TABLE_NAME

                objPhongBan.TenPhong = txtTenPhong.Text
                If chkTTSuDung.Checked Then objPhongBan.TTSuDung = 1 Else objPhongBan.TTSuDung = 0
                objPhongBan.NguoiNhap = strUserName
                objPhongBan.NgayNhap = Today
                If objPhongBan.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    ' The form stays open and resets the name and the in-use box for the next
                    ' department.
                    txtTenPhong.Text = ""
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
