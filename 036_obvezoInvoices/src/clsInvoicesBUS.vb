' Reads and updates the accounting voucher data of an agent: voucher headers and lines, month
' records, payment rows, auditor rows, customers, agents, accounts and parameters. It also spells
' a digit string as Vietnamese words for printed amounts. Each Shared method opens its own
' clsDAL("SQLSERVER") and builds SQL by joining text, passing strings through SqlText and id lists
' through SqlIdList. Exceptions are sent to clsCommon.uError and not rethrown, so each caller gets
' a fallback value instead. No state is shared between calls. The delete paths must reset auditor
' STA_PAY while the payment rows still exist, and only then delete those rows.
Option Explicit On 

Imports obvezo.DAL

Public Class clsInvoicesBUS
    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. O'Hara
    ''' becomes O''Hara; every string parameter below goes through it before concatenation.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Normalises a comma list of ids into a numeric SQL IN list: the outer parentheses are
    ''' optional, spaces and single quotes around each item are dropped, and each item must parse as
    ''' a Long, e.g. "('12', 7)" gives "(12,7)".
    ''' </summary>
    Private Shared Function SqlIdList(ByVal value As String) As String
        Dim items As String = value.Trim()
        If items.StartsWith("(") AndAlso items.EndsWith(")") Then
            items = items.Substring(1, items.Length - 2)
        End If
        Dim ids As New System.Collections.Generic.List(Of String)
        ' An empty or non-numeric item makes Long.Parse throw; the callers catch that, log it and
        ' return False.
        For Each item As String In items.Split(","c)
            ids.Add(Long.Parse(item.Trim().Trim("'"c), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return "(" & String.Join(",", ids) & ")"
    End Function

    ''' <summary>
    ''' Looks up the month record ID for an agent, month and year; 0 means no row was found or the
    ''' query failed, so callers cannot tell those two cases apart.
    ''' </summary>
    Public Shared Function GetInvMonthID(ByVal ThangCT As Integer, ByVal AgentCode As String, ByVal Nam As Integer) As Long
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        Try
            mySQL = "SELECT ID FROM TBLKT_INVMONTH WHERE THANGCT=" & ThangCT & " AND AGENTCODE='" & SqlText(AgentCode) & "' AND NAM=" & Nam
            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                Return CLng(objDS.Tables(0).Rows(0).Item(0))
            Else
                Return 0
            End If
        Catch ex As Exception
            clsCommon.uError("GetInvMonthID: " & ex.Message)
            Return 0
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Shared Function GetInvoicesID(ByVal SoCT As String, ByVal AgentCode As String, ByVal NgayCT As Date) As Long
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        Try
            ' The date is cut to midnight with .Date, written as day/month/year and read back by
            ' SQL Server with style 103 (dd/mm/yyyy), so the match is on the calendar day of
            ' NgayCT.
            mySQL = "SELECT ID FROM TBLKT_HEADERS WHERE SOCT=N'" & SqlText(SoCT) & "' AND AGT_CODE='" & SqlText(AgentCode) & "' AND NGAYCT=CONVERT(DATETIME,'" & NgayCT.Date.ToString("dd/MM/yyyy") & "',103)"
            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            ' Only the first row is used; if several headers share number, agent and day, which ID
            ' comes back depends on the row order the server returns.
            If objDS.Tables(0).Rows.Count > 0 Then
                Return CLng(objDS.Tables(0).Rows(0).Item(0))
            Else
                Return 0
            End If
        Catch ex As Exception
            clsCommon.uError("GetInvMonthID: " & ex.Message)
            Return 0
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the customer's name, or "" when there is no match or on error; the Object cell is
    ''' converted to String implicitly on return.
    ''' </summary>
    Public Shared Function GetCustomerName(ByVal CustomerCode As String) As String
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet

        Try
            mySQL = "SELECT TenKhachhang FROM tblKH_KhachHang WHERE MaKhachHang = N'" & SqlText(CustomerCode) & "'"
            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                Return objDS.Tables(0).Rows(0).Item(0)
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetCustomerName: " & ex.Message)
            Return ""
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''Lay ten nguoi tao hoac nguoi sua
    Public Shared Function GetCreatedName(ByVal intHeaderID As Long, ByVal strUserName As String) As String
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet

        Try
            ' The inner CASE takes NGUOISUA (editor) when it is not null or empty, otherwise
            ' NGUOINHAP (creator), so an edited voucher reports its editor.
            mySQL = "SELECT A.TENNHANVIEN " & _
                    "FROM TBLNS_NHANVIEN A, " & _
                    vbTab & "(SELECT MANHANVIEN " & _
                    vbTab & " FROM TBLHT_NGUOIDUNG " & _
                    vbTab & " WHERE TEN=(SELECT CASE ISNULL(NGUOISUA,'') WHEN '' THEN NGUOINHAP ELSE NGUOISUA END AS NGUOILAP " & _
                    vbTab & vbTab & "    FROM TBLKT_HEADERS " & _
                    vbTab & vbTab & "    WHERE ID=" & intHeaderID & ")) B " & _
                    "WHERE A.MANHANVIEN=B.MANHANVIEN "

            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then

                Return objDS.Tables(0).Rows(0).Item(0)

            Else
                ' When the header chain yields no employee, the name is looked up from the given
                ' login name instead.
                Return GetCreatedName_FromUserName(strUserName)
            End If
        Catch ex As Exception
            clsCommon.uError("GetCustomerName: " & ex.Message)
            Return ""
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps a login name straight to an employee name through the same two tables; "" when either
    ''' table has no match.
    ''' </summary>
    Public Shared Function GetCreatedName_FromUserName(ByVal strUserName As String) As String
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet

        Try
            mySQL = "SELECT A.TENNHANVIEN " & _
                    "FROM TBLNS_NHANVIEN A, " & _
                    vbTab & "(SELECT MANHANVIEN " & _
                    vbTab & " FROM TBLHT_NGUOIDUNG " & _
                    vbTab & " WHERE TEN='" & SqlText(strUserName) & "') B " & _
                    "WHERE A.MANHANVIEN=B.MANHANVIEN "

            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then

                Return objDS.Tables(0).Rows(0).Item(0)

            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetCustomerName: " & ex.Message)
            Return ""
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every column of the matching customer rows; on an exception nothing is assigned, so
    ''' the caller gets Nothing and not an empty DataSet.
    ''' </summary>
    Public Shared Function GetCustomerData(ByVal CustomerCode As String) As DataSet
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")

        Try
            mySQL = "SELECT * FROM tblKH_KhachHang WHERE MaKhachHang = N'" & SqlText(CustomerCode) & "'"
            Return objDAL.fcnExecQuery(mySQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetCustomerName: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as GetCustomerData for the agent table: all columns, and Nothing on an
    ''' exception.
    ''' </summary>
    Public Shared Function GetAgentData(ByVal AgentCode As String) As DataSet
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")

        Try
            mySQL = "SELECT * FROM tblRC_Agents WHERE CODE = N'" & SqlText(AgentCode) & "'"

            Return objDAL.fcnExecQuery(mySQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetAgentData: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Shared Function GetAgentAddress(ByVal AgentCode As String) As String
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet

        Try
            mySQL = "SELECT ADDRESS FROM tblRC_Agents WHERE CODE = N'" & SqlText(AgentCode) & "'"

            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then

                ' Appending "" forces the cell to a String before it is returned.
                Return objDS.Tables(0).Rows(0).Item(0) & ""

            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetAgentName: " & ex.Message)
            Return ""
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the agent's CHUTAIKHOAN column, "" when the agent is missing or on error.
    ''' </summary>
    Public Shared Function GetAgentCompany(ByVal AgentCode As String) As String
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet

        Try
            mySQL = "SELECT CHUTAIKHOAN FROM tblRC_Agents WHERE CODE = N'" & SqlText(AgentCode) & "'"

            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then

                Return objDS.Tables(0).Rows(0).Item(0) & ""

            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetAgentCompany: " & ex.Message)
            Return ""
        Finally
            objDAL = Nothing
        End Try
    End Function


#Region "Kiem tra tai khoan ke toan"
    ''Ham kiem tra co ton tai tai khoan hay khong?
    Public Shared Function CheckTaiKhoan(ByVal Ma_TK As String) As Boolean
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        Try
            mySQL = "SELECT * FROM TBLKT_TAIKHOAN WHERE MA_TK=N'" & SqlText(Ma_TK) & "'"
            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                Return True
            Else : Return False
            End If
        Catch ex As Exception
            clsCommon.uError("CheckTaiKhoan: " & ex.Message)
            Return False
        Finally
            objDAL = Nothing
            objDS = Nothing
        End Try
    End Function

#End Region

    ''Hàm lấy tài khoản mặc định
    Public Shared Function GetTKhachToanDefault(ByVal LoaiCT As String, ByVal AgentCode As String) As String
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        Try
            mySQL = "SELECT CASE TKNO WHEN NULL THEN '' ELSE TKNO END AS TKNO, " & _
                    "CASE TKCO WHEN NULL THEN '' ELSE TKCO END AS TKCO " & _
                    "FROM TBLKT_LOAICT WHERE AGENTCODE='" & SqlText(AgentCode) & _
                    "' AND MALOAICT=N'" & SqlText(LoaiCT) & "' "

            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                Return objDS.Tables(0).Rows(0).Item("TKNO") & "/" & objDS.Tables(0).Rows(0).Item("TKCO")
            Else
                ' " / " is the fallback for no row and for errors, so a split still yields two
                ' parts, each a single space.
                Return " / "
            End If
        Catch ex As Exception
            clsCommon.uError("CheckTaiKhoan: " & ex.Message)
            Return " / "
        Finally
            objDAL = Nothing
            objDS = Nothing
        End Try
    End Function

#Region "Kiem tra tinh trang dong so"
    ''Ham kiem tra tinh trang dong so
    Public Shared Function CheckKhoaSo(ByVal Nam As Integer, ByVal Thang As Integer, ByVal AgentCode As String) As Boolean
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        Try
            mySQL = "SELECT KhoaSo FROM TBLKT_InvMonth WHERE AgentCode='" & SqlText(AgentCode) & "' " & _
                    "AND  Nam=" & Nam & " AND ThangCT=" & Thang
            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            ' When no month row exists, control leaves the function without a Return, so the
            ' Boolean default False (open) comes back.
            If objDS.Tables(0).Rows.Count > 0 Then
                If objDS.Tables(0).Rows(0).Item(0) = 1 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("CheckKhoaSo: " & ex.Message)
            ' A failed query counts as closed, so callers that test this before writing treat an
            ' error as a lock.
            Return True
        Finally
            objDAL = Nothing
            objDS = Nothing
        End Try
    End Function
#End Region

    ''Kiem tra neu da thanh toan roi thì đưa mặc định thanh toán ngay.
    Public Shared Function CheckPayment(ByVal HeaderID As Long) As Boolean
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet
        mySQL = ""
        Try
            mySQL = "SELECT * FROM tblRC_Payments WHERE GLHEADER_ID=" & HeaderID
            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                Return True
            Else : Return False
            End If
        Catch ex As Exception
            clsCommon.uError("CheckPayment: " & ex.Message)
            Return True
        Finally
            objDAL = Nothing
        End Try
    End Function


#Region "Check_Thanh_Toan_Ngay"
    ''Kiem tra xem dai ly co cho phep "Thanh toan ngay khi lap hoa don" hay khong?
    Public Shared Function Check_Parameter_Value(ByVal AgentCode As String, ByVal ParaCode As String) As Boolean
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet

        Try
            ' The convert to int runs on the server, so a non-numeric PARA_VALUE fails the query
            ' and ends in the False fallback.
            mySQL = "SELECT convert(int,PARA_VALUE) FROM tblHT_Parameter WHERE AGENT_CODE='" & SqlText(AgentCode) _
                & "' AND PARA_CODE='" & SqlText(ParaCode) & "'"
            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then
                If CInt(objDS.Tables(0).Rows(0).Item(0)) = 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("CheckThanhToanNgay: " & ex.Message)
            Return False
        Finally
            objDAL = Nothing
            objDS = Nothing
        End Try
    End Function
#End Region
    ''Xoa trong Payment
    Public Shared Function Deletepayment(ByVal HeaderID As Long) As Boolean
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        mySQL = ""
        Try
            mySQL = "DELETE FROM tblRC_Payments WHERE GLHEADER_ID=" & HeaderID
            If objDAL.fcnExecNonQuery(mySQL) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("Deletepayment: " & ex.Message)
            Return False
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''Update lai STA_PAY -tblRC_Auditors -0: mo ban chua thanh toan, 1:Ban thanh toan xong
    Public Shared Function UpdateAuditorTo1(ByVal AuditorID As Long)
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        mySQL = ""
        Try
            mySQL = "UPDATE tblRC_Auditors SET STA_PAY='1' WHERE ID=" & AuditorID
            objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("UpdateAuditorTo02: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Shared Function UpdateAuditor_TTN(ByVal AuditorID As Long)
        'nhan thanh toan ngay, danh dau NT
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        mySQL = ""
        Try
            ' Paying at once sets three flags together: paid, STA_CHK '1' and STA_POST '01'.
            mySQL = "UPDATE tblRC_Auditors SET STA_PAY='1', STA_CHK='1', STA_POST='01' WHERE ID=" & AuditorID
            objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("UpdateAuditor_TTN: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function
    ''Update STA_PAY in tblRC_Payments=1: đánh dấu đã hạch toán xong
    Public Shared Function UpdateSTA_PAYPaymentTo1(ByVal AuditorID As Long)
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        mySQL = ""
        Try
            mySQL = "UPDATE tblRC_Payments SET STA_PAY='1' WHERE ADT_ID=" & AuditorID
            objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("UpdateSTA_PAYPaymentTo1: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''Update header to 01, nghĩa là đã post
    Public Shared Function UpdateHeaderTo01(ByVal HeaderID As Long)
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        mySQL = ""
        Try
            mySQL = "UPDATE tblKT_Headers SET STA_POST='1' WHERE ID=" & HeaderID
            objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("UpdateHeaderTo01: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function


    Public Shared Function UpdateHeaderTo00(ByVal HeaderID As Long)
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        mySQL = ""
        Try
            mySQL = "UPDATE tblKT_Headers SET STA_POST='0' WHERE ID=" & HeaderID
            objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("UpdateHeaderTo01: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''Xoa hoa don  va cac chi tiet cung mo ban trong
    Public Shared Function DeleteHeadersData(ByVal HeaderID As Integer) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL(3) As String

        Try
            ' The auditor reset finds its rows through this header's payment rows, so it must run
            ' before the payments are deleted; if it reports False nothing is deleted.
            If UpdateSTA_PAYinAUDITORS(HeaderID) Then
                mySQL(0) = "DELETE FROM TBLRC_PAYMENTS WHERE GLHEADER_ID=" & HeaderID
                mySQL(1) = "DELETE FROM TBLKT_LINES WHERE GLHEADER_ID=" & HeaderID
                mySQL(2) = "DELETE FROM TBLKT_HEADERS WHERE ID=" & HeaderID
                ' The three deletes go to fcnExecNonQueries as one array, payments and lines
                ' before the header row they refer to.
                Return objDAL.fcnExecNonQueries(mySQL)
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("DeleteHeadersData: " & ex.Message)
            Return False
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Clears the payments of a header so it can be paid again, keeping its lines; auditor statuses
    ''' are reset first for the same ordering reason as in DeleteHeadersData.
    ''' </summary>
    Public Shared Function ThanhToanLai(ByVal HeaderID As Integer) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL(1) As String

        Try
            If UpdateSTA_PAYinAUDITORS(HeaderID) Then
                mySQL(0) = "DELETE FROM TBLRC_PAYMENTS WHERE GLHEADER_ID=" & HeaderID
                Return objDAL.fcnExecNonQueries(mySQL)
            Else
                Return False
            End If

        Catch ex As Exception
            clsCommon.uError("DeleteHeadersData: " & ex.Message)
            Return False
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''Xoa cac chi tiet
    Public Shared Function DeleteLinesData(ByVal HeaderID As Integer) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Try
            mySQL = "DELETE FROM TBLKT_LINES WHERE GLHEADER_ID=" & HeaderID
            Return objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("DeleteLinesData: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function
#Region "Update Mo Ban"
    ''Cap nhat lai Merchandising Payment = 0 trong bang ve ban da xoa
    Public Shared Function UpdateSTA_PAYinAUDITORS(ByVal HeaderID As Integer) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Dim ret As Boolean

        Try
            mySQL = "UPDATE TBLRC_AUDITORS SET STA_PAY='0' " & _
                    " WHERE ID IN (SELECT A.ADT_ID " & _
                    " " & vbTab & vbTab & "FROM TBLRC_PAYMENTS A " & _
                    " " & vbTab & vbTab & "WHERE A.GLHEADER_ID=" & HeaderID & " AND NOT EXISTS(SELECT B.* FROM TBLRC_PAYMENTS B WHERE B.ADT_ID=A.ADT_ID AND B.GLHEADER_ID<>" & HeaderID & ")) "
            'dieu kien and nay de update nhung thi dung se khong bi trung lap, khi thanh toan nhieu lan (cong them nhieu dong) trong 1 header cung 1 mo ban
            ret = objDAL.fcnExecNonQuery(mySQL)
            ' An exception skips this Return, so the default False comes back and
            ' DeleteHeadersData and ThanhToanLai delete nothing.
            Return ret
        Catch ex As Exception
            clsCommon.uError("DeleteLinesData: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Resets STA_PAY to '0' on every payment row whose auditor id is in the given list; a list
    ''' that fails to parse is logged and gives False.
    ''' </summary>
    Public Shared Function UpdateSTA_PAYinPAYMENTS(ByVal SET_OF_TICKETNO_ADT_ID As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Try
            mySQL = "UPDATE TBLRC_PAYMENTS SET STA_PAY='0' " & _
                " WHERE ADT_ID IN " & SqlIdList(SET_OF_TICKETNO_ADT_ID)
            Return objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("UpdateSTA_PAYinPAYMENTS: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unlike the overload below, this resets the single auditor without checking whether payment
    ''' rows still refer to it.
    ''' </summary>
    Public Shared Function UpdateSTA_PAYinAUDITORS_TO_0(ByVal ADT_ID As Long) As Boolean
        'bỏ đánh dấu đã thanh toán xong, nếu chưa thanh toán ở header khác
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Try
            mySQL = "UPDATE TBLRC_AUDITORS SET STA_PAY='0' " & _
                    " WHERE ID =" & ADT_ID
            Return objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("UpdateSTA_PAYinAUDITORS: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Called with a String this overload is chosen, while an Integer argument picks the
    ''' header-based one above.
    ''' </summary>
    Public Shared Function UpdateSTA_PAYinAUDITORS(ByVal SET_OF_TICKETNO_ADT_ID As String) As Boolean
        'bỏ đánh dấu đã thanh toán xong, nếu chưa thanh toán ở header khác
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Try
            ' The list is parsed once and used twice, so both IN clauses hold exactly the same
            ' ids.
            Dim idList As String = SqlIdList(SET_OF_TICKETNO_ADT_ID)
            ' Ids that still have any payment row are left alone, so only auditors whose payments
            ' are already gone are reset; called before those payments are deleted, it changes no
            ' rows.
            mySQL = "UPDATE TBLRC_AUDITORS SET STA_PAY='0' " & _
                    " WHERE ID IN " & idList & _
                    " AND ID NOT IN (SELECT ADT_ID FROM TBLRC_PAYMENTS WHERE ADT_ID IN " & idList & ")"
            Return objDAL.fcnExecNonQuery(mySQL)
        Catch ex As Exception
            clsCommon.uError("UpdateSTA_PAYinAUDITORS: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

#End Region


    ''Kiem tra da ton tai so chung tu hay chua?
    Public Shared Function KiemtraSOCT(ByVal SoCT As String, ByVal AgentCode As String, ByVal Nam As Integer) As Boolean
        Dim mySQL As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim objDS As New DataSet

        Try
            mySQL = "SELECT ID FROM TBLKT_HEADERS WHERE SOCT=N'" & SqlText(SoCT) & "' AND AGT_CODE=N'" & SqlText(AgentCode) & "' AND YEAR(NGAYCT)=" & Nam
            objDS = objDAL.fcnExecQuery(mySQL, "tbl")
            If objDS.Tables(0).Rows.Count > 0 Then

                Return True

            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("KiemtraSOCT: " & ex.Message)
            Return True
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads one header for the main printout, building the date as text of the form "Ngày d tháng
    ''' m năm yyyy" on the server.
    ''' </summary>
    Public Shared Function GetDataMainReport(ByVal HeaderID As Integer) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Try
            mySQL = "Select SoCT, " & _
                "(N'Ngày ' + convert(nvarchar,day(NgayCT)) + N' tháng ' + convert(nvarchar,month(NgayCT)) + N' năm ' + convert(nvarchar,year(NgayCT))) as NgayChungTu," & _
                "Hoten, Diachi, DienGiai, SoTien_NT, SoTien_VND, TyGia, LoaiTien as MaTT, Kem_CTGoc" & _
                " from tblKT_Headers where ID=" & HeaderID

            Return objDAL.fcnExecQuery(mySQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetDataMainReport: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function
    Public Shared Function GetDataBaoNoNHReport(ByVal HeaderID As Integer) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Try
            ' Day and month are converted without zero padding, so day 5 of month 3 prints as
            ' "5/3/" followed by the year.
            mySQL = "Select SoCT, " & _
                "(convert(nvarchar,day(NgayCT)) + N'/' + convert(nvarchar,month(NgayCT)) + N'/' + convert(nvarchar,year(NgayCT))) as NgayChungTu," & _
                "Hoten, Diachi, DienGiai, SoTien_NT, SoTien_VND, TyGia, LoaiTien as MaTT, Kem_CTGoc" & _
                " from tblKT_Headers where ID=" & HeaderID

            Return objDAL.fcnExecQuery(mySQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetDataMainReport: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns one row per voucher line of every header that matches type, book number SoCTGS and
    ''' agent, with both dates as dd/mm/yyyy text.
    ''' </summary>
    Public Shared Function GetDataCTGhiSoReport(ByVal LoaiCT As String, ByVal AgentCode As String, ByVal SoCTGS As String) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Try
            mySQL = "select a.SoCT, a.SoCTGS, convert(nvarchar,a.NgayCT,103) as NgayCT,convert(nvarchar,a.NgayCTGS,103) as NgayCTGS, " & _
            "a.Kem_CTGoc, a.DienGiai, b.TK_No, b.TK_Co, b.SoTien_VND" & _
            " from tblKT_HEADERS a, tblKT_LINES b where a.ID=b.GLHEADER_ID" & _
            " and a.LoaiCT='" & SqlText(LoaiCT) & "' and a.SoCTGS='" & SqlText(SoCTGS) & "' and a.AGT_CODE='" & SqlText(AgentCode) & "'"

            Return objDAL.fcnExecQuery(mySQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetDataMainReport: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the debit and credit summary of one header: lines are grouped by TK_NO under the
    ''' label Nợ and by TK_CO under the label Có, and SOTIEN_NT is summed per account.
    ''' </summary>
    Public Shared Function GetDataSubReport(ByVal HeaderID As Integer) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim mySQL As String
        Try
            mySQL = "SELECT C.KIEU, C.TAIKHOAN, C.SOTIEN " & _
                "FROM ( SELECT A.KIEU,A.TAIKHOAN,SUM(A.SOTIEN_NT) AS SOTIEN " & _
                " " & vbTab & "FROM (SELECT N'Nợ' AS KIEU, TK_NO AS TAIKHOAN,SOTIEN_NT FROM TBLKT_LINES WHERE GLHEADER_ID=" & HeaderID & ") A " & _
                vbTab & "GROUP BY A.KIEU, A.TAIKHOAN " & _
                "UNION SELECT B.KIEU,B.TAIKHOAN,SUM(B.SOTIEN_NT) AS SOTIEN " & _
                " " & vbTab & "FROM (SELECT N'Có' AS KIEU, TK_CO AS TAIKHOAN,SOTIEN_NT FROM TBLKT_LINES WHERE GLHEADER_ID=" & HeaderID & ") B " & _
                vbTab & "GROUP BY B.KIEU, B.TAIKHOAN " & _
                ") C " & _
                "ORDER BY C.KIEU DESC"

            Return objDAL.fcnExecQuery(mySQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetDataSubReport: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Spells a digit-only string as Vietnamese words, capitalises the first letter and adds the
    ''' currency and "chẵn"; a non-digit character makes CLng throw, and an empty string fails at
    ''' Substring.
    ''' </summary>
    Public Shared Function DocSo(ByVal mNumber As String, ByVal Currency As String) As String
        Dim i As Long
        Dim j As Long
        Dim NumberLength As Long
        Dim Temp As String
        Dim T() As String
        Dim Readed As String = ""

        T = Split("không;một;hai;ba;bốn;năm;sáu;bảy;tám;chín", ";")

        'df Chức năng: Đọc một dãy số thành chữ
        'df Mô tả tham số: ceNumer - Số cần đọc
        'df                       currency - Tên đơn vị tiền tệ trước đây
        NumberLength = Len(mNumber)

        For i = 1 To NumberLength
            ' Each digit indexes T directly, so "0" to "9" pick the words at positions 0 to 9.
            j = CLng(Mid(mNumber, i, 1))
            Readed = Readed & " " & T(j)

            If NumberLength = i Then
                Exit For
            End If

            ' Thêm hàng đơn vị
            Select Case (NumberLength - i) Mod 9
                Case 0 : Readed = Readed & " tỷ"
                    ' Whole groups of "000" after a unit word are skipped by moving i ahead 3
                    ' digits, and Next then adds 1; e.g. "1000000" reads một, adds triệu, skips
                    ' twice and ends as "một triệu".
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3 : Debug.Print("+1 ko đọc ở hàng tỷ")
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3 : Debug.Print("+2 ko đọc ở hàng tỷ")
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3 : Debug.Print("+3 ko đọc ở hàng tỷ")

                Case 6 : Readed = Readed & " triệu"
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3 : Debug.Print("+1 ko đọc ở hàng triệu")
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3 : Debug.Print("+2 ko đọc ở hàng triệu")
                Case 3 : Readed = Readed & " nghìn"
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3 : Debug.Print("+1 ko đọc ở hàng nghìn")

                Case Else
                    ' Thêm hàng trăm
                    Select Case (NumberLength - i) Mod 3
                        Case 2 : Readed = Readed & " trăm"
                        Case 1 : Readed = Readed & " mươi"
                    End Select
            End Select
        Next

        ' The replacements run in order and some depend on earlier ones: "1005" becomes "một nghìn
        ' không trăm linh năm" here, and "15" goes "một mươi năm" to "mười năm" and then "mười
        ' lăm", so the "một mươi" step has to come first.
        Readed = Replace(Readed, "không mươi không", "")
        Readed = Replace(Readed, "không mươi ", "linh ")
        Readed = Replace(Readed, "mươi không", "mươi")
        Readed = Replace(Readed, "một mươi", "mười")
        Readed = Replace(Readed, "mươi bốn", "mươi tư")
        Readed = Replace(Readed, "linh bốn", "linh tư")
        Readed = Replace(Readed, "mươi năm", "mươi nhăm")
        Readed = Replace(Readed, "mươi một", "mươi mốt")
        Readed = Replace(Readed, "mười năm", "mười lăm")

        Readed = Readed.Trim

        ' The first character is upper-cased and the rest kept, e.g. with currency "đồng" the
        ' result is "Mười lăm đồng chẵn".
        Temp = Readed.Substring(0, 1).ToUpper & Right(Readed, Readed.Length - 1) _
        & " " & Currency & " chẵn"

        DocSo = Temp
    End Function

End Class
