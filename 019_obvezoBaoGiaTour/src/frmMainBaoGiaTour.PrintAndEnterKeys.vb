' Part of the tour quotation form. It builds and shows a printable quotation report, lets Enter
' move focus through the entry fields, and fills the sender contact boxes when a different agent
' is picked. Printing reads the quotation row for the serial number in the grid's active row, the
' agent's name and contact details, the current user's staff name and the agent's logo. Each of
' these goes into the Crystal report as a data source or a named parameter. The selected code in
' the agent combo box drives the report header, the logo subreport and the contact boxes. The
' report's field labels come out in English or Vietnamese depending on the rdbTA radio button.
#Region " Imports "
Imports obvezo.DAL 'Thu vien lop truy xuat du lieu
Imports obvezo.Web
Imports obvezo.BL
Imports System.Math
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region

#Region " Class frmMainBaoGiaTour - Ke thua cua System.Windows.Forms.Form "

Partial Public Class frmMainBaoGiaTour
    Inherits System.Windows.Forms.Form

#Region "In Bao Gia Tour"
    ''' <summary>
    ''' Runs the whole print in one pass: query the quotation, set the report parameters, attach the
    ''' logo subreport, then show the viewer modally. An exception at any step skips the remaining
    ''' steps and is shown as a message prefixed with subIn::. The Finally block releases the viewer
    ''' and the report either way.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim SerialNo As String
        Dim strSql As String = ""
        ' The viewer form and the report object are created before the Try, so the Finally block
        ' can dispose them even when the first query fails.
        Dim frmReport As New obvezo.Report.frmReportViewer
        Dim rptReport As New rptBaoGiaTour
        Dim dstReport As New DataSet
        Dim dstGetDaiLy, dsXacNhan As New DataSet
        ' mypva and paramDiscVal are one shared pair reused for every parameter below. Each step
        ' sets paramDiscVal.Value, appends paramDiscVal to mypva, then applies mypva to one named
        ' parameter field.
        Dim mypva As New CrystalDecisions.Shared.ParameterValues
        Dim paramDiscVal As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' clsCity is the one data-access object used for every query in this handler.
        Dim clsCity As New obvezo.clsDAL("SQLSERVER")
        Dim dstLogo As New DataSet

        Try
            ' The serial number comes from column 1 of the grid row that currently has focus. The
            ' printed quotation therefore follows the row the user last selected, not what is
            ' typed in the edit boxes.
            SerialNo = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            Cursor.Current = Cursors.WaitCursor
            Dim strList() As String = clsCommon.GetSuperiorAirlines(CStr(cboDaiLy.SelectedValue))
            ' Single quotes in the serial number are doubled before it is spliced into the
            ' literal, so AB'12 is sent as 'AB''12' and the string literal stays closed. These
            ' columns form the table handed to the report at SetDataSource.
            Dim mySQL As String = "SELECT SERIAL_NO,REFERENCE,PO_NO,NGAY,COMPANY_NAME,ORGANISER_NAME,COMPANY_ADD,TEL_F, FAX_F, EMAIL_F, GROUP_NAME, TEL_T, FAX_T, EMAIL_T, DEPARTURE_DATE," _
            & "ARRIVAL_DATE, DEPARTUREL_TIME, ARRIVAL_TIME, ROOM, PACKAGE_NAME," _
            & "RESERVATION_NO, RESERVATION_MADE, PERSON, CHECK_IN_DATE, CHECK_OUT_DATE," _
            & "TYPE_ROOM, GUEST_NAME, PACKAGE_PRICE, PACKAGE_INCLUSIVE, DEPOSIT,APPROVAL,PREPARED_BY,ACKNOWLEDGED_BY" _
            & " FROM tblTI_BaoGiaTour Where SERIAL_NO ='" & Replace(SerialNo, "'", "''") & "'"
            dstReport = clsCity.fcnExecQuery(mySQL, "tbl")
            ' Only the first table of the result is bound to the main report.
            rptReport.SetDataSource(dstReport.Tables(0))

            ' The agent row is looked up by the combo box code, and every parameter below reads
            ' Rows(0). A code with no matching agent therefore raises an index error, which lands
            ' in the Catch block and skips the rest of the print.
            dstGetDaiLy = clsCity.fcnExecQuery("Select * from tblRC_Agents Where Code='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'", "tbl")
            ' NAME is passed through as read. ADDRESS, TEL, FAX, EMAIL and WEBSITE below turn
            ' DBNull into an empty string through IsDBNull and IIf.
            paramDiscVal.Value = dstGetDaiLy.Tables(0).Rows(0)("NAME")
            mypva.Add(paramDiscVal)
            rptReport.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(mypva)
            ' IIf evaluates both branches before choosing, which does not matter here because
            ' reading a DBNull cell does not throw; the test only picks which value is used.
            paramDiscVal.Value = IIf(IsDBNull(dstGetDaiLy.Tables(0).Rows(0)("ADDRESS")), "", dstGetDaiLy.Tables(0).Rows(0)("ADDRESS"))
            mypva.Add(paramDiscVal)
            rptReport.DataDefinition.ParameterFields("DiaChiDaiLy").ApplyCurrentValues(mypva)
            paramDiscVal.Value = IIf(IsDBNull(dstGetDaiLy.Tables(0).Rows(0)("TEL")), "", dstGetDaiLy.Tables(0).Rows(0)("TEL"))
            mypva.Add(paramDiscVal)
            rptReport.DataDefinition.ParameterFields("Tel").ApplyCurrentValues(mypva)
            paramDiscVal.Value = IIf(IsDBNull(dstGetDaiLy.Tables(0).Rows(0)("FAX")), "", dstGetDaiLy.Tables(0).Rows(0)("FAX"))
            mypva.Add(paramDiscVal)
            rptReport.DataDefinition.ParameterFields("Fax").ApplyCurrentValues(mypva)
            paramDiscVal.Value = IIf(IsDBNull(dstGetDaiLy.Tables(0).Rows(0)("EMAIL")), "", dstGetDaiLy.Tables(0).Rows(0)("EMAIL"))
            mypva.Add(paramDiscVal)
            rptReport.DataDefinition.ParameterFields("Email").ApplyCurrentValues(mypva)
            paramDiscVal.Value = IIf(IsDBNull(dstGetDaiLy.Tables(0).Rows(0)("WEBSITE")), "", dstGetDaiLy.Tables(0).Rows(0)("WEBSITE"))
            mypva.Add(paramDiscVal)
            rptReport.DataDefinition.ParameterFields("WebSite").ApplyCurrentValues(mypva)

            ' Both branches fill the same parameter names in the same order and differ only in the
            ' label wording. Checked gives English labels and the title QUOTATION; unchecked gives
            ' the Vietnamese set. A parameter added to one branch has to be added to the other, or
            ' that language will not set it.
            If rdbTA.Checked = True Then
                paramDiscVal.Value = "Serial No:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("No").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Reference:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Reference").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "P/O No:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("PO_No").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Date:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Date").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Travel Company Name:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TravelName").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Organiser Name:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("SenderF").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Company Address:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("From").ApplyCurrentValues(mypva)
                ' The trailing spaces are part of the value sent to the report, so they affect how
                ' the printed label lines up. The other branch uses the same padded strings.
                paramDiscVal.Value = "Tel:         "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TelF").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Fax:         "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("FaxF").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Mail:        "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("EmailF").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Group Name:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("GroupName").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Departure Date:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("DepartureDate").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Arrival Date:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("ArrivalDate").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "No of Room:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("NoOfRoom").ApplyCurrentValues(mypva)
                ' The T-suffixed contact labels carry shorter padding than the F-suffixed ones
                ' above, so each group has its own label width.
                paramDiscVal.Value = "Tel:   "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TelT").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Fax:   "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("FaxT").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Mail:  "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("EmailT").ApplyCurrentValues(mypva)
                ' TieuDe receives the report title rather than a field label.
                paramDiscVal.Value = "QUOTATION"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Package Name: "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("PackName").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Reservation No:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("ResNo").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Reservation Made:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("ResMade").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "No of person:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("NoOfPerson").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Check in date:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("InDate").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Check out date:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("OutDate").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Type of Room:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TypeOfRoom").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Guest(s) Name:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("GuestName").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Package Price:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("PacPrice").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Package inclusive:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("PackInclu").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "DEPOSIT/PREPAYMENT:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Deposit").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Prepared by"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Prepared").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Approval by"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Approval").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Acknowledged by"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Acknowledged").ApplyCurrentValues(mypva)
                ' ThankYou carries the closing sentence that asks the recipient to confirm and
                ' sign back the quotation.
                paramDiscVal.Value = "Trust the above in order. Please confirm and sign back this copy for our reference. Thank You"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("ThankYou").ApplyCurrentValues(mypva)
            Else
                paramDiscVal.Value = "Serial No:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("No").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Reference:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Reference").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "P/O No:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("PO_No").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Date:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Date").ApplyCurrentValues(mypva)
                ' From here the Vietnamese branch uses its own wording. The serial, reference, PO,
                ' date and contact labels just above are the same text as in the English branch.
                paramDiscVal.Value = "Công ty du lịch:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TravelName").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Người đại diện:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("SenderF").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Địa chi công ty:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("From").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Tel:         "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TelF").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Fax:         "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("FaxF").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Mail:        "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("EmailF").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Tên nhóm:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("GroupName").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Ngày khởi hành:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("DepartureDate").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Ngày đến:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("ArrivalDate").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Số lượng phòng:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("NoOfRoom").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Tel:   "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TelT").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Fax:   "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("FaxT").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Mail:  "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("EmailT").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "BÁO GIÁ"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Tên gói tour: "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("PackName").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Số đặt trước:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("ResNo").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Phòng đặt trước:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("ResMade").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Loại khách:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("NoOfPerson").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Ngày bắt đầu:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("InDate").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Ngày kết thúc:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("OutDate").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Loại phòng:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("TypeOfRoom").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Tên người sử dụng:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("GuestName").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Giá gói dich vụ:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("PacPrice").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Gói dịch vụ gồm:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("PackInclu").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "ĐẶT CỌC/TRẢ TRƯỚC:"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Deposit").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Người lập"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Prepared").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Người duyệt"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Approval").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Người nhận"
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("Acknowledged").ApplyCurrentValues(mypva)
                paramDiscVal.Value = "Đối với các thông tin báo giá trên, vui lòng xác nhận, kí tên và gửi lại cho chúng tôi. Xin chân thành cảm ơn  "
                mypva.Add(paramDiscVal)
                rptReport.DataDefinition.ParameterFields("ThankYou").ApplyCurrentValues(mypva)
            End If

            ' The preparer's name comes from joining the login table to the staff table on
            ' MaNhanVien, for the login name held in strUserName. With no match, the tenlapbc
            ' parameter gets an empty string instead of failing.
            dsXacNhan = clsCity.fcnExecQuery("Select tblNS_Nhanvien.MaNhanVien, TenNhanVien from tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & Replace(strUserName, "'", "''") & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien ", "tbl")
            If dsXacNhan.Tables(0).Rows.Count > 0 Then
                paramDiscVal.Value = dsXacNhan.Tables(0).Rows(0).Item("TenNhanVien")
            Else
                paramDiscVal.Value = ""
            End If
            mypva.Add(paramDiscVal)
            rptReport.DataDefinition.ParameterFields("tenlapbc").ApplyCurrentValues(mypva)

            ' Parameter c gets a fixed footer string; ToString on a String literal returns the
            ' same text.
            paramDiscVal.Value = "© Copyright 2007-2008 Sample Software Company, All rights reserved. Tel +84 0 0000000".ToString
            mypva.Add(paramDiscVal)
            rptReport.DataDefinition.ParameterFields("c").ApplyCurrentValues(mypva)

            ' A second query on the same agent code returns only the logo column, and that table
            ' becomes the data source of the rptLogo.rpt subreport.
            dstLogo = clsCity.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & Replace(CStr(cboDaiLy.SelectedValue), "'", "''") & "'", "tbl")
            ' Sets the report's print paper size to A4.
            rptReport.PrintOptions.PaperSize = CType(PaperSize.PaperA4, PaperSize)
            rptReport.OpenSubreport("rptLogo.rpt").SetDataSource(dstLogo.Tables(0))
            ' The report is attached to the viewer only after all parameters and both data sources
            ' are set, so the viewer renders the completed report.
            frmReport.CrystalReportViewer1.ReportSource = rptReport
            Cursor.Current = Cursors.Default
            ' ShowDialog blocks until the user closes the viewer, so the Finally block does not
            ' dispose the report while it is still on screen.
            frmReport.ShowDialog()
        Catch ex As Exception
            ' Errors from any query, parameter or subreport step end up here as one message box.
            ' Nothing is rethrown, so the click simply ends after the message.
            clsCommon.uMsgboxInfo("subIn:: " & ex.Message)
        Finally
            ' The viewer form and the report are disposed, then the references are set to
            ' Nothing.
            frmReport.Dispose()
            ' The report is closed and then disposed, after the viewer form that displayed it has
            ' already been disposed.
            rptReport.Close()
            rptReport.Dispose()
            frmReport = Nothing
            rptReport = Nothing
            dstReport = Nothing
        End Try
    End Sub
#End Region

#Region "Dung Enter de chuyen field"
    ''' <summary>
    ''' Enter (character 13) moves focus along a fixed chain: txtNo, dtDate, txtReference, txtPO,
    ''' txtGroupName, dtDeparture, txtDepartureTime, dtArrival, txtArrivalTime, txtTelT, txtFaxT,
    ''' txtEmailT, txtNoOfRoom, txtSender, txtPackageName, txtReservationNo, txtRe_Made, txtPerson,
    ''' dtChInDate, dtChOutDate, txtTypeRoom, txtGu_Name, txtPackagePrice, then txtPackageInc. Each
    ''' handler names only its successor, so reordering fields means editing the handlers on both
    ''' sides of the change.
    ''' </summary>
    Private Sub txtNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNo.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The cast to Control lets the same Focus call serve text boxes and the dt-prefixed
            ' controls alike. e.Handled is left False, so the keystroke is not marked as handled.
            CType(Me.dtDate, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub dtDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDate.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtReference, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtReference_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReference.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtPO, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtPO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPO.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtGroupName, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtGroupName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGroupName.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.dtDeparture, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    ''' <summary>
    ''' From the departure date, focus goes to the separate departure time box before moving on to
    ''' the arrival date.
    ''' </summary>
    Private Sub dtDeparture_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDeparture.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtDepartureTime, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtDepartureTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDepartureTime.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.dtArrival, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub dtArrival_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtArrival.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtArrivalTime, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    ''' <summary>
    ''' After the arrival time, the chain jumps to txtTelT, the T-side contact boxes. The F-side
    ''' boxes are skipped here because cboDaiLy_SelectedIndexChanged fills them from the agent
    ''' record.
    ''' </summary>
    Private Sub txtArrivalTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArrivalTime.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtTelT, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtTelT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelT.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtFaxT, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtFaxT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxT.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtEmailT, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtEmailT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmailT.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtNoOfRoom, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    ''' <summary>
    ''' txtNoOfRoom hands off to txtSender, which then leads into the package and reservation
    ''' fields.
    ''' </summary>
    Private Sub txtNoOfRoom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoOfRoom.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtSender, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtSender_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSender.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtPackageName, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtPackageName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPackageName.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtReservationNo, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtReservationNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReservationNo.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtRe_Made, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtRe_Made_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRe_Made.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtPerson, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    ''' <summary>
    ''' txtPerson leads into the check-in and check-out dates, which pass focus back to text fields
    ''' afterwards.
    ''' </summary>
    Private Sub txtPerson_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPerson.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.dtChInDate, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub dtChInDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtChInDate.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.dtChOutDate, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub dtChOutDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtChOutDate.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtTypeRoom, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtTypeRoom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTypeRoom.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtGu_Name, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtGu_Name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGu_Name.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtPackagePrice, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtPackagePrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPackagePrice.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtPackageInc, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    ''' <summary>
    ''' A second, shorter chain starts at txtAck: Enter goes to txtApproval and from there to
    ''' btnGhi.
    ''' </summary>
    Private Sub txtAck_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAck.KeyPress
        If e.KeyChar = Chr(13) Then
            CType(Me.txtApproval, System.Windows.Forms.Control).Focus()
        End If
    End Sub

    Private Sub txtApproval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtApproval.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Focus lands on btnGhi and the chain ends; this handler only moves focus and does not
            ' click the button.
            CType(Me.btnGhi, System.Windows.Forms.Control).Focus()
        End If
    End Sub
#End Region

#Region "Hien thi Dia chi va SDT doi ly da chon"
    ''' <summary>
    ''' Refreshes the sender-side address, phone, fax and email boxes from the agent picked in
    ''' cboDaiLy, but only while dload is True. When dload is False, the boxes keep their current
    ''' text.
    ''' </summary>
    Private Sub cboDaiLy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDaiLy.SelectedIndexChanged
        Dim clsData As New obvezo.clsDAL("SQLSERVER")
        Dim dst As New DataSet()
        If dload Then
            Dim strSQL As String
            ' The code is sent as an N-prefixed Unicode literal with its single quotes doubled, so
            ' codes containing non-ASCII characters are compared as Unicode text.
            strSQL = "Select ID from tblRC_Agents where CODE =N'" & Replace(CStr(Me.cboDaiLy.SelectedValue), "'", "''") & "'"
            dst = clsData.fcnExecQuery(strSQL, "tbl")
            Dim id As Int16
            ' Rows(0) assumes the code exists, and no Try wraps this handler, so a missing agent
            ' raises an index error here. The ID is narrowed into an Int16, so a value above 32767
            ' raises an overflow error instead of being truncated.
            id = dst.Tables(0).Rows(0).Item(0)
            ' clsRC_Agents is built from that ID and the table name. Only its ADDRESS, TEL, FAX
            ' and EMAIL values are copied into the F-side boxes.
            Dim objDaiLy As New clsRC_Agents(id, "tblRC_Agents")
            txtFrom.Text = objDaiLy.ADDRESS
            txtTelF.Text = objDaiLy.TEL
            txtFaxF.Text = objDaiLy.FAX
            txtEmailF.Text = objDaiLy.EMAIL
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Declares a parameterless delegate type on the form; nothing in this file creates or invokes
    ''' it.
    ''' </summary>
    Public Delegate Sub SaveEventHandler()
End Class
#End Region
