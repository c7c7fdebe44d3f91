' Stands in for SQL Server: a small T-SQL interpreter. Control flow (DECLARE/SET/IF/WHILE/EXEC/RETURN, procedures)
' runs here; every plain statement is translated to PostgreSQL and executed there, variables inlined as literals.
Imports System.Globalization
Imports System.Text
Imports Npgsql

''' <summary>
''' Runs T-SQL batches and procedure calls by lexing and parsing them into statement trees, running
''' control flow in this class and sending every other statement to PostgreSQL as rewritten text
''' with variables inlined. Unlike SQL Server, transactions do not nest, output parameters are not
''' copied back, table variables are refused, and several system variables and options are fixed or
''' ignored.
''' </summary>
Public Class Tok
    Public K As Char, T As String, U As String
    Public Sub New(k As Char, t As String)
        Me.K = k : Me.T = t : U = t.ToUpperInvariant()
    End Sub
    Public Function Is_(w As String) As Boolean
        Return K = "w"c AndAlso U = w
    End Function
End Class

Public Class Var
    Public Value As Object, Type As String, Raw As String
End Class

Public Class Stmt
    Public Kind As String, T As List(Of Tok), Cond As List(Of Tok), Body As Stmt, Els As Stmt, Items As New List(Of Stmt)
End Class

Public Class ProcDef
    Public Name As String, Params As New List(Of String()), Body As Stmt
End Class

Public Class ReturnSignal
    Inherits Exception
    Public Value As Integer
End Class

Public Class TSqlSession
    Private ReadOnly out As IOutput
    Private conn As NpgsqlConnection, tx As NpgsqlTransaction
    Private fmtOnly, browse, noCount As Boolean
    Private rowCount As Long

    Public Sub New(o As IOutput)
        out = o
    End Sub

    ' ---------- connection ----------
    Private Function Conn_() As NpgsqlConnection
        If conn Is Nothing Then conn = Catalog.Source.OpenConnection()
        Return conn
    End Function
    Public Sub EndRequest()
        If tx Is Nothing AndAlso conn IsNot Nothing Then conn.Dispose() : conn = Nothing
    End Sub
    Public Sub Reset()
        Try
            If tx IsNot Nothing Then tx.Rollback()
        Catch
        End Try
        tx = Nothing : fmtOnly = False : browse = False : noCount = False
        EndRequest()
    End Sub
    Public Sub Close()
        Reset()
    End Sub
    Public Sub BeginTran()
        ' BEGIN TRAN while a transaction is open does nothing here, and the first COMMIT ends it.
        ' SQL Server instead counts nested BEGIN TRAN in @@TRANCOUNT and commits only when the
        ' outermost COMMIT brings that count to zero.
        If tx Is Nothing Then tx = Conn_().BeginTransaction()
    End Sub
    Public Sub CommitTran()
        If tx IsNot Nothing Then tx.Commit() : tx = Nothing
    End Sub
    Public Sub RollbackTran()
        If tx IsNot Nothing Then tx.Rollback() : tx = Nothing
    End Sub

    ' ---------- entry points ----------
    Public Sub RunBatch(text As String, vars As Dictionary(Of String, Var))
        Dim sc = If(vars, NewScope())
        Dim toks = Lex(text)
        Dim p = 0
        Dim stmts As New List(Of Stmt)
        While p < toks.Count
            Dim s = ParseStmt(toks, p)
            If s IsNot Nothing Then stmts.Add(s)
        End While
        Try
            For Each s In stmts : Exec(s, sc) : Next
        Catch r As ReturnSignal
        End Try
    End Sub

    Public Function RunRpc(name As String, args As List(Of KeyValuePair(Of String, Object))) As Integer
        If name = "sp_executesql" Then
            Dim sc = NewScope()
            For k = 2 To args.Count - 1
                sc(args(k).Key) = New Var With {.Value = args(k).Value}
            Next
            Dim saved = {fmtOnly, browse, noCount}
            Try
                RunBatch(CStr(args(0).Value), sc)
            Finally
                fmtOnly = saved(0) : browse = saved(1) : noCount = saved(2)
            End Try
            Return 0
        End If
        Dim vals As New List(Of KeyValuePair(Of String, Object))(args)
        Return CallProc(name.Replace("[", "").Replace("]", "").Replace("dbo.", ""), vals, NewScope())
    End Function

    Private Shared Function NewScope() As Dictionary(Of String, Var)
        Return New Dictionary(Of String, Var)(StringComparer.OrdinalIgnoreCase)
    End Function

    ' ---------- lexer ----------
    Public Shared Function Lex(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf(0) : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2) : i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder : i += 1
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then sb.Append("'"c) : i += 2 Else Exit While
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                End While
                i += 1 : r.Add(New Tok("s"c, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c), sb As New StringBuilder : i += 1
                While i < n
                    If s(i) = close Then
                        If i + 1 < n AndAlso s(i + 1) = close Then sb.Append(close) : i += 2 Else Exit While
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                End While
                i += 1 : r.Add(New Tok("q"c, sb.ToString()))
            ElseIf c = "@"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "@"c OrElse s(j) = "#"c OrElse s(j) = "$"c) : j += 1 : End While
                r.Add(New Tok("v"c, s.Substring(i, j - i))) : i = j
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (s(i + 1) = "x"c OrElse s(i + 1) = "X"c) Then
                Dim j = i + 2
                While j < n AndAlso Uri.IsHexDigit(s(j)) : j += 1 : End While
                r.Add(New Tok("b"c, s.Substring(i + 2, j - i - 2))) : i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c OrElse s(j + 1) = "+"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                r.Add(New Tok("n"c, s.Substring(i, j - i))) : i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j = i
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "#"c OrElse s(j) = "$"c) : j += 1 : End While
                r.Add(New Tok("w"c, s.Substring(i, j - i))) : i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If two = "<>" OrElse two = "!=" OrElse two = ">=" OrElse two = "<=" OrElse two = "!<" OrElse two = "!>" OrElse two = "+=" OrElse two = "-=" Then
                    r.Add(New Tok("o"c, two)) : i += 2
                Else
                    r.Add(New Tok("o"c, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    ' ---------- parser ----------
    Private Shared ReadOnly Starts As New HashSet(Of String)({"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "IF", "ELSE", "WHILE", "BEGIN", "END",
        "EXEC", "EXECUTE", "RETURN", "PRINT", "CREATE", "DROP", "ALTER", "TRUNCATE", "COMMIT", "ROLLBACK", "BREAK", "CONTINUE", "RAISERROR", "GO", "USE", "GRANT", "SAVE"})

    Private Shared Function IsStart(t As Tok) As Boolean
        Return t.K = "w"c AndAlso Starts.Contains(t.U)
    End Function

    Public Shared Function ParseStmt(t As List(Of Tok), ByRef p As Integer) As Stmt
        While p < t.Count AndAlso t(p).T = ";" : p += 1 : End While
        If p >= t.Count Then Return Nothing
        Dim f = t(p), nx = If(p + 1 < t.Count, t(p + 1), New Tok("o"c, ""))
        Dim s As New Stmt
        Select Case If(f.K = "w"c, f.U, "")
            Case "BEGIN"
                If nx.Is_("TRAN") OrElse nx.Is_("TRANSACTION") Then
                    s.Kind = "BEGINTRAN" : p += 2
                    If p < t.Count AndAlso t(p).K = "w"c AndAlso Not IsStart(t(p)) Then p += 1
                    Return s
                End If
                Dim isTry = nx.Is_("TRY")
                p += If(isTry OrElse nx.Is_("CATCH"), 2, 1)
                s.Kind = "BLOCK"
                While p < t.Count AndAlso Not t(p).Is_("END")
                    Dim c = ParseStmt(t, p)
                    If c IsNot Nothing Then s.Items.Add(c)
                End While
                p += 1
                If isTry Then
                    p += 1 ' TRY
                    Dim tr As New Stmt With {.Kind = "TRY", .Body = s}
                    If p < t.Count AndAlso t(p).Is_("BEGIN") Then
                        tr.Els = ParseStmt(t, p) ' BEGIN CATCH ... END
                        p += 1 ' CATCH
                    End If
                    Return tr
                End If
                If p < t.Count AndAlso t(p).Is_("CATCH") Then p += 1
                Return s
            Case "IF", "WHILE"
                s.Kind = f.U : p += 1
                Dim a = p
                ReadUntil(t, p, True)
                s.Cond = t.GetRange(a, p - a)
                s.Body = ParseStmt(t, p)
                While p < t.Count AndAlso t(p).T = ";" : p += 1 : End While
                If s.Kind = "IF" AndAlso p < t.Count AndAlso t(p).Is_("ELSE") Then p += 1 : s.Els = ParseStmt(t, p)
                Return s
            Case "CREATE", "ALTER"
                If nx.Is_("PROC") OrElse nx.Is_("PROCEDURE") OrElse nx.Is_("FUNCTION") OrElse nx.Is_("VIEW") OrElse nx.Is_("TRIGGER") Then
                    s.Kind = "CREATE" : s.T = t.GetRange(p, t.Count - p) : p = t.Count : Return s
                End If
            Case "COMMIT", "ROLLBACK", "SAVE"
                s.Kind = f.U : p += 1
                If p < t.Count AndAlso (t(p).Is_("TRAN") OrElse t(p).Is_("TRANSACTION") OrElse t(p).Is_("WORK")) Then p += 1
                If p < t.Count AndAlso t(p).K = "w"c AndAlso Not IsStart(t(p)) Then p += 1
                Return s
            Case "BREAK", "CONTINUE"
                s.Kind = f.U : p += 1 : Return s
            Case "RETURN"
                s.Kind = "RETURN" : p += 1
                Dim a = p
                If p < t.Count AndAlso Not IsStart(t(p)) AndAlso t(p).T <> ";" Then ReadUntil(t, p, True)
                s.T = t.GetRange(a, p - a) : Return s
            Case "GO"
                p += 1 : Return Nothing
        End Select
        Dim st = p
        p += 1
        ReadUntil(t, p, False, f.U)
        s.T = t.GetRange(st, p - st)
        Select Case If(f.K = "w"c, f.U, "")
            Case "DECLARE", "EXEC", "EXECUTE", "PRINT", "RAISERROR", "USE", "GRANT"
                s.Kind = f.U
            Case "SET"
                s.Kind = If(nx.K = "v"c, "SETVAR", "OPTION")
            Case "SELECT"
                s.Kind = If(nx.K = "v"c AndAlso st + 2 < t.Count AndAlso (t(st + 2).T = "=" OrElse t(st + 2).T = "+="), "SELECTVAR", "SQL")
            Case Else
                s.Kind = "SQL"
        End Select
        Return s
    End Function

    ' Moves p to the first token after the statement (or the condition, when cond) that starts at p.
    Private Shared Sub ReadUntil(t As List(Of Tok), ByRef p As Integer, cond As Boolean, Optional first As String = "")
        Dim depth = 0, cases = 0, sawSelect = False, sawSet = False
        While p < t.Count
            Dim x = t(p)
            If x.T = "(" AndAlso x.K = "o"c Then
                depth += 1
            ElseIf x.T = ")" AndAlso x.K = "o"c Then
                depth -= 1
            ElseIf depth = 0 Then
                If x.T = ";" AndAlso x.K = "o"c Then Return
                If x.Is_("CASE") Then
                    cases += 1
                ElseIf x.Is_("END") AndAlso cases > 0 Then
                    cases -= 1
                ElseIf cases = 0 AndAlso IsStart(x) Then
                    Dim prev = If(p > 0, t(p - 1), Nothing)
                    Dim cont = False
                    If x.U = "SELECT" AndAlso prev IsNot Nothing AndAlso (prev.Is_("UNION") OrElse prev.Is_("ALL") OrElse prev.Is_("EXCEPT") OrElse prev.Is_("INTERSECT")) Then cont = True
                    If x.U = "SELECT" AndAlso first = "INSERT" AndAlso Not sawSelect Then sawSelect = True : cont = True
                    If (x.U = "EXEC" OrElse x.U = "EXECUTE") AndAlso first = "INSERT" AndAlso Not sawSelect Then sawSelect = True : cont = True
                    If x.U = "SET" AndAlso first = "UPDATE" AndAlso Not sawSet Then sawSet = True : cont = True
                    If Not cont AndAlso Not cond AndAlso first = "SET" AndAlso p > 0 AndAlso t(p - 1).T = "=" Then cont = True
                    If Not cont Then Return
                End If
            End If
            p += 1
        End While
    End Sub

    Public Shared Function Matching(t As List(Of Tok), open As Integer) As Integer
        Dim d = 0
        For k = open To t.Count - 1
            If t(k).K = "o"c AndAlso t(k).T = "(" Then d += 1
            If t(k).K = "o"c AndAlso t(k).T = ")" Then d -= 1 : If d = 0 Then Return k
        Next
        Throw New Exception("Incorrect syntax: missing ')'.")
    End Function

    ' Ranges (start, end-inclusive) split at depth-0 commas in [a, b).
    Public Shared Function SplitComma(t As List(Of Tok), a As Integer, b As Integer) As List(Of Integer())
        Dim r As New List(Of Integer()), d = 0, st = a
        For k = a To b - 1
            If t(k).K = "o"c Then
                If t(k).T = "(" Then d += 1
                If t(k).T = ")" Then d -= 1
                If t(k).T = "," AndAlso d = 0 Then
                    If k > st Then r.Add({st, k - 1})
                    st = k + 1
                End If
            End If
        Next
        If b > st Then r.Add({st, b - 1})
        Return r
    End Function

    ' ---------- types and literals ----------
    ' The T-SQL type starting at t(a) (with its (n[,m]) if any) as a PostgreSQL type; a moves past it.
    Public Shared Function MapType(t As List(Of Tok), ByRef a As Integer, b As Integer) As String
        Dim name = t(a).T.ToUpperInvariant()
        a += 1
        Dim args = ""
        If a < b AndAlso t(a).T = "(" Then
            Dim e = Matching(t, a)
            For k = a To e : args &= t(k).T : Next
            a = e + 1
        End If
        Select Case name
            Case "INT", "INTEGER" : Return "integer"
            Case "BIGINT" : Return "bigint"
            ' TINYINT maps to smallint, so negative values and values above 255 are stored here,
            ' whereas SQL Server rejects them with an arithmetic overflow error.
            Case "SMALLINT", "TINYINT" : Return "smallint"
            Case "BIT" : Return "boolean"
            Case "DECIMAL", "NUMERIC", "DEC" : Return "numeric" & args
            Case "MONEY" : Return "numeric(19,4)"
            Case "SMALLMONEY" : Return "numeric(10,4)"
            Case "FLOAT" : Return "double precision"
            Case "REAL" : Return "real"
            Case "DATETIME", "SMALLDATETIME", "DATETIME2" : Return "timestamp"
            Case "DATE" : Return "date"
            Case "TIME" : Return "time"
            Case "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT", "SYSNAME", "XML" : Return "citext"
            Case "VARBINARY", "BINARY", "IMAGE", "TIMESTAMP", "ROWVERSION" : Return "bytea"
            Case "UNIQUEIDENTIFIER" : Return "uuid"
            Case Else : Return name.ToLowerInvariant() & args
        End Select
    End Function

    ' PostgreSQL text can't hold U+0000, which SQL Server keeps (an encrypted password may hold one): a string takes
    ' it in as U+FFFF, a noncharacter no text holds, and gives it back on the way out, so equal texts still compare equal.
    Public Const Nul As Char = ChrW(&HFFFF)

    Public Shared Function Lit(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return "NULL"
        Dim inv = CultureInfo.InvariantCulture
        Select Case True
            Case TypeOf v Is String : Return "'" & CStr(v).Replace("'", "''").Replace(ChrW(0), Nul) & "'"
            Case TypeOf v Is Boolean : Return If(CBool(v), "true", "false")
            Case TypeOf v Is Integer, TypeOf v Is Long, TypeOf v Is Short, TypeOf v Is Byte
                Return If(CLng(v) < 0, "(" & CLng(v) & ")", CLng(v).ToString())
            Case TypeOf v Is Decimal : Return "CAST(" & CDec(v).ToString(inv) & " AS numeric)"
            Case TypeOf v Is Double, TypeOf v Is Single : Return "CAST('" & CDbl(v).ToString("R", inv) & "' AS double precision)"
            Case TypeOf v Is DateTime : Return "CAST('" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.ffffff", inv) & "' AS timestamp)"
            Case TypeOf v Is TimeSpan : Return "CAST('" & CType(v, TimeSpan).ToString() & "' AS time)"
            Case TypeOf v Is Byte() : Return "CAST('\x" & Convert.ToHexString(CType(v, Byte())) & "' AS bytea)"
            Case TypeOf v Is Guid : Return "CAST('" & v.ToString() & "' AS uuid)"
        End Select
        Return "'" & v.ToString().Replace("'", "''") & "'"
    End Function

    Private Shared ReadOnly Reserved As New HashSet(Of String)({"USER", "ORDER", "DESC", "ASC", "CHECK", "DEFAULT", "END", "LIMIT", "OFFSET", "ANALYSE", "ANALYZE",
        "BOTH", "LEADING", "TRAILING", "ONLY", "PLACING", "SYMMETRIC", "VARIADIC", "WINDOW", "ARRAY", "DO", "FETCH", "RETURNING", "LATERAL", "TABLE", "GROUP", "FROM",
        "SELECT", "WHERE", "TO", "FOR", "ALL", "AND", "OR", "NOT", "NULL", "CASE", "WHEN", "THEN", "ELSE", "IN", "IS", "LIKE", "ON", "AS", "JOIN", "LEFT", "RIGHT",
        "INNER", "OUTER", "FULL", "CROSS", "UNION", "DISTINCT", "HAVING", "INTO", "PRIMARY", "KEY", "FOREIGN", "REFERENCES", "UNIQUE", "CONSTRAINT", "CREATE",
        "COLUMN", "COLLATE", "CURRENT_USER", "SESSION_USER", "CURRENT_DATE", "CURRENT_TIME", "BINARY", "ILIKE", "SIMILAR", "VERBOSE", "NATURAL", "ISNULL", "NOTNULL",
        "OVERLAPS", "FREEZE", "TABLESAMPLE", "AUTHORIZATION", "INITIALLY", "DEFERRABLE", "GRANT", "ANY", "SOME", "EXCEPT", "INTERSECT", "CAST", "TRUE", "FALSE", "BETWEEN"})

    Public Shared Function Ident(name As String) As String
        If System.Text.RegularExpressions.Regex.IsMatch(name, "^[A-Za-z_][A-Za-z0-9_]*$") AndAlso Not Reserved.Contains(name.ToUpperInvariant()) Then Return name
        Return """" & name.ToLowerInvariant().Replace("""", """""") & """"
    End Function

    ' ---------- translation of one statement ----------
    Private Function VarText(x As Tok, sc As Dictionary(Of String, Var)) As String
        Select Case x.U
            Case "@@ROWCOUNT" : Return rowCount.ToString()
            Case "@@IDENTITY" : Return "scope_identity()"
            ' @@ERROR is always 0 here, while SQL Server gives the error number of the statement
            ' just run.
            Case "@@ERROR" : Return "0"
            ' @@TRANCOUNT is only ever 0 or 1 because transactions do not nest here; SQL Server
            ' reports the nesting depth.
            Case "@@TRANCOUNT" : Return If(tx Is Nothing, "0", "1")
            ' @@SPID is fixed at 1 for every session, unlike SQL Server, which gives each session
            ' its own id.
            Case "@@SPID" : Return "1"
            Case "@@VERSION" : Return "'SqlServer stand-in on PostgreSQL'"
        End Select
        Dim v As Var = Nothing
        If Not sc.TryGetValue(x.T, v) Then Throw New Exception("Must declare the scalar variable """ & x.T & """.")
        If v.Raw Is Nothing AndAlso v.Type = "citext" AndAlso TypeOf v.Value Is String Then Return "CAST(" & Lit(v.Value) & " AS citext)"
        Return If(v.Raw, Lit(v.Value))
    End Function

    Private Shared ReadOnly DateParts As New HashSet(Of String)({"DATEADD", "DATEDIFF", "DATEPART", "DATENAME"})

    Public Function Tr(t As List(Of Tok), a As Integer, b As Integer, sc As Dictionary(Of String, Var)) As String
        Dim sb As New StringBuilder, depth = 0
        Dim limits As New List(Of Integer()) ' {depth, n}
        Dim i = a
        While i < b
            Dim x = t(i)
            Dim nx = If(i + 1 < b, t(i + 1), New Tok("o"c, ""))
            Dim prev = If(i > a, t(i - 1), Nothing)
            Select Case x.K
                Case "q"c
                    If x.U = "DBO" AndAlso nx.T = "." Then i += 2 : Continue While
                    sb.Append(Ident(x.T))
                Case "s"c : sb.Append(Lit(x.T))
                Case "v"c : sb.Append(VarText(x, sc))
                Case "b"c : sb.Append("CAST('\x" & x.T & "' AS bytea)")
                Case "n"c : sb.Append(x.T)
                Case "o"c
                    If x.T = "(" Then depth += 1
                    If x.T = ")" Then
                        For k = limits.Count - 1 To 0 Step -1
                            If limits(k)(0) = depth Then sb.Append(" LIMIT " & limits(k)(1)) : limits.RemoveAt(k)
                        Next
                        depth -= 1
                    End If
                    If x.T = ";" Then i += 1 : Continue While
                    sb.Append(x.T)
                Case Else
                    If x.U = "DBO" AndAlso nx.T = "." Then i += 2 : Continue While
                    If x.U = "TOP" AndAlso prev IsNot Nothing AndAlso (prev.Is_("SELECT") OrElse prev.Is_("DISTINCT") OrElse prev.Is_("ALL")) Then
                        Dim n As String
                        If nx.T = "(" Then
                            Dim e = Matching(t, i + 1)
                            n = Tr(t, i + 2, e, sc) : i = e + 1
                        Else
                            n = If(nx.K = "v"c, VarText(nx, sc), nx.T) : i += 2
                        End If
                        ' With PERCENT the number is still applied as a row LIMIT, so TOP 10
                        ' PERCENT returns at most 10 rows, whereas SQL Server returns that
                        ' percentage of the result's rows.
                        If i < b AndAlso t(i).Is_("PERCENT") Then i += 1
                        limits.Add({depth, CInt(Val(n))})
                        Continue While
                    End If
                    If nx.T = "(" AndAlso nx.K = "o"c Then
                        Dim e = Matching(t, i + 1)
                        If e < b Then
                            Dim fn = FuncCall(t, i, e, sc)
                            If fn IsNot Nothing Then sb.Append(fn).Append(" "c) : i = e + 1 : Continue While
                        End If
                    End If
                    If x.U = "AS" AndAlso nx.K = "s"c Then
                        sb.Append("AS ").Append(Ident(nx.T)).Append(" "c) : i += 2 : Continue While
                    End If
                    sb.Append(x.T)
                    If x.U = "DELETE" AndAlso Not nx.Is_("FROM") Then sb.Append(" FROM")
                    If x.U = "INSERT" AndAlso Not nx.Is_("INTO") Then sb.Append(" INTO")
            End Select
            sb.Append(" "c)
            i += 1
        End While
        For Each l In limits : sb.Append(" LIMIT " & l(1)) : Next
        Return sb.ToString()
    End Function

    ' Function calls that PostgreSQL spells differently; Nothing when the call stays as written.
    Private Function FuncCall(t As List(Of Tok), i As Integer, e As Integer, sc As Dictionary(Of String, Var)) As String
        Dim name = t(i).U
        Select Case name
            Case "CONVERT"
                Dim args = SplitComma(t, i + 2, e)
                Dim ta = args(0)(0)
                Dim tname = t(ta).U
                Dim pgType = MapType(t, ta, args(0)(1) + 1)
                Dim expr = Tr(t, args(1)(0), args(1)(1) + 1, sc)
                Dim style = If(args.Count > 2, Tr(t, args(2)(0), args(2)(1) + 1, sc), "0")
                Return ConvertTo(tname, pgType, t, args(0), expr, style)
            Case "CAST"
                Dim asAt = -1, d = 0
                For k = i + 2 To e - 1
                    If t(k).T = "(" Then d += 1
                    If t(k).T = ")" Then d -= 1
                    If d = 0 AndAlso t(k).Is_("AS") Then asAt = k
                Next
                If asAt < 0 Then Return Nothing
                Dim ta = asAt + 1
                Dim tname = t(ta).U
                Dim pgType = MapType(t, ta, e)
                Return ConvertTo(tname, pgType, t, {asAt + 1, e - 1}, Tr(t, i + 2, asAt, sc), "0")
            Case "ISNULL" : Return "COALESCE(" & Tr(t, i + 2, e, sc) & ")"
            Case "COUNT" : Return "CAST(COUNT(" & Tr(t, i + 2, e, sc) & ") AS integer)"
            Case "GETDATE" : Return "getdate()"
            Case "LEN" : Return "len(CAST(" & Tr(t, i + 2, e, sc) & " AS text))"
            Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                Dim args = SplitComma(t, i + 2, e)
                Dim sb As New StringBuilder(If(name = "DATENAME", "datepart", name.ToLowerInvariant()) & "('" & t(args(0)(0)).T & "'")
                For k = 1 To args.Count - 1 : sb.Append(", ").Append(Tr(t, args(k)(0), args(k)(1) + 1, sc)) : Next
                Return sb.Append(")").ToString()
            Case "DB_NAME" : Return "current_database()"
        End Select
        Return Nothing
    End Function

    Private Shared Function ConvertTo(tname As String, pgType As String, t As List(Of Tok), typeRange As Integer(), expr As String, style As String) As String
        Select Case tname
            Case "DATETIME", "SMALLDATETIME", "DATETIME2" : Return "t_dt(" & expr & ", " & style & ")"
            Case "DATE" : Return "CAST(t_dt(" & expr & ", " & style & ") AS date)"
            Case "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT", "SYSNAME"
                Dim s = "t_str(" & expr & ", " & style & ")"
                Dim ln = typeRange(0) + 2
                If ln <= typeRange(1) AndAlso t(ln).K = "n"c Then s = "left(" & s & ", " & t(ln).T & ")"
                Return s
            Case Else : Return "CAST(" & expr & " AS " & pgType & ")"
        End Select
    End Function

    ' ---------- execution ----------
    Private Sub Exec(s As Stmt, sc As Dictionary(Of String, Var))
        Select Case s.Kind
            Case "BLOCK"
                For Each c In s.Items : Exec(c, sc) : Next
            Case "TRY"
                Try
                    Exec(s.Body, sc)
                Catch ex As Exception When Not TypeOf ex Is ReturnSignal AndAlso Not TypeOf ex Is LoopSignal
                    If s.Els IsNot Nothing Then Exec(s.Els, sc)
                End Try
            Case "IF"
                If Truth(s.Cond, sc) Then
                    Exec(s.Body, sc)
                ElseIf s.Els IsNot Nothing Then
                    Exec(s.Els, sc)
                End If
            Case "WHILE"
                Dim guard = 0
                While Truth(s.Cond, sc)
                    guard += 1
                    ' A WHILE loop that runs more than 1,000,000 times fails here; SQL Server sets
                    ' no such limit.
                    If guard > 1000000 Then Throw New Exception("WHILE loop runs too long.")
                    Try
                        Exec(s.Body, sc)
                    Catch l As LoopSignal
                        If l.Break Then Exit While
                    End Try
                End While
            Case "BREAK", "CONTINUE" : Throw New LoopSignal With {.Break = s.Kind = "BREAK"}
            Case "RETURN"
                Dim r As New ReturnSignal
                If s.T.Count > 0 Then r.Value = CInt(Scalar(Tr(s.T, 0, s.T.Count, sc)))
                Throw r
            Case "DECLARE" : Declare_(s.T, sc)
            Case "SETVAR"
                Dim name = s.T(1).T
                Dim v = GetVar(sc, name)
                Dim op = s.T(2).T
                Dim expr = Tr(s.T, 3, s.T.Count, sc)
                If op = "+=" Then expr = VarText(s.T(1), sc) & " + " & expr
                v.Value = Scalar(expr, v.Type)
            Case "SELECTVAR" : SelectVar(s.T, sc)
            Case "OPTION" : SetOption(s.T)
            Case "EXEC", "EXECUTE" : ExecStmt(s.T, sc)
            Case "BEGINTRAN" : BeginTran()
            Case "COMMIT" : CommitTran()
            Case "ROLLBACK" : RollbackTran()
            Case "CREATE" : Catalog.Create(Me, s.T)
            ' PRINT, USE, GRANT and SAVE TRAN are accepted and ignored. SQL Server would send the
            ' PRINT message to the client, switch the database, change permissions, and create a
            ' savepoint.
            Case "PRINT", "USE", "GRANT", "SAVE"
            Case "RAISERROR"
                Dim e = Matching(s.T, 1)
                Dim args = SplitComma(s.T, 2, e)
                ' Only the message argument is used, and the statement always throws. SQL Server
                ' substitutes the format arguments into the message, and for severity 10 or lower
                ' it only sends an informational message without raising an error.
                Throw New Exception(CStr(Scalar(Tr(s.T, args(0)(0), args(0)(1) + 1, sc))))
            Case Else
                If s.T(0).Is_("CREATE") AndAlso s.T.Count > 1 AndAlso s.T(1).Is_("TABLE") Then Catalog.CreateTable(Me, s.T, sc) : Return
                RunSql(Tr(s.T, 0, s.T.Count, sc), s.T)
        End Select
    End Sub

    Private Class LoopSignal
        Inherits Exception
        Public Break As Boolean
    End Class

    Private Shared Function GetVar(sc As Dictionary(Of String, Var), name As String) As Var
        Dim v As Var = Nothing
        If Not sc.TryGetValue(name, v) Then Throw New Exception("Must declare the scalar variable """ & name & """.")
        Return v
    End Function

    Private Sub Declare_(t As List(Of Tok), sc As Dictionary(Of String, Var))
        For Each r In SplitComma(t, 1, t.Count)
            Dim a = r(0)
            Dim name = t(a).T : a += 1
            If t(a).Is_("AS") Then a += 1
            ' Table variables are refused with an error, while SQL Server supports DECLARE @t
            ' TABLE.
            If t(a).Is_("TABLE") Then Throw New Exception("Table variables are not supported by the stand-in.")
            Dim typ = MapType(t, a, r(1) + 1)
            Dim v As New Var With {.Type = typ}
            If a <= r(1) AndAlso t(a).T = "=" Then v.Value = Scalar(Tr(t, a + 1, r(1) + 1, sc), typ)
            sc(name) = v
        Next
    End Sub

    Private Sub SelectVar(t As List(Of Tok), sc As Dictionary(Of String, Var))
        ' SELECT @a = e1, @b = e2 [FROM ...]: run SELECT e1, e2 ..., assign from the last row
        Dim fromAt = t.Count, d = 0
        For k = 1 To t.Count - 1
            If t(k).T = "(" Then d += 1
            If t(k).T = ")" Then d -= 1
            If d = 0 AndAlso (t(k).Is_("FROM") OrElse t(k).Is_("WHERE") OrElse t(k).Is_("ORDER") OrElse t(k).Is_("GROUP")) Then fromAt = k : Exit For
        Next
        Dim names As New List(Of String), sb As New StringBuilder("SELECT ")
        For Each r In SplitComma(t, 1, fromAt)
            names.Add(t(r(0)).T)
            Dim ex = Tr(t, r(0) + 2, r(1) + 1, sc)
            If t(r(0) + 1).T = "+=" Then ex = VarText(t(r(0)), sc) & " + " & ex
            If names.Count > 1 Then sb.Append(", ")
            Dim vt = GetVar(sc, t(r(0)).T).Type
            sb.Append(If(vt Is Nothing, ex, "CAST(" & ex & " AS " & vt & ")"))
        Next
        sb.Append(" "c).Append(Tr(t, fromAt, t.Count, sc))
        Dim rs = Query(sb.ToString())
        rowCount = rs.Rows.Count
        If rs.Rows.Count = 0 Then Return
        Dim last = rs.Rows(rs.Rows.Count - 1)
        For k = 0 To names.Count - 1 : GetVar(sc, names(k)).Value = last(k) : Next
    End Sub

    Private Sub SetOption(t As List(Of Tok))
        If t.Count < 3 Then Return
        Dim onOff = t(t.Count - 1).Is_("ON")
        ' Only FMTONLY, NO_BROWSETABLE and NOCOUNT are kept. Any other SET option, such as
        ' XACT_ABORT, is accepted with no effect, whereas SQL Server applies it.
        Select Case t(1).U
            Case "FMTONLY" : fmtOnly = onOff
            Case "NO_BROWSETABLE" : browse = onOff
            Case "NOCOUNT" : noCount = onOff
        End Select
    End Sub

    Private Function Truth(cond As List(Of Tok), sc As Dictionary(Of String, Var)) As Boolean
        Return CInt(Scalar("CASE WHEN " & Tr(cond, 0, cond.Count, sc) & " THEN 1 ELSE 0 END")) = 1
    End Function

    Private Function Scalar(expr As String, Optional type As String = Nothing) As Object
        Return Query("SELECT " & If(type Is Nothing, expr, "CAST(" & expr & " AS " & type & ")")).Rows(0)(0)
    End Function

    ' EXEC proc args | EXEC @r = proc args | EXEC (sql) | EXEC sp_executesql ...
    Private Sub ExecStmt(t As List(Of Tok), sc As Dictionary(Of String, Var))
        Dim a = 1
        If a < t.Count AndAlso t(a).T = "(" Then
            Dim e = Matching(t, a)
            RunBatch(CStr(Scalar(Tr(t, a + 1, e, sc))), Nothing) : Return
        End If
        Dim retVar As String = Nothing
        If a + 1 < t.Count AndAlso t(a).K = "v"c AndAlso t(a + 1).T = "=" Then retVar = t(a).T : a += 2
        Dim name = ""
        While a < t.Count AndAlso (t(a).K = "w"c OrElse t(a).K = "q"c OrElse t(a).T = ".")
            If t(a).T <> "." AndAlso t(a).U <> "DBO" Then name = t(a).T
            a += 1
        End While
        Dim args As New List(Of KeyValuePair(Of String, Object))
        For Each r In SplitComma(t, a, t.Count)
            Dim pn As String = Nothing, st = r(0), en = r(1)
            If st + 1 <= en AndAlso t(st).K = "v"c AndAlso t(st + 1).T = "=" Then pn = t(st).T : st += 2
            ' The OUTPUT marker is dropped and the argument is passed in by value only, so the
            ' caller's variable keeps its old value after the call. SQL Server copies output
            ' parameter values back.
            If t(en).Is_("OUTPUT") OrElse t(en).Is_("OUT") Then en -= 1
            Dim v As Object
            If st = en AndAlso t(st).K = "v"c AndAlso Not t(st).T.StartsWith("@@") Then
                v = GetVar(sc, t(st).T).Value
            ElseIf st = en AndAlso t(st).K = "s"c Then
                v = t(st).T
            ElseIf st = en AndAlso t(st).Is_("DEFAULT") Then
                Continue For
            Else
                v = Scalar(Tr(t, st, en + 1, sc))
            End If
            args.Add(New KeyValuePair(Of String, Object)(pn, v))
        Next
        If name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim named As New List(Of KeyValuePair(Of String, Object))
            For Each x In args : named.Add(New KeyValuePair(Of String, Object)(If(x.Key, ""), x.Value)) : Next
            RunRpc("sp_executesql", named) : Return
        End If
        Dim ret = CallProc(name, args, sc)
        If retVar IsNot Nothing Then GetVar(sc, retVar).Value = ret
    End Sub

    Private Function CallProc(name As String, args As List(Of KeyValuePair(Of String, Object)), sc As Dictionary(Of String, Var)) As Integer
        Dim pd = Catalog.GetProc(Me, name)
        If pd Is Nothing Then Throw New Exception("Could not find stored procedure '" & name & "'.")
        Dim ps = NewScope()
        Dim casts As New List(Of String)
        For k = 0 To pd.Params.Count - 1
            Dim p = pd.Params(k)
            Dim v As Object = Nothing, given = False
            For Each x In args
                If x.Key IsNot Nothing AndAlso x.Key.Equals(p(0), StringComparison.OrdinalIgnoreCase) Then v = x.Value : given = True
            Next
            If Not given AndAlso k < args.Count AndAlso args(k).Key Is Nothing Then v = args(k).Value : given = True
            ' A parameter that is neither passed nor has a default silently becomes NULL here; SQL
            ' Server fails the call with an error that the procedure expects that parameter.
            casts.Add(If(given, "CAST(" & Lit(v) & " AS " & p(1) & ")", If(p(2), "NULL")))
            ps(p(0)) = New Var With {.Type = p(1)}
        Next
        If casts.Count > 0 Then
            Dim rs = Query("SELECT " & String.Join(", ", casts))
            For k = 0 To pd.Params.Count - 1 : ps(pd.Params(k)(0)).Value = rs.Rows(0)(k) : Next
        End If
        If fmtOnly Then Return 0
        Try
            Exec(pd.Body, ps)
        Catch r As ReturnSignal
            Return r.Value
        End Try
        Return 0
    End Function

    ' ---------- PostgreSQL ----------
    Public Function Query(sql As String) As ResultSet
        Dim rs As ResultSet = Nothing
        Run(sql, Sub(r) rs = r)
        Return rs
    End Function

    Private Sub RunSql(sql As String, orig As List(Of Tok))
        Dim isSelect = orig(0).Is_("SELECT") OrElse orig(0).Is_("WITH") OrElse orig(0).T = "("
        If fmtOnly AndAlso Not isSelect Then Return
        Dim cmdCode = If(orig(0).Is_("INSERT"), &HC3, If(orig(0).Is_("UPDATE"), &HC5, If(orig(0).Is_("DELETE"), &HC4, &HC1)))
        Dim got = False
        Dim n = Run(sql, Sub(rs)
                             got = True
                             Catalog.Names(Me, rs, orig, browse)
                             out.Result(rs, browse, fmtOnly)
                         End Sub)
        rowCount = n
        If got Then
            out.Done(&HC1, n, Not noCount AndAlso Not fmtOnly)
        ElseIf n >= 0 Then
            out.Done(cmdCode, n, Not noCount)
        End If
    End Sub

    ' Runs sql on PostgreSQL (inside a savepoint when a transaction is open); hands each result set on; returns rows.
    Public Function Run(sql As String, onResult As Action(Of ResultSet)) As Long
        Dim c = Conn_()
        If tx IsNot Nothing Then ExecNonQuery("SAVEPOINT tsql_sp")
        Dim results As New List(Of ResultSet)
        Dim n As Long = -1
        Try
            Using cmd As New NpgsqlCommand(sql, c, tx)
                Using r = cmd.ExecuteReader()
                    Do
                        If r.FieldCount > 0 Then
                            results.Add(ReadResult(r))
                            n = results(results.Count - 1).Rows.Count
                        Else
                            n = r.RecordsAffected
                        End If
                    Loop While r.NextResult()
                End Using
            End Using
            If tx IsNot Nothing Then ExecNonQuery("RELEASE SAVEPOINT tsql_sp")
        Catch ex As Exception
            If tx IsNot Nothing Then ExecNonQuery("ROLLBACK TO SAVEPOINT tsql_sp")
            If Settings.Trace Then Console.Error.WriteLine("ERR " & TdsSession.ErrText(ex) & " | " & sql)
            Throw
        End Try
        If onResult IsNot Nothing Then results.ForEach(onResult)
        Return n
    End Function

    Private Sub ExecNonQuery(sql As String)
        Using cmd As New NpgsqlCommand(sql, conn, tx)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function ReadResult(r As NpgsqlDataReader) As ResultSet
        Dim rs As New ResultSet
        Dim schema = r.GetColumnSchema()
        For i = 0 To r.FieldCount - 1
            Dim c As New ResultCol With {.Name = r.GetName(i)}
            Dim dn = r.GetDataTypeName(i).ToLowerInvariant()
            c.TableOid = schema(i).TableOID
            c.AttNum = If(schema(i).ColumnAttributeNumber, 0S)
            Select Case True
                Case dn = "smallint" : c.Kind = "i2"
                Case dn = "integer" : c.Kind = "i4"
                Case dn = "bigint" : c.Kind = "i8"
                Case dn = "real" : c.Kind = "f4"
                Case dn = "double precision" : c.Kind = "f8"
                Case dn = "boolean" : c.Kind = "bit"
                Case dn.StartsWith("numeric")
                    c.Kind = "dec"
                    If schema(i).NumericPrecision.HasValue AndAlso schema(i).NumericPrecision.Value > 0 Then
                        c.Prec = Math.Min(38, schema(i).NumericPrecision.Value) : c.Scale = If(schema(i).NumericScale, 0)
                    Else
                        c.Prec = 38
                    End If
                Case dn.StartsWith("timestamp") : c.Kind = "dt"
                Case dn = "date" : c.Kind = "date"
                Case dn = "bytea" : c.Kind = "bin"
                Case dn = "uuid" : c.Kind = "guid"
                Case Else
                    c.Kind = "str"
                    If dn.StartsWith("character varying(") OrElse dn.StartsWith("character(") Then c.Size = CInt(Val(dn.Substring(dn.IndexOf("("c) + 1)))
            End Select
            rs.Cols.Add(c)
        Next
        While r.Read()
            Dim row(r.FieldCount - 1) As Object
            For i = 0 To r.FieldCount - 1
                If r.IsDBNull(i) Then Continue For
                Dim k = rs.Cols(i).Kind
                If k = "str" Then
                    row(i) = If(TypeOf r.GetValue(i) Is String, r.GetString(i).Replace(Nul, ChrW(0)), Convert.ToString(r.GetValue(i), CultureInfo.InvariantCulture))
                ElseIf k = "date" Then
                    row(i) = r.GetDateTime(i)
                Else
                    row(i) = r.GetValue(i)
                End If
            Next
            rs.Rows.Add(row)
        End While
        Return rs
    End Function
End Class
