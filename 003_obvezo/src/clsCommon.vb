Imports Microsoft.Win32
Imports System.Windows.Forms

''' <summary>
''' Gathers shared helpers for a Windows Forms front end: date and string conversion, quoting text
''' for SQL literals, filling ComboBox controls from a table, selecting combo entries by value,
''' HKEY_LOCAL_MACHINE registry access, captioned message boxes, exchange-rate and sequence-number
''' lookups, and spelling numbers out in Vietnamese words. Each database helper creates its own
''' clsDAL for "SQLSERVER", runs one SQL string through fcnExecQuery and reads the first table of
''' the returned DataSet. Their errors go to uError, so callers get a fallback value (0, an empty
''' string or a partly empty array) instead of an exception. Text values placed inside quoted
''' literals pass through sFilterSQL first, while column names, table names and WHERE text are
''' concatenated as given. The only shared state is the date format used by fcnDate2Str.
''' </summary>
Public Class clsCommon
    'Biến public

    'Const cho title của app
    Public Const C_TITLE As String = "Airlines Business Computing System"

    Public Const C_REG_ROOT_PATH As String = "SOFTWARE\\MICROSOFT\\Windows NT\\CurrentVersion"
    Public Const C_SUB_KEY As String = "ABCsys"
    Public Const C_KEY_NAME As String = "AGENT_CODE"
    ''' <summary>
    ''' Spells out C_REG_ROOT_PATH followed by C_SUB_KEY as one literal, so a change to either
    ''' constant must be repeated here.
    ''' </summary>
    Public Const C_REG_PATH_READKEY As String = "SOFTWARE\\MICROSOFT\\Windows NT\\CurrentVersion\\ABCsys"

    Public Const C_COPYRIGHT As String = "© Copyright 2007-2008 Contoso Software Ltd, All rights reserved. Tel +84 4 5550100"

    ''' <summary>
    ''' Shared, so one format string serves every caller of fcnDate2Str until sTypeDate replaces it.
    ''' </summary>
    Private Shared m_sTypeDate As String = "dd/MM/yyyy"

    ''' <summary>
    ''' Although declared on the instance, the setter writes the shared field, so setting it on any
    ''' clsCommon object changes the format for all later fcnDate2Str calls.
    ''' </summary>
    Public WriteOnly Property sTypeDate() As String
        Set(ByVal tmp As String)
            m_sTypeDate = tmp
        End Set
    End Property

    Public Shared Function fcnDate2Str(ByVal tmp As Object) As String

        Try
            ' The converted Date is boxed back into the Object parameter, so .Date on the next
            ' line is resolved late-bound; a value that cannot convert to Date throws here and is
            ' rethrown.
            tmp = CType(tmp, Date)
            Return Format(tmp.Date, m_sTypeDate).ToString()

        Catch ex As Exception
            Throw ex
        End Try

    End Function


    Private Function fcnStr2Date(ByVal sInput As String) As Date

        Try
            ' Input:ddmmyyyy
            Dim dtmp As Date
            ' Reads the input by fixed positions, year from characters 5-8, month from 3-4, day
            ' from 1-2: "25122007" gives DateSerial(2007, 12, 25). DateSerial rolls out-of-range
            ' parts over, so "01132007" yields a date in January 2008 rather than failing.
            dtmp = DateSerial(CType(Mid(sInput, 5, 4), Integer), CType(Mid(sInput, 3, 2), Integer), CType(Mid(sInput, 1, 2), Integer))
            Return dtmp

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    'Xử lý xâu truyền vào trong hàm build câu select
    Public Shared Function sFilterSQL(ByVal s As String) As String

        Try
            ' Doubling each single quote lets the text sit inside a '...' SQL literal, e.g. O'Hara
            ' becomes O''Hara; a Nothing argument throws and is rethrown.
            Return s.Replace("'", "''")

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    'Kiểm tra file có tồn tại ko
    Public Shared Function fcnCheckFile(ByVal sFileName As String) As Boolean

        Try
            Return IO.File.Exists(sFileName)

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    'Phần đổ dữ liệu ra comboBox
    Public Shared Sub subLoadComboData(ByVal objCom As ComboBox, ByVal ValueMember_Field As String, ByVal DisplayMember_Field As String, ByVal TableName As String, Optional ByVal strDieuKien As String = "")
        Dim objDAL As New clsDAL("SQLSERVER")   'tạo đối tượng truy xuất DB
        Dim sSQL As String
        Dim dsData As New DataSet
        Try
            ' With fields "ID", "NAME", table "T" and condition "ACTIVE=1" the result is SELECT
            ' ID,NAME FROM T WHERE ACTIVE=1 ORDER BY NAME; the condition is raw SQL text and is
            ' skipped when blank or whitespace.
            sSQL = "SELECT " & ValueMember_Field & "," & DisplayMember_Field & " FROM " & TableName
            If Trim(strDieuKien) <> "" Then
                sSQL = sSQL + " WHERE " + strDieuKien
            End If
            sSQL = sSQL & " ORDER BY " & DisplayMember_Field
            dsData = objDAL.fcnExecQuery(sSQL, "tbl")

            objCom.DataSource = dsData.Tables(0)
            objCom.ValueMember = ValueMember_Field
            objCom.DisplayMember = DisplayMember_Field
        Catch ex As Exception
            ' Any query or binding error is only shown to the user, leaving the combo as it was.
            uError("subLoadComboData: " & ex.Message)
        Finally
            objDAL = Nothing
            dsData = Nothing
        End Try
    End Sub

    'Hien thi them muc ".Tat ca"
    Public Shared Sub subLoadComboData_IncludeAll_String(ByVal objCom As ComboBox, ByVal ValueMember_Field As String, ByVal DisplayMember_Field As String, ByVal TableName As String, Optional ByVal strDieuKien As String = "")
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim sSQL As String
        Dim dsData As New DataSet
        Try
            ' The first SELECT yields the '.Tất cả' row once per table row and UNION removes the
            ' duplicates, leaving one such row; the WHERE text applies only to the second SELECT,
            ' and an empty table gives no '.Tất cả' row at all. The value here is the text '0',
            ' for tables whose key column is text.
            sSQL = "SELECT '0' as '" & ValueMember_Field & "', N'.Tất cả' as '" & DisplayMember_Field & "' FROM " & TableName & " UNION "
            sSQL = sSQL & "SELECT " & ValueMember_Field & "," & DisplayMember_Field & " FROM " & TableName
            If Trim(strDieuKien) <> "" Then
                sSQL = sSQL + " WHERE " + strDieuKien
            End If
            sSQL = sSQL & " ORDER BY " & DisplayMember_Field
            dsData = objDAL.fcnExecQuery(sSQL, "tbl")
            objCom.DataSource = dsData.Tables(0)
            objCom.ValueMember = ValueMember_Field
            objCom.DisplayMember = DisplayMember_Field
        Catch ex As Exception
            uError("subLoadComboData_IncludeAll_String: " & ex.Message)
        Finally
            objDAL = Nothing
            dsData = Nothing
        End Try
    End Sub
    '--------------------------------------

    'Hien thi them muc ".Tat ca"
    Public Shared Sub subLoadComboData_IncludeAll(ByVal objCom As ComboBox, ByVal ValueMember_Field As String, ByVal DisplayMember_Field As String, ByVal TableName As String, Optional ByVal strDieuKien As String = "")
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim sSQL As String
        Dim dsData As New DataSet
        Try
            ' Same query as the string variant except the '.Tất cả' row carries the number 0, for
            ' tables whose value column is numeric, so both halves of the UNION have compatible
            ' types.
            sSQL = "SELECT 0 as '" & ValueMember_Field & "', N'.Tất cả' as '" & DisplayMember_Field & "' FROM " & TableName & " UNION "
            sSQL = sSQL & "SELECT " & ValueMember_Field & "," & DisplayMember_Field & " FROM " & TableName
            If Trim(strDieuKien) <> "" Then
                sSQL = sSQL + " WHERE " + strDieuKien
            End If
            sSQL = sSQL & " ORDER BY " & DisplayMember_Field
            dsData = objDAL.fcnExecQuery(sSQL, "tbl")
            objCom.DataSource = dsData.Tables(0)
            objCom.ValueMember = ValueMember_Field
            objCom.DisplayMember = DisplayMember_Field
        Catch ex As Exception
            uError("subLoadComboData_IncludeAll: " & ex.Message)
        Finally
            objDAL = Nothing
            dsData = Nothing
        End Try
    End Sub
    '--------------------------------------
    'Combo nguon
    Public Shared Function fcnComboIndex(ByVal objCom As ComboBox, ByVal SelectedValue As Integer) As Integer
        Dim index As Integer
        Try
            ' With no items the function skips everything and returns the Integer default 0
            ' without touching the selection; an exception likewise shows uError and returns 0.
            If objCom.Items.Count > 0 Then
                For index = 0 To objCom.Items.Count - 1
                    ' Matching works by selecting each item in turn and reading SelectedValue, so
                    ' selection-change handlers run once per item visited; on a match the combo is
                    ' left on that item.
                    objCom.SelectedIndex = index
                    If objCom.SelectedValue = SelectedValue Then
                        Exit For
                    End If
                Next
                ' If no item matched, the For loop finishes with index one past the last item,
                ' equal to Count, which is how the no-match case is told apart; the selection is
                ' then cleared.
                If index = objCom.Items.Count Then
                    objCom.SelectedIndex = -1
                    Return -1
                End If
                Return index
            End If
        Catch ex As Exception
            uError("fcnComboIndex: " & ex.Message)
        End Try
    End Function

    Public Shared Function fcnComboIndex(ByVal objCom As ComboBox, ByVal SelectedValue As String) As Integer
        Dim index As Integer
        Try
            If objCom.Items.Count > 0 Then
                For index = 0 To objCom.Items.Count - 1
                    objCom.SelectedIndex = index
                    ' Same search as the Integer overload, comparing SelectedValue to a string
                    ' instead.
                    If objCom.SelectedValue = SelectedValue Then
                        Exit For
                    End If
                Next
                If index = objCom.Items.Count Then
                    objCom.SelectedIndex = -1
                    Return -1
                End If
                Return index
            End If
        Catch ex As Exception
            uError("fcnComboIndex: " & ex.Message)
        End Try
    End Function

    'Ghi key trong registry
    Public Function RegisterCreateSubKey(ByVal sPath As String, ByVal subKey As String) As Boolean
        Try
            Dim regKey As RegistryKey
            ' Opens sPath under HKEY_LOCAL_MACHINE for writing; CreateSubKey opens the sub key if
            ' it already exists. Any failure, including a missing sPath, is rethrown as a plain
            ' Exception carrying only the message.
            regKey = Registry.LocalMachine.OpenSubKey(sPath, True)
            regKey.CreateSubKey(subKey).Close()
            regKey.Close()
            Return True
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function


    'Doc key trong registry'
    Public Function RegisterReader(ByVal sPath As String, ByVal sKey As String, ByVal sDefault As String) As String
        Try
            Dim regKey As RegistryKey
            regKey = Registry.LocalMachine.OpenSubKey(sPath, False)
            Dim str As String
            ' GetValue returns sDefault when the value name is absent under the key.
            str = regKey.GetValue(sKey, sDefault)
            Return str
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    'Ghi key trong registry'
    Public Function RegisterWriter(ByVal sPath As String, ByVal sKey As String, ByVal sValue As String) As Boolean
        Try
            Dim regKey As RegistryKey
            regKey = Registry.LocalMachine.OpenSubKey(sPath, True)
            ' The value is stored as a string, replacing any existing value of that name.
            regKey.SetValue(sKey, sValue)
            regKey.Close()
            Return True
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    'Cac hams xu ly cua so Message
    Public Shared Function uMsgboxInfo(ByVal sString As String) As DialogResult
        Try
            ' Each message helper shows C_TITLE as the caption and returns the button pressed; if
            ' showing fails, the error is reported through uMsgboxInfo and the function returns
            ' DialogResult.None.
            Return MessageBox.Show(sString, C_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Function

    Public Shared Function uQuestionYesNo(ByVal sString As String) As DialogResult
        Try
            Return MessageBox.Show(sString, C_TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Function

    Public Shared Function uQuestionYesNoCacel(ByVal sString As String) As DialogResult
        Try
            Return MessageBox.Show(sString, C_TITLE, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Function

    Public Shared Function uError(ByVal sString As String) As DialogResult
        Try
            Return MessageBox.Show(sString, C_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            uMsgboxInfo(ex.Message)

        End Try
    End Function

    Public Shared Function uWarning(ByVal sString As String) As DialogResult
        Try
            Return MessageBox.Show(sString, C_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Function

    ' Write string to file
    Private Function SaveTextToFile(ByVal sText As String, ByVal sFilePath As String, Optional ByVal bAppend As Boolean = False) As Boolean
        Dim bRet As Boolean = False
        Try
            ' bAppend False overwrites the file; on any failure the message is shown and the
            ' function returns False.
            Dim sw As New IO.StreamWriter(sFilePath, bAppend)
            sw.Write(sText)
            sw.Close()
            bRet = True
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
        Return bRet
    End Function

    'Lay ty gia hien hanh
    Public Shared Function GetRateOfExchange(ByVal Currency As String, ByVal DateIssues As DateTime) As Double
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet
        Try
            ' Picks the newest rate whose start date is on or before the issue date, comparing
            ' both sides as dd/mm/yyyy (style 103): with rows starting 10/03 and 17/03, an issue
            ' date of 15/03 returns the 10/03 rate. No such row or any error gives 0.
            Dim strSQL As String = "SELECT TOP 1 * FROM TBLRC_ROE_7DAYS WHERE CURR_CODE = N'" & sFilterSQL(Currency) & "'" & " AND CONVERT(DATETIME,FROMDATE,103)<=CONVERT(DATETIME,'" & Format(DateIssues, "dd/MM/yyyy") & "',103) ORDER BY FROMDATE DESC"
            dsData = objDAL.fcnExecQuery(strSQL, "tbl")

            If dsData.Tables(0).Rows.Count > 0 Then
                GetRateOfExchange = CDbl(dsData.Tables(0).Rows(0)("VNDRATE").ToString())
            Else
                GetRateOfExchange = 0
            End If

        Catch ex As Exception
            uError("clsCommon.GetRateOfExchange: " & ex.Message)
            GetRateOfExchange = 0
        Finally
            dsData = Nothing
            objDAL = Nothing
        End Try
    End Function

    Public Shared Function GetRateOfExchange_Buy(ByVal Currency As String, ByVal ProviderCode As String, ByVal DateIssues As DateTime) As Double
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet
        Try
            ' Same lookup as GetRateOfExchange on the buying-rate table, narrowed to one provider
            ' code; errors are labelled with the GetRateOfExchange name.
            Dim strSQL As String = "SELECT TOP 1 * FROM TBLRC_ROE_7DAYS_BUY WHERE CURR_CODE = N'" & sFilterSQL(Currency) & "'" & " AND PRO_CODE='" & _
                                    sFilterSQL(ProviderCode) & "' AND CONVERT(DATETIME,FROMDATE,103)<=CONVERT(DATETIME,'" & Format(DateIssues, "dd/MM/yyyy") & _
                                    "',103) ORDER BY FROMDATE DESC"
            dsData = objDAL.fcnExecQuery(strSQL, "tbl")

            If dsData.Tables(0).Rows.Count > 0 Then
                GetRateOfExchange_Buy = CDbl(dsData.Tables(0).Rows(0)("VNDRATE").ToString())
            Else
                GetRateOfExchange_Buy = 0
            End If

        Catch ex As Exception
            uError("clsCommon.GetRateOfExchange: " & ex.Message)
            GetRateOfExchange_Buy = 0
        Finally
            dsData = Nothing
            objDAL = Nothing
        End Try
    End Function

    'Lay so tham chieu
    Public Shared Function Get_Sequence_Number(ByVal AgentCode As String, ByVal Year As Integer, ByVal Prefix As String) As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet
        Try
            ' The year is concatenated as a bare number, while agent code and prefix go in as
            ' quoted Unicode literals.
            Dim strSQL As String = "EXEC [dbo].[PRC_GET_SEQUENCE_NUMBER] N'" & sFilterSQL(AgentCode) & "', " & Year & ", N'" & sFilterSQL(Prefix) & "'"
            dsData = objDAL.fcnExecQuery(strSQL, "tbl")

            If dsData.Tables(0).Rows.Count > 0 Then
                ' Only the SEQUENCE_NUMBER column of the first returned row is used; an empty
                ' result or an error yields "".
                Get_Sequence_Number = dsData.Tables(0).Rows(0)("SEQUENCE_NUMBER")
            Else
                Get_Sequence_Number = ""
            End If

        Catch ex As Exception
            uError("clsCommon.Get_Sequence_Number: " & ex.Message)
            Get_Sequence_Number = ""
        Finally
            dsData = Nothing
            objDAL = Nothing
        End Try
    End Function

    'Lay thong tin hang bay tren
    Public Shared Function GetSuperiorAirlines(ByVal AgentCode As String) As String()
        ' Declares four elements, indexes 0 to 3, holding superior name, superior VAT code, agent
        ' code and agent name; if the agent is not found, they stay Nothing.
        Dim s(3) As String
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim dsData As New DataSet
        Try
            Dim strSQL As String = "SELECT SUPERIOR_NAME, SUPERIOR_VATCODE, CODE, NAME FROM TBLRC_AGENTS WHERE CODE=N'" & sFilterSQL(AgentCode) & "'"
            dsData = objDAL.fcnExecQuery(strSQL, "tbl")

            If dsData.Tables(0).Rows.Count > 0 Then
                s(0) = dsData.Tables(0).Rows(0)("SUPERIOR_NAME").ToString()
                s(1) = dsData.Tables(0).Rows(0)("SUPERIOR_VATCODE").ToString()
                s(2) = dsData.Tables(0).Rows(0)("CODE").ToString()
                s(3) = dsData.Tables(0).Rows(0)("NAME").ToString()
            End If

            Return s

        Catch ex As Exception
            uError("clsCommon.GetSuperiorAirlines: " & ex.Message)
            Return s
        Finally
            dsData = Nothing
            objDAL = Nothing
        End Try
    End Function

    ' Ham noi ve doc chu
    Public Shared Function DocSo(ByVal mNumber As String, ByVal Currency As String) As String
        Dim i As Long, d As Long, t As Long
        Dim mTemp1() As String
        Dim mTemp2 As String
        mTemp2 = ""
        ' Digit words for 0-9, indexed directly by the digit value; mNumber must contain only
        ' digits, since any other character makes CLng throw, and an empty string fails later at
        ' Substring.
        mTemp1 = Split("không;một;hai;ba;bốn;năm;sáu;bảy;tám;chín", ";")
        t = Len(mNumber)
        For i = 1 To t
            d = CLng(Mid(mNumber, i, 1))
            mTemp2 = mTemp2 + " " + mTemp1(d)
            If t = i Then Exit For

            ' t - i counts the digits left after the current one, so 9, 6 and 3 remaining mark the
            ' billion, million and thousand words; 18 remaining hits the billion case again.
            Select Case (t - i) Mod 9
                Case 0
                    mTemp2 = mTemp2 & " tỷ"
                    ' After a group word, each following all-zero group of three is skipped by
                    ' advancing i, so 1000 reads "một nghìn": the "000" jump puts i at 4, and the
                    ' loop then ends.
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3
                Case 6
                    mTemp2 = mTemp2 & " triệu"
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3
                Case 3
                    mTemp2 = mTemp2 & " nghìn"
                    If Mid(mNumber, i + 1, 3) = "000" Then i = i + 3
            End Select

            ' Skipping three digits leaves (t - i) Mod 3 unchanged, so the hundreds and tens
            ' positions stay aligned.
            Select Case (t - i) Mod 3
                Case 2
                    mTemp2 = mTemp2 & " trăm"
                Case 1
                    mTemp2 = mTemp2 & " mươi"
            End Select
        Next
        ' The loop writes every position literally, e.g. 105 as "một trăm không mươi năm"; these
        ' replacements turn that into normal speech ("một trăm linh năm"). Order matters: 15 first
        ' becomes "mười năm" and only then "mười lăm".
        mTemp2 = Replace(mTemp2, "không mươi không", "")
        mTemp2 = Replace(mTemp2, "không mươi ", "linh ")
        mTemp2 = Replace(mTemp2, "mươi không", "mươi")
        mTemp2 = Replace(mTemp2, "một mươi", "mười")
        mTemp2 = Replace(mTemp2, "mươi bốn", "mươi tư")
        mTemp2 = Replace(mTemp2, "linh bốn", "linh tư")
        mTemp2 = Replace(mTemp2, "mươi năm", "mươi nhăm")
        mTemp2 = Replace(mTemp2, "mươi một", "mươi mốt")
        mTemp2 = Replace(mTemp2, "mười năm", "mười lăm")

        mTemp2 = mTemp2.Trim()
        Dim sDocSo As String = ""
        ' Capitalizes the first letter and appends the currency text and "chẵn", e.g. "105" with
        ' "VND" gives "Một trăm linh năm VND chẵn".
        sDocSo = mTemp2.Substring(0, 1).ToUpper + Right(mTemp2, mTemp2.Length - 1) + " " + Currency + " chẵn"
        Return sDocSo
    End Function

End Class
