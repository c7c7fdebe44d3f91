' Partial form code that checks and updates ticket records in SQL Server and keeps the form's
' exchange-rate and commission boxes recalculated. Each lookup method creates its own clsDAL,
' builds its SQL text with SqlText-escaped values, and reads the first table of the returned
' DataSet. Each lookup also catches its own errors and returns a fixed fallback value. The
' sell-side rate boxes (Charge, Fare, Penalty, Tax, VAT) call TinhNetVND, and their _Buy
' counterparts call TinhNetVNDProvider, both when the box loses focus and when Enter is pressed.
' The FFP code helpers read, validate and insert-or-update the code stored for a ticket.
Imports System.Data.SqlClient
Imports obvezo.DAL
Imports obvezo.Common
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmTicketControl
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Returns True when a tblRC_Auditors row matches the selected agent, receipt number, issue
    ''' date and ticket type and has sta_post '02'; False only when the query succeeds and finds no
    ''' row.
    ''' </summary>
    Private Function CheckKetChuyen() As Boolean 'KiÕm tra ketchuyen
        Dim dal As clsDAL = New clsDAL("SQLSERVER") 'Khai bao doi tuong xu ly du lieu
        Dim Sql_String As String 'Khai bao bien sql_string
        Dim tdsKT As DataSet = New DataSet()

        Try
            'Khai bao cau lenh sql_string
            Sql_String = "select * from tblRC_Auditors where Agent_Code='" & _
                        SqlText(cboDaily.SelectedValue) & "' and Receipt_Nbr='" & SqlText(txtReCeiptNbr.Text) & "'" & _
                        " and Convert(Datetime,iss_date,103)=Convert(Datetime,'" & dtISS_Date.Value.Date.ToString("dd/MM/yyyy") & "',103)" & _
                        " and tkt_type='" & SqlText(txtTKT_Type.Text) & "' and sta_post='02'"
            ' The issue date is sent as dd/MM/yyyy text and both sides go through Convert style
            ' 103, so the comparison is by day, whatever format iss_date is stored in.
            tdsKT = dal.fcnExecQuery(Sql_String, "tbl")

            If tdsKT.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            uMsgboxInfo("clsKiemTra_BUS.LoadData:: " & ex.Message)
            ' A failed query shows its message and still returns True, so callers cannot tell an
            ' error from a found row.
            Return True
        Finally
            dal = Nothing
            tdsKT = Nothing
        End Try

    End Function

#End Region

    ' DINH DANG SO

    Private Function SqlText(ByVal value As Object) As String
        ' Nothing and DBNull become an empty string. Otherwise each single quote is doubled so the
        ' value stays inside its SQL literal, e.g. it's becomes it''s.
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' On Enter, commission = percent × fare / 100. For example, 5 and 2000 give 100, written with
    ''' NUMBER_FORMAT_STRING.
    ''' </summary>
    Private Sub txtCommPercent_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCommPercent.KeyDown
        'Com_Amt = Com_Pct x Fare_Amt
        If e.KeyCode = Keys.Enter Then
            ' Trimmed and upper-cased before the check, so " vnd " also matches. For VND fares the
            ' commission box is left untouched.
            If txtFareCurr.Text.Trim.ToUpper = "VND" Then
                Exit Sub
            End If
            ' Both the percent and the fare must be numbers, or the commission box is left
            ' unchanged.
            If IsNumeric(txtCommPercent.Text) And IsNumeric(txtFare.Text) Then
                txtCommission.Text = (CType(txtCommPercent.Text, Decimal) * CType(txtFare.Text, Decimal) / 100).ToString(NUMBER_FORMAT_STRING)
            End If
        End If
    End Sub

#Region "Tinh net VND"
    ''' <summary>
    ''' Leaving any sell-side rate box recalculates through TinhNetVND. The _Buy handlers below do
    ''' the same through TinhNetVNDProvider.
    ''' </summary>
    Private Sub txtChargeRoe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChargeRoe.LostFocus
        TinhNetVND()
    End Sub

    Private Sub txtChargeRoe_Buy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChargeRoe_Buy.LostFocus
        TinhNetVNDProvider()
    End Sub

    Private Sub txtFareRoe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFareRoe.LostFocus
        TinhNetVND()
    End Sub

    Private Sub txtFareRoe_Buy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFareRoe_Buy.LostFocus
        TinhNetVNDProvider()
    End Sub

    Private Sub txtPenaltyRoe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyRoe.LostFocus
        TinhNetVND()
    End Sub

    Private Sub txtPenaltyRoe_Buy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyRoe_Buy.LostFocus
        TinhNetVNDProvider()
    End Sub

    Private Sub txtTaxRoe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxRoe.LostFocus
        TinhNetVND()
    End Sub

    Private Sub txtTaxRoe_Buy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxRoe_Buy.LostFocus
        TinhNetVNDProvider()
    End Sub

    Private Sub txtVATRoe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATRoe.LostFocus
        TinhNetVND()
    End Sub

    Private Sub txtVATRoe_Buy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVATRoe_Buy.LostFocus
        TinhNetVNDProvider()
    End Sub
#End Region

#Region "     KEY DOWN   "
    Private Sub txtChargeRoe_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChargeRoe.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only numeric text is reformatted. Enter recalculates here, and leaving the box
            ' recalculates again through LostFocus.
            If IsNumeric(txtChargeRoe.Text) Then txtChargeRoe.Text = CType(txtChargeRoe.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            ' Runs even when the text is not numeric. Only the reformatting is skipped.
            TinhNetVND()
        End If
    End Sub
    Private Sub txtFareRoe_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFareRoe.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtFareRoe.Text) Then txtFareRoe.Text = CType(txtFareRoe.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            TinhNetVND()
        End If
    End Sub
    ''' <summary>
    ''' Unlike Charge, Fare and Tax, the Penalty box is not reformatted on Enter. Its text stays as
    ''' typed before the recalculation.
    ''' </summary>
    Private Sub txtPenaltyRoe_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPenaltyRoe.KeyDown
        If e.KeyCode = Keys.Enter Then
            TinhNetVND()
        End If
    End Sub
    Private Sub txtTaxRoe_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxRoe.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtTaxRoe.Text) Then txtTaxRoe.Text = CType(txtTaxRoe.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            TinhNetVND()
        End If
    End Sub
    ''' <summary>
    ''' The VAT box is likewise recalculated without reformatting.
    ''' </summary>
    Private Sub txtVATRoe_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVATRoe.KeyDown
        If e.KeyCode = Keys.Enter Then
            TinhNetVND()
        End If
    End Sub

    ''' <summary>
    ''' All five buy-side boxes reformat numeric text before calling TinhNetVNDProvider, including
    ''' Penalty and VAT.
    ''' </summary>
    Private Sub txtChargeRoe_Buy_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChargeRoe_Buy.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtChargeRoe_Buy.Text) Then txtChargeRoe_Buy.Text = CType(txtChargeRoe_Buy.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            TinhNetVNDProvider()
        End If
    End Sub
    Private Sub txtFareRoe_Buy_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFareRoe_Buy.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtFareRoe_Buy.Text) Then txtFareRoe_Buy.Text = CType(txtFareRoe_Buy.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            TinhNetVNDProvider()
        End If
    End Sub
    Private Sub txtPenaltyRoe_Buy_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPenaltyRoe_Buy.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtPenaltyRoe_Buy.Text) Then txtPenaltyRoe_Buy.Text = CType(txtPenaltyRoe_Buy.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            TinhNetVNDProvider()
        End If
    End Sub
    Private Sub txtTaxRoe_Buy_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxRoe_Buy.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtTaxRoe_Buy.Text) Then txtTaxRoe_Buy.Text = CType(txtTaxRoe_Buy.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            TinhNetVNDProvider()
        End If
    End Sub
    Private Sub txtVATRoe_Buy_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVATRoe_Buy.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IsNumeric(txtVATRoe_Buy.Text) Then txtVATRoe_Buy.Text = CType(txtVATRoe_Buy.Text, Decimal).ToString(NUMBER_FORMAT_STRING)
            TinhNetVNDProvider()
        End If
    End Sub

#End Region

#Region "Ma Thu hoach Vip"

    ''' <summary>
    ''' Returns the FFPCode of the first matching tblKH_FFPInfo_Auditors row for the ticket number
    ''' and type. Returns an empty string when there is no row or when an error occurs. If the
    ''' stored value is DBNull, CStr raises, so that case also ends in the catch with an empty
    ''' result.
    ''' </summary>
    Private Function GetFFPCode(ByVal TKT_NO As String, ByVal TKT_TYPE As String) As String
        Dim dal As New clsDAL("SQLSERVER")
        Dim Sql_String As String = ""
        Dim tdsGetFFPCode As New DataSet
        Try

            Sql_String = "SELECT FFPCode FROM tblKH_FFPInfo_Auditors WHERE TKT_NO='" & SqlText(TKT_NO) & "' AND TKT_TYPE='" & SqlText(TKT_TYPE) & "' "

            tdsGetFFPCode = dal.fcnExecQuery(Sql_String, "tbl")

            If tdsGetFFPCode.Tables(0).Rows.Count > 0 Then
                Return CStr(tdsGetFFPCode.Tables(0).Rows(0)(0))
            Else
                Return ""
            End If

        Catch ex As Exception
            uMsgboxInfo(ex.Message)
            Return ""
        Finally
            tdsGetFFPCode = Nothing
            dal = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Tells whether the code exists as a MaKhachHang in tblKH_FFPInfo. An error returns False, so
    ''' txtFFPCode_LostFocus treats a failed query as an unknown code and clears the box.
    ''' </summary>
    Private Function Check_FFPCode(ByVal FFPCode As String) As Boolean

        Dim dal As New clsDAL("SQLSERVER")
        Dim Sql_String As String = ""
        Dim tds As New DataSet

        Try

            Sql_String = "SELECT * FROM tblKH_FFPInfo WHERE MaKhachHang='" & SqlText(FFPCode) & "' "
            tds = dal.fcnExecQuery(Sql_String, "tbl")
            If tds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            uMsgboxInfo(ex.Message)
            Return False
        Finally
            tds = Nothing
            dal = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sends one T-SQL batch that inserts a row when none exists for the ticket number and type,
    ''' and otherwise updates FFPCode. Through this method each pair therefore keeps a single row.
    ''' AGENT_CODE is written only on insert, from the agent currently selected in cboDaily.
    ''' </summary>
    Private Function Update_FFPCode(ByVal TKT_NO As String, ByVal TKT_TYPE As String, ByVal FFPCode As String) As Boolean

        Dim dal As New clsDAL("SQLSERVER")
        Dim Sql_String As String = ""

        Try

            ' The CR LF pairs only break lines inside the batch. T-SQL reads them as whitespace,
            ' so IF, INSERT, ELSE and UPDATE form one statement.
            Sql_String &= "IF not exists(SELECT * FROM tblKH_FFPInfo_Auditors WHERE TKT_NO='" & SqlText(TKT_NO) & "' AND TKT_TYPE='" & SqlText(TKT_TYPE) & "') " & Chr(13) & Chr(10)
            Sql_String &= "     INSERT INTO tblKH_FFPInfo_Auditors(AGENT_CODE, TKT_NO, TKT_TYPE, FFPCODE) VALUES('" & _
                SqlText(cboDaily.SelectedValue) & "','" & SqlText(TKT_NO) & "','" & SqlText(TKT_TYPE) & "','" & SqlText(FFPCode) & "') " & Chr(13) & Chr(10)
            Sql_String &= "ELSE " & Chr(13) & Chr(10)
            Sql_String &= "     UPDATE tblKH_FFPInfo_Auditors " & _
                            " SET FFPCode ='" & SqlText(FFPCode) & "' " & _
                            "      WHERE TKT_NO='" & SqlText(TKT_NO) & "' AND TKT_TYPE='" & SqlText(TKT_TYPE) & "' "

            ' The result is whatever fcnExecNonQuery returns. An exception gives False after the
            ' message is shown.
            Return dal.fcnExecNonQuery(Sql_String)
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
            Return False
        Finally
            dal = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Blank or whitespace-only input is accepted without a lookup. Any other value is checked as
    ''' typed, untrimmed. An unknown code shows a message, empties the box and returns focus to it.
    ''' </summary>
    Private Sub txtFFPCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFFPCode.LostFocus

        If Not txtFFPCode.Text.Trim = "" Then
            If Not Check_FFPCode(txtFFPCode.Text) Then
                uMsgboxInfo("Không có số thẻ vip [" + txtFFPCode.Text + "]. Hãy kiểm tra lại")
                txtFFPCode.Text = ""
                txtFFPCode.Focus()
            End If
        End If

    End Sub

#End Region

#Region "TinhKhaSo: Nam_ThangCT:ThangChungTu"
    ''' <summary>
    ''' Returns True when a TBLKT_InvMonth row exists for the agent, year and month and its first
    ''' column equals 1, or when the query fails. When no row exists, nothing is assigned and the
    ''' function returns the default False.
    ''' </summary>
    Public Function CheckKhoaSo(ByVal Nam As Integer, ByVal Thang As Integer, ByVal AgentCode As String) As Boolean
        Dim Sql_String As String
        Dim dal As clsDAL
        Dim tdsKT As DataSet
        dal = New clsDAL("SQLSERVER")
        tdsKT = New DataSet
        Try
            ' Year and month are Integers joined straight into the text. Year 2024 and month 3
            ' give "Nam=2024 AND ThangCT=3". Only the agent code needs quote escaping.
            Sql_String = "SELECT KhoaSo FROM TBLKT_InvMonth WHERE AgentCode='" & SqlText(AgentCode) & "' AND  Nam=" & Nam & " AND ThangCT=" & Thang
            tdsKT = dal.fcnExecQuery(Sql_String, "tbl")
            If tdsKT.Tables(0).Rows.Count > 0 Then
                If tdsKT.Tables(0).Rows(0).Item(0) = 1 Then 'ĐÃ KHÓA
                    CheckKhoaSo = True
                Else
                    CheckKhoaSo = False 'Chưa khóa
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("CheckKhoaSo: " & ex.Message)
            ' Unlike the other helpers, this one reports through clsCommon.uError. A failure
            ' counts as locked, so a month is only treated as open when the query actually
            ' succeeds.
            CheckKhoaSo = True
        Finally
            dal = Nothing
            tdsKT = Nothing
        End Try
    End Function
#End Region
End Class
