' A Windows Forms screen for recording ticket numbers with their ticket face text: each entry is
' saved to table tblRC_AutoGab and written as a "number,type" line to a per-day text file in the
' Data folder. Opening the form or searching a date makes LoadTicKet read that day's file into the
' grid. LoadTicKet then selects the first row, and LoadTicketData fills the inputs from the
' database. Saving goes from fncCheckInput to CheckTicketNo, then an UPDATE or INSERT, then a file
' append and a grid reload. Pasting a face whose first line starts with DMB or *TKT fills in the
' ticket number and the international checkbox.
Imports System.IO
Imports obvezo.clsCommon
Imports obvezo.clsDAL
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Partial Public Class frmTicketFaceInput

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' strPath ends with a backslash so fncFileName can append the date directly, while strPathDir,
    ''' without it, is what Load checks and creates.
    ''' </summary>
    Private strPath = System.AppDomain.CurrentDomain.BaseDirectory & "Data\"
    Private strPathDir = System.AppDomain.CurrentDomain.BaseDirectory & "Data"
    <STAThread()> Public Shared Sub Main()
        Application.Run(New frmTicketFaceInput)
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim objFile As New clsFile
        Dim strFileName As String = ""
        Dim strData As String = ""
        Dim objDAL As New obvezo.clsDAL("SQLSERVER")
        ' Records whether an existing row was updated rather than inserted, which decides whether
        ' the day file must be searched before appending.
        Dim blnUpdate As Boolean = False
        Try
            Cursor.Current = Cursors.WaitCursor

            'Kiểm tra dữ liệu nhập vào
            If Not fncCheckInput() Then Exit Sub

            'Kiểm tra vé đã tồn tại hay chưa
            Dim strSQL As String
            If CheckTicketNo(txtTicketNo.Text.Trim) Then
                Select Case uQuestionYesNo("Số vé [" & txtTicketNo.Text.Trim & "] đã có!" & ControlChars.CrLf & "Bạn có muốn cập nhật lại mặt vé không?")
                    Case DialogResult.Yes
                        ' Only FACE changes here; the stored ticket type and STATUS keep their
                        ' earlier values. Single quotes are doubled so the text can contain
                        ' apostrophes.
                        strSQL = "UPDATE tblRC_AutoGab SET FACE='" & Replace(txtTicketFace.Text, "'", "''") & "' WHERE TICKETNO='" & Replace(txtTicketNo.Text, "'", "''") & "'"
                        blnUpdate = True
                    Case Else
                        Exit Sub
                End Select
            Else
                ' A non-empty face is inserted with STATUS 1 and an empty one with STATUS 0.
                ' LoadTicketData reads FACE only from rows with STATUS 1 or 5, so a status 0 row
                ' falls back to tblRC_Auditors.
                If txtTicketFace.Text <> "" Then
                    strSQL = "INSERT INTO tblRC_AutoGab(TICKETNO, TICKETTYPE,FACE,STATUS) " & _
                                        "VALUES('" & Replace(txtTicketNo.Text, "'", "''") & "','" & Mid(cboType.Text.Trim, 1, 1) & "','" & Replace(txtTicketFace.Text, "'", "''") & "',1 )"
                Else
                    strSQL = "INSERT INTO tblRC_AutoGab(TICKETNO, TICKETTYPE,FACE,STATUS) " & _
                                            "VALUES('" & Replace(txtTicketNo.Text, "'", "''") & "','" & Mid(cboType.Text.Trim, 1, 1) & "','',0 )"
                End If
            End If
            ' The file is written only after the database call returns True. It is always today's
            ' file, whatever date dtNgay shows, so the grid is then reloaded with today's entries.
            If objDAL.fcnExecNonQuery(strSQL) Then
                strFileName = fncFileName(Now)
                'Ghi kết quả vào file
                If blnUpdate Then
                    ' An updated ticket may already be listed from an earlier save, so it is
                    ' appended only if the file is missing or the number is not found. A new
                    ' insert is appended without this check.
                    If Not File.Exists(strFileName) Then
                        ' Each record is the ticket number, a comma and the first character of the
                        ' type text, ended by a carriage return only, which is the separator
                        ' LoadTicKet splits on.
                        strData = txtTicketNo.Text & "," & Mid(cboType.Text.Trim, 1, 1) & ControlChars.Cr
                        If Not objFile.AppendtoFile(strData, strFileName) Then
                            uMsgboxInfo("Không ghi được vé vào file!")
                        Else
                            LoadTicKet(strFileName)
                        End If
                    Else
                        ' Check_String_In_File matches any substring, so a number that occurs
                        ' inside a longer number already in the file counts as present and is not
                        ' appended.
                        If Not Check_String_In_File(strFileName, txtTicketNo.Text) Then
                            strData = txtTicketNo.Text & "," & Mid(cboType.Text.Trim, 1, 1) & ControlChars.Cr
                            If Not objFile.AppendtoFile(strData, strFileName) Then
                                uMsgboxInfo("Không ghi được vé vào file!")
                            Else
                                LoadTicKet(strFileName)
                            End If
                        End If
                    End If
                Else
                    strData = txtTicketNo.Text & "," & Mid(cboType.Text.Trim, 1, 1) & ControlChars.Cr
                    If Not objFile.AppendtoFile(strData, strFileName) Then
                        uMsgboxInfo("Không ghi được vé vào file!")
                    Else
                        LoadTicKet(strFileName)
                    End If
                End If
            End If
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub
    Private Function fncCheckInput() As Boolean
        Try
            ' The ticket number is always required; the face is required only when chkVeQT is
            ' checked.
            If txtTicketNo.Text = "" Then
                uMsgboxInfo("Bạn chưa nhập số vé!")
                Return False
            End If
            If chkVeQT.Checked Then
                If txtTicketFace.Text.Trim = "" Then
                    uMsgboxInfo("Bạn chưa nhập mặt vé!")
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
            Return False
        End Try
    End Function

    Private Sub LoadTicKet(ByVal strFileName As String)
        Dim objConfig As New clsFile
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strData As String
            Dim arrData() As String
            Dim arrRow() As String
            Dim i As Integer
            ' The grid is emptied before the existence check, so a missing day file leaves an
            ' empty grid.
            fps_Sheet1.RowCount = 0
            If Not File.Exists(strFileName) Then Exit Sub
            strData = objConfig.StreamReaderFromFile(strFileName)
            arrData = Split(strData, ControlChars.Cr)
            ' Lines are sorted as text, so rows appear by number text. For example, "123,A" Cr
            ' "045,B" Cr splits into "123,A", "045,B" and "", and sorts to "", "045,B", "123,A".
            ' The empty entry is skipped below.
            System.Array.Sort(arrData)
            ' A line without a comma throws on arrRow(1). The empty Catch then ends the loop,
            ' keeping the rows already added, and the rest of the method continues.
            Try
                For i = 0 To arrData.Length - 1
                    If arrData(i) <> "" Then
                        arrRow = Split(arrData(i), ",")
                        fps_Sheet1.RowCount += 1
                        fps_Sheet1.SetText(fps_Sheet1.RowCount - 1, 0, arrRow(0))
                        fps_Sheet1.SetText(fps_Sheet1.RowCount - 1, 1, arrRow(1))
                    End If
                Next
            Catch ex As Exception
            End Try
            Colwidth()
            ' Selecting the first row and loading its data makes the inputs show that ticket right
            ' after a load or save.
            If fps_Sheet1.Rows.Count > 0 Then
                fps_Sheet1.SetActiveCell(0, 0)
                fps_Sheet1.AddSelection(0, 0, 1, 1)
                fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
                LoadTicketData(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))
            End If
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Sub

    Private Sub frmTicketFaceInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Not Directory.Exists(strPathDir) Then
                Directory.CreateDirectory(strPathDir)
            End If
            ' Selecting the first type on start gives the save code a type letter to take from
            ' cboType.
            cboType.SelectedIndex = 0
            LoadTicKet(fncFileName(Now))
        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        End Try
    End Sub

    Private Sub btnTim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTim.Click
        LoadTicKet(fncFileName(dtNgay.Value))
    End Sub
    Private Function fncFileName(ByVal dtDateTime As Date) As String
        Try
            ' Gives a name such as Data\ followed by the four-digit year, two-digit month and
            ' two-digit day, with no extension, so each day has one file.
            Return strPath & dtDateTime.ToString("yyyyMMdd")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub Colwidth()
        ' The space left after the row header and 23 pixels is split two thirds to the number
        ' column and one third to the type column. For example, with a width of 323 and a header
        ' of 50, wi is 250, giving columns of about 167 and 83.
        Dim wi As Integer = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 23
        fps_Sheet1.Columns(0).Width = wi / 3 * 2
        fps_Sheet1.Columns(1).Width = wi / 3
    End Sub
    Private Sub LoadTicketData(ByVal strTicketNo As String)
        Dim ds, dstmp As New DataSet
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The number and type are taken from the active grid row, while the face lookup uses
            ' strTicketNo. Setting txtTicketFace below raises its TextChanged handler, which can
            ' replace this number and chkVeQT from the face's first line.
            txtTicketNo.Text = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            cboType.Text = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            ' The face comes from tblRC_AutoGab when a row has STATUS 1 or 5, otherwise from a
            ' non-null TICKETFACE in tblRC_Auditors, and otherwise the box is cleared.
            Dim strSQL As String = "SELECT FACE FROM tblRC_AutoGab WHERE TICKETNO='" & Replace(strTicketNo, "'", "''") & "' AND STATUS IN (1,5)"
            ds = objDAL.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                txtTicketFace.Text = ds.Tables(0).Rows(0).Item(0).ToString
            Else
                strSQL = "SELECT TICKETFACE FROM tblRC_Auditors WHERE TKT_NO='" & Replace(strTicketNo, "'", "''") & "' AND TICKETFACE IS NOT NULL"
                dstmp = objDAL.fcnExecQuery(strSQL, "tbl")
                If dstmp.Tables(0).Rows.Count > 0 Then
                    txtTicketFace.Text = dstmp.Tables(0).Rows(0).Item(0).ToString
                Else
                    txtTicketFace.Text = ""
                End If
            End If
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            uMsgboxInfo(ex.Message)
        Finally
            ds = Nothing
            dstmp = Nothing
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Every change of selection in the grid reloads the inputs for the newly active row.
    ''' </summary>
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        LoadTicketData(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0))
    End Sub

    'Check vé quốc tế
    Private Sub txtTicketFace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTicketFace.TextChanged
        If txtTicketFace.Text.Trim <> "" Then
            Dim strText As String = ""
            Try
                ' A length of at least 13 makes room for the prefix plus a 10-character number. The
                ' check on btnGhi.Enabled stops the number from being filled in while saving is
                ' disabled.
                If txtTicketFace.Lines(0).Trim <> "" And txtTicketFace.Lines(0).Length >= 13 And btnGhi.Enabled Then
                    ' For "DMB", characters 4 to 13 of the trimmed line become the number; for
                    ' example, "DMB1234567890XY" gives "1234567890", and the ticket is marked not
                    ' international. For "*TKT", any « characters are removed and characters 5 to
                    ' 14 are taken, and the ticket is marked international.
                    If txtTicketFace.Lines(0).Trim.Substring(0, 3).ToUpper = "DMB" Then
                        strText = txtTicketFace.Lines(0).Trim
                        txtTicketNo.Text = Mid(strText, 4, 10)
                        chkVeQT.Checked = False
                    ElseIf txtTicketFace.Lines(0).Trim.Substring(0, 4).ToUpper = "*TKT" Then
                        strText = txtTicketFace.Lines(0).Trim
                        strText = strText.Replace("«", "")
                        txtTicketNo.Text = Mid(strText, 5, 10)
                        chkVeQT.Checked = True
                    End If
                End If
            Catch ex As Exception
                uMsgboxInfo(ex.Message)
            End Try
        End If
    End Sub
    'Kiểm tra vé đã tồn tại hay chưa
    Private Function CheckTicketNo(ByVal strTicketNo As String) As Boolean
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Try
            ' Any row with this number counts as existing, whatever its STATUS.
            strSQL = "SELECT * FROM tblRC_AutoGab WHERE TICKETNO='" & Replace(strTicketNo, "'", "''") & "'"

            ds = objDAL.fcnExecQuery(strSQL, "tbl")
            Return ds.Tables(0).Rows.Count > 0
        Catch ex As Exception
            ' If the lookup fails, the error is passed to the caller, so nothing is saved.
            Throw
        Finally
            objDAL = Nothing
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Clears the number, face and checkbox but keeps the selected type, then puts focus on the
    ''' face box for the next paste.
    ''' </summary>
    Private Sub btnMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoi.Click
        txtTicketNo.Text = ""
        chkVeQT.Checked = False
        txtTicketFace.Text = ""
        txtTicketFace.Focus()
    End Sub
    Private Function Check_String_In_File(ByVal strFileName As String, ByVal strCheck As String) As Boolean
        Dim objConfig As New clsFile
        Try
            Dim strData As String
            ' The whole file is read, and any read error returns False, so the caller then appends
            ' the line.
            strData = objConfig.StreamReaderFromFile(strFileName)
            If InStr(strData, strCheck) <> 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
