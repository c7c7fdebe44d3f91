' A dialog for adding or editing one city record. The constructor's ID picks the mode: above zero,
' Load fills the fields from "vwCities" and locks the code box; otherwise the form starts empty.
' The save button checks the input, checks for duplicates through clsCities_BUS, writes a
' clsRC_Cities object to tblRC_Cities and raises Save so a listener can refresh. After a
' successful write, edit mode closes the form and add mode clears the text boxes for the next
' entry.
Imports obvezo.DAL
Partial Public Class frmThemSua

    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' intID also serves as the mode flag for Load and btnGhi_Click: any value above zero means
        ' edit, and zero or below means add.
        intID = ID
        strUserName = UserName
        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Const TABLE_NAME As String = "tblRC_Cities"
    Private intID As Integer
    Private strUserName As String
    Private strCODE As String = ""
    ''' <summary>
    ''' strCITY_NAME keeps the name as it was loaded. In edit mode it is passed with the typed name
    ''' to the duplicate-name check. It stays "" in add mode, where "" is passed instead.
    ''' </summary>
    Private strCITY_NAME As String = ""
    ''' <summary>
    ''' Save is raised only after Update returns True, in both modes, and before the success
    ''' message.
    ''' </summary>
    Public Event Save()

    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtTenTP.Focus()
            ' The country list has to be filled before the stored COUNTRY_CODE is selected further
            ' down. Otherwise the combo has no items to pick from.
            clsCommon.subLoadComboData(cboTenQG, "CODE", "COUNTRY_NAME", "tblRC_Countries", "")
            If intID > 0 Then
                ' Edit mode reads through the view "vwCities", but saving goes to TABLE_NAME.
                Dim obj As New clsRC_Cities(intID, "vwCities")
                strCITY_NAME = obj.CITY_NAME
                txtTenTP.Text = obj.CITY_NAME
                txtCode.Text = obj.CODE
                ' The code cannot change in edit mode, and the edit branch of btnGhi_Click never
                ' assigns CODE, so the code stays as loaded.
                txtCode.ReadOnly = True
                txtLOCAL_TIME.Text = CStr(obj.LOCAL_TIME)
                txtIATA_AREA.Text = obj.IATA_AREA
                txtAREA.Text = obj.AREA
                txtAREA_IN.Text = obj.AREA_IN
                txtAREA_OUT.Text = obj.AREA_OUT
                clsCommon.fcnComboIndex(cboTenQG, obj.COUNTRY_CODE)
                obj = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmThemSua_Load:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If intID > 0 Then
                If txtTenTP.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên thành phố!")
                    txtTenTP.Focus()
                    Exit Sub
                End If
                ' Checks run in this order: empty name, then duplicate name. The first failure
                ' shows a message and stops.
                If clsCities_BUS.fcnCheckExistCityName(txtTenTP.Text, strCITY_NAME) Then
                    clsCommon.uMsgboxInfo("Tên thành phố này đã có!")
                    Exit Sub
                End If
                ' The record is loaded by ID and then overwritten field by field. Fields not set
                ' here, such as CODE and the CREATED_ values, keep their loaded values.
                Dim obj As New clsRC_Cities(intID, TABLE_NAME)
                obj.CITY_NAME = txtTenTP.Text
                obj.COUNTRY_CODE = CStr(cboTenQG.SelectedValue)
                obj.IATA_AREA = txtIATA_AREA.Text
                obj.AREA = txtAREA.Text
                obj.AREA_IN = txtAREA_IN.Text
                obj.AREA_OUT = txtAREA_OUT.Text
                ' The number check runs only after the duplicate checks. For example, "7" gives 7
                ' and "abc" is rejected. "7.5" passes IsNumeric, and CInt rounds it to 8. A value
                ' too large for Integer makes CInt throw, and the Catch below reports it.
                If IsNumeric(txtLOCAL_TIME.Text) Then
                    obj.LOCAL_TIME = CInt(txtLOCAL_TIME.Text)
                    obj.LATEST_USER = strUserName
                    ' Today() stores the date only, with the time set to midnight.
                    obj.LATEST_DATE = Today()
                    If obj.Update(Nothing, "") Then
                        RaiseEvent Save()
                        clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                        Me.Close()
                    Else
                        clsCommon.uMsgboxInfo("Ghi dữ liệu không thành công !")
                    End If
                Else
                    clsCommon.uMsgboxInfo("Bạn nhập giờ thanh phố chưa đúng kiểu số. Xin nhập lại")
                    txtLOCAL_TIME.Focus()
                End If
            Else
                ' Add mode checks four things in order: code filled, name filled, code unique,
                ' name unique. The first failure stops the save.
                If txtCode.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập mã thành phố!")
                    txtCode.Focus()
                    Exit Sub
                End If
                If txtTenTP.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên  thành phố!")
                    txtTenTP.Focus()
                    Exit Sub
                End If
                If clsCities_BUS.fcnCheckExistCode(txtCode.Text, "") Then
                    clsCommon.uMsgboxInfo("Mã thành phố này đã có!")
                    Exit Sub
                End If
                If clsCities_BUS.fcnCheckExistCityName(txtTenTP.Text, "") Then
                    clsCommon.uMsgboxInfo("Tên thành phố này đã có!")
                    Exit Sub
                End If
                ' The parameterless constructor gets no table name, so sTenBang must be set before
                ' Update.
                Dim obj As New clsRC_Cities
                obj.sTenBang = TABLE_NAME
                obj.CODE = txtCode.Text
                obj.CITY_NAME = txtTenTP.Text
                obj.COUNTRY_CODE = CStr(cboTenQG.SelectedValue)
                obj.IATA_AREA = txtIATA_AREA.Text
                obj.AREA = txtAREA.Text
                obj.AREA_IN = txtAREA_IN.Text
                obj.AREA_OUT = txtAREA_OUT.Text
                If IsNumeric(txtLOCAL_TIME.Text) Then
                    obj.LOCAL_TIME = CInt(txtLOCAL_TIME.Text)
                    obj.CREATED_USER = strUserName
                    obj.CREATED_DATE = Today()
                    If obj.Update(Nothing, "") Then
                        RaiseEvent Save()
                        clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                        ' The country combo keeps its selection and the form stays open, so
                        ' several cities can be added in a row.
                        txtCode.Text = ""
                        txtTenTP.Text = ""
                        txtLOCAL_TIME.Text = ""
                        txtIATA_AREA.Text = ""
                        txtAREA.Text = ""
                        txtAREA_IN.Text = ""
                        txtAREA_OUT.Text = ""
                    Else
                        clsCommon.uMsgboxInfo("Ghi dữ liệu không thành công !")
                    End If
                Else
                    clsCommon.uMsgboxInfo("Bạn nhập giờ thanh phố chưa đúng kiểu số. Xin nhập lại")
                    txtLOCAL_TIME.Focus()
                End If
                obj = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click::" & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub txtCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress
        ' Enter moves focus along a fixed chain: code, name, country, local time, area, area in,
        ' area out, IATA area, then the save button.
        If e.KeyChar = ChrW(Keys.Enter) Then Me.txtTenTP.Focus()
    End Sub

    Private Sub txtTenTP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenTP.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Me.cboTenQG.Focus()
    End Sub

    Private Sub cboTenQG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTenQG.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Me.txtLOCAL_TIME.Focus()
    End Sub

    Private Sub txtLOCAL_TIME_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLOCAL_TIME.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Me.txtAREA.Focus()
    End Sub

    Private Sub txtAREA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAREA.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Me.txtAREA_IN.Focus()
    End Sub

    Private Sub txtAREA_IN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAREA_IN.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Me.txtAREA_OUT.Focus()
    End Sub

    Private Sub txtAREA_OUT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAREA_OUT.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Me.txtIATA_AREA.Focus()
    End Sub

    Private Sub txtIATA_AREA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIATA_AREA.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Me.btnGhi.Focus()
    End Sub
End Class
