' Creates a login account for an employee picked from a company list. On load, a modal picker is
' filtered by the agent-code list given to the constructor. If no employee is picked, the form
' closes; otherwise it fills the employee fields and loads the agent combo. Saving checks required
' fields and matching passwords, rejects a login name that already exists, encrypts the password
' and writes the record to tblHT_NguoiDung.
Imports obvezo.CommonFunctions.clsCommon
Imports obvezo.DAL
Imports obvezo.DAL.clsDataClass
Imports obvezo.BAL.clsUserBUS

Public Class frmUserNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' AgentCode must be a parenthesised SQL list, because it is pasted after "CODE IN"; the
    ''' default gives "CODE IN ('STA')".
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('STA')")
        MyBase.New()
        InitializeComponent()
        strAgentCode = AgentCode
    End Sub
#End Region
#Region "declare variables"
    Private objU As clsUser
    Private objE As clsAlgorithm
    Private objBUS As clsUserBUS
    ''' <summary>
    ''' Holds the agent list from the constructor so that Load can pass it to the picker and to the
    ''' combo filter.
    ''' </summary>
    Dim strAgentCode As String
    Public Event OnSave()

#End Region

    'create new user
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If txtMaNhanVien.Text.ToString.Trim = "" Then
                uMsgboxInfo("Mã nhân viên không được trống!")
                txtHoTen.Enabled = True
                txtHoTen.Focus()
                Exit Sub
            End If
            If txtHoTen.Text.ToString.Trim = "" Then
                uMsgboxInfo("Họ và tên không được trống!")
                txtHoTen.Enabled = True
                txtHoTen.Focus()
                Exit Sub
            End If
            If txtTen.Text.ToString.Trim = "" Then
                uMsgboxInfo("Tên đăng nhập không được trống!")
                txtTen.Focus()
                Exit Sub
            End If
            If txtMoTa.Text.ToString.Trim = "" Then
                uMsgboxInfo("Mô tả người dùng không được trống!")
                txtMoTa.Focus()
                Exit Sub
            End If
            If txtPass1.Text.ToString.Trim = "" Then
                uMsgboxInfo("Mật khẩu đăng nhập không được trống!")
                txtPass1.Focus()
                Exit Sub
            End If
            ' The two passwords are compared untrimmed, so a trailing space makes them differ.
            If txtPass1.Text <> txtPass2.Text Then
                uMsgboxInfo("Mật khẩu nhập lại không khớp!")
                txtPass2.Focus()
                Exit Sub
            End If
            objBUS = New clsUserBUS
            ' The trimmed login name is checked for an existing match before any object is built,
            ' so a duplicate stops the save.
            If objBUS.fcnCheckUser(txtTen.Text.ToString.Trim()) = True Then
                uMsgboxInfo("Tên đăng nhập này đã có. Hãy nhập tên khác!")
                txtTen.Focus()
                Exit Sub
            End If
            objE = New clsAlgorithm
            objU = New clsUser
            objU.AgentCode = cboDaiLy.SelectedValue
            objU.Ten = txtTen.Text
            objU.HoTen = txtHoTen.Text
            objU.MoTa = txtMoTa.Text
            If chkTrangThai.Checked = True Then
                objU.TrangThai = 1
            Else
                objU.TrangThai = 0
            End If
            If chkIsSupervisor.Checked = True Then
                objU.IsSupervisor = 1
            Else
                objU.IsSupervisor = 0
            End If
            objU.MaNhanVien = txtMaNhanVien.Text.ToString.Trim
            ' Only the encrypted form of the password is put on the record.
            objU.MatKhau = objE.EncryptString(txtPass1.Text)
            objU.sTenBang = "tblHT_NguoiDung"
            objU.Update(Nothing, "")
            Me.Close()
        Catch ex As Exception
            ' Any exception during building or saving is reported, and the form stays open.
            uError("Save User: " & ex.Message)
        Finally
            ' Finally also runs after each Exit Sub above, so these references are cleared on
            ' every path.
            objU = Nothing
            objE = Nothing
            objBUS = Nothing
        End Try
    End Sub

    Private Sub frmUserNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F10 goes through PerformClick, so it runs the same validation as clicking the button.
        If e.KeyCode = Keys.F10 Then btnSave.PerformClick()
    End Sub

    Private Sub frmUserNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmView As New frmView(strAgentCode)
        frmView.ShowDialog()
        ' An empty MaNhanVien means the picker closed without a choice.
        If frmView.MaNhanVien <> "" Then
            txtMaNhanVien.Text = frmView.MaNhanVien
            txtHoTen.Text = frmView.TenDayDu
            ' The full name comes from the picker and is locked against editing.
            txtHoTen.ReadOnly = True
            subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN " & Me.strAgentCode)
            txtTen.Focus()
        Else
            uMsgboxInfo("Người sử dụng phải là thành viên trong công ty!")
            Me.Close()
        End If
        ' The picker is disposed only after its values have been read.
        frmView.Dispose()
    End Sub
End Class
