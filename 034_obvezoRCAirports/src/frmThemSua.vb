''' <summary>
''' Adds a new airport row or edits an existing one, depending on the ID given to the constructor: a
''' positive ID means edit mode, and anything else means add mode. On load, the form fills the city
''' combo and, when editing, copies the stored record into the fields. The save button checks for
''' required fields and duplicates through clsAirports_BUS, writes through clsRC_Airports.Update and
''' raises Save on success. Pressing Enter moves focus from field to field, ending at the save
''' button.
''' </summary>
Public Class frmThemSua
    Inherits System.Windows.Forms.Form
    Private Const TABLE_NAME As String = "tblRC_Airports"
    ''' <summary>
    ''' The same ID &gt; 0 test in both Load and btnGhi_Click picks the mode, so zero or a negative
    ''' value always means a new record.
    ''' </summary>
    Private intID As Integer
    ''' <summary>
    ''' Written as LATEST_USER when editing and as CREATED_USER when adding.
    ''' </summary>
    Private strUserName As String

    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()
        '
        'This call is required by the Windows Form Designer.
        '
        InitializeComponent()
        '
        'Add any initialization after the InitializeComponent() call
        '
        intID = ID
        strUserName = UserName
    End Sub

    Private strCODE As String = ""
    ''' <summary>
    ''' Set only in edit mode, to the name as loaded; it is passed as the second argument of the
    ''' name check, while add mode passes "".
    ''' </summary>
    Private strAIRPORT_NAME As String = ""

    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtTenSanBay.Focus()
            'Load combo Ten Cac Thanh Pho ====================
            clsCommon.subLoadComboData(cboTenTP, "CODE", "CITY_NAME", "tblRC_Cities", "")

            'End Load combo Ten Cac Thanh Pho ====================
            If intID > 0 Then
                Dim obj As clsRC_Airports
                ' Reads from the view vwAirports_Cities, while saving goes through TABLE_NAME.
                obj = New clsRC_Airports(intID, "vwAirports_Cities")
                strAIRPORT_NAME = obj.AIRPORT_NAME
                txtTenSanBay.Text = obj.AIRPORT_NAME
                txtCode.Text = obj.CODE
                ' The edit branch of btnGhi_Click never writes CODE, so the code is locked here to
                ' match.
                txtCode.ReadOnly = True
                txtQTQN.Text = obj.QTQN
                txtKVVN.Text = obj.KHU_VUC_VN
                clsCommon.fcnComboIndex(cboTenTP, obj.CITY_CODE)
                obj = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmThemSua_Load:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            Dim objAirports As clsRC_Airports
            If intID > 0 Then
                If txtTenSanBay.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên sân bay!")
                    txtTenSanBay.Focus()
                    Exit Sub
                End If
                If clsAirports_BUS.fcnCheckExistAirportsName(txtTenSanBay.Text, strAIRPORT_NAME) Then
                    clsCommon.uMsgboxInfo("Tên sân bay này đã có!")
                    Exit Sub
                End If
                ' The record is reloaded from TABLE_NAME and then only the editable fields are
                ' overwritten, so CODE and the creation fields keep their stored values.
                objAirports = New clsRC_Airports(intID, TABLE_NAME)
                objAirports.AIRPORT_NAME = txtTenSanBay.Text
                objAirports.CITY_CODE = cboTenTP.SelectedValue
                objAirports.QTQN = txtQTQN.Text
                objAirports.KHU_VUC_VN = txtKVVN.Text
                objAirports.LATEST_USER = strUserName
                objAirports.LATEST_DATE = Today
                ' If Update returns False in edit mode, the form stays open without a message.
                If objAirports.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                    Me.Close()
                End If
            Else
                ' In add mode, the empty checks run first, code and then name, and each one
                ' focuses the missing field; the duplicate checks follow.
                If txtCode.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập mã sân bay!")
                    txtCode.Focus()
                    Exit Sub
                End If
                If txtTenSanBay.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên  sân bay!")
                    txtTenSanBay.Focus()
                    Exit Sub
                End If
                If clsAirports_BUS.fcnCheckExistCode(txtCode.Text, "") Then
                    clsCommon.uMsgboxInfo("Mã sân bay này đã có!")
                    Exit Sub
                End If
                If clsAirports_BUS.fcnCheckExistAirportsName(txtTenSanBay.Text, "") Then
                    clsCommon.uMsgboxInfo("Tên sân bay này đã có!")
                    Exit Sub
                End If
                ' A new object has no table, so sTenBang must be set before Update.
                objAirports = New clsRC_Airports()
                objAirports.sTenBang = TABLE_NAME
                objAirports.CODE = txtCode.Text
                objAirports.AIRPORT_NAME = txtTenSanBay.Text
                objAirports.CITY_CODE = cboTenTP.SelectedValue
                objAirports.QTQN = txtQTQN.Text
                objAirports.KHU_VUC_VN = txtKVVN.Text

                objAirports.CREATED_USER = strUserName
                objAirports.CREATED_DATE = Today
                If objAirports.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    ' After an add, the form stays open for the next entry; the text fields are
                    ' cleared but the city selection is kept.
                    txtCode.Text = ""
                    txtTenSanBay.Text = ""
                    txtQTQN.Text = ""
                    txtKVVN.Text = ""
                Else
                    clsCommon.uMsgboxInfo("Ghi dữ liệu không thành công !")
                End If
                objAirports = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click::" & ex.Message)
        End Try
    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub txtCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress
        ' Chr(13) is Enter; the handlers chain code, name, city, QTQN, KVVN and then the save
        ' button.
        If e.KeyChar = Chr(13) Then
            txtTenSanBay.Focus()
        End If
    End Sub
    Private Sub txtTenSanBay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenSanBay.KeyPress
        If e.KeyChar = Chr(13) Then
            cboTenTP.Focus()
        End If
    End Sub
    Private Sub cboTenTP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTenTP.KeyPress
        If e.KeyChar = Chr(13) Then
            txtQTQN.Focus()
        End If
    End Sub
    Private Sub txtQTQN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQTQN.KeyPress
        If e.KeyChar = Chr(13) Then
            txtKVVN.Focus()
        End If
    End Sub
    Private Sub txtKVVN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKVVN.KeyPress
        If e.KeyChar = Chr(13) Then
            btnGhi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Raised after every successful Update in either mode, before the confirmation message, so
    ''' listeners can refresh.
    ''' </summary>
    Public Event Save()
End Class
