' Stands in for SQL Server: the TDS side (PRELOGIN, LOGIN7, SQL batches, RPC, transaction requests, result tokens)
' as Mono's SqlClient speaks it. Every statement goes to the T-SQL interpreter (TSql.vb), which runs it on PostgreSQL.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

''' <summary>
''' Serves the server side of TDS over one socket. Run reads each request message, which ReadMessage
''' assembles from its packets, and dispatches it by packet type. The handlers write reply tokens
''' into the shared buffer o, and Flush cuts that buffer into packets of the negotiated size and
''' sends them. Login creates the TSqlSession, so SQL batch, RPC and transaction requests depend on
''' a successful LOGIN7 coming first. The session runs statements and calls back Result and Done
''' through IOutput while the reply is still being built. Rpc turns parameter values into CLR
''' objects with ReadValue and Fixed, and WriteResult and WriteValue encode rows back.
''' </summary>
Public Class ResultCol
    Public Name As String, Kind As String, Size As Integer, Prec As Integer = 38, Scale As Integer
    Public TableOid As UInteger, AttNum As Short, BaseTable As String, BaseCol As String
    Public IsKey, IsIdentity, NotNull As Boolean
End Class

Public Class ResultSet
    Public Cols As New List(Of ResultCol)
    Public Rows As New List(Of Object())
End Class

Public Interface IOutput
    Sub Result(rs As ResultSet, browse As Boolean, fmtOnly As Boolean)
    Sub Done(curCmd As Integer, count As Long, hasCount As Boolean)
End Interface

Public Class TdsSession
    Implements IOutput
    Private ReadOnly sock As Socket, st As NetworkStream
    Private o As New MemoryStream, packetSize As Integer = 4096, inRpc As Boolean
    Private sess As TSqlSession, tranId As Long
    Private Shared nextTran As Long = 1
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(s As Socket)
        sock = s : st = New NetworkStream(s, True)
    End Sub

    Public Sub Run()
        Try
            Do
                Dim reset As Boolean
                Dim typ As Integer = -1
                Dim msg = ReadMessage(typ, reset)
                If msg Is Nothing Then Exit Do
                If reset AndAlso sess IsNot Nothing Then sess.Reset() : tranId = 0
                o.SetLength(0)
                If Settings.Trace Then Console.Error.WriteLine("REQ " & typ & If(reset, " reset", "") & If(typ = 1, " " & Encoding.Unicode.GetString(msg, BitConverter.ToInt32(msg, 0), msg.Length - BitConverter.ToInt32(msg, 0)), ""))
                Select Case typ
                    Case &H12 : Prelogin()
                    Case &H10 : If Not Login(msg) Then Flush() : Exit Do
                    Case &H1 : Batch(msg)
                    Case &H3 : Rpc(msg)
                    Case &HE : TranRequest(msg)
                    ' An attention only gets a DONE with the attention flag and nothing is
                    ' cancelled, whereas SQL Server stops the running request.
                    Case &H6 : WriteDone(&HFD, &H20, 0, 0)
                    Case Else : Exit Do
                End Select
                Flush()
            Loop
        Catch ex As Exception
            If Not TypeOf ex Is IOException Then Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            If sess IsNot Nothing Then sess.Close()
            st.Dispose()
        End Try
    End Sub

    ' ---- packets ----
    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim r = st.Read(b, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return b
    End Function

    Private Function ReadMessage(ByRef typ As Integer, ByRef reset As Boolean) As Byte()
        Dim ms As New MemoryStream
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If typ < 0 Then typ = h(0) : reset = (h(1) And &H18) <> 0
            Dim len = h(2) * 256 + h(3)
            Dim body = ReadExact(len - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub Flush()
        Dim data = o.ToArray(), pos = 0, id = 1
        Dim max = packetSize - 8
        Do
            Dim n = Math.Min(max, data.Length - pos)
            Dim last = pos + n >= data.Length
            ' The SPID bytes are always zero in this stub, whereas SQL Server puts the session's
            ' process id in each reply packet header.
            Dim h As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0}
            st.Write(h, 0, 8)
            st.Write(data, pos, n)
            pos += n : id += 1
            If last Then Exit Do
        Loop
        st.Flush()
        o.SetLength(0)
    End Sub

    ' ---- writers ----
    Private Sub B(v As Integer)
        o.WriteByte(CByte(v And 255))
    End Sub
    Private Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Private Sub I32(v As Long)
        For k = 0 To 3 : B(CInt((v >> (8 * k)) And 255)) : Next
    End Sub
    Private Sub I64(v As Long)
        For k = 0 To 7 : B(CInt((v >> (8 * k)) And 255)) : Next
    End Sub
    Private Sub Raw(b As Byte())
        o.Write(b, 0, b.Length)
    End Sub
    Private Sub BVar(s As String)
        s = If(s, "") : B(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Private Sub UsVar(s As String)
        s = If(s, "") : U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    ' A token whose length (USHORT) is only known after its body is written.
    Private Function Begin(token As Integer) As Long
        B(token) : U16(0) : Return o.Position
    End Function
    Private Sub [End](start As Long)
        Dim len = o.Position - start
        o.Position = start - 2 : U16(CInt(len)) : o.Position = o.Length
    End Sub

    Private Sub WriteDone(token As Integer, status As Integer, curCmd As Integer, count As Long)
        B(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Private Sub EnvString(typ As Integer, nv As String, ov As String)
        Dim p = Begin(&HE3) : B(typ) : BVar(nv) : BVar(ov) : [End](p)
    End Sub
    Private Sub EnvBytes(typ As Integer, nv As Byte(), ov As Byte())
        Dim p = Begin(&HE3) : B(typ) : B(nv.Length) : Raw(nv) : B(ov.Length) : Raw(ov) : [End](p)
    End Sub

    Public Sub WriteError(number As Integer, cls As Integer, text As String)
        Dim p = Begin(&HAA)
        I32(number) : B(1) : B(cls) : UsVar(text) : BVar("SqlServer") : BVar("") : I32(1)
        [End](p)
    End Sub

    ' ---- PRELOGIN / LOGIN7 ----
    Private Sub Prelogin()
        ' VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
        Dim opts As Byte()() = {New Byte() {11, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim off = opts.Length * 5 + 1
        For k = 0 To opts.Length - 1
            B(k) : B(off >> 8) : B(off) : B(0) : B(opts(k).Length)
            off += opts(k).Length
        Next
        B(&HFF)
        For Each x In opts : Raw(x) : Next
    End Sub

    Private Shared Function LoginField(m As Byte(), at As Integer, Optional password As Boolean = False) As String
        Dim off = m(at) + m(at + 1) * 256, len = m(at + 2) + m(at + 3) * 256
        Dim b(len * 2 - 1) As Byte
        Array.Copy(m, off, b, 0, len * 2)
        If password Then
            For k = 0 To b.Length - 1
                Dim x = b(k) Xor &HA5
                b(k) = CByte(((x And &HF) << 4) Or (x >> 4))
            Next
        End If
        Return Encoding.Unicode.GetString(b)
    End Function

    Private Function Login(m As Byte()) As Boolean
        packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
        Dim user = LoginField(m, 40), pwd = LoginField(m, 44, True), db = LoginField(m, 68)
        If db = "" Then db = Settings.Database
        ' Only the one configured user and password are accepted, and only the configured database
        ' can be opened, unlike SQL Server, which checks against its own logins and databases.
        If user <> Settings.User OrElse pwd <> Settings.Password Then
            WriteError(18456, 14, "Login failed for user '" & user & "'.")
            WriteDone(&HFD, 2, 0, 0) : Return False
        End If
        If Not String.Equals(db, Settings.Database, StringComparison.OrdinalIgnoreCase) Then
            WriteError(4060, 11, "Cannot open database """ & db & """ requested by the login. The login failed.")
            WriteDone(&HFD, 2, 0, 0) : Return False
        End If
        sess = New TSqlSession(Me)
        EnvString(1, Settings.Database, "master")
        EnvString(2, "us_english", "")
        EnvBytes(7, Collation, New Byte() {})
        EnvString(4, packetSize.ToString(), "4096")
        Dim p = Begin(&HAD)
        B(1) : Raw(New Byte() {&H74, 0, 0, 4}) : BVar("SqlServer stand-in") : Raw(New Byte() {11, 0, 0, 0})
        [End](p)
        WriteDone(&HFD, 0, 0, 0)
        Return True
    End Function

    ' ---- requests ----
    Private Shared Function SkipHeaders(m As Byte()) As Integer
        Return BitConverter.ToInt32(m, 0)
    End Function

    Private Sub Batch(m As Byte())
        Dim p = SkipHeaders(m)
        Dim text = Encoding.Unicode.GetString(m, p, m.Length - p)
        inRpc = False
        Try
            sess.RunBatch(text, Nothing)
            WriteDone(&HFD, 0, 0, 0)
        Catch ex As Exception
            WriteError(SqlErrNo(ex), 16, ErrText(ex))
            WriteDone(&HFD, 2, 0, 0)
        End Try
        sess.EndRequest()
    End Sub

    Friend Shared Function ErrText(ex As Exception) As String
        Dim pg = TryCast(ex, Npgsql.PostgresException)
        If pg IsNot Nothing Then Return pg.MessageText
        Return ex.Message
    End Function
    Private Shared Function SqlErrNo(ex As Exception) As Integer
        Dim pg = TryCast(ex, Npgsql.PostgresException)
        ' Only a few PostgreSQL SQLSTATEs map to SQL Server error numbers and the rest become
        ' 50000. Batch and Rpc always send class 16, where SQL Server reports each error's own
        ' number and severity.
        If pg Is Nothing Then Return 50000
        Select Case pg.SqlState
            Case "23505" : Return 2627
            Case "23502" : Return 515
            Case "42P01" : Return 208
            Case "42703" : Return 207
            Case "22012" : Return 8134
            Case Else : Return 50000
        End Select
    End Function

    Private Sub Rpc(m As Byte())
        Dim p = SkipHeaders(m)
        inRpc = True
        While p < m.Length
            Dim nameLen = m(p) + m(p + 1) * 256 : p += 2
            Dim name As String
            If nameLen = &HFFFF Then
                Dim id = m(p) + m(p + 1) * 256 : p += 2
                ' Only procedure id 10 gets a name. Other ids pass on as "proc#" plus the id,
                ' where SQL Server runs the matching built-in system procedure.
                name = If(id = 10, "sp_executesql", "proc#" & id)
            Else
                name = Encoding.Unicode.GetString(m, p, nameLen * 2) : p += nameLen * 2
            End If
            p += 2 ' option flags
            Dim args As New List(Of KeyValuePair(Of String, Object))
            While p < m.Length AndAlso m(p) <> &HFF AndAlso m(p) <> &H80
                Dim pn = Encoding.Unicode.GetString(m, p + 1, m(p) * 2) : p += 1 + m(p) * 2
                ' The status byte is skipped, so output parameters are never sent back as
                ' RETURNVALUE tokens, unlike SQL Server, which returns them after the call.
                p += 1 ' status
                Dim v = ReadValue(m, p)
                args.Add(New KeyValuePair(Of String, Object)(pn, v))
            End While
            If p < m.Length Then p += 1
            If Settings.Trace Then Console.Error.WriteLine("RPC " & name & ": " & String.Join(" ; ", args.Select(Function(x) x.Key & "=" & If(x.Value, "NULL").ToString())))
            Dim status = 0
            Try
                Dim ret = sess.RunRpc(name, args)
                B(&H79) : I32(ret)
            Catch ex As Exception
                WriteError(SqlErrNo(ex), 16, ErrText(ex))
                status = 2
            End Try
            WriteDone(&HFE, status Or If(p < m.Length, 1, 0), &HE0, 0)
        End While
        sess.EndRequest()
    End Sub

    Private Sub TranRequest(m As Byte())
        Dim p = SkipHeaders(m)
        Dim req = m(p) + m(p + 1) * 256
        Try
            ' Only begin (5), commit (7) and rollback (8) act here. Any other request type, such
            ' as save transaction, gets a plain DONE, while SQL Server carries it out.
            Select Case req
                Case 5
                    sess.BeginTran()
                    tranId = Threading.Interlocked.Increment(nextTran)
                    EnvBytes(8, BitConverter.GetBytes(tranId), New Byte() {})
                Case 7, 8
                    If req = 7 Then sess.CommitTran() Else sess.RollbackTran()
                    EnvBytes(If(req = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(tranId))
                    tranId = 0
            End Select
            WriteDone(&HFD, 0, 0, 0)
        Catch ex As Exception
            WriteError(SqlErrNo(ex), 16, ErrText(ex))
            WriteDone(&HFD, 2, 0, 0)
        End Try
        sess.EndRequest()
    End Sub

    ' ---- RPC parameter values ----
    Private Shared Function LE(m As Byte(), p As Integer, n As Integer) As Long
        Dim v As Long = 0
        For k = n - 1 To 0 Step -1 : v = (v << 8) Or m(p + k) : Next
        Return v
    End Function
    Private Shared Function ReadPlp(m As Byte(), ByRef p As Integer) As Byte()
        Dim total = CULng(LE(m, p, 8)) : p += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = CInt(LE(m, p, 4)) : p += 4
            If n = 0 Then Exit Do
            ms.Write(m, p, n) : p += n
        Loop
        Return ms.ToArray()
    End Function
    Private Shared Function Fixed(m As Byte(), p As Integer, typ As Integer, n As Integer) As Object
        Select Case typ
            Case &H30, &H34, &H38, &H7F, &H26 : Return If(n = 1, CObj(CInt(m(p))), If(n = 2, CObj(CInt(BitConverter.ToInt16(m, p))), If(n = 4, CObj(BitConverter.ToInt32(m, p)), CObj(BitConverter.ToInt64(m, p)))))
            Case &H32, &H68 : Return m(p) <> 0
            Case &H3E, &H3B, &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(m, p)), BitConverter.ToDouble(m, p))
            Case &H3C, &H7A, &H6E
                If n = 4 Then Return BitConverter.ToInt32(m, p) / 10000D
                Return ((CLng(BitConverter.ToInt32(m, p)) << 32) Or CUInt(BitConverter.ToUInt32(m, p + 4))) / 10000D
            Case &H3D, &H3A, &H6F
                If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, p)).AddMinutes(BitConverter.ToUInt16(m, p + 2))
                Dim days = BitConverter.ToInt32(m, p), ticks = BitConverter.ToUInt32(m, p + 4)
                Return New DateTime(1900, 1, 1).AddDays(days).AddTicks(CLng(Math.Round(ticks * 10000000.0 / 300)))
            Case &H24 : Dim g(15) As Byte : Array.Copy(m, p, g, 0, 16) : Return New Guid(g)
        End Select
        Throw New Exception("Unsupported parameter type " & typ)
    End Function

    Private Shared Function ReadValue(m As Byte(), ByRef p As Integer) As Object
        Dim typ = m(p) : p += 1
        Select Case typ
            Case &H30 : p += 1 : Return Fixed(m, p - 1, typ, 1)
            Case &H32 : p += 1 : Return Fixed(m, p - 1, typ, 1)
            Case &H34 : p += 2 : Return Fixed(m, p - 2, typ, 2)
            Case &H38, &H3B, &H7A, &H3A : p += 4 : Return Fixed(m, p - 4, typ, 4)
            Case &H7F, &H3E, &H3C, &H3D : p += 8 : Return Fixed(m, p - 8, typ, 8)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                p += 1
                Dim n = m(p) : p += 1
                If n = 0 Then Return Nothing
                p += n : Return Fixed(m, p - n, typ, n)
            Case &H6A, &H6C
                Dim scale = m(p + 2) : p += 3
                Dim n = m(p) : p += 1
                If n = 0 Then Return Nothing
                Dim mag(n - 1) As Byte
                Array.Copy(m, p + 1, mag, 0, n - 1)
                Dim bi As New BigInteger(mag.Concat({CByte(0)}).ToArray())
                Dim d = CDec(bi) / CDec(BigInteger.Pow(10, scale))
                If m(p) = 0 Then d = -d
                p += n : Return d
            Case &H28, &H29, &H2A, &H2B
                Dim scale = If(typ = &H28, 0, CInt(m(p))) : If typ <> &H28 Then p += 1
                Dim n = m(p) : p += 1
                If n = 0 Then Return Nothing
                Dim tlen = If(typ = &H28, 0, If(scale <= 2, 3, If(scale <= 4, 4, 5)))
                Dim t As Long = If(tlen > 0, LE(m, p, tlen), 0)
                Dim ticks = t * CLng(Math.Pow(10, 7 - scale))
                Dim days = If(typ = &H29, 0, LE(m, p + tlen, 3))
                p += n
                If typ = &H29 Then Return TimeSpan.FromTicks(ticks)
                Return New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim max = m(p) + m(p + 1) * 256 : p += 2
                Dim isText = typ <> &HA5 AndAlso typ <> &HAD
                If isText Then p += 5
                Dim data As Byte()
                If max = &HFFFF Then
                    data = ReadPlp(m, p)
                Else
                    Dim n = m(p) + m(p + 1) * 256 : p += 2
                    If n = &HFFFF Then Return Nothing
                    data = New Byte(n - 1) {} : Array.Copy(m, p, data, 0, n) : p += n
                End If
                If data Is Nothing Then Return Nothing
                If Not isText Then Return data
                Return If(typ = &HE7 OrElse typ = &HEF, Encoding.Unicode.GetString(data), Encoding.Latin1.GetString(data))
            Case &H63, &H23, &H22
                p += 4
                If typ <> &H22 Then p += 5
                Dim n = CLng(LE(m, p, 4)) : p += 4
                If n = &HFFFFFFFFL Then Return Nothing
                Dim data(CInt(n) - 1) As Byte : Array.Copy(m, p, data, 0, n) : p += CInt(n)
                If typ = &H22 Then Return data
                Return If(typ = &H63, Encoding.Unicode.GetString(data), Encoding.Latin1.GetString(data))
        End Select
        Throw New Exception("Unsupported parameter type 0x" & typ.ToString("X2"))
    End Function

    ' ---- results ----
    Public Sub Done(curCmd As Integer, count As Long, hasCount As Boolean) Implements IOutput.Done
        WriteDone(If(inRpc, &HFF, &HFD), 1 Or If(hasCount, &H10, 0), curCmd, count)
    End Sub

    Public Sub Result(rs As ResultSet, browse As Boolean, fmtOnly As Boolean) Implements IOutput.Result
        Dim start = o.Position
        Try
            WriteResult(rs, browse, fmtOnly)
        Catch
            o.SetLength(start)
            Throw
        End Try
    End Sub

    Private Sub WriteResult(rs As ResultSet, browse As Boolean, fmtOnly As Boolean)
        ' decide the wire type of each column
        For i = 0 To rs.Cols.Count - 1
            Dim c = rs.Cols(i)
            If c.Kind = "dec" Then
                For Each r In rs.Rows
                    If r(i) IsNot Nothing Then c.Scale = Math.Max(c.Scale, (Decimal.GetBits(CDec(r(i)))(3) >> 16) And 255)
                Next
            ElseIf c.Kind = "str" Then
                Dim mx = 1
                For Each r In rs.Rows
                    If r(i) IsNot Nothing Then mx = Math.Max(mx, CStr(r(i)).Length)
                Next
                If c.Size <= 0 OrElse c.Size > 4000 Then c.Size = If(mx > 4000, -1, 4000)
            End If
        Next
        B(&H81) : U16(rs.Cols.Count)
        For Each c In rs.Cols
            I32(0)
            Dim fl = If(c.NotNull, 0, 1)
            If browse AndAlso c.BaseTable IsNot Nothing Then fl = fl Or If(c.IsIdentity, &H10, &H8)
            U16(fl)
            Select Case c.Kind
                Case "i2" : B(&H26) : B(2)
                Case "i4" : B(&H26) : B(4)
                Case "i8" : B(&H26) : B(8)
                Case "f4" : B(&H6D) : B(4)
                Case "f8" : B(&H6D) : B(8)
                Case "bit" : B(&H68) : B(1)
                Case "dec" : B(&H6A) : B(17) : B(c.Prec) : B(c.Scale)
                Case "dt" : B(&H2A) : B(7)
                Case "date" : B(&H28)
                Case "guid" : B(&H24) : B(16)
                Case "bin" : B(&HA5) : U16(&HFFFF)
                Case Else : B(&HE7) : U16(If(c.Size < 0, &HFFFF, c.Size * 2)) : Raw(Collation)
            End Select
            BVar(c.Name)
        Next
        If browse Then
            Dim tables As New List(Of String)
            For Each c In rs.Cols
                If c.BaseTable IsNot Nothing AndAlso Not tables.Contains(c.BaseTable) Then tables.Add(c.BaseTable)
            Next
            Dim p = Begin(&HA4)
            For Each t In tables : B(1) : UsVar(t) : Next
            [End](p)
            p = Begin(&HA5)
            For i = 0 To rs.Cols.Count - 1
                Dim c = rs.Cols(i)
                Dim tn = If(c.BaseTable Is Nothing, 0, tables.IndexOf(c.BaseTable) + 1)
                Dim stt = If(tn = 0, 4, 0) Or If(c.IsKey, 8, 0)
                Dim diff = tn > 0 AndAlso Not String.Equals(c.BaseCol, c.Name, StringComparison.OrdinalIgnoreCase)
                B(i + 1) : B(tn) : B(stt Or If(diff, &H20, 0))
                If diff Then BVar(c.BaseCol)
            Next
            [End](p)
        End If
        If fmtOnly Then Return
        For Each r In rs.Rows
            B(&HD1)
            For i = 0 To rs.Cols.Count - 1
                WriteValue(rs.Cols(i), r(i))
            Next
        Next
    End Sub

    Private Sub WriteValue(c As ResultCol, v As Object)
        Dim isNull = v Is Nothing
        Select Case c.Kind
            Case "i2", "i4", "i8", "f4", "f8", "bit", "guid"
                Dim n = If(c.Kind = "i2", 2, If(c.Kind = "i4" OrElse c.Kind = "f4", 4, If(c.Kind = "bit", 1, If(c.Kind = "guid", 16, 8))))
                If isNull Then B(0) : Return
                B(n)
                Select Case c.Kind
                    Case "i2" : U16(CInt(v))
                    Case "i4" : I32(CInt(v))
                    Case "i8" : I64(CLng(v))
                    Case "f4" : Raw(BitConverter.GetBytes(CSng(v)))
                    Case "f8" : Raw(BitConverter.GetBytes(CDbl(v)))
                    Case "bit" : B(If(CBool(v), 1, 0))
                    Case "guid" : Raw(CType(v, Guid).ToByteArray())
                End Select
            Case "dec"
                If isNull Then B(0) : Return
                Dim d = CDec(v)
                Dim bits = Decimal.GetBits(d)
                Dim sc = (bits(3) >> 16) And 255
                Dim mag = New BigInteger(CLng(bits(0)) And &HFFFFFFFFL) + (New BigInteger(CLng(bits(1)) And &HFFFFFFFFL) << 32) + (New BigInteger(CLng(bits(2)) And &HFFFFFFFFL) << 64)
                If sc < c.Scale Then mag *= BigInteger.Pow(10, c.Scale - sc)
                If sc > c.Scale Then mag = BigInteger.Divide(mag + BigInteger.Pow(10, sc - c.Scale) / 2, BigInteger.Pow(10, sc - c.Scale))
                B(17) : B(If(d < 0, 0, 1))
                Dim mb = mag.ToByteArray()
                For k = 0 To 15 : B(If(k < mb.Length, mb(k), 0)) : Next
            Case "dt"
                If isNull Then B(0) : Return
                Dim t = CDate(v)
                B(8)
                Dim tk = t.TimeOfDay.Ticks, days = CLng((t.Date - New DateTime(1, 1, 1)).TotalDays)
                For k = 0 To 4 : B(CInt((tk >> (8 * k)) And 255)) : Next
                For k = 0 To 2 : B(CInt((days >> (8 * k)) And 255)) : Next
            Case "date"
                If isNull Then B(0) : Return
                Dim days = CLng((CDate(v).Date - New DateTime(1, 1, 1)).TotalDays)
                B(3) : For k = 0 To 2 : B(CInt((days >> (8 * k)) And 255)) : Next
            Case "bin"
                If isNull Then I64(-1) : Return
                Plp(CType(v, Byte()))
            Case Else
                If isNull Then
                    If c.Size < 0 Then I64(-1) Else U16(&HFFFF)
                    Return
                End If
                Dim data = Encoding.Unicode.GetBytes(CStr(v))
                If c.Size < 0 Then Plp(data) Else U16(data.Length) : Raw(data)
        End Select
    End Sub

    Private Sub Plp(data As Byte())
        I64(data.Length)
        If data.Length > 0 Then I32(data.Length) : Raw(data)
        I32(0)
    End Sub
End Class
