' Stands in for SQL Server: start-up, settings, and the catalog the stand-in keeps beside PostgreSQL's own
' (T-SQL procedures as text, the spelling of table and column names, inline table-valued functions).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports Npgsql

Public Module Settings
    Public Port As Integer = 14330, User As String = "sa", Password As String = "", Database As String = "obvezo"
    Public PgPort As Integer = 54330, RunDir As String = "/tmp", Scripts As String = "", Trace As Boolean

    Public Sub Load(path As String)
        For Each line In File.ReadAllLines(path)
            Dim k = line.IndexOf("="c)
            If line.StartsWith("#") OrElse k < 0 Then Continue For
            Dim v = line.Substring(k + 1).Trim()
            Select Case line.Substring(0, k).Trim()
                Case "PORT" : Port = CInt(v)
                Case "USER" : User = v
                Case "PASSWORD" : Password = v
                Case "DATABASE" : Database = v
                Case "PGPORT" : PgPort = CInt(v)
                Case "RUNDIR" : RunDir = v
                Case "SCRIPTS" : Scripts = System.IO.Path.GetFullPath(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(path)), v))
            End Select
        Next
        Trace = Environment.GetEnvironmentVariable("SQLSTANDIN_TRACE") = "1"
    End Sub
End Module

Public Module Program
    Public Sub Main(args As String())
        Settings.Load(If(args.Length > 0, args(0), System.IO.Path.Combine(AppContext.BaseDirectory, "..", "settings.conf")))
        Catalog.Init()
        ' The server listens only on the loopback address, so other machines cannot connect. SQL
        ' Server can accept remote TCP clients, and its usual port is 1433, not the 14330 default
        ' here.
        Dim l As New TcpListener(IPAddress.Loopback, Settings.Port)
        l.Start()
        Console.WriteLine("listening on 127.0.0.1," & Settings.Port)
        Do
            Dim s = l.AcceptSocket()
            s.NoDelay = True
            Dim t As New Threading.Thread(AddressOf New TdsSession(s).Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module

Public Class NullOutput
    Implements IOutput
    Public Sub Result(rs As ResultSet, browse As Boolean, fmtOnly As Boolean) Implements IOutput.Result
    End Sub
    Public Sub Done(curCmd As Integer, count As Long, hasCount As Boolean) Implements IOutput.Done
    End Sub
End Class

Public Module Catalog
    Public Source As NpgsqlDataSource
    Private ReadOnly rels As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly globalNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly relNames As New Dictionary(Of UInteger, String)
    Private ReadOnly procs As New Dictionary(Of String, ProcDef)(StringComparer.OrdinalIgnoreCase)

    Public Sub Init()
        Dim b As New NpgsqlConnectionStringBuilder With {.Host = Settings.RunDir, .Port = Settings.PgPort, .Username = "postgres", .Database = "postgres",
            .MaxPoolSize = 200, .NoResetOnClose = True, .Enlist = False, .IncludeErrorDetail = True, .CommandTimeout = 0}
        Dim db = Settings.Database.ToLowerInvariant()
        Using c As New NpgsqlConnection(b.ConnectionString)
            c.Open()
            Using cmd As New NpgsqlCommand("SELECT count(*) FROM pg_database WHERE datname = '" & db & "'", c)
                If CLng(cmd.ExecuteScalar()) = 0 Then
                    ' A new database reads ambiguous date strings day first. In SQL Server, the
                    ' order follows the session language or SET DATEFORMAT.
                    cmd.CommandText = "CREATE DATABASE """ & db & """ ENCODING 'UTF8' TEMPLATE template0" : cmd.ExecuteNonQuery()
                    cmd.CommandText = "ALTER DATABASE """ & db & """ SET DateStyle = 'ISO, DMY'" : cmd.ExecuteNonQuery()
                End If
            End Using
        End Using
        b.Database = db
        Dim fresh As Boolean
        Using c As New NpgsqlConnection(b.ConnectionString), cmd As New NpgsqlCommand("SELECT to_regclass('tsql_procs') IS NULL", c)
            c.Open()
            fresh = CBool(cmd.ExecuteScalar())
            If fresh Then
                cmd.CommandText = File.ReadAllText(System.IO.Path.Combine(AppContext.BaseDirectory, "support.sql")) : cmd.ExecuteNonQuery()
            End If
        End Using
        Source = NpgsqlDataSource.Create(b.ConnectionString)
        Using c = Source.OpenConnection(), cmd As New NpgsqlCommand("", c)
            cmd.CommandText = "SELECT rel, col, name FROM tsql_names ORDER BY id"
            Using r = cmd.ExecuteReader()
                While r.Read() : AddName(r.GetString(0), r.GetString(1), r.GetString(2)) : End While
            End Using
        End Using
        If fresh AndAlso Directory.Exists(Settings.Scripts) Then LoadScripts()
    End Sub

    Private Sub LoadScripts()
        Dim s As New TSqlSession(New NullOutput)
        For Each f In Directory.GetFiles(Settings.Scripts, "*.sql").OrderBy(Function(x) x, StringComparer.Ordinal)
            Dim batches = RegularExpressions.Regex.Split(File.ReadAllText(f), "^\s*GO\s*;?\s*$", RegularExpressions.RegexOptions.Multiline Or RegularExpressions.RegexOptions.IgnoreCase)
            Dim errs = 0
            For k = 0 To batches.Length - 1
                If batches(k).Trim() = "" Then Continue For
                Try
                    s.RunBatch(batches(k), Nothing)
                Catch ex As Exception
                    errs += 1
                    Console.WriteLine(System.IO.Path.GetFileName(f) & " batch " & (k + 1) & ": " & TdsSession.ErrText(ex) & " -- " & batches(k).Trim().Split(ChrW(10))(0))
                End Try
                s.EndRequest()
            Next
            Console.WriteLine("loaded " & System.IO.Path.GetFileName(f) & If(errs > 0, " with " & errs & " errors", ""))
        Next
    End Sub

    Private Sub AddName(rel As String, col As String, name As String)
        SyncLock rels
            If Not rels.ContainsKey(rel) Then rels(rel) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            rels(rel)(col) = name
            If Not globalNames.ContainsKey(col) Then globalNames(col) = name
        End SyncLock
    End Sub

    Private Sub SaveNames(s As TSqlSession, rel As String, cols As IEnumerable(Of String))
        Dim sb As New StringBuilder("DELETE FROM tsql_names WHERE rel = " & TSqlSession.Lit(rel.ToLowerInvariant()) & "; ")
        SyncLock rels
            rels.Remove(rel)
        End SyncLock
        AddName("", rel, rel)
        sb.Append("INSERT INTO tsql_names(rel, col, name) VALUES ('', " & TSqlSession.Lit(rel.ToLowerInvariant()) & ", " & TSqlSession.Lit(rel) & ")")
        For Each c In cols
            AddName(rel.ToLowerInvariant(), c, c)
            sb.Append(", (" & TSqlSession.Lit(rel.ToLowerInvariant()) & ", " & TSqlSession.Lit(c.ToLowerInvariant()) & ", " & TSqlSession.Lit(c) & ")")
        Next
        s.Run(sb.ToString(), Nothing)
    End Sub

    ' Gives each result column the spelling SQL Server would: the alias written in the query, the table's own
    ' column name, or the name as it appears in the query. In browse mode adds base table, key and identity.
    Public Sub Names(s As TSqlSession, rs As ResultSet, q As List(Of Tok), browse As Boolean)
        Dim aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim mentioned As New List(Of Dictionary(Of String, String))
        For k = 0 To q.Count - 1
            If q(k).K = "w"c OrElse q(k).K = "q"c Then
                SyncLock rels
                    If rels.ContainsKey(q(k).T) AndAlso Not mentioned.Contains(rels(q(k).T)) Then mentioned.Add(rels(q(k).T))
                End SyncLock
            End If
            If k > 0 AndAlso q(k - 1).Is_("AS") AndAlso q(k).K <> "o"c Then aliases(q(k).T) = q(k).T
        Next
        For Each c In rs.Cols
            Dim key = c.Name, spelled As String = Nothing
            If c.TableOid <> 0 Then c.BaseTable = RelName(s, c.TableOid)
            SyncLock rels
                If Not aliases.TryGetValue(key, spelled) Then
                    If c.BaseTable IsNot Nothing AndAlso rels.ContainsKey(c.BaseTable) Then rels(c.BaseTable).TryGetValue(key, spelled)
                    For Each m In mentioned
                        If spelled Is Nothing Then m.TryGetValue(key, spelled)
                    Next
                    If spelled Is Nothing Then globalNames.TryGetValue(key, spelled)
                    If spelled Is Nothing Then
                        For Each x In q
                            If x.K <> "s"c AndAlso String.Equals(x.T, key, StringComparison.OrdinalIgnoreCase) Then spelled = x.T : Exit For
                        Next
                    End If
                End If
            End SyncLock
            If spelled IsNot Nothing Then c.Name = spelled
        Next
        If Not browse Then
            For Each c In rs.Cols : c.BaseTable = Nothing : Next
            Return
        End If
        For Each oid In rs.Cols.Where(Function(x) x.TableOid <> 0).Select(Function(x) x.TableOid).Distinct().ToList()
            Dim meta = s.Query("SELECT a.attnum, a.attname::text, a.attidentity <> '' OR COALESCE(pg_get_expr(d.adbin, d.adrelid), '') LIKE 'nextval%', " &
                "EXISTS (SELECT 1 FROM pg_index i WHERE i.indrelid = a.attrelid AND i.indisprimary AND a.attnum = ANY(i.indkey)), a.attnotnull " &
                "FROM pg_attribute a LEFT JOIN pg_attrdef d ON d.adrelid = a.attrelid AND d.adnum = a.attnum WHERE a.attrelid = " & oid & " AND a.attnum > 0")
            Dim anyKey = meta.Rows.Any(Function(r) CBool(r(3)))
            For Each c In rs.Cols.Where(Function(x) x.TableOid = oid)
                For Each r In meta.Rows
                    If CShort(r(0)) <> c.AttNum Then Continue For
                    c.BaseCol = Spell(c.BaseTable, CStr(r(1)))
                    c.IsIdentity = CBool(r(2)) : c.IsKey = CBool(r(3)) OrElse (Not anyKey AndAlso c.IsIdentity) : c.NotNull = CBool(r(4))
                Next
            Next
        Next
        For Each c In rs.Cols
            If c.BaseTable IsNot Nothing Then c.BaseTable = Spell("", c.BaseTable)
        Next
    End Sub

    Private Function Spell(rel As String, name As String) As String
        SyncLock rels
            Dim d As Dictionary(Of String, String) = Nothing, r As String = Nothing
            If rels.TryGetValue(rel, d) AndAlso d.TryGetValue(name, r) Then Return r
        End SyncLock
        Return name
    End Function

    Private Function RelName(s As TSqlSession, oid As UInteger) As String
        SyncLock relNames
            If relNames.ContainsKey(oid) Then Return relNames(oid)
        End SyncLock
        Dim rs = s.Query("SELECT relname::text FROM pg_class WHERE oid = " & oid)
        Dim n = If(rs.Rows.Count > 0, CStr(rs.Rows(0)(0)), Nothing)
        SyncLock relNames
            relNames(oid) = n
        End SyncLock
        Return n
    End Function

    ' ---------- CREATE TABLE / VIEW / FUNCTION / PROCEDURE ----------
    Private Function NameAt(t As List(Of Tok), ByRef a As Integer) As String
        Dim n = ""
        While a < t.Count AndAlso (t(a).K = "w"c OrElse t(a).K = "q"c OrElse t(a).T = ".")
            If t(a).T <> "." AndAlso t(a).U <> "DBO" Then n = t(a).T
            a += 1
            If a < t.Count AndAlso t(a - 1).T <> "." AndAlso t(a).T <> "." Then Exit While
        End While
        Return n
    End Function

    Public Function Detok(t As List(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each x In t
            Select Case x.K
                Case "s"c : sb.Append("N'" & x.T.Replace("'", "''") & "'")
                Case "q"c : sb.Append("[" & x.T.Replace("]", "]]") & "]")
                Case "b"c : sb.Append("0x" & x.T)
                Case Else : sb.Append(x.T)
            End Select
            sb.Append(" "c)
        Next
        Return sb.ToString()
    End Function

    Public Sub CreateTable(s As TSqlSession, t As List(Of Tok), sc As Dictionary(Of String, Var))
        Dim a = 2
        Dim name = NameAt(t, a)
        Dim e = TSqlSession.Matching(t, a)
        Dim cols As New List(Of String), defs As New List(Of String)
        For Each r In TSqlSession.SplitComma(t, a + 1, e)
            Dim f = t(r(0))
            Dim rest As New List(Of Tok)
            Dim sb As New StringBuilder
            Dim k = r(0)
            If f.K = "w"c AndAlso {"CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX"}.Contains(f.U) Then
            Else
                cols.Add(f.T) : sb.Append(TSqlSession.Ident(f.T)).Append(" "c)
                k += 1
                ' A computed column (name AS expression) is kept in the recorded names but left
                ' out of the table, so the table never has that column, unlike in SQL Server.
                If k <= r(1) AndAlso t(k).Is_("AS") Then Continue For
                Dim tmp = k
                sb.Append(TSqlSession.MapType(t, tmp, r(1) + 1)).Append(" "c)
                k = tmp
            End If
            While k <= r(1)
                If t(k).Is_("IDENTITY") Then
                    ' IDENTITY becomes a PostgreSQL identity generated by default, so an INSERT
                    ' may give its own value without the SET IDENTITY_INSERT that SQL Server
                    ' requires.
                    sb.Append("GENERATED BY DEFAULT AS IDENTITY ")
                    If k + 1 <= r(1) AndAlso t(k + 1).T = "(" Then
                        Dim m = TSqlSession.Matching(t, k + 1)
                        Dim ps = TSqlSession.SplitComma(t, k + 2, m)
                        If ps.Count = 2 Then sb.Append("(START WITH " & t(ps(0)(0)).T & " INCREMENT BY " & t(ps(1)(0)).T & ") ")
                        k = m
                    End If
                ElseIf Not (t(k).Is_("CLUSTERED") OrElse t(k).Is_("NONCLUSTERED") OrElse t(k).Is_("ASC") OrElse t(k).Is_("DESC")) Then
                    rest.Add(t(k))
                End If
                k += 1
            End While
            sb.Append(s.Tr(rest, 0, rest.Count, sc))
            defs.Add(sb.ToString())
        Next
        s.Run("CREATE TABLE " & TSqlSession.Ident(name) & " (" & String.Join(", ", defs) & ")", Nothing)
        SaveNames(s, name, cols)
    End Sub

    Public Sub Create(s As TSqlSession, t As List(Of Tok))
        Dim isAlter = t(0).Is_("ALTER")
        Dim kind = t(1).U
        Dim a = 2
        Dim name = NameAt(t, a)
        Select Case kind
            Case "PROC", "PROCEDURE"
                ' The procedure is stored as token text with its body unchecked, and an existing
                ' name is overwritten. SQL Server rejects a syntax error, or a CREATE on an
                ' existing name, at once, while here the error only shows when GetProc first
                ' parses the text.
                Dim def = Detok(t)
                s.Run("INSERT INTO tsql_procs(name, def) VALUES (" & TSqlSession.Lit(name) & ", " & TSqlSession.Lit(def) & ") ON CONFLICT (name) DO UPDATE SET def = EXCLUDED.def", Nothing)
                SyncLock procs
                    procs.Remove(name)
                End SyncLock
            Case "VIEW"
                Dim asAt = t.FindIndex(a, Function(x) x.Is_("AS"))
                ' ALTER VIEW drops the view with CASCADE, which also removes objects that depend
                ' on it. SQL Server's ALTER VIEW keeps dependent objects and permissions.
                If isAlter Then s.Run("DROP VIEW IF EXISTS " & TSqlSession.Ident(name) & " CASCADE", Nothing)
                Dim body = t.GetRange(asAt + 1, t.Count - asAt - 1)
                s.Run("CREATE VIEW " & TSqlSession.Ident(name) & " AS " & s.Tr(body, 0, body.Count, New Dictionary(Of String, Var)), Nothing)
                RecordColumns(s, name, "SELECT * FROM " & TSqlSession.Ident(name) & " LIMIT 0", body)
            Case "FUNCTION"
                Dim open = a
                Dim close = TSqlSession.Matching(t, open)
                Dim viewScope As New Dictionary(Of String, Var)(StringComparer.OrdinalIgnoreCase)
                Dim fnScope As New Dictionary(Of String, Var)(StringComparer.OrdinalIgnoreCase)
                Dim types As New List(Of String)
                For Each r In TSqlSession.SplitComma(t, open + 1, close)
                    Dim k = r(0) + 1
                    If t(k).Is_("AS") Then k += 1
                    Dim ty = TSqlSession.MapType(t, k, r(1) + 1)
                    types.Add(ty)
                    viewScope(t(r(0)).T) = New Var With {.Raw = "CAST(NULL AS " & ty & ")"}
                    fnScope(t(r(0)).T) = New Var With {.Raw = "$" & types.Count}
                Next
                Dim retAt = t.FindIndex(close, Function(x) x.Is_("RETURN"))
                ' Only inline table-valued functions get through; the scalar and multi-statement
                ' functions that SQL Server supports raise an error here.
                If Not t(close + 1).Is_("RETURNS") OrElse Not t(close + 2).Is_("TABLE") OrElse retAt < 0 Then Throw New Exception("Only inline table-valued functions are supported by the stand-in.")
                Dim b0 = retAt + 1, b1 = t.Count
                If t(b0).T = "(" AndAlso TSqlSession.Matching(t, b0) = t.Count - 1 Then b0 += 1 : b1 -= 1
                Dim body = t.GetRange(b0, b1 - b0)
                Dim vn = TSqlSession.Ident("tvf_" & name)
                ' The function and its view are dropped first whether the statement is CREATE or
                ' ALTER, so CREATE FUNCTION on an existing name replaces it instead of failing as
                ' in SQL Server.
                s.Run("DROP FUNCTION IF EXISTS " & TSqlSession.Ident(name) & " CASCADE; DROP VIEW IF EXISTS " & vn & " CASCADE", Nothing)
                s.Run("CREATE VIEW " & vn & " AS " & s.Tr(body, 0, body.Count, viewScope), Nothing)
                s.Run("CREATE FUNCTION " & TSqlSession.Ident(name) & "(" & String.Join(", ", types) & ") RETURNS SETOF " & vn &
                      " LANGUAGE sql STABLE AS $tsql$ " & s.Tr(body, 0, body.Count, fnScope) & " $tsql$", Nothing)
                RecordColumns(s, name, "SELECT * FROM " & vn & " LIMIT 0", body)
            Case Else
                ' Any other kind, such as TRIGGER, raises an error here even where SQL Server
                ' accepts it.
                Throw New Exception("CREATE " & kind & " is not supported by the stand-in.")
        End Select
    End Sub

    Private Sub RecordColumns(s As TSqlSession, name As String, sql As String, body As List(Of Tok))
        Dim rs = s.Query(sql)
        Names(s, rs, body, False)
        SaveNames(s, name, rs.Cols.Select(Function(c) c.Name).ToList())
    End Sub

    Public Function GetProc(s As TSqlSession, name As String) As ProcDef
        SyncLock procs
            If procs.ContainsKey(name) Then Return procs(name)
        End SyncLock
        Dim rs = s.Query("SELECT def FROM tsql_procs WHERE name = " & TSqlSession.Lit(name))
        If rs.Rows.Count = 0 Then Return Nothing
        Dim t = TSqlSession.Lex(CStr(rs.Rows(0)(0)))
        Dim pd As New ProcDef
        Dim a = 2
        pd.Name = NameAt(t, a)
        Dim asAt = a, d = 0
        While asAt < t.Count
            If t(asAt).T = "(" Then d += 1
            If t(asAt).T = ")" Then d -= 1
            If d = 0 AndAlso t(asAt).Is_("AS") AndAlso t(asAt - 1).K <> "v"c Then Exit While
            asAt += 1
        End While
        Dim p0 = a, p1 = asAt
        If p0 < p1 AndAlso t(p0).T = "(" Then p0 += 1 : p1 = TSqlSession.Matching(t, a)
        For Each r In TSqlSession.SplitComma(t, p0, p1)
            If t(r(0)).K <> "v"c Then Continue For
            Dim k = r(0) + 1
            If t(k).Is_("AS") Then k += 1
            Dim ty = TSqlSession.MapType(t, k, r(1) + 1)
            Dim def As String = Nothing
            If k <= r(1) AndAlso t(k).T = "=" Then
                Dim e = k + 1
                While e <= r(1) AndAlso Not (t(e).Is_("OUTPUT") OrElse t(e).Is_("OUT") OrElse t(e).Is_("READONLY")) : e += 1 : End While
                def = "CAST(" & s.Tr(t, k + 1, e, New Dictionary(Of String, Var)) & " AS " & ty & ")"
            End If
            pd.Params.Add({t(r(0)).T, ty, def})
        Next
        Dim bodyToks = t.GetRange(asAt + 1, t.Count - asAt - 1)
        pd.Body = New Stmt With {.Kind = "BLOCK"}
        Dim p = 0
        While p < bodyToks.Count
            Dim st = TSqlSession.ParseStmt(bodyToks, p)
            If st IsNot Nothing Then pd.Body.Items.Add(st)
        End While
        SyncLock procs
            procs(name) = pd
        End SyncLock
        Return pd
    End Function
End Module
