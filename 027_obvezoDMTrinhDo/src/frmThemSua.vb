' Adds or edits one record in the tblDM_TrinhDo table. The ID passed to the constructor chooses
' the mode: a positive ID loads that record's name and usage flag into the controls, and any other
' value starts a blank entry. Saving checks that the name is not blank and not a duplicate, writes
' the flag as 1 or 0, and stamps the user and today's date. It then calls Update and raises Save.
' After an edit the form closes; after an add it clears for the next entry.
Option Strict On
Imports obvezo.DB

Public Class frmThemSua

    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName
    End Sub

    Private Const TABLE_NAME As String = "tblDM_TrinhDo"
    Private intID As Integer
    Dim strUserName As String
    ''' <summary>
    ''' Holds the name as loaded in edit mode and is passed to the duplicate check; it stays empty
    ''' in add mode.
    ''' </summary>
    Private strTenTrinhDo As String = ""
    ''' <summary>
    ''' Raised only after Update returns True, before the confirmation message, so subscribers can
    ''' reload.
    ''' </summary>
    Public Event Save()

    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' New records default to in use; edit mode overrides this, and only a stored value of
            ' 1 counts as checked.
            chkTTSuDung.Checked = True
            If intID > 0 Then  'Sua
                Dim objtrinhdo As New clsDM_TrinhDo(intID, TABLE_NAME)
                strTenTrinhDo = objtrinhdo.TenTrinhDo
                txtTenTrinhDo.Text = objtrinhdo.TenTrinhDo
                If objtrinhdo.TTSuDung = 1 Then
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
                If txtTenTrinhDo.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên trình độ!")
                    txtTenTrinhDo.Focus()
                    Exit Sub
                End If
                ' The name loaded at startup goes along with the typed name, so the check knows
                ' the record's original value.
                If clsTrinhDo_BUS.fcnCheckExist(txtTenTrinhDo.Text, strTenTrinhDo) Then
                    clsCommon.uMsgboxInfo("Tên trình độ này đã có!")
                    Exit Sub
                End If

                Dim objtrinhdo As New clsDM_TrinhDo(intID, TABLE_NAME)
                objtrinhdo.TenTrinhDo = txtTenTrinhDo.Text
                If chkTTSuDung.Checked Then objtrinhdo.TTSuDung = 1 Else objtrinhdo.TTSuDung = 0
                objtrinhdo.NguoiSua = strUserName
                objtrinhdo.NgaySua = Today

                If objtrinhdo.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                    Me.Close()
                End If
            Else 'them moi
                ' In add mode the duplicate check runs before the blank-name check, with an empty
                ' original name.
                If clsTrinhDo_BUS.fcnCheckExist(txtTenTrinhDo.Text, "") Then
                    clsCommon.uMsgboxInfo("Tên trình độ này đã có!")
                    Exit Sub
                End If
                If txtTenTrinhDo.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên trình độ!")
                    txtTenTrinhDo.Focus()
                    Exit Sub
                End If
                Dim objtrinhdo As New clsDM_TrinhDo()
                ' The parameterless constructor gets no table name, so it is set here before
                ' Update.
                objtrinhdo.sTenBang = TABLE_NAME

                objtrinhdo.TenTrinhDo = txtTenTrinhDo.Text
                If chkTTSuDung.Checked Then objtrinhdo.TTSuDung = 1 Else objtrinhdo.TTSuDung = 0
                objtrinhdo.NguoiNhap = strUserName
                objtrinhdo.NgayNhap = Today
                If objtrinhdo.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    ' Fields reset so another record can be typed without reopening the form.
                    txtTenTrinhDo.Text = ""
                    chkTTSuDung.Checked = True
                End If
            End If
        Catch ex As Exception
            ' Exceptions are shown with the method name prefixed and are not rethrown.
            clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub


End Class
