' Lets the user pick an agent, tick customers in a grid, set a date range and ticket-type filters,
' and then view a Crystal report of ticket sales and refunds. On load the agent combo is filled
' from the agent code list passed to the constructor, and the customer grid is then filled.
' Changing the agent, typing a customer code or pressing the filter button rebinds the grid, and
' colith re-sizes its columns after each rebind and on every form resize. The display button turns
' the ticked grid rows, check boxes and dates into one detail query and three total queries, binds
' them to the main report and its subreports, fills the header parameters from agent and user
' lookups, and shows the report modally.
Imports System.Data.SqlClient
Imports System.Data
Imports obvezo.Libs
Imports obvezo.DAL
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel
Imports FarPoint

Public Class frmMain

    ''' <summary>
    ''' Placed verbatim after "CODE IN" when the combo is filled and not passed through SqlText, so
    ''' it must already be a bracketed, quoted list such as the default "('XYZ')".
    ''' </summary>
    Private StrAgentCode As String

    ''' <summary>
    ''' Login name, matched against tblHT_NguoiDung.Ten to find the employee name printed as the
    ''' report's preparer.
    ''' </summary>
    Private StrUser As String

#Region " My Code "
    Public Sub New(Optional ByVal stragent_code As String = "('XYZ')", Optional ByVal str_user As String = "demo")
        MyBase.New()
        InitializeComponent()
        StrAgentCode = stragent_code
        StrUser = str_user
    End Sub

    ''' <summary>
    ''' Stays False until Load has filled the agent combo, so loadDanhSach does nothing if
    ''' SelectedIndexChanged is raised before then.
    ''' </summary>
    Private btnLoad As Boolean

    ''' <summary>
    ''' Splits the grid width left after the row header and a 20-pixel margin into fifths, giving
    ''' the code and name columns one fifth each and the third column three fifths. For example, a
    ''' width of 520 and a header of 50 give a = 450, so the columns become 90, 90 and 270. Errors
    ''' go to clsCommon.uError rather than to a message box.
    ''' </summary>
    Private Sub colith()
        Dim a As Integer
        Try
            a = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            fps_Sheet1.Columns(0).Width = a / 5
            fps_Sheet1.Columns(1).Width = a / 5
            fps_Sheet1.Columns(2).Width = a / 5 * 3
        Catch ex As Exception
            clsCommon.uError("MainDMHuyen.Colwith()::" & ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, so O'Hara becomes
    ''' O''Hara. Convert.ToString turns Nothing and DBNull into an empty string, so an empty combo
    ''' yields ''.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
           
            ' Only agents whose CODE is in the constructor's list are loaded, with CODE as the
            ' value and NAME as the text.
            clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN " & StrAgentCode)
            ' Set before the first loadDanhSach call, because that method returns without querying
            ' while the flag is False.
            btnLoad = True
            loadDanhSach()
            ' Subtracts the current day number minus one, so the start date is the first of the
            ' month: on day 17, 16 days are taken off.
            DTPKFirst.Value = DateAdd(DateInterval.Day, -(DateTime.Now.Day - 1), Today)
            DTPKenddate.Value = Today
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMain_Load Error: " & ex.Message)
        End Try
    End Sub

    Private Sub loadDanhSach()
        Dim objdata As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim StrSelect As String
        Try
            If btnLoad = True Then
                ' The constant bit column feeds the grid's tick column (column 0), and column 1
                ' holds the customer code that the display button reads. The alias Chon falls on
                ' the name column.
                StrSelect = "Select convert(bit,0), MaKhachHang, TenKhachHang as Chon FROM tblKH_KhachHang Where Agent_Code='" & SqlText(cboDaily.SelectedValue) & "'"
                objdata = objDAL.fcnExecQuery(StrSelect, "tbl")
                fps.DataSource = objdata
                colith()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Load data Error: " & ex.Message)
        End Try
    End Sub

    Private Sub btnhienthi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhienthi.Click
        Cursor.Current = Cursors.WaitCursor
        Dim objDTVe As New DataSet
        Dim sDK As String = "("
        Dim DataCon As New DataSet
        Dim DataCont As New DataSet
        Dim DC_Tkt_No As New DataSet
        Dim objDA As DataSet
        Dim objFrm As frmCRVReport
        Dim rpt As rptBaoCaoHoanVe
        Dim objparam As CrystalDecisions.Shared.ParameterValues
        Dim objValue As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim objDAL As clsDAL
        Dim strSelect, Tkt3, Tkt4, DK1 As String
        Dim i As Integer
        Dim slKhachHang As String = ""
        Dim strDC_TKT_NO As String = ""
        Dim strStr As String = ""
        Dim objDataAgents As DataSet
        Dim strThuchien As DataSet
        objDA = New DataSet
        objDataAgents = New DataSet
        strThuchien = New DataSet
        objFrm = New frmCRVReport
        rpt = New rptBaoCaoHoanVe
        objparam = New CrystalDecisions.Shared.ParameterValues
        objValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        objDAL = New clsDAL("SQLSERVER")
        Dim Tkt_no As String = ""
        Try
            ' A start date later than the end date is rejected before any query is built.
            If Me.DTPKFirst.Value > Me.DTPKenddate.Value Then
                clsCommon.uMsgboxInfo("Phải chọn ngày bắt đầu nhỏ hơn đến ngày!")
                Exit Sub
            End If
            ' Each ticked box adds its type letter (S, R or V) to the TKT_TYPE IN list, and an
            ' unticked box adds an empty string in that slot.
            If chkS.Checked = True Then
                slKhachHang = "S"
            Else
                slKhachHang = ""
            End If
            If chkR.Checked = True Then
                strDC_TKT_NO = "R"
            Else
                strDC_TKT_NO = ""
            End If
            If chkV.Checked = True Then
                strStr = "V"
            Else
                strStr = ""
            End If
            ' Ticking none of the three boxes means all three types are included.
            If chkS.Checked = False And chkR.Checked = False And chkV.Checked = False Then
                slKhachHang = "S"
                strDC_TKT_NO = "R"
                strStr = "V"
            End If
            ' Prefix match on ticket number: typing 123 adds TKT_NO like '123%'.
            If txtTKT_NO.Text.Trim <> "" Then
                Tkt_no = " and TKT_NO like '" + SqlText(txtTKT_NO.Text.Trim) + "%'"
            End If
            ' Collects the code of every ticked row. Ticking A1 and B2 gives "('A1','B2',".
            For i = 0 To fps_Sheet1.RowCount - 1
                If CBool(fps_Sheet1.GetValue(i, 0)) = True Then
                    sDK = sDK & "'" & SqlText(fps_Sheet1.GetValue(i, 1)) & "',"
                End If
            Next
            ' Drops the last character and closes the bracket, so "('A1','B2'," becomes
            ' "('A1','B2')". With no row ticked, "(" becomes ")", whose length of 1 triggers the
            ' message below.
            sDK = Mid(sDK, 1, sDK.Length - 1) + ")"
            If Len(sDK) <= 2 Then
                clsCommon.uMsgboxInfo("Hãy chọn khách hàng cần thông báo nợ!")
                Exit Sub
            End If
            ' Detail rows: for refunds (TKT_TYPE R) fare, charge, tax, VAT, net and commission are
            ' negated, so sums net out sales against refunds. PENALTY keeps its sign. Both sides
            ' of the date test use style 103 (dd/MM/yyyy), matching the format used for the picker
            ' values.
            strSelect = "  SELECT CUST_CODE, CUST_NAME,TKT_NO,TKT_TYPE,ISS_DATE,ROUTE,CURR as FARE_CURR, case TKT_TYPE when 'R' then (-1)*FARE else  FARE end as FARE, case TKT_TYPE when 'R' then (-1)*CHARGE else  CHARGE end as CHARGE, case TKT_TYPE when 'R' then (-1)*TAX else  TAX end as TAX, case TKT_TYPE when 'R' then (-1)*VAT else  VAT end as VAT,PENALTY, case TKT_TYPE when 'R' then (-1)*NET_VND else  NET_VND end as NET_VND, case TKT_TYPE when 'R' then (-1)*COMM else  COMM end as COMM_CUST " & _
             " FROM [dbo].[FNC_CT_BANVE_HK]()" & _
             " WHERE  TKT_TYPE IN ('" & slKhachHang & "','" & strDC_TKT_NO & "','" & strStr & "') AND ISS_AGENT3='" & SqlText(cboDaily.SelectedValue) & "' AND CUST_CODE IN " & sDK & " AND CONVERT(DATETIME,ISS_DATE ,103) BETWEEN CONVERT(DATETIME,'" & DTPKFirst.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & DTPKenddate.Value.Date.ToString("dd/MM/yyyy") & "',103) " & Tkt_no
            strSelect = strSelect & "order by ISS_DATE,TKT_NO"
            ' Totals per customer, ticket type and currency, using the same sign rule and filters
            ' as the detail query; bound to rpt_Sub.rpt.
            Tkt3 = Tkt3 & " SELECT CUST_CODE,TKT_TYPE,CURR AS FARE_CURR, sum(case TKT_TYPE when 'R' then (-1)*FARE else  FARE end) as GIAVE, sum(case TKT_TYPE when 'R' then (-1)*CHARGE else  CHARGE end) as TONGLEPHI, "
            Tkt3 = Tkt3 & " sum(case TKT_TYPE when 'R' then (-1)*TAX else  TAX end) as TONGTHUE, sum(case TKT_TYPE when 'R' then (-1)*VAT else  VAT end) as TONGTHUEGTGT,  "
            Tkt3 = Tkt3 & " sum(case TKT_TYPE when 'R' then (-1)*COMM else  COMM end) as TONGHH, sum(PENALTY) as TONGPHIHOAN, sum(case TKT_TYPE when 'R' then (-1)*NET_VND else  NET_VND end) as NET_VND"
            Tkt3 = Tkt3 & " FROM [dbo].[FNC_CT_BANVE_HK]() "
            Tkt3 = Tkt3 & " Where TKT_TYPE IN ('" & slKhachHang & "','" & strDC_TKT_NO & "','" & strStr & "') AND ISS_AGENT3='" & SqlText(cboDaily.SelectedValue) & "' AND CUST_CODE IN " & sDK & " AND CONVERT(DATETIME,ISS_DATE,103) BETWEEN CONVERT(DATETIME,'" & DTPKFirst.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & DTPKenddate.Value.Date.ToString("dd/MM/yyyy") & "',103)" & Tkt_no
            Tkt3 = Tkt3 & " group by CUST_CODE,TKT_TYPE,CURR"
            ' Totals and ticket count per customer and currency across all selected types; bound
            ' to rpt_Sub2.rpt.
            Tkt4 &= " SELECT CUST_CODE,COUNT(TKT_NO) AS SLVE,CURR AS FARE_CURR, sum(case TKT_TYPE when 'R' then (-1)*FARE else  FARE end) as GIAVE, sum(case TKT_TYPE when 'R' then (-1)*CHARGE else  CHARGE end) as TONGLEPHI, "
            Tkt4 &= " sum(case TKT_TYPE when 'R' then (-1)*TAX else  TAX end) as TONGTHUE, sum(case TKT_TYPE when 'R' then (-1)*VAT else  VAT end) as TONGTHUEGTGT,"
            Tkt4 &= " sum(case TKT_TYPE when 'R' then (-1)*COMM else  COMM end) as TONGHH, sum(PENALTY) as TONGPHIHOAN, sum(case TKT_TYPE when 'R' then (-1)*NET_VND else  NET_VND end) as NET_VND"
            Tkt4 &= " FROM [dbo].[FNC_CT_BANVE_HK]() "
            Tkt4 &= " Where TKT_TYPE IN ('" & slKhachHang & "','" & strDC_TKT_NO & "','" & strStr & "') AND ISS_AGENT3='" & SqlText(cboDaily.SelectedValue) & "' AND CUST_CODE IN " & sDK & " AND CONVERT(DATETIME,ISS_DATE,103) BETWEEN CONVERT(DATETIME,'" & DTPKFirst.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & DTPKenddate.Value.Date.ToString("dd/MM/yyyy") & "',103)" & Tkt_no
            Tkt4 &= " group by CUST_CODE,CURR"
            ' Totals per customer from tblRC_Auditors_Provider, where each amount is first
            ' multiplied by its matching _BSR column. NET_VND here adds the converted commission
            ' back onto NET_VND before the refund sign is applied; bound to rpt_Sup3.rpt.
            DK1 &= " SELECT CUST_CODE, sum(case TKT_TYPE when 'R' then (-1)*(FARE*FARE_BSR) else  (FARE*FARE_BSR) end) as GIAVE, sum(case TKT_TYPE when 'R' then (-1)*(CHARGE*CHARGE_BSR) else  (CHARGE*CHARGE_BSR) end) as TONGLEPHI,  "
            DK1 &= " sum(case TKT_TYPE when 'R' then (-1)*(TAX*TAX_BSR) else  (TAX*TAX_BSR) end) as TONGTHUE, sum(case TKT_TYPE when 'R' then (-1)*(VAT*VAT_BSR) else  (VAT*VAT_BSR) end) as TONGTHUEGTGT,  "
            DK1 &= " sum(case TKT_TYPE when 'R' then (-1)*(COMM_CUST*FARE_BSR) else  (COMM_CUST*FARE_BSR) end) as TONGHH, sum(PENALTY*PENALTY_BSR) as TONGPHIHOAN,sum(case TKT_TYPE when 'R' then (-1)*((NET_VND)+(COMM_CUST*FARE_BSR)) else (NET_VND)+(COMM_CUST*FARE_BSR) end) as NET_VND  "
            DK1 &= " FROM tblRC_Auditors_Provider  "
            DK1 &= " Where TKT_TYPE IN ('" & slKhachHang & "','" & strDC_TKT_NO & "','" & strStr & "') AND ISS_AGENT3='" & SqlText(cboDaily.SelectedValue) & "' AND CUST_CODE IN " & sDK & " AND CONVERT(DATETIME,ISS_DATE,103) BETWEEN CONVERT(DATETIME,'" & DTPKFirst.Value.Date.ToString("dd/MM/yyyy") & "',103) AND CONVERT(DATETIME,'" & DTPKenddate.Value.Date.ToString("dd/MM/yyyy") & "',103)" & Tkt_no
            DK1 &= " group by CUST_CODE"
            ' The total queries run only when the detail query returns rows, so an empty period
            ' stops here with a message.
            objDTVe = objDAL.fcnExecQuery(strSelect, "tbl")
            If objDTVe.Tables(0).Rows.Count = 0 Then
                clsCommon.uMsgboxInfo("Không có dữ liệu để in.")
                Exit Sub
            End If
            DataCon = objDAL.fcnExecQuery(Tkt3, "tbl")
            DataCont = objDAL.fcnExecQuery(Tkt4, "tbl")
            DC_Tkt_No = objDAL.fcnExecQuery(DK1, "tbl")
            rpt.SetDataSource(objDTVe.Tables(0))
            ' The logo row feeds the logo subreport, the full agent row feeds the header
            ' parameters, and the employee row gives the preparer name. Each is read with Rows(0),
            ' so a missing agent or user row throws an exception and the Catch shows its message
            ' instead of the report.
            objDataAgents = objDAL.fcnExecQuery("Select logo from tblRC_Agents Where CODE='" & SqlText(Me.cboDaily.SelectedValue) & "'", "tbl")
            objDA = objDAL.fcnExecQuery("Select * from tblRC_Agents Where CODE='" & SqlText(Me.cboDaily.SelectedValue) & "'", "tbl")
            strThuchien = objDAL.fcnExecQuery("Select TenNhanVien From tblHT_NguoiDung, tblNS_NhanVien Where tblHT_NguoiDung.Ten='" & SqlText(StrUser) & "' and tblHT_NguoiDung.AgentCode='" & SqlText(cboDaily.SelectedValue) & "' and tblHT_NguoiDung.MaNhanVien=tblNS_NhanVien.MaNhanVien ", "tbl")
            ' One ParameterValues and one discrete value are reused for every parameter. Each time
            ' the list is cleared, the changed value is re-added and ApplyCurrentValues is called
            ' on the named field.
            objValue.Value = Me.DTPKFirst.Value.Date.ToString("dd/MM/yyyy")
            objparam.Add(objValue)
            rpt.DataDefinition.ParameterFields("tungay").ApplyCurrentValues(objparam)
            objValue.Value = Me.DTPKenddate.Value.Date.ToString("dd/MM/yyyy")
            objparam.Clear()
            objparam.Add(objValue)
            rpt.DataDefinition.ParameterFields("denngay").ApplyCurrentValues(objparam)
            objValue.Value = objDA.Tables(0).Rows(0)("NAME").ToString
            objparam.Clear()
            objparam.Add(objValue)
            rpt.DataDefinition.ParameterFields("TEN_DL").ApplyCurrentValues(objparam)
            objValue.Value = objDA.Tables(0).Rows(0)("ADDRESS").ToString
            objparam.Clear()
            objparam.Add(objValue)
            rpt.DataDefinition.ParameterFields("DIACHI_DL").ApplyCurrentValues(objparam)
            objValue.Value = "Tel: " & objDA.Tables(0).Rows(0)("TEL").ToString & "    Fax: " & objDA.Tables(0).Rows(0)("FAX").ToString
            objparam.Clear()
            objparam.Add(objValue)
            rpt.DataDefinition.ParameterFields("SODT_FAX").ApplyCurrentValues(objparam)
            objValue.Value = objDA.Tables(0).Rows(0)("WEBSITE").ToString & "      Email: " & objDA.Tables(0).Rows(0)("EMAIL").ToString
            objparam.Clear()
            objparam.Add(objValue)
            rpt.DataDefinition.ParameterFields("EMAIL").ApplyCurrentValues(objparam)
            objValue.Value = objDA.Tables(0).Rows(0)("CHIEFACCOUNTANT").ToString
            objparam.Clear()
            objparam.Add(objValue)
            rpt.DataDefinition.ParameterFields("ketoan").ApplyCurrentValues(objparam)
            objValue.Value = strThuchien.Tables(0).Rows(0)("TenNhanVien").ToString
            objparam.Clear()
            objparam.Add(objValue)
            rpt.DataDefinition.ParameterFields("nguoilap").ApplyCurrentValues(objparam)
            ' Later blocks overwrite TieuDe. The final title is the text of the chkR block
            ' whenever R is ticked or no type box is ticked, and the chkS/chkV text only when S or
            ' V is ticked without R, so chkCheckALL never changes the outcome.
            If chkCheckALL.Checked = True Or chkR.Checked = True Then
                objValue.Value = "BẢN KÊ CHI TIẾT CÔNG NỢ BÁN VÀ HOÀN VÉ"
                objparam.Clear()
                objparam.Add(objValue)
                rpt.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(objparam)
            End If
            If chkS.Checked = True Or chkV.Checked = True Then
                objValue.Value = "BẢN KÊ CHI TIẾT CÔNG NỢ BÁN VÉ"
                objparam.Clear()
                objparam.Add(objValue)
                rpt.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(objparam)
            End If
            If chkR.Checked = True Then
                objValue.Value = "BẢN KÊ CHI TIẾT CÔNG NỢ BÁN VÀ HOÀN VÉ"
                objparam.Clear()
                objparam.Add(objValue)
                rpt.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(objparam)
            End If
            If chkS.Checked = True And chkS.Checked = True And chkR.Checked = True And chkV.Checked = True Then
                objValue.Value = "BẢN KÊ CHI TIẾT CÔNG NỢ BÁN VÀ HOÀN VÉ"
                objparam.Clear()
                objparam.Add(objValue)
                rpt.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(objparam)
            End If
            If chkS.Checked = False And chkS.Checked = False And chkR.Checked = False And chkV.Checked = False Then
                objValue.Value = "BẢN KÊ CHI TIẾT CÔNG NỢ BÁN VÀ HOÀN VÉ"
                objparam.Clear()
                objparam.Add(objValue)
                rpt.DataDefinition.ParameterFields("TieuDe").ApplyCurrentValues(objparam)
            End If
            ' Only an exact ticket-number entry of PAC relabels the commission column as Service
            ' Fee; that entry also filters tickets to those starting with PAC.
            If txtTKT_NO.Text.Trim <> "PAC" Then
                objValue.Value = "Comm"
                objparam.Clear()
                objparam.Add(objValue)
                rpt.DataDefinition.ParameterFields("Comm").ApplyCurrentValues(objparam)
            Else
                objValue.Value = "Service Fee"
                objparam.Clear()
                objparam.Add(objValue)
                rpt.DataDefinition.ParameterFields("Comm").ApplyCurrentValues(objparam)
            End If

            ' The subreport names must match those embedded in rptBaoCaoHoanVe, each getting the
            ' first table of its DataSet.
            rpt.OpenSubreport("rptlogo.rpt").SetDataSource(objDataAgents.Tables(0))
            rpt.OpenSubreport("rpt_Sub.rpt").SetDataSource(DataCon.Tables(0))

            rpt.OpenSubreport("rpt_Sub2.rpt").SetDataSource(DataCont.Tables(0))
            rpt.OpenSubreport("rpt_Sup3.rpt").SetDataSource(DC_Tkt_No.Tables(0))
            rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            objFrm.CRView.ReportSource = rpt
            objFrm.CRView.Zoom(1)
            ' ShowDialog blocks until the viewer closes, so the Finally block disposes the report
            ' only after it has been viewed. The Finally block also runs on the early Exit Sub
            ' paths.
            objFrm.ShowDialog()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Hienthi_Error: " & ex.Message)
        Finally
            rpt.Close()
            rpt.Dispose()
            objFrm.Dispose()
        End Try
    End Sub

    Private Sub btnThoat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the customer list for the new agent, which drops any ticks; this does nothing until
    ''' Load has set btnLoad.
    ''' </summary>
    Private Sub cboDaily_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDaily.SelectedIndexChanged
        loadDanhSach()
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        colith()
    End Sub

    Private Sub btnloc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnloc.Click
        loaddata()
    End Sub
    ''' <summary>
    ''' Matches the typed text anywhere in MaKhachHang: 12 finds A123. It binds to the sheet rather
    ''' than to the spread control, and ticks are lost on rebind.
    ''' </summary>
    Private Sub loaddata()
        Dim Objdta As New clsDAL("SQLSERVER")
        Dim StrSql As String = ""
        Try
            StrSql = "Select convert(bit,0), MaKhachHang, TenKhachHang From tblKH_KhachHang Where Agent_code='" & SqlText(cboDaily.SelectedValue) & "' "
            If txtkhachhang.Text <> "" Then
                StrSql = StrSql & " and MaKhachHang like '%" & SqlText(txtkhachhang.Text) & "%'"
            End If
            fps_Sheet1.DataSource = Objdta.fcnExecQuery(StrSql, "tbl")
            colith()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Loc Error: " & ex.Message)
        Finally
            Objdta = Nothing
        End Try
    End Sub

    Private Sub txtkhachhang_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtkhachhang.TextChanged
        txtChange()
    End Sub
    ''' <summary>
    ''' Runs on every keystroke and matches only codes that start with the typed text, so 12 finds
    ''' 123 but not A123. Clearing the box lists all of the agent's customers again.
    ''' </summary>
    Private Sub txtChange()
        Dim Objdta As New clsDAL("SQLSERVER")
        Dim StrSql As String = ""
        Try
            StrSql = "Select convert(bit,0), MaKhachHang, TenKhachHang From tblKH_KhachHang Where Agent_code='" & SqlText(cboDaily.SelectedValue) & "' "
            If txtkhachhang.Text <> "" Then
                StrSql = StrSql & " and MaKhachHang like '" & SqlText(txtkhachhang.Text) & "%'"
            End If
            fps_Sheet1.DataSource = Objdta.fcnExecQuery(StrSql, "tbl")
            colith()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Loc Error: " & ex.Message)
        Finally
            Objdta = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Sets the tick column of every grid row to the new state of the box, so unticking it clears
    ''' all rows, including rows ticked by hand.
    ''' </summary>
    Private Sub chkCheckALL_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckALL.CheckedChanged

        Dim i As Integer
        If chkCheckALL.Checked = False Then
            For i = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(i, 0, False)
            Next
        Else
            For i = 0 To fps_Sheet1.RowCount - 1
                fps_Sheet1.SetValue(i, 0, True)
            Next
        End If

    End Sub
End Class
