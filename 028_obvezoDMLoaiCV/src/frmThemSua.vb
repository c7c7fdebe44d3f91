' A Windows form that adds or edits one record in the table named by TABLE_NAME, with the mode set
' by the ID given to the constructor. A positive ID loads the record's TenLoaiCV into the text box
' on load, and any other ID means insert. btnGhi_Click rejects a blank or duplicate name, writes
' through clsDM_LoaiCV.Update with the user name and today's date, then raises Save. Exceptions
' are caught and shown in a message box.
Imports obvezo.DAL

Public Class frmThemSua
    Private Const TABLE_NAME As String = "tblDM_LoaiCV"

    Private intID As Integer
    Dim strUserName As String
    Public Event Save()
    ''' <summary>
    ''' Holds the name as loaded; edits pass it to fcnCheckExist with the new text, while inserts
    ''' pass an empty string instead.
    ''' </summary>
    Dim strTenLoaiCV As String = ""

    Public Sub New(ID As Integer, UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName

    End Sub

#Region "Form Load"
    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' An ID of zero or less loads nothing, leaving the box empty for a new entry.
            If intID > 0 Then
                Dim obj As New clsDM_LoaiCV(intID, TABLE_NAME)
                strTenLoaiCV = obj.TenLoaiCV
                txtTenLoaiCV.Text = obj.TenLoaiCV
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmThemSua_Load:: " & ex.Message)
        End Try

    End Sub

#End Region

#Region "Save function"
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If intID > 0 Then ' Update 
                If txtTenLoaiCV.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên loại công văn!")
                    txtTenLoaiCV.Focus()
                    Exit Sub
                Else
                    If clsLoaiCV_BUS.fcnCheckExist(txtTenLoaiCV.Text, strTenLoaiCV) = True Then
                        clsCommon.uMsgboxInfo("Tên loại công văn này đã có!")
                        Exit Sub
                    Else
                        Dim obj As New clsDM_LoaiCV(intID, TABLE_NAME)
                        obj.TenLoaiCV = txtTenLoaiCV.Text
                        obj.NguoiSua = strUserName
                        obj.NgaySua = Today()
                        ' On success, Save is raised before the message and the form closes; if
                        ' Update returns False, nothing is shown and the form stays open.
                        If obj.Update(Nothing, "") = True Then
                            RaiseEvent Save()
                            clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                            Me.Close()
                        End If
                    End If
                End If

            Else 'Insert
                ' The insert branch checks for a duplicate before checking for a blank name, the
                ' reverse of the update branch.
                If clsLoaiCV_BUS.fcnCheckExist(txtTenLoaiCV.Text, "") = True Then
                    clsCommon.uMsgboxInfo("Tên loại công văn này đã có!")
                    Exit Sub
                Else
                    If txtTenLoaiCV.Text.Trim = "" Then
                        clsCommon.uMsgboxInfo("Bạn chưa nhập tên loại công văn")
                        txtTenLoaiCV.Focus()
                        Exit Sub
                    Else
                        ' Built without an ID, so the table name is set through sTenBang rather
                        ' than the constructor.
                        Dim obj As New clsDM_LoaiCV
                        obj.sTenBang = TABLE_NAME
                        obj.TenLoaiCV = txtTenLoaiCV.Text
                        obj.NguoiNhap = strUserName
                        obj.NgayNhap = Today()
                        If obj.Update(Nothing, "") = True Then
                            RaiseEvent Save()
                            clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                            ' The form stays open after an insert and clears the box so another
                            ' name can be entered.
                            txtTenLoaiCV.Text = ""
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Button thoat"
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
#End Region
End Class
