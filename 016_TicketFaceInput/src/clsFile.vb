' Reads, writes, appends and deletes text files, and saves one row of string values to XML and
' loads it back as a DataSet. Every method opens and closes its own reader or writer, and the
' methods share no state. No method throws: each catches its own exceptions, shows the message in
' a message box, and returns False, an empty string or Nothing. ReadFileXml can load a file
' written by WriteFileXml.
Imports System.IO
Imports System.Data
Public Class clsFile
    Function AppendtoFile(ByVal strAppend As String, ByVal strFileName As String) As Boolean
        Dim sv As StreamWriter

        Try
            ' AppendText creates the file if it is missing and otherwise writes after the existing
            ' content.
            sv = System.IO.File.AppendText(strFileName)
            sv.Write(strAppend)
            sv.Flush()
            AppendtoFile = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Thông báo lỗi hàm clsFile.AppendtoFile")
            Return False
        Finally
            ' If the open failed, sv was never assigned, so the Nothing check stops Close from
            ' throwing inside Finally.
            If Not sv Is Nothing Then
                sv.Close()
            End If
        End Try
    End Function

    '-------------------
    'sử dụng stream reader đọc file text
    'nhận vào tên file, trả về nội dung file
    Function StreamReaderFromFile(ByVal strFilename As String) As String
        Dim sr As StreamReader

        Try
            sr = System.IO.File.OpenText(strFilename)
            ' The whole file is read in one call, so memory use grows with the file size.
            StreamReaderFromFile = sr.ReadToEnd()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Thông báo lỗi hàm clsFile.StreamReaderFromFile")
            StreamReaderFromFile = ""
        Finally
            If Not sr Is Nothing Then
                sr.Close()
            End If
        End Try
    End Function
    '-------------------

    Function StreamWriterCreateFile(ByVal str As String, ByVal strFilename As String) As Boolean
        Dim sr As StreamWriter
        If System.IO.File.Exists(strFilename) Then
            ' The user confirms before an existing file is replaced. Cancel returns False and
            ' leaves the file untouched.
            If MsgBox("File đã tồn tại. Bạn có muốn ghi đè?", MsgBoxStyle.OKCancel) <> MsgBoxResult.OK Then
                Return False
            End If
        End If

        Try
            ' CreateText truncates an existing file, so the confirmation above is the only guard
            ' against losing its content.
            sr = System.IO.File.CreateText(strFilename)
            sr.Write(str)
            sr.Flush()
            StreamWriterCreateFile = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Thông báo lỗi hàm clsFile.StreamWriterCreateFile")
            Return False
        Finally
            If Not sr Is Nothing Then
                sr.Close()
            End If
        End Try
    End Function


    Function ReadFileInLines(ByVal strFileName As String) As String
        Dim sr As StreamReader
        Dim line As String
        Dim buf As String

        Try
            sr = System.IO.File.OpenText(strFileName)
            ' ReadLine drops each line's own terminator, so every line is rejoined with CrLf. The
            ' result always ends with CrLf, even if the file did not.
            line = sr.ReadLine()

            Do While Not line Is Nothing
                buf = buf & line & ControlChars.CrLf
                line = sr.ReadLine()
            Loop

            ' An empty file never enters the loop, so buf is still unassigned and the function
            ' returns Nothing rather than "".
            ReadFileInLines = buf
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Thông báo lỗi hàm clsFile.ReadFileInLines")
            ReadFileInLines = ""
        Finally
            If Not sr Is Nothing Then
                sr.Close()
            End If
        End Try
    End Function

    'This function demonstrates Read()
    '======================================================================
    'Open a text file and returns read in data in-line in a string variable.
    '
    '@arg strFilename          (in) name of the file to read
    'Returns: text from the file (out)
    '======================================================================
    Function ReaderReadInChars(ByVal strFileName As String) As String
        Dim sr As StreamReader
        Dim strBuff As String
        Dim intChar As Integer

        Try
            sr = System.IO.File.OpenText(strFileName)
            intChar = sr.Read()

            ' Read returns -1 only at end of stream. Any other value is a UTF-16 code unit that
            ' ChrW turns back into a character, so line endings are kept exactly as stored.
            Do While intChar <> -1
                strBuff = strBuff & _
                    ChrW(intChar)
                intChar = sr.Read()
            Loop

            ReaderReadInChars = strBuff
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Thông báo lỗi hàm clsFile.ReaderReadInChars")
            ReaderReadInChars = ""
        Finally
            If Not sr Is Nothing Then
                sr.Close()
            End If
        End Try
    End Function
    '----------------------------------------------------------------------
    '-----------------------------------
    'ghi file XML

    Public Function WriteFileXml(ByVal arr() As String, ByVal arrValue() As String, ByVal path As String) As Boolean
        Try
            Dim tbInfomation As New DataTable("DatabaseInfo")
            Dim obj As DataColumn
            Dim objR As DataRow
            Dim objS As New DataSet("Information")
            Dim i As Integer
            ' Each name in arr becomes one string column of a single-row table. A duplicate name
            ' throws, which is caught below.
            For i = 0 To UBound(arr)
                obj = New DataColumn
                obj.DataType = System.Type.GetType("System.String")
                obj.ColumnName = arr(i)
                tbInfomation.Columns.Add(obj)
            Next
            objR = tbInfomation.NewRow()
            ' arrValue must have at least as many entries as arr, or the index throws. For
            ' example, arr {"Server","User"} with values {"s1","u1"} writes a DatabaseInfo element
            ' holding Server s1 and User u1 inside an Information root.
            For i = 0 To UBound(arr)
                objR.Item(i) = arrValue(i)
            Next
            tbInfomation.Rows.Add(objR)
            objS.Tables.Add(tbInfomation)
            objS.AcceptChanges()
            objS.WriteXml(path)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Thông Báo")
            Return False
        End Try
    End Function
    Public Function ReadFileXml(ByVal path As String) As DataSet
        Dim ds As New DataSet
        Try
            ' Callers must test for Nothing, which is returned when the file is missing or is not
            ' valid XML.
            ds.ReadXml(path)
            Return ds
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return Nothing
        End Try
    End Function
    '=======================================================
    'ghi một đoạn string xuống file
    Public Function GhiFile(ByVal strFilename As String, ByVal strValue As String) As Boolean
        Dim SendStream As StreamWriter

        Try
            ' This StreamWriter constructor overwrites an existing file without asking, unlike
            ' StreamWriterCreateFile.
            SendStream = New StreamWriter(strFilename)
            'Now write the file
            SendStream.Write(strValue)
            SendStream.Flush()            'Flush that buffer to disk

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Thông báo lỗi hàm clsFile.AppendtoFile")
            Return False
        Finally
            If Not SendStream Is Nothing Then
                SendStream.Close()
            End If
        End Try


    End Function
    '======================================================
    Public Function fcnDeleteFile(ByVal strPath As String) As Boolean
        Dim fi As New FileInfo(strPath)
        Try
            ' A missing file only shows a notice, and the function still returns True. False means
            ' only that Delete threw.
            If fi.Exists Then
                fi.Delete()
            Else
                MessageBox.Show("File này không tồn tại")
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Thông báo")
            Return False
        End Try
    End Function

End Class
