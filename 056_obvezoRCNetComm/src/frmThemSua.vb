' Edits or adds one commission row of tblRC_NetComm, picked by the ID given to the constructor: a
' positive ID loads that row into the controls on Load and writes changes back, and any other ID
' starts a blank entry. On save, the click handler checks the required text, asks tblRC_Cities
' whether both city codes exist, rejects equal origin and destination, then calls fcnCheckExist to
' find a row with the same key fields before filling a clsRC_NetComm and calling Update. The Save
' event tells the owner after each successful write, and Enter in each field moves focus on toward
' the save button.
Imports obvezo.DAL
Public Class frmThemSua
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' An ID above zero puts the form in edit mode. UserName is stamped on the record as its
	''' creator or its last editor.
	''' </summary>
	Public Sub New(ByVal ID As Integer, ByVal UserName As String)
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call

		strUserName = UserName
		intID = ID
	End Sub

	''' <summary>
	''' Passed to clsRC_NetComm when a row is loaded or edited. The add path sets the same name
	''' through sTenBang instead.
	''' </summary>
	Private Const TABLE_NAME As String = "tblRC_NetComm"
	Private intID As Integer
	Private strUserName As String
	''' <summary>
	''' Raised only after Update returns True, so a listener can reload its data. Rejected or failed
	''' saves never raise it.
	''' </summary>
	Public Event Save()

	''' <summary>
	''' Returns the ID of the first row whose type, apply date, origin, destination, class and
	''' passenger type all equal the form's values, or 0 when none matches. The save handler
	''' compares this ID with intID to tell a clash with another row from the row being edited.
	''' </summary>
	Private Function fcnCheckExist() As Integer
		Dim objDAL As New clsDAL("SQLSERVER")
		Dim ds As DataSet
		ds = New DataSet
		Try
			Dim strSQL As String

			strSQL = "SELECT ID FROM tblRC_NETCOMM WHERE 1 = 1 "
			' The same index mapping is used on load and on both save paths: index 0 is type "P"
			' and any other index is "C".
			If cboLoaihh.SelectedIndex = 0 Then
				strSQL = strSQL & " AND COMM_TYPE ='" & "P" & "' "
			Else
				strSQL = strSQL & " AND COMM_TYPE ='" & "C" & "' "
			End If
			Dim strDate As String
			' The date is turned into day/month/year text, and style 103 reads it back in that
			' order, so 5 March 2010 becomes "05/03/2010". The time of day is dropped from both
			' sides of the comparison.
			strDate = Format(dtNgay.Value, "dd/MM/yyyy")
			strSQL = strSQL & " AND convert(datetime,APPLY_DATE,103) = convert(datetime,'" & strDate & "',103)"

			' Each single quote is doubled so the typed text stays inside the literal. For
			' example, O'Hare is sent as O''Hare.
			strSQL = strSQL & " AND ORI_POINT =N'" & txtORI_POINT.Text.Replace("'", "''") & "'"
			strSQL = strSQL & " AND DES_POINT =N'" & txtDES_POINT.Text.Replace("'", "''") & "'"
			strSQL = strSQL & " AND IN_CLASS =N'" & txtIN_CLASS.Text.Replace("'", "''") & "'"
			strSQL = strSQL & " AND PAX_TYPE =N'" & txtPAX_TYPE.Text.Replace("'", "''") & "'"
			ds = objDAL.fcnExecQuery(strSQL, "tbl")
			If ds.Tables(0).Rows.Count > 0 Then
				Dim rowValue As Integer = CInt(ds.Tables(0).Rows(0).Item(0))
				Return rowValue
			Else
				Return 0
			End If
		Catch ex As Exception
			obvezo.clsCommon.uMsgboxInfo("fcnCheckExist:: " & ex.Message)
			' The message is shown here and the error is thrown again. The click handler's Catch
			' then shows a second message, and nothing is saved.
			Throw
		End Try
	End Function

	'-------28-sep-09---------
	Private Function fcnCheckTPDi() As Boolean
		' Returns True when no city has the origin code, so True means the code must be rejected.
		Dim objDAL As New clsDAL("SQLSERVER")
		Dim ds As DataSet
		ds = New DataSet
		Try
			Dim strSQL As String
			strSQL = "select * from tblRC_Cities where CODE = N'" & txtORI_POINT.Text.Replace("'", "''") & "'"
			ds = objDAL.fcnExecQuery(strSQL, "tbl")
			If ds.Tables(0).Rows.Count > 0 Then
				Return False
			Else
				Return True
			End If
		Catch ex As Exception
			obvezo.clsCommon.uMsgboxInfo("fcnCheckTPDi:: " & ex.Message)
			' A failed query also returns True, which blocks the save just as an unknown code
			' would.
			Return True
		Finally
			objDAL = Nothing
		End Try
	End Function

	Private Function fcnCheckTPDen() As Boolean
		' Works like fcnCheckTPDi but for the destination code, again returning True for an
		' unknown code or a failed query.
		Dim objDAL As New clsDAL("SQLSERVER")
		Dim ds As DataSet
		ds = New DataSet
		Try
			Dim strSQL As String
			strSQL = "select * from tblRC_Cities where CODE = N'" & txtDES_POINT.Text.Replace("'", "''") & "'"
			ds = objDAL.fcnExecQuery(strSQL, "tbl")
			If ds.Tables(0).Rows.Count > 0 Then
				Return False
			Else
				Return True
			End If
		Catch ex As Exception
			obvezo.clsCommon.uMsgboxInfo("fcnCheckTPDen:: " & ex.Message)
			Return True
		Finally
			objDAL = Nothing
		End Try
	End Function

	Private Function fcnCheckTPDiVaTPDem() As Boolean
		Try
			' The comparison is exact and untrimmed, so "HAN" and "han" count as different cities.
			If txtORI_POINT.Text = txtDES_POINT.Text Then
				Return True
			Else
				Return False
			End If
		Catch ex As Exception
			obvezo.clsCommon.uMsgboxInfo("fcnCheckTPDiVaTPDem:: " & ex.Message)
		End Try
	End Function
	'-------28-sep-09---------

	Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			' Only edit mode fills the controls. In add mode, the fields, date and combo keep the
			' values they get from the form's initialization.
			If intID > 0 Then
				Dim obj As New clsRC_NetComm(intID, TABLE_NAME)

				txtADL.Text = obj.ADL
				txtCHD.Text = obj.CHD
				txtINF.Text = obj.INF

				txtNET_ADL.Text = obj.NET_ADL
				txtNET_CHD.Text = obj.NET_CHD
				txtNET_INF.Text = obj.NET_INF

				txtIN_CLASS.Text = obj.IN_CLASS
				txtDES_POINT.Text = obj.DES_POINT
				txtORI_POINT.Text = obj.ORI_POINT
				txtPAX_TYPE.Text = obj.PAX_TYPE

				dtNgay.Value = obj.APPLY_DATE
				If obj.COMM_TYPE = "P" Then
					cboLoaihh.SelectedIndex = 0
				Else
					cboLoaihh.SelectedIndex = 1
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

	Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
		Try
			' These checks run before any database lookup. Each empty field stops the save and
			' moves focus to that field.
			If txtDES_POINT.Text.Trim = "" Then
				obvezo.clsCommon.uMsgboxInfo("Bạn chưa nhập DES_POINT!")
				txtDES_POINT.Focus()
				Exit Sub
			End If
			If txtORI_POINT.Text.Trim = "" Then
				obvezo.clsCommon.uMsgboxInfo("Bạn chưa nhập ORI_POINT!")
				txtORI_POINT.Focus()
				Exit Sub
			End If
			If txtIN_CLASS.Text.Trim = "" Then
				obvezo.clsCommon.uMsgboxInfo("Bạn chưa nhập IN_CLASS!")
				txtIN_CLASS.Focus()
				Exit Sub
			End If
			If txtPAX_TYPE.Text.Trim = "" Then
				obvezo.clsCommon.uMsgboxInfo("Bạn chưa nhập PAX_TYPE!")
				txtPAX_TYPE.Focus()
				Exit Sub
			End If

			'-------28-sep-09---------
			Dim blnTestTPDi, blnTestTPDen, blnTestTPDiVaTPDem As Boolean

			' The city checks run in order and stop at the first failure: origin exists,
			' destination exists, then origin differs from destination.
			blnTestTPDi = fcnCheckTPDi()
			If blnTestTPDi = True Then
				obvezo.clsCommon.uMsgboxInfo("Không có mã thanh phố điểm đi này. Xin nhập lại!")
				Exit Sub
			End If

			blnTestTPDen = fcnCheckTPDen()
			If blnTestTPDen = True Then
				obvezo.clsCommon.uMsgboxInfo("Không có mã thanh phố điểm đến này. Xin nhập lại!")
				Exit Sub
			End If

			blnTestTPDiVaTPDem = fcnCheckTPDiVaTPDem()
			If blnTestTPDiVaTPDem = True Then
				obvezo.clsCommon.uMsgboxInfo("Thành phố đi đã chùng với thành phố đến. Xin nhập lại!")
				Exit Sub
			End If
			'-------28-sep-09---------

			If intID > 0 Then
				Dim rowValue As Integer
				rowValue = fcnCheckExist()
				' A match of 0 means no other row has these key values. A match equal to intID
				' means the only row found is the one being edited, so changing fields that are
				' not part of the key is allowed.
				If rowValue = CInt(0) Or rowValue = CInt(intID) Then
					Dim obj As New clsRC_NetComm(intID, TABLE_NAME)
					If cboLoaihh.SelectedIndex = 0 Then
						obj.COMM_TYPE = "P"
					Else
						obj.COMM_TYPE = "C"
					End If
					' Prefixing "0" lets an empty box pass as 0 and store "0", and "12" is stored
					' as "012". A number check that fails leaves the record unsaved and the form
					' open.
					If IsNumeric("0" & txtADL.Text) Then
						obj.ADL = "0" & txtADL.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("ADL phải là kiểu số")
						Exit Sub
					End If
					If IsNumeric("0" & txtCHD.Text) Then
						obj.CHD = "0" & txtCHD.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("CHD phải là kiểu số")
						Exit Sub
					End If
					If IsNumeric("0" & txtINF.Text) Then
						obj.INF = "0" & txtINF.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("INF phải là kiểu số")
						Exit Sub
					End If

					If IsNumeric("0" & txtNET_ADL.Text) Then
						obj.NET_ADL = "0" & txtNET_ADL.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("NET_ADL phải là kiểu số")
						Exit Sub
					End If
					If IsNumeric("0" & txtNET_CHD.Text) Then
						obj.NET_CHD = "0" & txtNET_CHD.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("NET_CHD phải là kiểu số")
						Exit Sub
					End If
					If IsNumeric("0" & txtNET_INF.Text) Then
						obj.NET_INF = "0" & txtNET_INF.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("txtNET_INF phải là kiểu số")
						Exit Sub
					End If

					obj.APPLY_DATE = dtNgay.Value.Date

					obj.IN_CLASS = txtIN_CLASS.Text
					obj.ORI_POINT = txtORI_POINT.Text
					obj.DES_POINT = txtDES_POINT.Text
					obj.PAX_TYPE = txtPAX_TYPE.Text

					obj.LATEST_USER = strUserName
					obj.LATEST_DATE = Today

					' In edit mode the form closes after every outcome once the duplicate check
					' has run: success, failed Update, or clash.
					If obj.Update(Nothing, "") Then
						RaiseEvent Save()

						obvezo.clsCommon.uMsgboxInfo("Sửa thông tin hoa hồng thành công")
						Me.Close()
					Else
						obvezo.clsCommon.uMsgboxInfo("Sửa không thành công")
						Me.Close()
					End If
				Else
					obvezo.clsCommon.uMsgboxInfo("Dữ liệu đã có! Hãy nhập lại")
					Me.Close()
				End If
			Else
				' Add mode accepts the entry only when no row at all has the same key values.
				If fcnCheckExist() = CInt(0) Then
					Dim objCountry As New clsRC_NetComm()
					objCountry.sTenBang = "tblRC_NetComm"
					If cboLoaihh.SelectedIndex = 0 Then
						objCountry.COMM_TYPE = "P"
					Else
						objCountry.COMM_TYPE = "C"
					End If

					If IsNumeric("0" & txtADL.Text) Then
						objCountry.ADL = "0" & txtADL.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("ADL phải là kiểu số")
						Exit Sub
					End If
					If IsNumeric("0" & txtCHD.Text) Then
						objCountry.CHD = "0" & txtCHD.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("CHD phải là kiểu số")
						Exit Sub
					End If
					If IsNumeric("0" & txtINF.Text) Then
						objCountry.INF = "0" & txtINF.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("INF phải là kiểu số")
						Exit Sub
					End If

					If IsNumeric("0" & txtNET_ADL.Text) Then
						objCountry.NET_ADL = "0" & txtNET_ADL.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("NET_ADL phải là kiểu số")
						Exit Sub
					End If
					If IsNumeric("0" & txtNET_CHD.Text) Then
						objCountry.NET_CHD = "0" & txtNET_CHD.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("NET_CHD phải là kiểu số")
						Exit Sub
					End If
					If IsNumeric("0" & txtNET_INF.Text) Then
						objCountry.NET_INF = "0" & txtNET_INF.Text
					Else
						obvezo.clsCommon.uMsgboxInfo("txtNET_INF phải là kiểu số")
						Exit Sub
					End If

					objCountry.APPLY_DATE = dtNgay.Value.Date
					objCountry.IN_CLASS = txtIN_CLASS.Text
					objCountry.ORI_POINT = txtORI_POINT.Text
					objCountry.DES_POINT = txtDES_POINT.Text
					objCountry.PAX_TYPE = txtPAX_TYPE.Text

					objCountry.CREATED_USER = strUserName
					objCountry.CREATED_DATE = Today

					' After a successful add, the text boxes are cleared but the form stays open,
					' so the next entry keeps the chosen type and date.
					If objCountry.Update(Nothing, "") Then
						obvezo.clsCommon.uMsgboxInfo("Thêm mới dữ liệu thành công")
						txtADL.Text = ""
						txtCHD.Text = ""
						txtINF.Text = ""
						txtNET_ADL.Text = ""
						txtNET_CHD.Text = ""
						txtNET_INF.Text = ""
						txtIN_CLASS.Text = ""
						txtDES_POINT.Text = ""
						txtORI_POINT.Text = ""
						txtPAX_TYPE.Text = ""

						RaiseEvent Save()

					Else
						obvezo.clsCommon.uMsgboxInfo("Thêm mới không thành công")
					End If
				Else
					obvezo.clsCommon.uMsgboxInfo("Dữ liệu đã có! Hãy nhập lại")
				End If
			End If
		Catch ex As Exception
			obvezo.clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
		End Try
	End Sub

	Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
		Me.Close()
	End Sub

	Private Sub cboLoaihh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboLoaihh.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			dtNgay.Focus()
		End If
	End Sub

	Private Sub dtNgay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtNgay.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtORI_POINT.Focus()
		End If
	End Sub

	''' <summary>
	''' This handler is wired to txtORI_POINT, so Enter in the origin box moves to the destination
	''' box, following the entry order.
	''' </summary>
	Private Sub txtDES_POINT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtORI_POINT.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtDES_POINT.Focus()
		End If
	End Sub

	''' <summary>
	''' This handler is wired to txtDES_POINT, so Enter in the destination box moves to the class
	''' box.
	''' </summary>
	Private Sub txtORI_POINT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDES_POINT.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtIN_CLASS.Focus()
		End If
	End Sub

	Private Sub txtIN_CLASS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIN_CLASS.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtPAX_TYPE.Focus()
		End If
	End Sub

	Private Sub txtPAX_TYPE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPAX_TYPE.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtADL.Focus()
		End If
	End Sub

	Private Sub txtADL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtADL.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtCHD.Focus()
		End If
	End Sub

	Private Sub txtCHD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCHD.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtINF.Focus()
		End If
	End Sub

	Private Sub txtINF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtINF.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtNET_ADL.Focus()
		End If
	End Sub

	Private Sub txtNET_ADL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNET_ADL.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtNET_CHD.Focus()
		End If
	End Sub

	Private Sub txtNET_CHD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNET_CHD.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			txtNET_INF.Focus()
		End If
	End Sub

	''' <summary>
	''' The last field hands focus to the save button, so one more Enter press triggers a save.
	''' </summary>
	Private Sub txtNET_INF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNET_INF.KeyPress
		If e.KeyChar = ChrW(Keys.Enter) Then
			btnGhi.Focus()
		End If
	End Sub

End Class
