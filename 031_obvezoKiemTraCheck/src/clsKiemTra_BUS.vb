Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Public Class clsKiemTra_BUS
    ''' <summary>
    ''' Rows where STA_CHK is '0' get 0 and every other value gets 1; for STA_POST only '00' gives
    ''' 0. Payments are grouped per ADT_ID, summing PAY_VND and taking the highest STA_PAY; a group
    ''' is kept only if its GLHEADER_ID matches a TBLKT_HEADERS row.
    ''' </summary>
    Public Shared Function LoadData(ByVal strDieuKien As String, ByVal strAgentCode As String) As DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Dim sSQL As String = "SELECT C.AGENT_CODE, C.TKT_NO,C.TKT_TYPE,C.ISS_DATE," _
            & "C.PAX_NAME,C.RECEIPT_NBR,C.TENKHACHHANG,C.STAFF_CODE, C.STA_CHK, C.STA_POST," _
            & " C.NET_VND, ISNULL(D.STA_PAY,0) AS STA_PAY, ISNULL(D.PAY_VND,0) AS PAY_VND," _
            & " D.NGUOITT, D.SOCT" _
            & " FROM" _
            & " (SELECT A.ID, A.AGENT_CODE, A.TKT_NO,A.TKT_TYPE,A.ISS_DATE," _
            & "A.PAX_NAME,A.RECEIPT_NBR,A.CUST_CODE, B.CUSTOMNAME AS TENKHACHHANG," _
            & "A.STAFF_CODE, " _
            & "CASE A.STA_CHK WHEN '0' THEN 0 ELSE 1 END AS STA_CHK," _
            & "CASE A.STA_POST WHEN '00' THEN 0 ELSE 1 END AS STA_POST," _
            & "A.NET_VND" _
            & " FROM TBLRC_AUDITORS A , TBLRC_RECEIPTS B" _
            & " WHERE A.AGENT_CODE=B.AGENTCODE AND A.RECEIPT_ID=B.ID" _
            & " ) C" _
            & " Left Join" _
            & " (SELECT E.ADT_ID, E.TICKET_NO, E.PAY_VND, E.STA_PAY, E.NGUOITT, F.SOCT" _
            & " FROM (SELECT ADT_ID, MAX(TICKET_NO)" _
            & " AS TICKET_NO, SUM(PAY_VND) AS PAY_VND, MAX(CONVERT(INT,ISNULL(STA_PAY,'0')))" _
            & "  AS STA_PAY, MAX(CREATED_USER) AS NGUOITT, MAX(GLHEADER_ID) AS GLHEADER_ID" _
            & " FROM TBLRC_PAYMENTS" _
            & " GROUP BY ADT_ID ) E, TBLKT_HEADERS F" _
            & " WHERE E.GLHEADER_ID=F.ID ) D" _
            & " ON C.ID=D.ADT_ID "

            ' 1=1 lets the caller's condition always be joined with AND; it goes in unchanged and
            ' may name only columns of the outer C and D aliases.
            sSQL &= " WHERE 1=1 "
            If strDieuKien.Trim() <> "" Then
                sSQL &= "AND " & strDieuKien
            End If
            sSQL &= " order by ISS_DATE,tkt_no"
            ' The left join keeps audit rows with no payments, whose STA_PAY and PAY_VND come back
            ' as 0 through ISNULL.
            Return objDAL.fcnExecQuery(sSQL, "tbl")
        Catch ex As Exception
            ' No value is returned after the message, so the caller gets Nothing and must check
            ' for it.
            clsCommon.uMsgboxInfo("clsKiemTra_BUS.LoadData:: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Function
    Public Shared Function CheckKhoaSo(ByVal Nam As Integer, ByVal Thang As Integer, ByVal AgentCode As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim strSQL As String = "SELECT KhoaSo FROM TBLKT_InvMonth WHERE AgentCode='" & Replace(AgentCode, "'", "''") & "' AND  Nam=" & Nam & " AND ThangCT=" & Thang
            ds = objDAL.fcnExecQuery(strSQL, "tbl")
            ' With no row for that month the function returns False, the Boolean default.
            If ds.Tables(0).Rows.Count > 0 Then
                ' Option Strict Off lets the Object cell be compared with 1 at run time.
                If ds.Tables(0).Rows(0)(0) = 1 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("CheckKhoaSo: " & ex.Message)
            ' On error the month is reported as closed.
            Return True
        Finally
            objDAL = Nothing
            ds = Nothing
        End Try
    End Function
End Class
