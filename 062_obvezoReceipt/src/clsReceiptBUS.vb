' Gathers the database work for receipts into shared functions. Most of them build SQL text from
' their arguments, run it on a new clsDAL("SQLSERVER") object and reduce the first result table to
' a Boolean, string, number, array or DataSet. Text arguments pass through SqlText before being
' put between quotes, while numeric IDs are concatenated as they are. Most failures are caught,
' often logged through clsCommon.uError, and turned into a fallback such as False, True, "", 0,
' "000000" or Nothing. TransferDataToAccounting expands vwReceipts rows into tblRC_Auditors
' records using Fill_To_String, GetEmployCode and Get_Inv_Week_ID, then calls
' Update_Status_Post_To01. The class has no fields, so nothing is shared between calls.
Imports obvezo.DAL
Public Class clsReceiptBUS
    ''' <summary>
    ''' Chooses the input layout StringToDate parses. DDMMYYYY_T takes the month from characters 4-5
    ''' and the year from the last four characters. DDMMMYYYY_T takes a three-letter month name from
    ''' characters 3-5.
    ''' </summary>
    Enum E_DATE_TYPE
        DDMMYYYY_T
        DDMMMYYYY_T
    End Enum
    ''' <summary>
    ''' Only the number of matching tblRC_Payments rows matters, not their contents; one or more
    ''' rows gives True.
    ''' </summary>
    Public Shared Function CheckPayment(ByVal TicketNo As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        ' This empty DataSet is replaced by whatever fcnExecQuery returns, so its only role is to
        ' give ds a value before the call.
        Dim ds As New DataSet
        Try
            ' The ticket number is trimmed before the lookup. A Nothing argument throws on Trim
            ' and returns True, as any failure does.
            strSQL = "SELECT * FROM tblRC_Payments WHERE Ticket_No='" & SqlText(TicketNo.Trim) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            clsCommon.uError("CheckPayment: " & ex.Message)
            Return True
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Tests whether the trimmed code matches a MaKhachHang in tblKH_KhachHang. Unlike
    ''' CheckPayment, a failed lookup returns False, so an error makes the customer look absent.
    ''' </summary>
    Public Shared Function CheckCustomer(ByVal CustomerCode As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            ' Trim runs before SqlText, so a Nothing code throws here and the Catch returns False
            ' rather than searching for an empty code.
            strSQL = "SELECT * FROM tblKH_KhachHang WHERE MaKhachHang='" & SqlText(CustomerCode.Trim) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            clsCommon.uError("CheckPayment: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Uses the same table and key as CheckCustomer plus the filter NhaCC=1, so a code can pass
    ''' CheckCustomer and still fail here.
    ''' </summary>
    Public Shared Function CheckProvider(ByVal ProviderCode As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            strSQL = "SELECT * FROM tblKH_KhachHang WHERE MaKhachHang='" & SqlText(ProviderCode.Trim) & "' AND NhaCC=1"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            clsCommon.uError("CheckPayment: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Isnull turns a NULL InHoaHong into 0, so a customer without a value reads as False. Only a
    ''' stored value equal to 1 gives True; 0, 2 or a missing customer all give False.
    ''' </summary>
    Public Shared Function Check_InHoaHong_Customer(ByVal CustomerCode As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            strSQL = "SELECT Isnull(InHoaHong,0) as InHoaHong FROM tblKH_KhachHang WHERE MaKhachHang='" & SqlText(CustomerCode.Trim) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' The cell is an Object and is compared with 1 through late binding, so a numeric
                ' 1 of any integer type matches.
                If ds.Tables(0).Rows(0)(0) = 1 Then
                    Return True
                Else
                    Return False
                End If
            End If
            Return False
        Catch ex As Exception
            clsCommon.uError("CheckPayment: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' True when any tblRC_Auditors row carries this receipt ID. CheckReceiptExitsAuditors runs the
    ''' same query but returns True on an error, while this one returns False.
    ''' </summary>
    Public Shared Function CheckPrintPOST(ByVal ReceiptID As Integer) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            ' ReceiptID is an Integer and is concatenated directly, so no quoting is needed.
            strSQL = "select * from tblRC_Auditors where Receipt_ID=" & ReceiptID
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            clsCommon.uError("CheckPayment: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lets the stored procedure PRC_GET_RECEIPT_NUMBER choose the number, passing the agent as a
    ''' Unicode literal and then the year. The first cell of the first row is the result. "000000"
    ''' stands for no number in every failure path: no row, a NULL cell or an exception.
    ''' </summary>
    Public Shared Function GetReceiptNumber(ByVal ReceiptYear As Integer, ByVal AgentCode As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            strSQL = "EXEC dbo.PRC_GET_RECEIPT_NUMBER N'" & SqlText(AgentCode) & "', " & ReceiptYear
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' Reading a DBNull cell does not throw, so IIf can evaluate both branches here;
                ' the chosen Object is converted to String on return.
                Return IIf(IsDBNull(ds.Tables(0).Rows(0)(0)), "000000", ds.Tables(0).Rows(0)(0))
            Else
                Return "000000"
            End If
        Catch ex As Exception
            clsCommon.uError("GetReceiptNumber: " & ex.Message)
            Return "000000"
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Produces the same six-digit text as GetReceiptNumber but keeps the counter in
    ''' tblSQ_ReceiptNbr through plain SQL instead of a procedure, with "000000" again meaning
    ''' failure.
    ''' </summary>
    Public Shared Function GetReceiptNumber_InCode(ByVal ReceiptYear As Integer, ByVal AgentCode As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim Max_I As Integer = 0
        Dim strMax As String = "000000"
        Try
            ' There is one counter row per agent and year. ID holds the last number issued and
            ' ReceiptNbr its six-digit text. With no row yet, the first number is 000001 and the
            ' row is created. Otherwise ID is raised and read back in one transaction, so two users
            ' asking at the same time never get the same number; an ID of 41 issues "000042".
            strSQL = "BEGIN TRAN; UPDATE tblSQ_ReceiptNbr SET [ID] = [ID] + 1 WHERE [Agent_Code]=N'" & SqlText(AgentCode) & "' and [ReceiptYear]=" & ReceiptYear & "; SELECT MAX(ID) AS MAXID FROM TBLSQ_RECEIPTNBR WHERE AGENT_CODE=N'" & SqlText(AgentCode) & "' AND RECEIPTYEAR=" & ReceiptYear & "; COMMIT"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            ' MAX over no matching rows still returns one row holding NULL. An agent and year
            ' without a counter row therefore arrive here as a DBNull cell, not as an empty table.
            If ds.Tables(0).Rows.Count > 0 Then
                If IsDBNull(ds.Tables(0).Rows(0)(0)) Then
                    ' The first row starts at ID 1 with text "000001". The next call's UPDATE
                    ' raises it to 2 and issues "000002".
                    strSQL = "INSERT INTO tblSQ_ReceiptNbr([ID], [ReceiptNbr], [ReceiptYear], [Agent_Code]) VALUES(1, '000001', " & ReceiptYear & ", N'" & SqlText(AgentCode) & "')"
                    If clsDAL.fcnExecNonQuery(strSQL) = True Then
                        Return "000001"
                    Else
                        Return "000000"
                    End If
                Else
                    ' Fill_To_String pads the ID to six digits, so 7 becomes "000007". An ID above
                    ' 999999 keeps all its digits, because Fill_To_String returns longer text
                    ' unchanged.
                    Max_I = CInt(ds.Tables(0).Rows(0)(0))
                    strMax = Fill_To_String(Max_I.ToString, 6, "0")
                    ' Copies the issued text into ReceiptNbr. The extra [ID]=Max_I condition
                    ' limits the write to the row holding the number just read.
                    strSQL = "UPDATE tblSQ_ReceiptNbr SET [ReceiptNbr]= N'" & strMax & "' WHERE [Agent_Code]=N'" & SqlText(AgentCode) & "' and [ReceiptYear]=" & ReceiptYear & " and [ID]=" & Max_I
                    If clsDAL.fcnExecNonQuery(strSQL) = True Then
                        Return strMax
                    Else
                        Return "000000"
                    End If
                End If
            Else
                Return "000000"
            End If
        Catch ex As Exception
            clsCommon.uError("GetReceiptNumber: " & ex.Message)
            Return "000000"
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Maps the login name Ten to MANHANVIEN in TBLHT_NGUOIDUNG, then to TENNHANVIEN. If the inner
    ''' SELECT finds more than one user row, SQL Server rejects the = comparison, and the Catch
    ''' returns "".
    ''' </summary>
    Public Shared Function GetEmployName(ByVal UserName As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            strSQL = "SELECT TENNHANVIEN FROM TBLNS_NHANVIEN WHERE MANHANVIEN=(SELECT MANHANVIEN FROM TBLHT_NGUOIDUNG WHERE TEN=N'" & SqlText(UserName) & "')"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' When several employees share the code, only the first row returned is used.
                Return ds.Tables(0).Rows(0)(0).ToString
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetEmployName: " & ex.Message)
            Return ""
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Looks up the most recent tblRC_Auditors row for the same agent, customer, route and ticket
    ''' type issued on or before Iss_Date, so a new sale can reuse the last commission figures.
    ''' </summary>
    Public Shared Function GetComCust_Recently(ByVal AgentCode As String, ByVal CustomerCode As String, ByVal Route As String, ByVal ServiceType As String, ByVal Iss_Date As Date) As Decimal()
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        ' ArrCom(2) declares three elements, 0 to 2. Only 0 and 1 are filled, and element 2 always
        ' stays 0.
        Dim ArrCom(2) As Decimal
        Try
            ArrCom(0) = 0
            ArrCom(1) = 0
            Dim strSQL As String = "SELECT TOP 1 ISNULL(COMM_PCT,0) AS COMM_PCT, ISNULL(COMM_CUST,0) AS COMM_CUST " & _
            " FROM tblRC_Auditors " & _
            " WHERE AGENT_CODE='" & SqlText(AgentCode) & "' AND CUST_CODE='" & SqlText(CustomerCode) & "' AND ROUTE='" & SqlText(Route) & "' AND TKT_TYPE='" & SqlText(ServiceType) & _
            "' AND ISS_DATE<=Convert(datetime,'" & Iss_Date.ToString("dd/MM/yyyy") & "',103) ORDER BY ISS_DATE DESC "
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' ISNULL in the query means these cells are never DBNull. Index 0 receives the
                ' percentage and index 1 the customer commission; with no row, both stay 0.
                ArrCom(0) = ds.Tables(0).Rows(0)("COMM_PCT")
                ArrCom(1) = ds.Tables(0).Rows(0)("COMM_CUST")
            End If
            Return ArrCom
        Catch ex As Exception
            clsCommon.uError("GetComCust_Recently: " & ex.Message)
            Return ArrCom
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads FACE only from TBLRC_AUTOGAB rows with STATUS=1. Rows added by InsertTicketRequire
    ''' start with STATUS 0 and an empty FACE, so they are not returned until their STATUS becomes
    ''' 1.
    ''' </summary>
    Public Shared Function GetTicketFace(ByVal TicketNo As String, ByVal ServiceType As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSQL As String = "SELECT FACE FROM TBLRC_AUTOGAB WHERE TICKETNO='" & SqlText(TicketNo) & "' AND TICKETTYPE='" & SqlText(ServiceType) & "' AND STATUS=1"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)(0).ToString
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetTicketFace: " & ex.Message)
            Return ""
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Removes every TBLRC_AUTOGAB row for the ticket and type, whatever its STATUS. The result is
    ''' the Boolean from fcnExecNonQuery.
    ''' </summary>
    Public Shared Function DeleteTicket(ByVal TicketNo As String, ByVal ServiceType As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "DELETE FROM TBLRC_AUTOGAB WHERE TICKETNO='" & SqlText(TicketNo) & "' AND TICKETTYPE='" & SqlText(ServiceType) & "' "
            Return clsDAL.fcnExecNonQuery(strSQL)
        Catch ex As Exception
            clsCommon.uError("DeleteTicket: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
        End Try
    End Function
    'Cap nhat trang thai FACE de tranh ticket duoc khong bi revoke
    Public Shared Function UpdateTicketFaceStatus_to_5(ByVal TicketNo As String, ByVal ServiceType As String) As Boolean
        ' STATUS 5 takes the rows out of the STATUS=1 filter used by GetTicketFace and
        ' CheckTicketFaceScan. All rows for the ticket and type change, not only the one with
        ' STATUS 1.
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "UPDATE TBLRC_AUTOGAB SET STATUS=5 WHERE TICKETNO='" & SqlText(TicketNo) & "' AND TICKETTYPE='" & SqlText(ServiceType) & "' "
            Return clsDAL.fcnExecNonQuery(strSQL)
        Catch ex As Exception
            clsCommon.uError("DeleteTicket: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Uses the same filter as GetTicketFace but only tests for presence. A STATUS 1 row with an
    ''' empty FACE gives True here, while GetTicketFace would return "" for it.
    ''' </summary>
    Public Shared Function CheckTicketFaceScan(ByVal TicketNo As String, ByVal ServiceType As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSQL As String = "SELECT * FROM TBLRC_AUTOGAB WHERE TICKETNO='" & SqlText(TicketNo) & "' AND TICKETTYPE='" & SqlText(ServiceType) & "' AND STATUS=1"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("CheckTicketFaceScan: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
            ds = Nothing
        End Try
    End Function
    Public Shared Function InsertTicketRequire(ByVal TicketNo As String, ByVal ServiceType As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            ' The new row starts with STATUS 0 and an empty FACE. No check for an existing row
            ' with the same ticket and type is made first.
            Dim strSQL As String = "INSERT INTO TBLRC_AUTOGAB(TICKETNO, TICKETTYPE, STATUS, FACE) VALUES( '" & SqlText(TicketNo) & "', '" & SqlText(ServiceType) & "', 0, '')"
            If clsDAL.fcnExecNonQuery(strSQL) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("InsertTicketRequire: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' TransferDataToAccounting uses this to fill STAFF_CODE from the selling user's login name. An
    ''' unknown login, or any error, gives "".
    ''' </summary>
    Public Shared Function GetEmployCode(ByVal UserName As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            strSQL = "SELECT MANHANVIEN FROM TBLHT_NGUOIDUNG WHERE TEN=N'" & SqlText(UserName) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)(0).ToString
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetEmployCode: " & ex.Message)
            Return ""
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    Public Shared Function GetAgentVatCode(ByVal AgentCode As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            ' MASOTHUE is looked up by agent CODE. A NULL value and a missing agent both come back
            ' as "", so callers cannot tell them apart.
            strSQL = "SELECT MASOTHUE FROM TBLRC_AGENTS WHERE CODE=N'" & SqlText(AgentCode) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return IIf(IsDBNull(ds.Tables(0).Rows(0)(0)), "", ds.Tables(0).Rows(0)(0).ToString)
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetAgentVatCode: " & ex.Message)
            Return ""
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Joins the passenger names of a receipt's detail rows with ", ". With PrintAllInOne, DISTINCT
    ''' collapses repeated names, so rows A, B, A give "A, B" instead of "A, B, A". Without ORDER
    ''' BY, the order is whatever the server returns.
    ''' </summary>
    Public Shared Function GetPaxName(ByVal ReceiptID As Long, ByVal PrintAllInOne As Boolean) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim strPaxNames As String = ""
        Try
            If PrintAllInOne = True Then
                strSQL = "select DISTINCT PASSENGER from tblRC_ReceiptDetails where ReceiptID=" & ReceiptID
            Else
                strSQL = "select PASSENGER from tblRC_ReceiptDetails where ReceiptID=" & ReceiptID
            End If
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    ' Only the first name is written without a separator. A NULL name adds an
                    ' empty entry, as in "A, , B".
                    If i = 0 Then
                        strPaxNames = IIf(IsDBNull(ds.Tables(0).Rows(i)("PASSENGER")), "", ds.Tables(0).Rows(i)("PASSENGER"))
                    Else
                        strPaxNames = strPaxNames & ", " & IIf(IsDBNull(ds.Tables(0).Rows(i)("PASSENGER")), "", ds.Tables(0).Rows(i)("PASSENGER"))
                    End If
                Next
            Else
                ' A receipt with no detail rows returns "" directly, the same value as an error.
                Return ""
            End If
            Return strPaxNames
        Catch ex As Exception
            clsCommon.uError("GetPaxName: " & ex.Message)
            Return ""
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Each detail line adds comm_amt times rof times quantity. For example, 10 at rate 23000 for 2
    ''' tickets adds 460000. A line where any factor is NULL drops out of the SUM.
    ''' </summary>
    Public Shared Function GetTotalComm(ByVal ReceiptID As Long) As Decimal
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            strSQL = "select sum(comm_amt*rof*quantity) as TotalComm from tblRC_ReceiptDetails where ReceiptID=" & ReceiptID
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return IIf(IsDBNull(ds.Tables(0).Rows(0)(0)), 0, CDec(ds.Tables(0).Rows(0)(0)))
            Else
                Return 0
            End If
        Catch ex As Exception
            clsCommon.uError("GetTotalComm: " & ex.Message)
            Return 0
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the rows of the table function fGetReceiptPaymentAmount. If an exception is caught,
    ''' no Return runs and the function gives Nothing, so callers must check for Nothing before
    ''' reading Tables.
    ''' </summary>
    Public Shared Function GetPaymentAmount(ByVal ReceiptID As Integer) As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "SELECT * FROM fGetReceiptPaymentAmount(" & ReceiptID & ")"
            Return clsDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetPaymentAmount: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' TypePrint selects the fee function: 0 for agent, 1 for customer, 2 for provider.
    ''' PrintAllInOne switches to the _AllInOne variant. Only 0, 1 and 2 select a query. Rows are
    ''' sorted by LOAI with leading spaces ignored, then by CURRENCY.
    ''' </summary>
    Public Shared Function GetReceiptFee(ByVal ReceiptID As Long, ByVal TypePrint As Integer, ByVal PrintAllInOne As Boolean) As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Try
            If PrintAllInOne = True Then
                If TypePrint = 0 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Agent_AllInOne(" & ReceiptID & ") ORDER BY LTRIM(LOAI), CURRENCY"
                ElseIf TypePrint = 1 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Customer_AllInOne(" & ReceiptID & ") ORDER BY LTRIM(LOAI), CURRENCY"
                ElseIf TypePrint = 2 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Provider_AllInOne(" & ReceiptID & ") ORDER BY LTRIM(LOAI), CURRENCY"
                End If
            Else
                If TypePrint = 0 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Agent(" & ReceiptID & ") ORDER BY LTRIM(LOAI), CURRENCY"
                ElseIf TypePrint = 1 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Customer(" & ReceiptID & ") ORDER BY LTRIM(LOAI), CURRENCY"
                ElseIf TypePrint = 2 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Provider(" & ReceiptID & ") ORDER BY LTRIM(LOAI), CURRENCY"
                End If
            End If
            Return clsDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetReceiptFee: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function

    'Tao report temp cho ko hien thi cac dung do cua loai Commission, net va commission luc nay = 0
    Public Shared Function GetReceiptFee_NotComm(ByVal ReceiptID As Long, ByVal TypePrint As Integer, ByVal PrintAllInOne As Boolean) As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Try
            If PrintAllInOne = True Then
                If TypePrint = 0 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Agent_AllInOne(" & ReceiptID & ") where not ( Amount = 0 and Loai like '%Commission%') ORDER BY LTRIM(LOAI), CURRENCY"
                ElseIf TypePrint = 1 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Customer_AllInOne(" & ReceiptID & ") where not ( Amount = 0 and Loai like '%Commission%') ORDER BY LTRIM(LOAI), CURRENCY"
                ElseIf TypePrint = 2 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Provider_AllInOne(" & ReceiptID & ") where not ( Amount = 0 and Loai like '%Commission%') ORDER BY LTRIM(LOAI), CURRENCY"
                End If
            Else
                If TypePrint = 0 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Agent(" & ReceiptID & ") where not ( Amount = 0 and Loai like '%Commission%') ORDER BY LTRIM(LOAI), CURRENCY"
                ElseIf TypePrint = 1 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Customer(" & ReceiptID & ") where not ( Amount = 0 and Loai like '%Commission%') ORDER BY LTRIM(LOAI), CURRENCY"
                ElseIf TypePrint = 2 Then
                    strSQL = "SELECT * FROM fnc_Get_Print_ReceiptFee_Provider(" & ReceiptID & ") where not ( Amount = 0 and Loai like '%Commission%') ORDER BY LTRIM(LOAI), CURRENCY"
                End If
            End If
            Return clsDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetReceiptFee: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the Boolean from fcnExecNonQuery. After a caught exception, no Return runs, so the
    ''' Boolean result is False.
    ''' </summary>
    Public Shared Function DeletePaymentData(ByVal ReceiptID As Integer) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "DELETE FROM TBLRC_RECEIPTPAYMENTS WHERE RECEIPTID=" & ReceiptID
            Return clsDAL.fcnExecNonQuery(strSQL)
        Catch ex As Exception
            clsCommon.uError("GetPaymentAmount: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' TransferDataToAccounting calls this before rebuilding a receipt's auditors rows and again in
    ''' its Catch to remove rows written before a failure.
    ''' </summary>
    Public Shared Function DeleteAuditorsData(ByVal ReceiptID As Integer) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "DELETE FROM TBLRC_AUDITORS WHERE RECEIPT_ID=" & ReceiptID
            Return clsDAL.fcnExecNonQuery(strSQL)
        Catch ex As Exception
            clsCommon.uError("GetPaymentAmount: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function
    Public Shared Function DeleteReceiptsData(ByVal ReceiptID As Integer) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        ' arrSQL(4) has five slots, 0 to 4. Only 0 to 3 are filled, and slot 4 stays Nothing.
        Dim arrSQL(4) As String
        Try
            ' Payment, detail and auditors rows go before the TBLRC_RECEIPTS row with the
            ' receipt's own ID, so dependent rows are removed before the header they point to.
            arrSQL(0) = "DELETE FROM TBLRC_RECEIPTPAYMENTS WHERE RECEIPTID=" & ReceiptID
            arrSQL(1) = "DELETE FROM TBLRC_RECEIPTDETAILS WHERE RECEIPTID=" & ReceiptID
            arrSQL(2) = "DELETE FROM TBLRC_AUDITORS WHERE RECEIPT_ID=" & ReceiptID
            arrSQL(3) = "DELETE FROM TBLRC_RECEIPTS WHERE ID=" & ReceiptID
            Return clsDAL.fcnExecNonQueries(arrSQL)
        Catch ex As Exception
            clsCommon.uError("DeleteReceiptsData: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Chooses the main report query with the same scheme as GetReceiptFee: PrintType 0, 1 or 2 for
    ''' agent, customer or provider, and the _AllInOne variant when PrintAllInOne is True. No ORDER
    ''' BY is added, so row order is the function's own. A caught exception yields Nothing.
    ''' </summary>
    Public Shared Function GetDataMainReport(ByVal ReceiptID As Integer, ByVal PrintType As Integer, ByVal PrintAllInOne As Boolean) As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            If PrintAllInOne = True Then
                If PrintType = 0 Then
                    strSQL = "SELECT * FROM fReceiptPrintAgent_AllInOne(" & ReceiptID & ")"
                ElseIf PrintType = 1 Then
                    strSQL = "SELECT * FROM fReceiptPrintCustomer_AllInOne(" & ReceiptID & ")"
                ElseIf PrintType = 2 Then
                    strSQL = "SELECT * FROM fReceiptPrintProvider_AllInOne(" & ReceiptID & ")"
                End If
            Else
                If PrintType = 0 Then
                    strSQL = "SELECT * FROM fReceiptPrintAgent(" & ReceiptID & ")"
                ElseIf PrintType = 1 Then
                    strSQL = "SELECT * FROM fReceiptPrintCustomer(" & ReceiptID & ")"
                ElseIf PrintType = 2 Then
                    strSQL = "SELECT * FROM fReceiptPrintProvider(" & ReceiptID & ")"
                End If
            End If
            Return clsDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetDataMainReport: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds report rows from tblRC_Auditors with DONGIA = NET_CUSTOMER_VND, GIAMGIA =
    ''' NET_CUSTOMER_VND minus NET_VND, and GIATHU = NET_VND.
    ''' </summary>
    Public Shared Function GetDataSaleOff(ByVal ReceiptID As Integer, ByVal PrintAllInOne As Boolean) As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            If PrintAllInOne = True Then
                ' Aggregating without GROUP BY always gives exactly one row. The amounts are
                ' summed, but the text columns keep only their greatest value, not a list. Two
                ' tickets with NET_CUSTOMER_VND 1000000 and 900000 and NET_VND 950000 and 850000
                ' give DONGIA 1900000, GIAMGIA 100000 and GIATHU 1800000.
                strSQL = "select MAX(PAX_NAME) AS NOIDUNG, MAX(ROUTE) AS DIENGIAI, MAX(TKT_NO) AS CTGOC, " & _
                "SUM((NET_CUSTOMER_VND)) AS DONGIA, " & _
                "SUM((NET_CUSTOMER_VND-NET_VND)) AS GIAMGIA, " & _
                "SUM(NET_VND) AS GIATHU, " & _
                "MAX(CUST_CODE) AS MAKHACH " & _
                "from tblRC_Auditors where Receipt_id=" & ReceiptID
            Else
                ' Gives one row per auditors record, sorted as text by ticket number.
                strSQL = "select PAX_NAME AS NOIDUNG, ROUTE AS DIENGIAI, TKT_NO AS CTGOC, " & _
                "(NET_CUSTOMER_VND) AS DONGIA, " & _
                "(NET_CUSTOMER_VND-NET_VND) AS GIAMGIA, " & _
                "NET_VND AS GIATHU, " & _
                "CUST_CODE AS MAKHACH " & _
                "from tblRC_Auditors where Receipt_id=" & ReceiptID & " order by CTGOC"
            End If
            Return clsDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetDataSaleOff: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Payment sub-report data. PrintType 0, 1 and 2 pick the agent, customer and provider
    ''' function, and there is no _AllInOne variant.
    ''' </summary>
    Public Shared Function GetDataSubReport(ByVal ReceiptID As Integer, ByVal PrintType As Integer) As DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            If PrintType = 0 Then
                strSQL = "SELECT * FROM fReceiptPaymentPrintAgent(" & ReceiptID & ")"
            ElseIf PrintType = 1 Then
                strSQL = "SELECT * FROM fReceiptPaymentPrintCustomer(" & ReceiptID & ")"
            ElseIf PrintType = 2 Then
                strSQL = "SELECT * FROM fReceiptPaymentPrintProvider(" & ReceiptID & ")"
            End If
            Return clsDAL.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            clsCommon.uError("GetDataSubReport: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Function

    Public Shared Function CheckTicketNoExist(ByVal AgentCode As String, ByVal TicketNo As String, ByVal ServiceType As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            ' PRC_CHECK_TICKETNO_EXIST receives the agent, ticket and type in that order. Its
            ' first row's MESSAGE column is the answer, and "" covers both no rows and a caught
            ' error.
            Dim strSQL As String = "EXECUTE PRC_CHECK_TICKETNO_EXIST '" & SqlText(AgentCode) & "','" & SqlText(TicketNo) & "','" & SqlText(ServiceType) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("MESSAGE").ToString
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("CheckTicketNoExist: " & ex.Message)
            Return ""
        Finally
            clsDAL = Nothing
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the tblRC_Auditors records of one receipt from vwReceipts. A detail row with
    ''' QUANTITY n becomes n records, one per ticket number and passenger. The records are saved
    ''' through clsRC_Auditors.Update, and the receipt's post status is set only when every save
    ''' succeeded. Existing records are deleted first, so the method can be run again for the same
    ''' receipt.
    ''' </summary>
    Public Shared Function TransferDataToAccounting(ByVal ReceiptID As Long, ByVal User_Post As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        ' Starts True and is combined with And, not AndAlso. Every record is still attempted after
        ' one fails, and a single failure makes the whole result False.
        Dim bolResult As Boolean = True
        Dim i, j As Integer
        Dim objAUD As clsRC_Auditors
        Dim strSQL As String
        Dim strGroup As String = ""
        Dim strTicket As String = ""
        Dim intLen As Integer = 0
        Dim arrPassenger() As String
        Try
            strSQL = "SELECT * FROM vwReceipts WHERE ReceiptID=" & ReceiptID
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' If the old rows cannot be deleted, nothing is inserted and False is returned.
                If DeleteAuditorsData(ReceiptID) = False Then
                    Return False
                End If
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    ' PASSENGER holds one name per ticket separated by "-", and copy j takes name
                    ' j. A row with fewer names than QUANTITY throws at arrPassenger(j). The Catch
                    ' then deletes the records already written.
                    arrPassenger = Split(ds.Tables(0).Rows(i)("PASSENGER"), "-")
                    ' A QUANTITY of 0 runs the loop zero times, so that detail row adds no
                    ' records.
                    For j = 0 To ds.Tables(0).Rows(i)("QUANTITY") - 1
                        'Gán số vé
                        strTicket = ds.Tables(0).Rows(i)("TICKETGROUP")
                        ' A numeric group is the first ticket of a run: copy j adds j and pads
                        ' back to the original width. Str puts a space before positive numbers,
                        ' hence the Trim. "0012345670" with j = 2 gives 12345672, padded to
                        ' "0012345672". A non-numeric group gives every copy the same TKT_NO.
                        If IsNumeric(strTicket) Then
                            intLen = strTicket.Length
                            strGroup = Str(CLng(strTicket) + j).Trim
                            strGroup = Fill_To_String(strGroup, intLen, "0")
                        Else
                            strGroup = strTicket
                        End If
                        objAUD = New clsRC_Auditors
                        objAUD.sTenBang = "tblRC_Auditors"
                        ' Appending "" makes a DBNull text column an empty string. Numeric columns
                        ' below have no such guard, so a NULL there throws into the Catch.
                        objAUD.AGENT_CODE = ds.Tables(0).Rows(i)("AgentCode") & ""
                        objAUD.CUST_CODE = ds.Tables(0).Rows(i)("CustomCode") & ""
                        objAUD.TKT_NO = strGroup
                        objAUD.TKT_TYPE = ds.Tables(0).Rows(i)("SERVICETYPE") & ""
                        objAUD.TKT_CONJ = ds.Tables(0).Rows(i)("TICKETCONJ") & ""
                        objAUD.TICKETFACE = ds.Tables(0).Rows(i)("TICKETFACE") & ""
                        objAUD.PAX_NAME = arrPassenger(j)
                        objAUD.ROUTE = ds.Tables(0).Rows(i)("ROUTE") & ""
                        objAUD.FARE_CAL = ds.Tables(0).Rows(i)("FAREBASIS") & ""
                        objAUD.ISS_DATE = ds.Tables(0).Rows(i)("ReceiptDate")
                        objAUD.FARE_CURR = ds.Tables(0).Rows(i)("FARECURRENCY_CODE") & ""
                        objAUD.FARE_ROE = ds.Tables(0).Rows(i)("ROF")
                        objAUD.FARE_ROE_BUY = ds.Tables(0).Rows(i)("ROF_BUY")
                        objAUD.FARE = ds.Tables(0).Rows(i)("FARE")
                        objAUD.FARE_PROVIDER = ds.Tables(0).Rows(i)("FARE_PROVIDER")
                        objAUD.CHA_CURR = ds.Tables(0).Rows(i)("CHARGECURRENCY_CODE") & ""
                        objAUD.CHA_ROE = ds.Tables(0).Rows(i)("ROC")
                        objAUD.CHA_ROE_BUY = ds.Tables(0).Rows(i)("ROC_BUY")
                        objAUD.CHARGE = ds.Tables(0).Rows(i)("CHARGE")
                        objAUD.CHARGE_PROVIDER = ds.Tables(0).Rows(i)("CHARGE_PROVIDER")
                        objAUD.TAX_CURR = ds.Tables(0).Rows(i)("TAXCURRENCY_CODE") & ""
                        objAUD.TAX_ROE = ds.Tables(0).Rows(i)("ROT")
                        objAUD.TAX_ROE_BUY = ds.Tables(0).Rows(i)("ROT_BUY")
                        objAUD.TAX = ds.Tables(0).Rows(i)("TAX")
                        objAUD.TAX_PROVIDER = ds.Tables(0).Rows(i)("TAX_PROVIDER")
                        ' VAT has no currency or rate columns of its own and reuses the fare
                        ' currency and ROF rates.
                        objAUD.VAT_CURR = ds.Tables(0).Rows(i)("FARECURRENCY_CODE") & ""
                        objAUD.VAT_ROE = ds.Tables(0).Rows(i)("ROF")
                        objAUD.VAT_ROE_BUY = ds.Tables(0).Rows(i)("ROF_BUY")
                        objAUD.VAT = ds.Tables(0).Rows(i)("VAT")
                        objAUD.VAT_PROVIDER = ds.Tables(0).Rows(i)("VAT_PROVIDER")
                        objAUD.COMM_PCT = ds.Tables(0).Rows(i)("COMM")
                        objAUD.COMM_CUST = ds.Tables(0).Rows(i)("COMM_AMT")
                        objAUD.COMM_PROVIDER = ds.Tables(0).Rows(i)("COMM_AMT_PROVIDER")
                        objAUD.REMARK = ds.Tables(0).Rows(i)("REMARKS") & ""
                        objAUD.PENALTY = ds.Tables(0).Rows(i)("PENALTY")
                        objAUD.PENALTY_PROVIDER = ds.Tables(0).Rows(i)("PENALTY_PROVIDER")
                        objAUD.PENALTY_CURR = ds.Tables(0).Rows(i)("PENALTYCURRENCY_CODE") & ""
                        objAUD.PENALTY_ROE = ds.Tables(0).Rows(i)("ROP")
                        objAUD.PENALTY_ROE_BUY = ds.Tables(0).Rows(i)("ROP_BUY")
                        objAUD.RECEIPT_ID = ReceiptID
                        ' 0 means no tblKT_InvWeek range contains the issue date.
                        objAUD.INV_WEEK_ID = Get_Inv_Week_ID(objAUD.ISS_DATE)
                        objAUD.PROVIDER_CODE = ds.Tables(0).Rows(i)("PROVIDER_CODE") & ""
                        ' The "" prefix lets a NULL User_Sale reach GetEmployCode as an empty
                        ' name, which returns "".
                        objAUD.STAFF_CODE = GetEmployCode("" & ds.Tables(0).Rows(i)("User_Sale"))
                        objAUD.RECEIPT_NBR = ds.Tables(0).Rows(i)("RECEIPTNBR") & ""
                        objAUD.STA_CHK = "0"
                        objAUD.STA_POST = "00"
                        objAUD.STA_PAY = "0"
                        ' Every component is converted with its own rate, and penalty and
                        ' commission are subtracted. Commission uses the fare rate. Fare 100, VAT
                        ' 10 and tax 20 at 25000, no charge or penalty, and commission 5 give 130
                        ' × 25000 − 5 × 25000 = 3125000.
                        objAUD.NET_VND = objAUD.FARE * objAUD.FARE_ROE + objAUD.VAT * objAUD.VAT_ROE + objAUD.TAX * objAUD.TAX_ROE + objAUD.CHARGE * objAUD.CHA_ROE - (objAUD.PENALTY * objAUD.PENALTY_ROE + objAUD.COMM_CUST * objAUD.FARE_ROE)
                        ' Same formula with the provider amounts and the _BUY rates.
                        objAUD.NET_PROVIDER_VND = objAUD.FARE_PROVIDER * objAUD.FARE_ROE_BUY + objAUD.VAT_PROVIDER * objAUD.VAT_ROE_BUY + objAUD.TAX_PROVIDER * objAUD.TAX_ROE_BUY + objAUD.CHARGE_PROVIDER * objAUD.CHA_ROE_BUY - (objAUD.PENALTY_PROVIDER * objAUD.PENALTY_ROE_BUY + objAUD.COMM_PROVIDER * objAUD.FARE_ROE_BUY)
                        ' Only fare, tax and commission use the separate _CUSTOMER columns. VAT,
                        ' charge and penalty are the same figures as in NET_VND.
                        objAUD.NET_CUSTOMER_VND = (CDec(ds.Tables(0).Rows(i)("FARE_CUSTOMER")) * objAUD.FARE_ROE + objAUD.VAT * objAUD.VAT_ROE + CDec(ds.Tables(0).Rows(i)("TAX_CUSTOMER")) * objAUD.TAX_ROE + objAUD.CHARGE * objAUD.CHA_ROE) - (objAUD.PENALTY * objAUD.PENALTY_ROE + CDec(ds.Tables(0).Rows(i)("COMM_AMT_CUSTOMER")) * objAUD.FARE_ROE)

                        ' The record's USER_POST stays empty. The User_Post argument is passed
                        ' only to the receipt header in Update_Status_Post_To01.
                        objAUD.USER_POST = ""
                        objAUD.DATE_POST = Now.Date
                        bolResult = bolResult And objAUD.Update(Nothing, "")
                        objAUD = Nothing
                    Next
                Next
                'Neu insert tblRC_Auditors OK thi update Status_Post
                If bolResult = True Then
                    ' Update_Status_Post_To01 catches its own errors, so a failed status update
                    ' does not change the True returned here.
                    Update_Status_Post_To01(ReceiptID, User_Post)
                End If
                Return bolResult
            Else
                ' No vwReceipts rows means the receipt has nothing to transfer. Existing auditors
                ' rows are left untouched in that case.
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("TransferDataToAccounting: " & ex.Message)
            ' Removes every auditors row for the receipt, including those written earlier in this
            ' call, so a failed transfer leaves none behind. DeleteAuditorsData's own result is
            ' not checked.
            DeleteAuditorsData(ReceiptID)
            Return False
        Finally
            clsDAL = Nothing
            ds = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads the receipt through the clsRC_Receipts constructor, stamps Status_Post "01", the
    ''' posting user and today's date, and saves. The Boolean from Update is not checked, and
    ''' exceptions are only logged, so the caller learns nothing of a failure.
    ''' </summary>
    Public Shared Sub Update_Status_Post_To01(ByVal ReceiptID As Long, ByVal User_Post As String)
        'Duyet vi da duyet hoac ko co net val thi update Status_Post = 01
        Dim objRC As clsRC_Receipts
        Try
            objRC = New clsRC_Receipts(ReceiptID, "tblRC_Receipts")
            objRC.Status_Post = "01"
            objRC.User_Post = User_Post
            objRC.Date_Post = Today.Date
            objRC.Update(Nothing, "")
            objRC = Nothing
        Catch ex As Exception
            clsCommon.uError("Post: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the tblKT_InvWeek row whose FROM_DATE to TO_DATE range contains the date. BETWEEN
    ''' includes both ends, so a date equal to TO_DATE still matches. Both columns are read with
    ''' style 103, day first. No match or an error gives 0.
    ''' </summary>
    Public Shared Function Get_Inv_Week_ID(ByVal IssueDate As Date) As Long
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            strSQL = "SELECT ID FROM tblKT_InvWeek WHERE convert(datetime,'" & IssueDate.ToString("dd/MM/yyyy") & "',103) BETWEEN convert(datetime,FROM_DATE,103) AND convert(datetime,TO_DATE,103)"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return CInt(ds.Tables(0).Rows(0)(0))
            Else
                Return 0
            End If
        Catch ex As Exception
            clsCommon.uError("Get_Inv_Week_ID: " & ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' True only when IsSupervisor equals 1. An unknown user reaches Return Nothing, which as a
    ''' Boolean is False, and any caught error also gives False without being logged.
    ''' </summary>
    Public Shared Function CheckSupervisor(ByVal strUserName As String) As Boolean
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            strSQL = "select IsSupervisor from tblHT_NguoiDung where Ten=N'" & SqlText(strUserName) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                If ds.Tables(0).Rows(0)(0) = 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return False
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    Public Shared Function CheckFFBCodeVisible(ByVal strAgentCode As String) As Boolean
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            ' The FFPCODE parameter of the agent is converted to int by the query. A non-numeric
            ' Para_Value makes the query fail, and the Catch returns False.
            strSQL = "select Convert(int,Para_Value) as Para_Value from tblHT_Parameter where Agent_Code=N'" & SqlText(strAgentCode) & "' AND Para_Code='FFPCODE'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                If ds.Tables(0).Rows(0)(0) = 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the caller-given parameter code for the agent. Only a value of 1 gives True. A missing
    ''' parameter reaches Return Nothing, which is False for a Boolean, and errors are logged and
    ''' give False.
    ''' </summary>
    Public Shared Function CheckInHoaHong(ByVal AgentCode As String, ByVal ParaCode As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSQL As String = "SELECT convert(int,PARA_VALUE) FROM tblHT_Parameter WHERE AGENT_CODE='" & SqlText(AgentCode) & "' AND PARA_CODE='" & SqlText(ParaCode) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                If CInt(ds.Tables(0).Rows(0)(0)) = 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            clsCommon.uError("CheckInHoaHong: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
            ds = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Checks a ticket number in two stages. First it looks for an exact TICKETGROUP in saved
    ''' receipt details, or an exact TKT_NO in auditors, for the same service type. If neither
    ''' matches, it expands this receipt's own vwReceipts rows as TransferDataToAccounting does and
    ''' compares each generated number. That second stage ignores ServiceType.
    ''' </summary>
    Public Shared Function CheckTicketExits(ByVal TicketNoCheck As String, ByVal ServiceType As String, ByVal intReceiptID As Long) As Boolean
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strTicketCheck As String = ""
        Try
            strSQL = "SELECT ID FROM TBLRC_RECEIPTDETAILS WHERE TICKETGROUP='" & SqlText(TicketNoCheck) & "' AND SERVICETYPE='" & SqlText(ServiceType) & "' UNION " & _
                        "SELECT ID FROM TBLRC_AUDITORS WHERE TKT_NO='" & SqlText(TicketNoCheck) & "' AND TKT_TYPE='" & SqlText(ServiceType) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                ds = Nothing
                strSQL = "SELECT * FROM vwReceipts WHERE ReceiptID=" & intReceiptID
                ds = clsDAL.fcnExecQuery(strSQL, "tbl")
                Dim j, i As Integer
                For j = 0 To ds.Tables(0).Rows.Count - 1
                    ' Group "0012345670" with QUANTITY 3 yields 0012345670, 0012345671 and
                    ' 0012345672. Checking "0012345671" returns True even though only the group
                    ' start is stored.
                    For i = 0 To ds.Tables(0).Rows(j)("QUANTITY") - 1
                        If IsNumeric(ds.Tables(0).Rows(j)("TICKETGROUP")) Then
                            ' The width comes from the stored group text, so leading zeros survive
                            ' the numeric increment.
                            strTicketCheck = Fill_To_String(Str(CLng(ds.Tables(0).Rows(j)("TICKETGROUP")) + i).Trim, ds.Tables(0).Rows(j)("TICKETGROUP").ToString.Length, "0")
                        Else
                            strTicketCheck = ds.Tables(0).Rows(j)("TICKETGROUP")
                        End If
                        ' Both sides are trimmed and upper-cased, so " ab123" matches "AB123".
                        If strTicketCheck.Trim.ToUpper = TicketNoCheck.Trim.ToUpper Then
                            Return True
                        End If
                    Next
                Next
                Return False
            End If
        Catch EX As Exception
            ' A query failure returns True, the same as a ticket that exists.
            Return True
        Finally
            clsDAL = Nothing
            ds = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Exact match on ticket number and type in tblRC_Auditors. A query error returns True, which
    ''' callers will treat as an existing ticket.
    ''' </summary>
    Public Shared Function CheckTicketExitsAuditors(ByVal TicketNo As String, ByVal ServiceType As String) As Boolean
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            strSQL = "SELECT ID FROM TBLRC_AUDITORS WHERE TKT_NO='" & SqlText(TicketNo) & "' AND TKT_TYPE='" & SqlText(ServiceType) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch EX As Exception
            Return True
        Finally
            clsDAL = Nothing
            ds = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns "OK" when the ticket may be used, or a sentence naming the receipt, issue date,
    ''' customer and staff of the first auditors row found. The lookup ignores type. A requested
    ''' sale "S" or void "V" is blocked by any existing row. A refund "R" is blocked only by an
    ''' existing V or R row, so a sold ticket gives "OK". Errors return "Network error".
    ''' </summary>
    Public Shared Function CheckTicketNo(ByVal TicketNo As String, ByVal ServiceType As String) As String
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            strSQL = "SELECT * FROM TBLRC_AUDITORS WHERE TKT_NO='" & SqlText(TicketNo) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                If ServiceType = "S" Then
                    ' TKT_TYPE is an Object compared with a string through late binding, and each
                    ' branch differs only in the verb of the message.
                    If ds.Tables(0).Rows(0)("TKT_TYPE") = "S" Then
                        Return "This ticket has been sold in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    ElseIf ds.Tables(0).Rows(0)("TKT_TYPE") = "V" Then
                        Return "This ticket has been voided in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    ElseIf ds.Tables(0).Rows(0)("TKT_TYPE") = "R" Then
                        Return "This ticket has been refunded in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    Else
                        Return "This ticket has been existed in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    End If
                ElseIf ServiceType = "R" Then
                    If ds.Tables(0).Rows(0)("TKT_TYPE") = "V" Then
                        Return "This ticket has been voided in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    ElseIf ds.Tables(0).Rows(0)("TKT_TYPE") = "R" Then
                        Return "This ticket has been refunded in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    Else
                        Return "OK"
                    End If
                ElseIf ServiceType = "V" Then
                    If ds.Tables(0).Rows(0)("TKT_TYPE") = "V" Then
                        Return "This ticket has been voided in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    ElseIf ds.Tables(0).Rows(0)("TKT_TYPE") = "S" Then
                        Return "This ticket has been sold in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    ElseIf ds.Tables(0).Rows(0)("TKT_TYPE") = "R" Then
                        Return "This ticket has been refunded in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    Else
                        Return "This ticket has been existed in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                    End If
                Else
                    Return "This ticket has been existed in receipt [" & ds.Tables(0).Rows(0)("RECEIPT_NBR") & "] at [" & CDate(ds.Tables(0).Rows(0)("ISS_DATE")).ToString("dd/MM/yyyy") & "] for [" & ds.Tables(0).Rows(0)("CUST_CODE") & "] by [" & ds.Tables(0).Rows(0)("STAFF_CODE") & "] !"
                End If
            Else
                Return "OK"
            End If
        Catch EX As Exception
            Return "Network error"
        Finally
            clsDAL = Nothing
            ds = Nothing
        End Try
    End Function
    ''' <summary>
    ''' True when the receipt already has auditors rows. An error also returns True, so callers
    ''' treat an unreadable state as already transferred.
    ''' </summary>
    Public Shared Function CheckReceiptExitsAuditors(ByVal ReceiptID As Integer) As Boolean
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            strSQL = "SELECT ID FROM TBLRC_AUDITORS WHERE RECEIPT_ID=" & ReceiptID
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch EX As Exception
            Return True
        Finally
            clsDAL = Nothing
            ds = Nothing
        End Try
    End Function
    ''' <summary>
    ''' True when a tblHT_NguoiDung row has this name in Ten. Errors return False and are not
    ''' logged.
    ''' </summary>
    Public Shared Function CheckUser(ByVal strUserName As String) As Boolean
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim clsDAL As New clsDAL("SQLSERVER")
        Try
            strSQL = "select * from tblHT_NguoiDung where Ten=N'" & SqlText(strUserName) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            ds = Nothing
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns CDate(Nothing), which is Date.MinValue, for empty, invalid or unparsable input, so
    ''' callers must test for that value. Only the fixed positions are read, and separators are
    ''' never checked.
    ''' </summary>
    Public Shared Function StringToDate(ByVal pstrDateExp As String, ByVal pDateType As E_DATE_TYPE) As Date
        Dim day_temp As Integer
        Dim mon_temp As Integer
        Try
            ' A Nothing argument throws at Trim, and the Catch returns Date.MinValue.
            If pstrDateExp.Trim = "" Then
                StringToDate = CDate(Nothing)
                Exit Function
            End If
            Select Case pDateType
                Case E_DATE_TYPE.DDMMYYYY_T ' dd/mm/yyyy form
                    ' The month from characters 4-5 must lie in 1 to 12 before DaysInMonth is
                    ' called, because DaysInMonth throws for any other month.
                    If (Val(Mid(pstrDateExp, 4, 2)) < 1) Or _
                            (Val(Mid(pstrDateExp, 4, 2)) > 12) Then
                        StringToDate = CDate(Nothing)
                        Exit Function
                    End If
                    day_temp = Date.DaysInMonth(CInt(Val(Right(pstrDateExp, 4))), _
                            CInt(Val(Mid(pstrDateExp, 4, 2))))
                    ' Rejects days past the end of the month: day 31 with month 04 gives
                    ' DaysInMonth 30, and 31 > 30 returns Date.MinValue.
                    If day_temp < Val(Left(pstrDateExp, 2)) Then
                        StringToDate = CDate(Nothing)
                        Exit Function
                    End If
                    StringToDate = DateSerial(CInt(Val(Right(pstrDateExp, 4))), _
                            CInt(Val(Mid(pstrDateExp, 4, 2))), _
                            CInt(Val(Left(pstrDateExp, 2))))


                Case E_DATE_TYPE.DDMMMYYYY_T ' ddmmmyyyy form
                    Dim strMonth As String
                    Dim monthValue As Integer
                    ' Characters 3-5 are upper-cased, so "05mar" and "05MAR" both read month 3. An
                    ' unknown name leaves monthValue 0, DaysInMonth then throws, and the Catch
                    ' returns Date.MinValue.
                    strMonth = UCase(Mid(pstrDateExp, 3, 3)) 'get month
                    Select Case strMonth
                        Case "JAN"
                            monthValue = 1
                        Case "FEB"
                            monthValue = 2
                        Case "MAR"
                            monthValue = 3
                        Case "APR"
                            monthValue = 4
                        Case "MAY"
                            monthValue = 5
                        Case "JUN"
                            monthValue = 6
                        Case "JUL"
                            monthValue = 7
                        Case "AUG"
                            monthValue = 8
                        Case "SEP"
                            monthValue = 9
                        Case "OCT"
                            monthValue = 10
                        Case "NOV"
                            monthValue = 11
                        Case "DEC"
                            monthValue = 12
                        Case Else
                            monthValue = 0
                    End Select
                    'case ddmmm
                    If Len(pstrDateExp) = 5 Then
                        day_temp = Date.DaysInMonth(Now.Year, monthValue)
                        If day_temp < Val(Left(pstrDateExp, 2)) Then
                            StringToDate = CDate(Nothing)
                            Exit Function
                        End If
                        StringToDate = DateSerial(Now.Year, _
                                monthValue, CInt(Val(Left(pstrDateExp, 2))))
                        Exit Function
                    End If
                    'case ddmmmyy
                    If Len(pstrDateExp) = 7 Then
                        day_temp = Date.DaysInMonth(CInt(Val(Left(Now.Year.ToString, 2) & _
                            Right(pstrDateExp, 2))), monthValue)
                        If day_temp < Val(Left(pstrDateExp, 2)) Then
                            StringToDate = CDate(Nothing)
                            Exit Function
                        End If
                        StringToDate = DateSerial(CInt(Val(Now.Year.ToString.Substring(0, 2) & _
                                Right(pstrDateExp, 2))), monthValue, _
                                CInt(Val(Left(pstrDateExp, 2))))
                        'case ddmmmyyyy
                    ElseIf Len(pstrDateExp) = 9 Then
                        day_temp = Date.DaysInMonth(CInt(Val(Right(pstrDateExp, 4))), _
                                monthValue)
                        If day_temp < Val(Left(pstrDateExp, 2)) Then
                            StringToDate = CDate(Nothing)
                            Exit Function
                        End If
                        StringToDate = DateSerial(CInt(Val(Right(pstrDateExp, 4))), _
                                monthValue, CInt(Val(Left(pstrDateExp, 2))))
                    End If
                    Exit Select
            End Select
        Catch ex As Exception
            clsCommon.uError("StringToDate: " & ex.Message)
            StringToDate = CDate(Nothing)
        End Try
    End Function
    ''' <summary>
    ''' Left-pads Text with CharacterFill until it reaches RequireLength: "42", 6, "0" gives
    ''' "000042". Text already at or past the length comes back unchanged. A fill longer than one
    ''' character is added whole each time, so "7", 3, "ab" gives "abab7".
    ''' </summary>
    Public Shared Function Fill_To_String(ByVal Text As String, ByVal RequireLength As Integer, _
                                            ByVal CharacterFill As String) As String
        Dim i As Integer = 0
        Dim length_String As Integer = 0
        Dim temp_String As String = Text
        Try
            ' A Nothing Text throws here, and the Catch returns temp_String, which is also
            ' Nothing.
            length_String = Text.Length
            If RequireLength < length_String Then
                Return temp_String
            End If
            For i = 0 To RequireLength - length_String - 1
                temp_String = CharacterFill & temp_String
            Next
            Return temp_String
        Catch ex As Exception
            Return temp_String
        End Try
    End Function
    Public Shared Function CheckFFPCode_Exists(ByVal AgentCode As String, ByVal FFPCode As String) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            ' True when tblKH_FFPInfo holds a row for this agent and code.
            strSQL = "select * from tblKH_FFPInfo where Agent_Code='" & SqlText(AgentCode) & "' and MaKhachHang=N'" & SqlText(FFPCode) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("CheckAirlineCardNumber_Exists: " & ex.Message)
            Return False
        Finally
            clsDAL = Nothing
        End Try
    End Function
    Public Shared Function GetFFPCustomerName(ByVal AgentCode As String, ByVal FFPCode As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            strSQL = "select TenKhachHang from tblKH_FFPInfo where Agent_Code='" & SqlText(AgentCode) & "' and MaKhachHang = N'" & SqlText(FFPCode) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                ' "NONAME" marks a row that exists but has a NULL TenKhachHang. "" means no row or
                ' an error, so callers can tell an unnamed member from an unknown code.
                Return IIf(IsDBNull(ds.Tables(0).Rows(0)(0)), "NONAME", ds.Tables(0).Rows(0)(0))
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetFFPCustomerName: " & ex.Message)
            Return ""
        Finally
            clsDAL = Nothing
        End Try
    End Function
    Public Shared Function GetFFPCode(ByVal AgentCode As String, ByVal TicketNo As String, ByVal TicketType As String) As String
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            ' Looks up the code saved in tblKH_FFPInfo_Auditors for the agent, ticket and type. A
            ' NULL value, no row and an error all give "".
            strSQL = "select FFPCode from tblKH_FFPInfo_Auditors where AGENT_CODE='" & SqlText(AgentCode) & "' and TKT_NO = N'" & SqlText(TicketNo) & "' AND TKT_TYPE='" & SqlText(TicketType) & "'"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return IIf(IsDBNull(ds.Tables(0).Rows(0)(0)), "", ds.Tables(0).Rows(0)(0))
            Else
                Return ""
            End If
        Catch ex As Exception
            clsCommon.uError("GetFFPCode: " & ex.Message)
            Return ""
        Finally
            clsDAL = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Doubles every apostrophe, so AB'C becomes AB''C and stays one SQL literal inside the quotes
    ''' that callers, in both '...' and N'...' forms, put around it. A Nothing value becomes an
    ''' empty string instead of throwing.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As String) As String
        If Value Is Nothing Then
            Return ""
        End If
        Return Value.Replace("'", "''")
    End Function
End Class
