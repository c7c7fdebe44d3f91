' Adds or edits one degree-name catalogue record, depending on the ID given to the constructor. In
' edit mode the load handler reads the record and keeps its name for the duplicate check. The save
' handler validates, builds a catalogue object, calls Update, and raises Save only when Update
' returns True. After a successful save, edit mode closes the form, while add mode clears the
' fields for another entry.
Imports obvezo.DAL

Public Class frmThemSua
    Inherits System.Windows.Forms.Form

    Private Const TABLE_NAME As String = "tblDM_BangCap"
    ''' <summary>
    ''' A value above zero means edit the record with this ID; zero or a negative value means add
    ''' mode.
    ''' </summary>
    Private intID As Integer
    Private strUserName As String
    ''' <summary>
    ''' Holds the name loaded in edit mode and is passed with the typed name to the duplicate check;
    ''' add mode passes an empty string there instead.
    ''' </summary>
    Private strTenBangCap As String = ""
    ''' <summary>
    ''' Raised after each successful Update so that listeners can refresh their data.
    ''' </summary>
    Public Event Save()


    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        '
        'This call is required by the Windows Form Designer.
        '
        InitializeComponent()

        intID = ID
        strUserName = UserName
    End Sub

#Region "Window"

    Private Sub frmThemSua_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' New records start out in use; in edit mode only a stored TTSuDung of 1 leaves the
            ' box checked, so 0 or 2 clear it.
            chkTTSuDung.Checked = True
            If intID > 0 Then
                Dim objBangCap As New clsDM_BangCap(intID, TABLE_NAME)
                strTenBangCap = objBangCap.TenBangCap
                txtTenBangCap.Text = objBangCap.TenBangCap
                If objBangCap.TTSuDung = 1 Then
                    chkTTSuDung.Checked = True
                Else
                    chkTTSuDung.Checked = False
                End If
            End If

        Catch ex As Exception
            ' Errors are only shown and never rethrown, so the form stays open.
            clsCommon.uMsgboxInfo("frmThemSua_Load:: " & ex.Message)
        End Try
    End Sub

#End Region

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try

            If intID > 0 Then
                If txtTenBangCap.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên bằng cấp!")
                    txtTenBangCap.Focus()
                    Exit Sub
                End If
                'Kiểm tra dữ liệu đã có chưua
                If clsBangCap_BUS.fcnCheckExist(txtTenBangCap.Text, strTenBangCap) Then
                    clsCommon.uMsgboxInfo("Tên bằng cấp này đã có!")
                    Exit Sub
                End If
                'cập nhật giá trị
                Dim objBangCap As New clsDM_BangCap(intID, TABLE_NAME)
                objBangCap.TenBangCap = txtTenBangCap.Text
                If chkTTSuDung.Checked = True Then
                    objBangCap.TTSuDung = 1
                Else
                    objBangCap.TTSuDung = 0
                End If
                objBangCap.NguoiSua = strUserName
                ' Today carries the date with no time of day.
                objBangCap.NgaySua = Today
                If objBangCap.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                    ' An edit finishes the form's job, so it closes on success.
                    Me.Close()
                End If
            Else
                'Kiểm tra dữ liệu đã có chưua
                If clsBangCap_BUS.fcnCheckExist(txtTenBangCap.Text, "") Then
                    clsCommon.uMsgboxInfo("Tên bằng cấp này đã có!")
                    Exit Sub
                End If

                If txtTenBangCap.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên bằng cấp!")
                    txtTenBangCap.Focus()
                    Exit Sub
                End If
                'thêm giá trị
                Dim objBangCap As New clsDM_BangCap
                objBangCap.sTenBang = TABLE_NAME
                objBangCap.TenBangCap = txtTenBangCap.Text
                If chkTTSuDung.Checked = True Then
                    objBangCap.TTSuDung = 1
                Else
                    objBangCap.TTSuDung = 0
                End If
                objBangCap.NguoiNhap = strUserName
                objBangCap.NgayNhap = Today
                If objBangCap.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    ' Resets to the same defaults as a fresh load so the user can enter the next
                    ' name.
                    txtTenBangCap.Text = ""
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
