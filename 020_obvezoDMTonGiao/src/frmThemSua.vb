' Adds or edits one religion record in the tblDM_TonGiao table, depending on the ID given to the
' constructor. A positive ID makes Load fill the fields from that record; zero or less leaves the
' form blank for a new entry. The save button validates the name and checks it against existing
' names through clsTonGiao_BUS.fcnCheckExist. It then writes the record through
' clsDM_TonGiao.Update and raises Save so the caller can refresh. An edit closes the form after
' saving, while an add clears it for the next entry.
Partial Public Class frmThemSua

    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName
    End Sub

#Region "Khai bao bien"
    Private Const TABLE_NAME As String = "tblDM_TonGiao"
    Private intID As Integer
    Private strUserName As String
    Public Delegate Sub SaveEventHandler()
    ''' <summary>
    ''' Raised only after Update returns True, in both modes.
    ''' </summary>
    Public Event Save As SaveEventHandler
    ''' <summary>
    ''' Name as loaded in edit mode, passed to the duplicate check; it stays empty when adding.
    ''' </summary>
    Private strTenTonGiao As String = ""
#End Region
#Region "Form Event"
    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' New records default to in use; in edit mode a stored TTSuDung of 1 checks the box
            ' and any other value clears it.
            chkTTSuDung.Checked = True
            If intID > 0 Then
                Dim ClsYear As New clsDM_TonGiao(intID, TABLE_NAME)
                txtTenTonGiao.Text = ClsYear.TenTonGiao
                strTenTonGiao = ClsYear.TenTonGiao
                If ClsYear.TTSuDung = 1 Then
                    chkTTSuDung.Checked = True
                Else
                    chkTTSuDung.Checked = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Button Event"
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If intID > 0 Then
                If txtTenTonGiao.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên tôn giáo!")
                    txtTenTonGiao.Focus()
                    Exit Sub
                End If
                ' Gets the loaded name as its second argument, while the add branch passes an
                ' empty string.
                If clsTonGiao_BUS.fcnCheckExist(txtTenTonGiao.Text, strTenTonGiao) = True Then
                    clsCommon.uMsgboxInfo("Tên tôn giáo này đã có!")
                    Exit Sub
                End If
                Dim ClsYear As New clsDM_TonGiao(intID, TABLE_NAME)
                ClsYear.TenTonGiao = txtTenTonGiao.Text
                If chkTTSuDung.Checked Then
                    ClsYear.TTSuDung = 1
                Else
                    ClsYear.TTSuDung = 0
                End If
                ClsYear.NguoiSua = strUserName
                ClsYear.NgaySua = Today
                ' A False result neither raises Save nor shows any message, and the form stays
                ' open.
                If ClsYear.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                    Me.Close()
                End If
            Else
                If clsTonGiao_BUS.fcnCheckExist(txtTenTonGiao.Text, "") = True Then
                    clsCommon.uMsgboxInfo("Tên tôn giáo này đã có!")
                    Exit Sub
                End If
                If txtTenTonGiao.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên tôn giáo!")
                    txtTenTonGiao.Focus()
                    Exit Sub
                End If
                Dim ClsYear As New clsDM_TonGiao()
                ClsYear.sTenBang = TABLE_NAME
                ClsYear.TenTonGiao = txtTenTonGiao.Text
                If chkTTSuDung.Checked Then
                    ClsYear.TTSuDung = 1
                Else
                    ClsYear.TTSuDung = 0
                End If
                ClsYear.NguoiNhap = strUserName
                ClsYear.NgayNhap = Today
                If ClsYear.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    ' The add branch keeps the form open and resets the fields; because intID
                    ' stays zero, the next save adds another record.
                    txtTenTonGiao.Text = ""
                    chkTTSuDung.Checked = True
                End If
            End If

        Catch ex As Exception
            ' Exceptions are shown with the method name as a prefix and are not rethrown.
            clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
#End Region
End Class
