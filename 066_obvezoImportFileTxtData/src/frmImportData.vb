' Loads a comma-separated ticket text file into a FarPoint Spread grid, fills in customer and
' provider details from the database, and writes the rows to tblRC_Auditors_Provider.
' btnOpenFile_Click checks the header line and copies the file into an ImportFiles folder. It
' keeps only lines whose agent field matches the agent chosen in cboAgent, which
' frmImportData_Load fills from the agent list given to the constructor, and then looks up each
' kept row in tblRC_Auditors. btnImport_Click walks the grid rows, uses GetData to turn each row
' into a record object, and decides per ticket whether to insert, replace or refuse, logging each
' outcome to a LogFiles text file. The grid column layout is shared: btnOpenFile_Click writes
' columns 0 to 35 and GetData reads them by the same indexes, so a file must be opened before
' importing.
Imports obvezo.DAL
Imports System.IO
Public Class frmImportData

    ''' <summary>
    ''' AgentCode is pasted after "CODE in" in frmImportData_Load, so it must be a parenthesized,
    ''' quoted list like the default. The arguments are kept in fields because Load runs after the
    ''' constructor.
    ''' </summary>
    Public Sub New( Optional ByVal UserName As String = "USR01", _
                    Optional ByVal FunctionCode As String = "08.04", _
                    Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    Dim strUserName As String
    ''' <summary>
    ''' Holds the SQL IN list text, parentheses and quotes included, that limits which agents
    ''' cboAgent offers.
    ''' </summary>
    Dim strAgentCode As String
    Dim strFunctionCode As String
    ''' <summary>
    ''' Fills obj from grid row i. The column indexes here must stay in step with the ones
    ''' btnOpenFile_Click writes. A failure inside is reported through uError and gives False.
    ''' </summary>
    Private Function GetData(ByRef obj As clsRC_Auditors_Provider, ByVal i As Integer) As Boolean
        Dim strLINE(3) As String, aaa As String, m_date As String
        Dim d_net As Decimal
        Try
            With obj
                ' ToString on an empty ticket cell throws, which reaches the Catch and makes
                ' GetData return False for the row.
                .TKT_NO = fps_Sheet1.GetValue(i, 0).ToString()
                .TKT_TYPE = fps_Sheet1.GetValue(i, 1)
                ' Columns 2 to 6 are filled only by the database lookup in btnOpenFile_Click; when
                ' it found no match they are empty and come back as Nothing.
                .CUST_CODE = fps_Sheet1.GetValue(i, 2)
                .CUST_NAME = fps_Sheet1.GetValue(i, 3)
                .PROV_CODE = fps_Sheet1.GetValue(i, 4)
                .PROV_NAME = fps_Sheet1.GetValue(i, 5)
                .SALER = fps_Sheet1.GetValue(i, 6)
                .ISS_AGENT3 = fps_Sheet1.GetValue(i, 7)
                m_date = fps_Sheet1.GetValue(i, 8)
                ' The cell holds day/month/year text. An empty or never-set cell compares equal to
                ' "" in VB, so the date falls back to today.
                If m_date <> "" Then
                    strLINE = m_date.Split("/")
                    ' Swapping the first two parts gives the month/day/year order ParseExact
                    ' expects; text without two slashes, or with a part that does not fit the
                    ' format, throws and the row fails.
                    m_date = strLINE(1) & "/" & strLINE(0) & "/" & strLINE(2)
                    .ISS_DATE = Date.ParseExact(m_date, "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                Else
                    .ISS_DATE = Today()
                End If
                m_date = fps_Sheet1.GetValue(i, 9)
                ' Column 9 stays empty when the source line used the shorter layout, so the flight
                ' date then becomes today.
                If m_date <> "" Then
                    strLINE = m_date.Split("/")
                    m_date = strLINE(1) & "/" & strLINE(0) & "/" & strLINE(2)
                    .FLIGHT_DATE = Date.ParseExact(m_date, "MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                Else
                    .FLIGHT_DATE = Today()
                End If
                .ROUTE = fps_Sheet1.GetValue(i, 10)
                .PAX_NAME = fps_Sheet1.GetValue(i, 11)
                .IN_CLASS = fps_Sheet1.GetValue(i, 12)
                .PAX_TYPE = fps_Sheet1.GetValue(i, 13)
                .COUPON = fps_Sheet1.GetValue(i, 14)
                .TOUR_CODE = fps_Sheet1.GetValue(i, 15)
                .FAREBASIS = fps_Sheet1.GetValue(i, 16)
                aaa = fps_Sheet1.GetValue(i, 17)
                ' Every amount column follows this pattern: empty or non-numeric text becomes 0
                ' instead of failing the row, and numeric text goes through VB's implicit
                ' string-to-number conversion.
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .FARE = aaa
                    Else
                        .FARE = 0
                    End If
                Else
                    .FARE = 0
                End If
                .FARE_CURR = fps_Sheet1.GetValue(i, 18)
                aaa = fps_Sheet1.GetValue(i, 19)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .FARE_BSR = aaa
                    Else
                        .FARE_BSR = 0
                    End If
                Else
                    .FARE_BSR = 0
                End If
                aaa = fps_Sheet1.GetValue(i, 20)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .COMM_AMT = aaa
                    Else
                        .COMM_AMT = 0
                    End If
                Else
                    .COMM_AMT = 0
                End If
                ' Column 21 is never read from the file; it holds COMM_CUST from the
                ' tblRC_Auditors lookup, or stays empty and becomes 0.
                aaa = fps_Sheet1.GetValue(i, 21)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .COMM_CUST = aaa
                    Else
                        .COMM_CUST = 0
                    End If
                Else
                    .COMM_CUST = 0
                End If
                aaa = fps_Sheet1.GetValue(i, 22)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .VAT = aaa
                    Else
                        .VAT = 0
                    End If
                Else
                    .VAT = 0
                End If
                .VAT_CURR = fps_Sheet1.GetValue(i, 23)
                aaa = fps_Sheet1.GetValue(i, 24)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .VAT_BSR = aaa
                    Else
                        .VAT_BSR = 0
                    End If
                Else
                    .VAT_BSR = 0
                End If
                aaa = fps_Sheet1.GetValue(i, 25)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .TAX = aaa
                    Else
                        .TAX = 0
                    End If
                Else
                    .TAX = 0
                End If
                .TAX_CURR = fps_Sheet1.GetValue(i, 26)
                aaa = fps_Sheet1.GetValue(i, 27)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .TAX_BSR = aaa
                    Else
                        .TAX_BSR = 0
                    End If
                Else
                    .TAX_BSR = 0
                End If
                aaa = fps_Sheet1.GetValue(i, 28)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .CHARGE = aaa
                    Else
                        .CHARGE = 0
                    End If
                Else
                    .CHARGE = 0
                End If
                .CHA_CURR = fps_Sheet1.GetValue(i, 29)
                aaa = fps_Sheet1.GetValue(i, 30)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .CHARGE_BSR = aaa
                    Else
                        .CHARGE_BSR = 0
                    End If
                Else
                    .CHARGE_BSR = 0
                End If
                aaa = fps_Sheet1.GetValue(i, 31)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .PENALTY = aaa
                    Else
                        .PENALTY = 0
                    End If
                Else
                    .PENALTY = 0
                End If
                .PENALTY_CURR = fps_Sheet1.GetValue(i, 32)
                aaa = fps_Sheet1.GetValue(i, 33)
                If aaa <> "" Then
                    If IsNumeric(aaa) Then
                        .PENALTY_BSR = aaa
                    Else
                        .PENALTY_BSR = 0
                    End If
                Else
                    .PENALTY_BSR = 0
                End If
                ' Net local amount: fare, tax, charge and VAT each times its own rate, minus
                ' penalty times its rate, minus customer commission times the fare rate. COMM_AMT
                ' is not included. Example: FARE 100 at rate 2, TAX 10 at 2, VAT 5 at 2, CHARGE
                ' and PENALTY 0, COMM_CUST 3 gives 200 + 20 + 10 - 6 = 224.
                d_net = 0
                d_net = d_net + .FARE * .FARE_BSR
                d_net = d_net + .TAX * .TAX_BSR
                d_net = d_net + .CHARGE * .CHARGE_BSR
                d_net = d_net + .VAT * .VAT_BSR
                d_net = d_net - .PENALTY * .PENALTY_BSR
                d_net = d_net - .COMM_CUST * .FARE_BSR
                .NET_VND = d_net
                .ISS_AGENT8 = fps_Sheet1.GetValue(i, 34)
                ' REMARK is read with GetText, the cell's displayed text, where the other columns
                ' use GetValue.
                .REMARK = fps_Sheet1.GetText(i, 35)
                ' Names tblRC_Auditors_Provider on the record, the same table btnImport_Click
                ' queries and deletes from.
                .sTenBang = "tblRC_Auditors_Provider"
            End With
            Return True
        Catch ex As Exception
            ' After uError the function ends without a Return, so VB returns False and
            ' btnImport_Click counts the row as failed.
            uError("GetData " & ex.Message)
        End Try
    End Function

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim ds As New System.Data.DataSet
        Dim i, id As Integer
        Dim flinfTo As System.IO.FileInfo
        Dim flinfFrom As System.IO.FileInfo
        Dim dirinfFrom As System.IO.DirectoryInfo
        Dim ex As StreamReader
        Try
            ' strLine is replaced by each Split result, so its Length is the field count of the
            ' current line.
            Dim strTMP, strSQL As String, strLine(30) As String
            With Me.OpenFileDialog1
                .InitialDirectory = "C:\"
                .Filter = "Text file|*.txt|All file|*.*"
            End With
            ' Cancelling leaves the grid as it was.
            If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Try
                ' The grid is emptied before the file is opened, so any failure after this leaves
                ' an empty grid and btnImport_Click refuses to run.
                fps.DataSource = Nothing
                fps_Sheet1.RowCount = 0
                ex = File.OpenText(Me.OpenFileDialog1.FileName)
                strTMP = ex.ReadLine() 'Đếm xem file nguồn có bao nhiêu cột để so sánh với CSDL
                Dim m As Integer
                m = 0
                For i = 0 To strTMP.Length - 1
                    If strTMP.Chars(i) = "," Then
                        m = m + 1
                    End If
                Next
                ' 28 commas means 29 fields. Only the header line is checked; data lines may have
                ' a different field count. Exit Sub here still runs the outer Finally, which
                ' closes the reader.
                If m <> 28 Then
                    uMsgboxInfo(" Incorrect file! Please check patch file again! ")
                    Exit Sub
                End If
            Catch ex1 As Exception
                ' Any failure while opening or reading the header, such as an empty file where
                ' ReadLine gives Nothing, shows the same message.
                uMsgboxInfo("Incorrect file! Please check patch file again!")
                Exit Sub
            End Try

            Dim strFile As String
            Me.txtFilePatch.Text = Me.OpenFileDialog1.FileName
            ' The copy goes into ImportFiles under the application folder with the source base
            ' name and a .txt extension, so C:\data\tickets.csv becomes ImportFiles\tickets.txt.
            strFile = System.AppDomain.CurrentDomain.BaseDirectory
            strFile = strFile & "ImportFiles\"
            'Đoạn kiểm tra thư mục chứa file xử lý có tồn tại hay không.Nếu không tồn tại thì tạo thư mục.
            dirinfFrom = New System.IO.DirectoryInfo(strFile)
            If Not dirinfFrom.Exists Then
                dirinfFrom.Create()
            End If
            'Đoạn đảm bảo happy case, không copy file có cùng tên vào thư mục ImportFiles
            flinfTo = New System.IO.FileInfo(strFile)
            If flinfTo.Exists Then
                Exit Sub
            Else
                flinfFrom = New System.IO.FileInfo(Me.OpenFileDialog1.FileName)
                'Đường dẫn đến file mới
                strFile = strFile & Mid(flinfFrom.Name, 1, Len(flinfFrom.Name) - Len(flinfFrom.Extension)) & ".txt"
                'Nếu file cần xử lý đang tồn tại trong thư mục ImportFiles
                If strFile <> Me.OpenFileDialog1.FileName Then
                    flinfTo = New System.IO.FileInfo(strFile)
                    If flinfTo.Exists Then
                        If uQuestionYesNo("File already exist! Do you want to replace it? ") = MsgBoxResult.Yes Then
                            flinfFrom.CopyTo(strFile, True)
                        Else
                            ' Declining the replace stops before any data line is read, leaving
                            ' the grid empty; Finally still closes the reader.
                            Exit Sub
                        End If
                    Else
                        flinfFrom.CopyTo(strFile, True)
                    End If
                End If
            End If
            ' The reader is still just after the header, so this loop starts with the first data
            ' line.
            strTMP = ex.ReadLine()
            While Not strTMP Is Nothing
                strLine = strTMP.Split(CType(",", Char))
                ' Only lines whose third field equals the selected agent code are added; the rest
                ' are skipped without notice, and if none match the message below is shown.
                If strLine(2) = cboAgent.SelectedValue Then
                    fps_Sheet1.RowCount = fps_Sheet1.RowCount + 1
                    For id = 0 To 1
                        fps_Sheet1.SetValue(fps_Sheet1.RowCount - 1, id, strLine(id))
                    Next
                    ' A 29-field line fills grid 7..20 from fields 2..15 and grid 22..34 from
                    ' fields 16..28. Any other count is read as a line without the flight date
                    ' field: grid 7-8 from fields 2-3, 10..20 from 4..14, 22..34 from 15..27,
                    ' leaving column 9 empty. A line with fewer than 28 fields runs past the array
                    ' and the outer Catch reports an incorrect file. Columns 2 to 6, 21 and 35 are
                    ' left for the lookup below.
                    If strLine.Length = 29 Then
                        For id = 7 To 20
                            fps_Sheet1.SetValue(fps_Sheet1.RowCount - 1, id, strLine(id - 5))
                        Next
                        For id = 22 To 34
                            fps_Sheet1.SetValue(fps_Sheet1.RowCount - 1, id, strLine(id - 6))
                        Next
                    Else
                        For id = 7 To 8
                            fps_Sheet1.SetValue(fps_Sheet1.RowCount - 1, id, strLine(id - 5))
                        Next
                        For id = 10 To 20
                            fps_Sheet1.SetValue(fps_Sheet1.RowCount - 1, id, strLine(id - 6))
                        Next
                        For id = 22 To 34
                            fps_Sheet1.SetValue(fps_Sheet1.RowCount - 1, id, strLine(id - 7))
                        Next
                    End If
                End If
                strTMP = ex.ReadLine()
            End While
            If fps_Sheet1.RowCount = 0 Then
                uMsgboxInfo("Incorrect file! You've imported an empty file or incorrect AgentCode in your file! ")
            End If
            fps.Refresh()

            ' Each grid row is looked up in tblRC_Auditors by agent code, ticket number and ticket
            ' type. The two inner joins to tblKH_KhachHang give customer and provider names, so if
            ' either code has no match no row comes back and those columns stay empty. Only the
            ' first result row is used.
            For i = 0 To fps_Sheet1.RowCount - 1
                strSQL = "select A.Cust_code," & _
                    "B.TenKhachHang," & _
                    "A.Provider_Code," & _
                    "C.TenKhachHang as ProviderName," & _
                    "A.staff_Code,A.COMM_CUST ,A.REMARK  from tblRC_Auditors A,tblKH_KhachHang B,tblKH_KhachHang C " & _
                    " where A.agent_code =N'" & SqlText(fps_Sheet1.GetValue(i, 7)) & _
                    "' and A.tkt_no =N'" & SqlText(fps_Sheet1.GetValue(i, 0)) & _
                    "' and A.tkt_type =N'" & SqlText(fps_Sheet1.GetValue(i, 1)) & _
                    "' and A.Cust_Code = B.MakhachHang " & _
                    " and A.Provider_Code = C.MakhachHang "
                ds = objDAL.fcnExecQuery(strSQL, "tbl")
                If ds.Tables(0).Rows.Count > 0 Then
                    fps_Sheet1.SetValue(i, 2, ds.Tables(0).Rows(0).Item(0))
                    fps_Sheet1.SetValue(i, 3, ds.Tables(0).Rows(0).Item(1))
                    fps_Sheet1.SetValue(i, 4, ds.Tables(0).Rows(0).Item(2))
                    fps_Sheet1.SetValue(i, 5, ds.Tables(0).Rows(0).Item(3))
                    fps_Sheet1.SetValue(i, 6, ds.Tables(0).Rows(0).Item(4))
                    fps_Sheet1.SetValue(i, 21, ds.Tables(0).Rows(0).Item(5))
                    fps_Sheet1.SetValue(i, 35, ds.Tables(0).Rows(0).Item(6))
                    ' Moves the active cell to the row just filled and scrolls to it, so the user
                    ' sees the lookup progress.
                    fps_Sheet1.SetActiveCell(i, 0)
                    fps_Sheet1.AddSelection(i, 1, 1, 1)
                    fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Bottom, FarPoint.Win.Spread.HorizontalPosition.Left)
                    fps.Refresh()
                End If
            Next
            Cursor.Current = Cursors.Default
        Catch ex1 As Exception
            uMsgboxInfo(" Incorrect file! Please check patch file again! ")
        Finally
            ' Runs on every path, including the Exit Sub ones, so the source file is always
            ' released.
            If Not ex Is Nothing Then ex.Close()
            objDAL = Nothing
            ds = Nothing
            flinfTo = Nothing
            flinfFrom = Nothing
            dirinfFrom = Nothing
        End Try
    End Sub

    Private Sub frmImportData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' CODE becomes each item's value and NAME its text; that value is what
            ' btnOpenFile_Click compares with field 2 of each line.
            subLoadComboData(cboAgent, "CODE", "NAME", "tblRC_Agents", "CODE in " & strAgentCode)
        Catch ex As Exception
            uError("frmImportData_Load " & ex.Message)
        End Try
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim objRecord As clsRC_Auditors_Provider
        Dim objDAL As clsDAL
        Dim dsTmpIsrecord As System.Data.DataSet
        Dim dsIsrecord As System.Data.DataSet
        Dim dem, iFailed_rECORD, iSUCCESS_RECORD As Integer
        Dim sFile, stSQL As String
        Dim flinfTo As System.IO.FileInfo
        Dim dirinfFrom As System.IO.DirectoryInfo
        Dim fsFile As StreamWriter
        Try
            ' The grid must have been filled by btnOpenFile_Click; OpenFileDialog1.FileName still
            ' holds that file and names the log below.
            If fps_Sheet1.RowCount = 0 Then
                uMsgboxInfo("Data not found! Are you sure that you have opened file? ")
                Exit Sub
            End If
            'Tạo thư mục chứa file Log
            sFile = System.AppDomain.CurrentDomain.BaseDirectory
            sFile = sFile & "LogFiles\"
            dirinfFrom = New System.IO.DirectoryInfo(sFile)
            If Not dirinfFrom.Exists Then
                dirinfFrom.Create()
            End If
            flinfTo = New System.IO.FileInfo(Me.OpenFileDialog1.FileName)
            ' The log takes the opened file's base name, so tickets.csv logs to
            ' LogFiles\tickets.txt; any earlier log of that name is removed first.
            sFile = sFile & Mid(flinfTo.Name, 1, Len(flinfTo.Name) - Len(flinfTo.Extension)) & ".txt"
            'Xóa file cũ
            flinfTo = New System.IO.FileInfo(sFile)
            flinfTo.Delete()

            fsFile = New StreamWriter(sFile)
            Cursor.Current = Cursors.WaitCursor

            iSUCCESS_RECORD = 0
            iFailed_rECORD = 0
            For dem = 0 To fps_Sheet1.RowCount - 1
                dsTmpIsrecord = New DataSet
                dsIsrecord = New DataSet
                objDAL = New clsDAL("SQLSERVER")
                stSQL = ""
                ' Two lookups by ticket number and type: unchecked rows (STA_CHECK = 0) and
                ' checked rows (STA_CHECK = 1). Only unchecked found means replace, any checked
                ' found means refuse, neither found means insert. Rows with other STA_CHECK values
                ' do not block an insert.
                stSQL = "SELECT ID FROM tblRC_Auditors_Provider " & _
                         "Where TKT_NO =N'" & SqlText(fps_Sheet1.GetValue(dem, 0)) & _
                         "' and TKT_TYPE =N'" & SqlText(fps_Sheet1.GetValue(dem, 1)) & _
                         "' And STA_CHECK = 0 "
                dsTmpIsrecord = objDAL.fcnExecQuery(stSQL, "tbl")
                stSQL = ""
                stSQL = "SELECT ID FROM tblRC_Auditors_Provider " & _
                         "Where TKT_NO =N'" & SqlText(fps_Sheet1.GetValue(dem, 0)) & _
                         "' and TKT_TYPE =N'" & SqlText(fps_Sheet1.GetValue(dem, 1)) & _
                         "' And STA_CHECK = 1 "
                dsIsrecord = objDAL.fcnExecQuery(stSQL, "tbl")
                'Nếu đã tồn tại ticket mới và chưa check thì update, Log vào file
                If dsTmpIsrecord.Tables(0).Rows.Count > 0 AndAlso dsIsrecord.Tables(0).Rows.Count = 0 Then
                    fsFile.Write("Line " & (dem + 1).ToString & " : Double TKT_NO " & _
                        fps_Sheet1.GetValue(dem, 0) & "! Delete old row and update new row ")
                    'Responding UC-3
                    stSQL = "DELETE FROM tblRC_Auditors_Provider " & _
                            "where TKT_NO =N'" & SqlText(fps_Sheet1.GetValue(dem, 0)) & "' and TKT_TYPE =N'" & SqlText(fps_Sheet1.GetValue(dem, 1)) & "'"
                    ' The DELETE has no STA_CHECK filter, but it only runs when no row with this
                    ' ticket number and type is checked. It runs before GetData and Update, and
                    ' nothing here restores those rows if Update then fails.
                    objDAL.fcnExecNonQuery(stSQL)

                    objRecord = New clsRC_Auditors_Provider
                    ' AndAlso skips Update when GetData fails, and either way the row lands in
                    ' exactly one counter.
                    If GetData(objRecord, dem) AndAlso objRecord.Update(Nothing, "") Then
                        iSUCCESS_RECORD = iSUCCESS_RECORD + 1
                        fsFile.Write(". Update successfully!")
                    Else
                        iFailed_rECORD = iFailed_rECORD + 1
                        fsFile.Write(". Data error : Updatting ")
                    End If
                ElseIf dsIsrecord.Tables(0).Rows.Count > 0 Then
                    ' A checked row blocks the import even when unchecked rows also exist, because
                    ' the first branch requires no checked rows.
                    fsFile.Write("Line " & (dem + 1).ToString & ": TKT_NO " & fps_Sheet1.GetValue(dem, 0) & "! Can't import because this ticket was edited. Update failed")
                    iFailed_rECORD = iFailed_rECORD + 1
                Else
                    objRecord = New clsRC_Auditors_Provider
                    If GetData(objRecord, dem) AndAlso objRecord.Update(Nothing, "") Then
                        iSUCCESS_RECORD = iSUCCESS_RECORD + 1
                        fsFile.Write("Line" & (dem + 1).ToString & " TKT_NO " & fps_Sheet1.GetValue(dem, 0) & ": Update successfully!")
                    Else
                        iFailed_rECORD = iFailed_rECORD + 1
                        fsFile.Write("Line " & (dem + 1).ToString & ": TKT_NO " & fps_Sheet1.GetValue(dem, 0) & "! Data error : Updatting ")
                    End If
                End If
                ' Ends the row's entry, so the log holds one line per grid row, numbered from 1
                ' through dem + 1.
                fsFile.WriteLine()
            Next
            fsFile.WriteLine("__________________________________________________ ")
            ' Success and failed counts add up to this total, since each row increments exactly
            ' one of them.
            fsFile.WriteLine("Total record : " & fps_Sheet1.RowCount.ToString)
            fsFile.WriteLine("Success record " & iSUCCESS_RECORD.ToString)
            fsFile.WriteLine("Failed record " & iFailed_rECORD.ToString)
            fsFile.Flush()
            fsFile.Close()
            uMsgboxInfo(" Total record :" & fps_Sheet1.RowCount.ToString & "        Success record : " & iSUCCESS_RECORD.ToString & _
                        "         Failed Record : " & iFailed_rECORD.ToString)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' An exception stops the loop; rows already deleted or written before it stay in the
            ' database.
            uError("btnImport_Click " & ex.Message)
        Finally
            fsFile = Nothing
            dsTmpIsrecord = Nothing
            objDAL = Nothing
            objRecord = Nothing
            flinfTo = Nothing
            dirinfFrom = Nothing
        End Try
    End Sub

    Private Function SqlText(ByVal value As Object) As String
        ' Appending "" turns Nothing into an empty string, and doubling single quotes lets the
        ' value sit inside an N'...' literal, so ab'c becomes ab''c.
        Return Replace(CStr(value & ""), "'", "''")
    End Function
End Class
