' Adds or edits a record in tblNS_ChucVu through clsNS_ChucVu. A positive ID given to the
' constructor selects edit mode: Load fills the controls from the stored record and remembers its
' name. The save button checks the name, parses the allowance, writes with Update and raises Save
' on success. Edit mode then closes the form, while insert mode clears the fields for another
' entry.
Imports obvezo.DAL
Public Class frmThemSua

	Public Sub New(ByVal ID As Integer, ByVal UserName As String)
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		intID = ID
		strUserName = UserName
	End Sub

	Private Const TABLE_NAME As String = "tblNS_ChucVu"
	Private intID As Integer
	Private strUserName As String
	''' <summary>
	''' Name as loaded in edit mode; passed as the second argument to fcnCheckExist, whereas insert
	''' passes an empty string.
	''' </summary>
	Private strTenChucVu As String = ""
	Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try

			' Defaults to checked for new records; edit mode overrides it, treating only TTSuDung
			' = 1 as checked.
			Me.chkTTSuDung.Checked = True
			If intID > 0 Then
				Dim objChucVu As New clsNS_ChucVu(CInt(intID), TABLE_NAME)
				strTenChucVu = objChucVu.TenChucVu
				Me.txtTenChucVu.Text = objChucVu.TenChucVu
				Me.txtPhuCap.Text = CStr(objChucVu.PhuCap)
				If objChucVu.TTSuDung = 1 Then
					Me.chkTTSuDung.Checked = True
				Else
					Me.chkTTSuDung.Checked = False
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

	Public Delegate Sub SaveEventHandler()
	Public Event Save As SaveEventHandler
	Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
		Try
			'update
			If intID > 0 Then
				If txtTenChucVu.Text.Trim = "" Then
					clsCommon.uMsgboxInfo("Bạn chưa nhập tên chức vụ!")
					txtTenChucVu.Focus()
					Exit Sub
				End If
				If clsChucVu_BUS.fcnCheckExist(txtTenChucVu.Text, strTenChucVu) Then
					clsCommon.uMsgboxInfo("Tên chức vụ này đã có!")
					Exit Sub
				End If
				Dim objChucVu As New clsNS_ChucVu(CInt(intID), TABLE_NAME)
				objChucVu.TenChucVu = txtTenChucVu.Text
				If Me.chkTTSuDung.Checked Then
					objChucVu.TTSuDung = 1
				Else
					objChucVu.TTSuDung = 0
				End If
				objChucVu.NguoiSua = strUserName
				objChucVu.NgaySua = Today
				' Prefixing "0" lets an empty box count as zero: "" becomes "0" giving 0, and "15"
				' becomes "015" giving 15.
				If IsNumeric("0" + txtPhuCap.Text) Then
					objChucVu.PhuCap = CInt("0" + txtPhuCap.Text)
					If objChucVu.Update(Nothing, "") Then
						' Raised only when Update returns True, so listeners get no event after a
						' failed write.
						RaiseEvent Save()
						clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi !")
						Me.Close()
					Else
						clsCommon.uMsgboxInfo("Ghi dữ liệu không thành công !")
					End If
				Else
					clsCommon.uMsgboxInfo("Bạn giá trị phụ cấp chưa đúng kiểu số. Xin nhập lại")
					txtPhuCap.Focus()
				End If
			Else
				'insert
				If clsChucVu_BUS.fcnCheckExist(txtTenChucVu.Text, "") Then
					clsCommon.uMsgboxInfo("Tên chức vụ này đã có!")
					Exit Sub
				End If

				If txtTenChucVu.Text.Trim = "" Then
					clsCommon.uMsgboxInfo("Bạn chưa nhập tên chức vụ!")
					txtTenChucVu.Focus()
					Exit Sub
				End If
				Dim objChucVu As New clsNS_ChucVu
				objChucVu.sTenBang = TABLE_NAME
				objChucVu.TenChucVu = txtTenChucVu.Text
				If Me.chkTTSuDung.Checked Then
					objChucVu.TTSuDung = 1
				Else
					objChucVu.TTSuDung = 0
				End If
				objChucVu.NguoiNhap = strUserName
				objChucVu.NgayNhap = Today
				If IsNumeric("0" + txtPhuCap.Text) Then
					objChucVu.PhuCap = CInt("0" + txtPhuCap.Text)
					If objChucVu.Update(Nothing, "") Then
						RaiseEvent Save()
						clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
						' The form stays open after a successful insert, and its fields are reset
						' to the Load defaults.
						txtTenChucVu.Text = ""
						txtPhuCap.Text = ""
						Me.chkTTSuDung.Checked = True
					Else
						clsCommon.uMsgboxInfo("Ghi dữ liệu không thành công !")
					End If
				Else
					clsCommon.uMsgboxInfo("Bạn giá trị phụ cấp chưa đúng kiểu số. Xin nhập lại")
					txtPhuCap.Focus()
				End If
			End If


		Catch ex As Exception
			' Prefixes the method name to any exception text before showing it.
			clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
		End Try
	End Sub

	Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
		Me.Close()
	End Sub
End Class
