' Windows form for creating or editing one refund request in tblRC_DeNghiHoan; which one depends
' on whether the ID given to the constructor is above zero. On load it fills the agent combo and,
' when editing, copies the stored record into the text boxes. Pressing Enter in the ticket box
' pulls the original route, amounts and passenger from tblRC_Auditors and the customer name from
' tblkh_khachhang. Leaving a refund amount box recomputes the net and the amount to pay on screen.
' The save button validates the input, recomputes both values from the entered figures, writes
' through clsRC_DeNghiHoan.Update and raises Save.
Imports obvezo

Public Class frmThemSua
    ' Const
    Const TABLE_NAME As String = "tblRC_DeNghiHoan"
    ' Var
    Private intID As Integer
    ''' <summary>
    ''' Login name written into CREATED_USER on every save, in both add and edit mode.
    ''' </summary>
    Private strUserName As String
    Private strAgentCode As String
    ''' <summary>
    ''' Request number as loaded for editing; it stays empty in add mode and is passed to
    ''' fcnCheckSDNExist as the second argument in the edit branch.
    ''' </summary>
    Private strSoDN As String = ""
    ''' <summary>
    ''' Ticket number as loaded for editing, kept the same way as strSoDN for fcnCheckSVExist.
    ''' </summary>
    Private strSove As String = ""

    ''' <summary>
    ''' An ID above zero opens an existing record for editing; zero or less starts a new one.
    ''' AgentCode is appended directly after "CODE IN" in the combo filter, so it must be a complete
    ''' parenthesised SQL list like the default.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal UserName As String, Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()
        ' Cần thiết cho Windows Form Designer
        InitializeComponent()
        ' Thêm mã khởi tạo cho dòng vừa được thêm vào bên dưới
        intID = ID
        strUserName = UserName
        strAgentCode = AgentCode


    End Sub
    'Xu ly su kien khi load Form 
    Private Sub frmThemSua_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Loads agent codes and names from tblRC_Agents, limited to the IN list given to the
            ' constructor; the edit branch below selects the stored AGENT_CODE only after this
            ' list exists.
            clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" + strAgentCode)

            ' Only IDs above zero load a record; otherwise every box starts empty for a new
            ' request.
            If intID > 0 Then
                txtNguoiDeNghi.Focus()
                'Sua de nghi
                Dim objIVD As New clsRC_DeNghiHoan(intID, TABLE_NAME)

                ' The original ticket and request numbers are kept apart from the text boxes, so
                ' btnGhi_Click can still pass them to the duplicate checks after the user edits
                ' the boxes.
                strSove = objIVD.TICKET_NO
                txtSoVe.Text = objIVD.TICKET_NO
                strSoDN = objIVD.SODN
                txtSoDeNghi.Text = objIVD.SODN
                txtNguoiDeNghi.Text = objIVD.NGUOIDN
                txtTenKH.Text = objIVD.PAXNAME
                txtKH.Text = objIVD.CUSTOMER

                txtOLD_ROUTE.Text = objIVD.OLD_ROUTE
                txtOLD_COMM.Text = objIVD.OLD_COMM
                txtOLD_FARE.Text = objIVD.OLD_FARE
                txtOLD_NET.Text = objIVD.OLD_NET
                txtOLD_TAX.Text = objIVD.OLD_TAX
                txtOLD_VAT.Text = objIVD.OLD_VAT

                txtREF_COMM.Text = objIVD.REF_COMM
                txtREF_FARE.Text = objIVD.REF_FARE
                txtREF_NET.Text = objIVD.REF_NET
                txtREF_ROUTE.Text = objIVD.REF_ROUTE
                txtREF_TAX.Text = objIVD.REF_TAX
                txtREF_VAT.Text = objIVD.REF_VAT
                txtPhiHoan.Text = objIVD.CHARGE
                txtTiGia.Text = objIVD.ROC
                txtTienPhaiTra.Text = objIVD.NET_VND
                cboDaiLy.SelectedValue = objIVD.AGENT_CODE

            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmThemSua_Load:: " & ex.Message)
        End Try

    End Sub
    'Xu ly su kien khi nhan nut thoat
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    'Xu ly su kien khi nhan phim enter
    Private Sub txtSoVe_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoVe.KeyDown

        Dim dsVe As New DataSet
        Dim dsKH As New DataSet
        Try
            ' Only Enter triggers the lookup, which overwrites the original-ticket boxes and the
            ' passenger name.
            If e.KeyCode = Keys.Enter Then
                ' If either lookup fails, it shows its own message and returns Nothing, so the
                ' Tables access below throws and the catch shows a second message.
                dsVe = GetHanhTrinh(txtSoVe.Text)
                dsKH = GetKH(txtSoVe.Text)
                ' Only the first matching audit row is used. If the ticket is found but has no
                ' matching customer, Rows(0) on dsKH throws after the other boxes are already
                ' filled, and the catch reports it.
                If dsVe.Tables(0).Rows.Count > 0 Then
                    txtOLD_ROUTE.Text = dsVe.Tables(0).Rows(0)("ROUTE")
                    txtOLD_FARE.Text = dsVe.Tables(0).Rows(0)("FARE")
                    txtOLD_TAX.Text = dsVe.Tables(0).Rows(0)("TAX")
                    txtOLD_VAT.Text = dsVe.Tables(0).Rows(0)("VAT")
                    txtOLD_COMM.Text = dsVe.Tables(0).Rows(0)("COMM_CUST")
                    txtOLD_NET.Text = dsVe.Tables(0).Rows(0)("NET_VND")
                    txtTenKH.Text = dsVe.Tables(0).Rows(0)("PAX_NAME")
                    txtKH.Text = dsKH.Tables(0).Rows(0)("TenKhachhang")
                Else
                    ' An unknown ticket clears the box and returns focus to it, leaving the other
                    ' boxes as they were.
                    clsCommon.uMsgboxInfo("Không tìm thấy số vé bạn vừa nhập trong hệ thống. Xin nhập lại!")
                    txtSoVe.Text = ""
                    txtSoVe.Focus()
                End If

            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("txtMaNguoiSoan_KeyDown:: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns every audit column for the ticket; the caller reads ROUTE, FARE, TAX, VAT,
    ''' COMM_CUST, NET_VND and PAX_NAME. Single quotes are doubled so the number stays inside the
    ''' N'...' literal. On error it shows a message and returns Nothing.
    ''' </summary>
    Private Function GetHanhTrinh(ByVal strSoVe As String) As DataSet
        Dim objDAL As New obvezo.clsDAL("SQLSERVER")
        Try
            Dim strSql As String = "SELECT * FROM tblRC_Auditors WHERE TKT_NO=N'" + Replace(strSoVe, "'", "''") + "'"
            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("GetHanhTrinh:: " & ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Joins audit rows to customers on CUST_code = makhachhang to get the customer name for the
    ''' ticket, with the same quoting and the same Nothing-on-error behaviour as GetHanhTrinh.
    ''' </summary>
    Private Function GetKH(ByVal strSoVe As String) As DataSet
        Dim objDAL As New obvezo.clsDAL("SQLSERVER")
        Try
            Dim strSql As String = "select TenKhachhang from tblkh_khachhang, tblrc_auditors Where tblrc_auditors.tkt_no=N'" + Replace(strSoVe, "'", "''") + "' and tblkh_Khachhang.makhachhang=tblRc_auditors.CUST_code"
            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("GetKH:: " & ex.Message)
        End Try


    End Function
    'Xu ly su kien khi nhan nut ghi
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            ' The three required fields are checked before either branch; each failure returns
            ' with focus on the empty box and saves nothing.
            If txtNguoiDeNghi.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập người đề nghị!")
                txtNguoiDeNghi.Focus()
                Return
            End If

            If txtSoDeNghi.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập số đề nghị!")
                txtSoDeNghi.Focus()
                Return
            End If

            If txtTenKH.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập tên khách hàng!")
                txtTenKH.Focus()
                Return
            End If

            ' The edit and add branches differ in how the record object is built, in the second
            ' argument given to the duplicate checks, and in what happens after a successful save.
            If intID > 0 Then
                ' In edit mode the number loaded at startup goes in as the second argument; the
                ' add branch passes an empty string instead.
                If clsRCDeNghiHoan_BUS.fcnCheckSDNExist(txtSoDeNghi.Text, strSoDN) Then
                    clsCommon.uMsgboxInfo("Số đề nghị này đã có!")
                    Return
                End If

                If clsRCDeNghiHoan_BUS.fcnCheckSVExist(txtSoVe.Text, strSove) Then
                    clsCommon.uMsgboxInfo("Số vé này đã có!")
                    Return
                End If
                Dim objIVD As New clsRC_DeNghiHoan(intID, TABLE_NAME)
                objIVD.TICKET_NO = txtSoVe.Text
                objIVD.SODN = txtSoDeNghi.Text
                objIVD.NGUOIDN = txtNguoiDeNghi.Text
                objIVD.PAXNAME = txtTenKH.Text
                objIVD.CUSTOMER = txtKH.Text

                objIVD.OLD_ROUTE = txtOLD_ROUTE.Text
                objIVD.OLD_COMM = txtOLD_COMM.Text
                objIVD.OLD_FARE = txtOLD_FARE.Text
                objIVD.OLD_NET = txtOLD_NET.Text
                objIVD.OLD_TAX = txtOLD_TAX.Text
                objIVD.OLD_VAT = txtOLD_VAT.Text

                ' Prefixing "0" turns an empty box into "0", so blank amounts save as zero, while
                ' "12.5" becomes "012.5", still 12.5. A leading minus gives "0-5", which is not
                ' numeric, so negative amounts are refused. The first bad field ends the save with
                ' nothing written.
                If IsNumeric("0" + txtREF_COMM.Text) Then
                    objIVD.REF_COMM = "0" + txtREF_COMM.Text
                Else
                    clsCommon.uMsgboxInfo("COMM phải là kiểu số")
                    Exit Sub
                End If

                If IsNumeric("0" + txtREF_FARE.Text) Then
                    objIVD.REF_FARE = "0" + txtREF_FARE.Text
                Else
                    clsCommon.uMsgboxInfo("FARE phải là kiểu số")
                    Exit Sub
                End If

                If IsNumeric("0" + txtREF_TAX.Text) Then
                    objIVD.REF_TAX = "0" + txtREF_TAX.Text
                Else
                    clsCommon.uMsgboxInfo("TAX phải là kiểu số")
                    Exit Sub
                End If

                If IsNumeric("0" + txtREF_VAT.Text) Then
                    objIVD.REF_VAT = "0" + txtREF_VAT.Text
                Else
                    clsCommon.uMsgboxInfo("VAT phải là kiểu số")
                    Exit Sub
                End If

                objIVD.REF_ROUTE = txtREF_ROUTE.Text
                'tinh net
                objIVD.REF_NET = objIVD.REF_FARE + objIVD.REF_TAX + objIVD.REF_VAT - objIVD.REF_COMM
                If IsNumeric("0" + txtPhiHoan.Text) Then
                    objIVD.CHARGE = "0" + txtPhiHoan.Text
                Else
                    clsCommon.uMsgboxInfo("Phí hoàn phải là kiểu số")
                    Exit Sub
                End If
                If IsNumeric("0" + txtTiGia.Text) Then
                    objIVD.ROC = "0" + txtTiGia.Text
                Else
                    clsCommon.uMsgboxInfo("Tỉ giá phải là kiểu số")
                    Exit Sub
                End If
                'tinh thanh tien
                objIVD.NET_VND = (objIVD.REF_NET - objIVD.CHARGE) * objIVD.ROC
                ' The agent is the combo's CODE value; with nothing selected the cast gives
                ' Nothing.
                objIVD.AGENT_CODE = CType(cboDaiLy.SelectedValue, String)
                objIVD.CREATED_USER = strUserName
                ' Editing also overwrites the creator and date with the current user and today.
                objIVD.CREATED_DATE = Today
                ' Save is raised and the form is closed only when Update returns True; otherwise
                ' the form stays open with the entered values.
                If objIVD.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                    Me.Close()
                End If
            Else
                If clsRCDeNghiHoan_BUS.fcnCheckSDNExist(txtSoDeNghi.Text, "") Then
                    clsCommon.uMsgboxInfo("Số đề nghị này đã có!")
                    Return
                End If

                If clsRCDeNghiHoan_BUS.fcnCheckSVExist(txtSoVe.Text, "") Then
                    clsCommon.uMsgboxInfo("Số vé này đã có!")
                    Return
                End If
                ' A new object gets its table name through sTenBang, whereas the edit branch
                ' passes TABLE_NAME to the loading constructor.
                Dim objIVD As New clsRC_DeNghiHoan
                objIVD.sTenBang = TABLE_NAME
                objIVD.TICKET_NO = txtSoVe.Text
                objIVD.SODN = txtSoDeNghi.Text
                objIVD.NGUOIDN = txtNguoiDeNghi.Text
                objIVD.PAXNAME = txtTenKH.Text
                objIVD.CUSTOMER = txtKH.Text

                objIVD.OLD_ROUTE = txtOLD_ROUTE.Text
                objIVD.OLD_COMM = txtOLD_COMM.Text
                objIVD.OLD_FARE = txtOLD_FARE.Text
                objIVD.OLD_NET = txtOLD_NET.Text
                objIVD.OLD_TAX = txtOLD_TAX.Text
                objIVD.OLD_VAT = txtOLD_VAT.Text

                If IsNumeric("0" + txtREF_COMM.Text) Then
                    objIVD.REF_COMM = "0" + txtREF_COMM.Text
                Else
                    clsCommon.uMsgboxInfo("COMM phải là kiểu số")
                    Exit Sub
                End If

                If IsNumeric("0" + txtREF_FARE.Text) Then
                    objIVD.REF_FARE = "0" + txtREF_FARE.Text
                Else
                    clsCommon.uMsgboxInfo("FARE phải là kiểu số")
                    Exit Sub
                End If

                If IsNumeric("0" + txtREF_TAX.Text) Then
                    objIVD.REF_TAX = "0" + txtREF_TAX.Text
                Else
                    clsCommon.uMsgboxInfo("TAX phải là kiểu số")
                    Exit Sub
                End If

                If IsNumeric("0" + txtREF_VAT.Text) Then
                    objIVD.REF_VAT = "0" + txtREF_VAT.Text
                Else
                    clsCommon.uMsgboxInfo("VAT phải là kiểu số")
                    Exit Sub
                End If

                objIVD.REF_ROUTE = txtREF_ROUTE.Text
                'tinh net
                objIVD.REF_NET = objIVD.REF_FARE + objIVD.REF_TAX + objIVD.REF_VAT - objIVD.REF_COMM
                If IsNumeric("0" + txtPhiHoan.Text) Then
                    objIVD.CHARGE = "0" + txtPhiHoan.Text
                Else
                    clsCommon.uMsgboxInfo("Phí hoàn phải là kiểu số")
                    Exit Sub
                End If
                If IsNumeric("0" + txtTiGia.Text) Then
                    objIVD.ROC = "0" + txtTiGia.Text
                Else
                    clsCommon.uMsgboxInfo("Tỉ giá phải là kiểu số")
                    Exit Sub
                End If
                'tinh thanh tien
                objIVD.NET_VND = (objIVD.REF_NET - objIVD.CHARGE) * objIVD.ROC
                objIVD.AGENT_CODE = CType(cboDaiLy.SelectedValue, String)
                objIVD.CREATED_USER = strUserName
                objIVD.CREATED_DATE = Today
                ' After a successful insert the form stays open and the text boxes are cleared for
                ' the next request; the agent selection is kept.
                If objIVD.Update(Nothing, "") Then
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                    txtSoVe.Text = ""
                    txtSoDeNghi.Text = ""
                    txtNguoiDeNghi.Text = ""
                    txtTenKH.Text = ""
                    txtKH.Text = ""
                    txtOLD_ROUTE.Text = ""
                    txtOLD_COMM.Text = ""
                    txtOLD_FARE.Text = ""
                    txtOLD_NET.Text = ""
                    txtOLD_TAX.Text = ""
                    txtOLD_VAT.Text = ""
                    txtREF_COMM.Text = ""
                    txtREF_FARE.Text = ""
                    txtREF_NET.Text = ""
                    txtREF_ROUTE.Text = ""
                    txtREF_TAX.Text = ""
                    txtREF_VAT.Text = ""
                    txtPhiHoan.Text = ""
                    txtTiGia.Text = ""
                    txtTienPhaiTra.Text = ""
                    objIVD.CREATED_USER = strUserName
                    objIVD.CREATED_DATE = Today
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
        End Try
    End Sub
#Region "sub tinh ref_net, thanh toan"
    ''' <summary>
    ''' Recomputes the refund net as fare + tax + VAT - commission from the boxes and shows it with
    ''' thousands separators, so 1234.5 shows as "1,234.50". It uses the same "0" prefix rule as
    ''' saving; at the first non-numeric box it warns, focuses that box and leaves txtREF_NET
    ''' unchanged.
    ''' </summary>
    Private Sub TinhREF_NET()
        Try
            Dim decTotalCost As Decimal = 0

            'TONG CHI PHI = GIA VE + TAX + VAT - COMM
            If IsNumeric("0" + txtREF_FARE.Text) Then
                decTotalCost = decTotalCost + CType("0" + txtREF_FARE.Text, Decimal)
            Else
                clsCommon.uMsgboxInfo("Giá vé phải là kiểu số")
                txtREF_FARE.Focus()
                Exit Sub
            End If

            If IsNumeric("0" + txtREF_TAX.Text) Then
                decTotalCost = decTotalCost + CType("0" + txtREF_TAX.Text, Decimal)
            Else
                clsCommon.uMsgboxInfo("Tax phải là kiểu số")
                txtREF_TAX.Focus()
                Exit Sub
            End If

            If IsNumeric("0" + txtREF_VAT.Text) Then
                decTotalCost = decTotalCost + CType("0" + txtREF_VAT.Text, Decimal)
            Else
                clsCommon.uMsgboxInfo("VAT phải là kiểu số")
                txtREF_VAT.Focus()
                Exit Sub
            End If

            If IsNumeric("0" + txtREF_COMM.Text) Then
                decTotalCost = decTotalCost - CType("0" + txtREF_COMM.Text, Decimal)
            Else
                clsCommon.uMsgboxInfo("COMM phải là kiểu số")
                txtREF_COMM.Focus()
                Exit Sub
            End If

            txtREF_NET.Text = decTotalCost.ToString("###,###,###,###,0.00")
        Catch ex As Exception
            clsCommon.uError(" MainTicketControl.TinhNetVND : " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Computes the amount to pay as (net - refund charge) * rate from txtREF_NET, txtPhiHoan and
    ''' txtTiGia, so txtREF_NET must already hold the current net. The steps run in that order: with
    ''' net 100, charge 20 and rate 2 the running total goes 100, 80, 160.
    ''' </summary>
    Private Sub TinhTTThanhToan()
        Try
            Dim decTotalCost As Decimal = 0

            'TONG CHI PHI = (REF_NET - CHARGE)*ROC
            If IsNumeric("0" + txtREF_NET.Text) Then
                decTotalCost = decTotalCost + CType("0" + txtREF_NET.Text, Decimal)
            Else
                clsCommon.uMsgboxInfo("NET phải là kiểu số")
                txtREF_NET.Focus()
                Exit Sub
            End If

            If IsNumeric("0" + txtPhiHoan.Text) Then
                decTotalCost = decTotalCost - CType("0" + txtPhiHoan.Text, Decimal)
            Else
                clsCommon.uMsgboxInfo("Phí hoàn phải là kiểu số")
                txtPhiHoan.Focus()
                Exit Sub
            End If

            If IsNumeric("0" + txtTiGia.Text) Then
                decTotalCost = decTotalCost * CType("0" + txtTiGia.Text, Decimal)
            Else
                clsCommon.uMsgboxInfo("Tỉ giá phải là kiểu số")
                txtTiGia.Focus()
                Exit Sub
            End If


            txtTienPhaiTra.Text = decTotalCost.ToString("###,###,###,###,0.00")
        Catch ex As Exception
            clsCommon.uError(" MainTicketControl.TinhNetVND : " + ex.Message)
        End Try
    End Sub

#End Region
    'su kien khi roi khoi o ref_fare
    Private Sub txtREF_FARE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtREF_FARE.Leave
        ' Net is recomputed first because TinhTTThanhToan reads the new txtREF_NET; if the net
        ' step stops on bad input, the payment step still runs on the previous net.
        TinhREF_NET()
        TinhTTThanhToan()
    End Sub
    'su kien khi roi khoi o ref_tax
    Private Sub txtREF_TAX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtREF_TAX.Leave
        TinhREF_NET()
        TinhTTThanhToan()
    End Sub
    'su kien khi roi khoi o ref_vat
    Private Sub txtREF_VAT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtREF_VAT.Leave
        TinhREF_NET()
        TinhTTThanhToan()
    End Sub

    'su kien khi roi khoi o ref_comm
    Private Sub txtREF_COMM_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtREF_COMM.Leave
        TinhREF_NET()
        TinhTTThanhToan()
    End Sub

    Private Sub txtTiGia_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTiGia.Leave
        ' Rate and charge do not enter the net, so only the amount to pay is recomputed.
        TinhTTThanhToan()

    End Sub

    Private Sub txtPhiHoan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhiHoan.Leave
        TinhTTThanhToan()
    End Sub
    'Event Save
    Public Event Save()
    'xu ly su kien nhan nut enter
    Private Sub txtSoVe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoVe.KeyPress
        ' Enter moves focus along a fixed entry chain; when focus leaves a refund amount box this
        ' way, its Leave handler fires and the totals update.
        If e.KeyChar = ChrW(13) Then
            txtSoDeNghi.Focus()
        End If
    End Sub

    Private Sub txtSoDeNghi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoDeNghi.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtNguoiDeNghi.Focus()
        End If
    End Sub

    Private Sub txtNguoiDeNghi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNguoiDeNghi.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtREF_ROUTE.Focus()
        End If
    End Sub

    Private Sub txtREF_ROUTE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtREF_ROUTE.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtREF_FARE.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From fare the chain goes to VAT, then tax, then commission, which is not the order of the
    ''' net formula.
    ''' </summary>
    Private Sub txtREF_FARE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtREF_FARE.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtREF_VAT.Focus()
        End If
    End Sub

    Private Sub txtREF_VAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtREF_VAT.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtREF_TAX.Focus()
        End If
    End Sub

    Private Sub txtREF_TAX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtREF_TAX.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtREF_COMM.Focus()
        End If
    End Sub

    Private Sub txtREF_COMM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtREF_COMM.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtPhiHoan.Focus()
        End If
    End Sub

    Private Sub txtPhiHoan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhiHoan.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtTiGia.Focus()
        End If
    End Sub

    Private Sub txtTiGia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTiGia.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' The chain ends on the save button, so a further Enter presses it.
            btnGhi.Focus()
        End If
    End Sub

    Private Sub txtREF_NET_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtREF_NET.TextChanged

    End Sub
End Class
