' Stands in for Microsoft SQL Server's engine: reads T-SQL batches, carries each statement onto MariaDB (dialect,
' types, SQL Server's implicit text-to-date conversion) and does by itself what MariaDB has no statement for
' (databases list, BACKUP/RESTORE DATABASE, xp_instance_regread, IF ... statement, transactions).
Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports MySqlConnector

' a token (K: w word, q quoted name, s string, n number, o operator) or a parenthesised group (K = g)
Class N
    Public K As Char, T As String, G As List(Of N)
    Sub New(k As Char, t As String, Optional g As List(Of N) = Nothing)
        Me.K = k : Me.T = t : Me.G = g
    End Sub
End Class

' a statement: K 0 simple (L), 1 IF (C, A [ELSE B]), 2 BEGIN ... END block (Kids)
Class St
    Public K As Integer, L, C As List(Of N), A, B As St, Kids As New List(Of St)
End Class

Partial Class Session
    Private db As MySqlConnection, lastSql As String, prm As Dictionary(Of String, Object)
    Shared ReadOnly Maps As New ConcurrentDictionary(Of String, Dictionary(Of String, String))
    Shared ReadOnly US As CultureInfo = CultureInfo.GetCultureInfo("en-US")
    Shared ReadOnly KW As New HashSet(Of String)(Split("SELECT FROM WHERE AND OR NOT AS ON JOIN INNER LEFT RIGHT OUTER FULL CROSS BETWEEN LIKE IS IN EXISTS CASE WHEN THEN ELSE END ORDER GROUP BY HAVING UNION ALL DISTINCT TOP INTO VALUES SET UPDATE INSERT DELETE ASC DESC LIMIT ESCAPE INTERVAL WITH OVER PARTITION COLLATE RETURN TABLE VIEW CREATE ALTER DROP PRIMARY KEY DEFAULT REFERENCES CONSTRAINT USING FOR PERCENT"), StringComparer.OrdinalIgnoreCase)
    ' MariaDB's reserved words that T-SQL takes as names
    Shared ReadOnly Reserved As New HashSet(Of String)(Split("CONDITION DIV INTERVAL LIMIT LONG MOD RANGE READ READS RELEASE REPEAT ROWS SIGNAL USAGE WRITE XOR RLIKE REGEXP KEYS LINES LOAD LOCK LOOP OPTIMIZE PURGE SEPARATOR SHOW SPATIAL SQL STARTING TRAILING LEADING UNDO UNSIGNED OUT RENAME CHANGE CALL DESCRIBE EXPLAIN FORCE IGNORE MATCH RECURSIVE WINDOW ACCESSIBLE GENERAL SLOW DUAL EACH LEAVE ITERATE INOUT OPTIONALLY RETURNING SENSITIVE SPECIFIC TERMINATED ZEROFILL DATABASES SCHEMAS MAXVALUE LOCALTIME LOCALTIMESTAMP DELAYED ENCLOSED ESCAPED INFILE OUTFILE MODIFIES"), StringComparer.OrdinalIgnoreCase)
    Shared ReadOnly StartKw As New HashSet(Of String)(Split("SELECT INSERT UPDATE DELETE CREATE ALTER DROP IF SET USE EXEC EXECUTE BACKUP RESTORE DBCC TRUNCATE BEGIN COMMIT ROLLBACK PRINT DECLARE RETURN SAVE CHECKPOINT"), StringComparer.OrdinalIgnoreCase)
    Shared ReadOnly StrFns As New HashSet(Of String)(Split("CONCAT LTRIM RTRIM TRIM UPPER LOWER LEFT RIGHT SUBSTRING SUBSTR REPLACE CHAR REPEAT SPACE LPAD RPAD DATE_FORMAT MONTHNAME DAYNAME UUID DATABASE REVERSE"), StringComparer.OrdinalIgnoreCase)
    Shared ReadOnly DateFns As New HashSet(Of String)(Split("NOW UTC_TIMESTAMP MSSQL_DT DATE_ADD CURDATE STR_TO_DATE"), StringComparer.OrdinalIgnoreCase)
    Shared ReadOnly DateFormats As New Dictionary(Of Integer, String) From {{0, "%b %e %Y %l:%i%p"}, {100, "%b %e %Y %l:%i%p"}, {101, "%m/%d/%Y"},
        {102, "%Y.%m.%d"}, {103, "%d/%m/%Y"}, {104, "%d.%m.%Y"}, {105, "%d-%m-%Y"}, {106, "%d %b %Y"}, {107, "%b %d, %Y"}, {108, "%H:%i:%s"},
        {110, "%m-%d-%Y"}, {111, "%Y/%m/%d"}, {112, "%Y%m%d"}, {120, "%Y-%m-%d %H:%i:%s"}, {121, "%Y-%m-%d %H:%i:%s.%f"}}
    Shared ReadOnly SysDbs As String = "(SELECT COALESCE(d.name, s.SCHEMA_NAME) AS name, 0 AS dbid, 'sa' AS sid, 'ONLINE' AS state_desc FROM information_schema.SCHEMATA s LEFT JOIN master.mssql_dbs d ON d.name = s.SCHEMA_NAME WHERE s.SCHEMA_NAME NOT IN ('mysql','information_schema','performance_schema','sys'))"
    Shared ReadOnly SysObjs As String = "(SELECT TABLE_NAME AS name, IF(TABLE_TYPE='VIEW','V','U') AS xtype, IF(TABLE_TYPE='VIEW','V','U') AS type, 0 AS id FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE())"
    ' SQL Server's implicit conversion of text to a date: m/d/yyyy [h:mm[:ss] AM], yyyy/mm/dd, ISO, dd Mon yyyy; '' is 1900-01-01
    Public Shared ReadOnly DtFunction As String = "CREATE OR REPLACE FUNCTION master.mssql_dt(s VARCHAR(100)) RETURNS DATETIME(3) DETERMINISTIC RETURN CASE WHEN s IS NULL THEN NULL WHEN TRIM(s) = '' THEN '1900-01-01' WHEN s REGEXP '^ *[0-9]{4}-' THEN CAST(TRIM(s) AS DATETIME(3)) ELSE COALESCE(STR_TO_DATE(TRIM(s), '%c/%e/%Y %r'), STR_TO_DATE(TRIM(s), '%c/%e/%Y %l:%i %p'), STR_TO_DATE(TRIM(s), '%c/%e/%Y %T'), STR_TO_DATE(TRIM(s), '%Y/%c/%e %r'), STR_TO_DATE(TRIM(s), '%Y/%c/%e %T'), STR_TO_DATE(TRIM(s), '%d %b %Y %T'), STR_TO_DATE(TRIM(s), '%b %e %Y %l:%i%p')) END"

    Shared Function Split(s As String) As String()
        Return s.Split(" "c)
    End Function

    Shared Function Cs(Optional d As String = "") As String
        Return "Server=127.0.0.1;Port=" & MariaPort & ";User ID=root;Password=;Database=" & d & ";SslMode=None;AllowUserVariables=true;ConvertZeroDateTime=true;GuidFormat=None;Pooling=false;DefaultCommandTimeout=0;IgnoreCommandTransaction=true;CharacterSet=utf8mb4;NoBackslashEscapes=true"
    End Function

    Sub Open(dbn As String)
        db = New MySqlConnection(Cs()) : db.Open()
        Exec("SET sql_mode='NO_BACKSLASH_ESCAPES,NO_ENGINE_SUBSTITUTION', wait_timeout=31536000")
        UseDb(dbn, False)
    End Sub

    Function Cmd(sql As String) As MySqlCommand
        lastSql = sql
        Dim c As New MySqlCommand(sql, db)
        If prm IsNot Nothing Then
            For Each p In prm
                c.Parameters.AddWithValue(p.Key, p.Value)
            Next
        End If
        Return c
    End Function

    Function Exec(sql As String) As Integer
        Using c = Cmd(sql)
            Return c.ExecuteNonQuery()
        End Using
    End Function

    Sub UseDb(name As String, Optional tell As Boolean = True)
        Try
            db.ChangeDatabase(name)
        Catch ex As MySqlException When ex.Number = 1049
            Throw New SqlErr(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        End Try
        If tell Then Env(1, name, curDb)
        curDb = name
    End Sub

    ' ---- lexing and writing
    Shared Function Lex(s As String) As List(Of N)
        Dim stk As New Stack(Of List(Of N)), cur As New List(Of N), i = 0
        While i < s.Length
            Dim c = s(i), c2 = If(i + 1 < s.Length, s(i + 1), ChrW(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso c2 = "-"c Then
                i = s.IndexOf(ChrW(10), i) : If i < 0 Then i = s.Length
            ElseIf c = "/"c AndAlso c2 = "*"c Then
                i = s.IndexOf("*/", i + 2) : i = If(i < 0, s.Length, i + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso c2 = "'"c) OrElse c = "["c OrElse c = """"c OrElse c = "`"c Then
                If c = "N"c OrElse c = "n"c Then i += 1 : c = "'"c
                Dim q = If(c = "["c, "]"c, c), sb As New StringBuilder
                i += 1
                Do
                    If i >= s.Length Then Throw New SqlErr(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                    If s(i) = q Then
                        If i + 1 < s.Length AndAlso s(i + 1) = q Then sb.Append(q) : i += 2 : Continue Do
                        i += 1 : Exit Do
                    End If
                    sb.Append(s(i)) : i += 1
                Loop
                cur.Add(New N(If(c = "'"c, "s"c, "q"c), sb.ToString()))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(c2)) Then
                Dim j = i + 1
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "."c OrElse ((s(j) = "-"c OrElse s(j) = "+"c) AndAlso (s(j - 1) = "e"c OrElse s(j - 1) = "E"c) AndAlso Not s.Substring(i, 2).ToLower().StartsWith("0x")))
                    j += 1
                End While
                cur.Add(New N("n"c, s.Substring(i, j - i))) : i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0)
                    j += 1
                End While
                cur.Add(New N("w"c, s.Substring(i, j - i))) : i = j
            ElseIf c = "("c Then
                stk.Push(cur) : cur = New List(Of N) : i += 1
            ElseIf c = ")"c Then
                If stk.Count = 0 Then Throw New SqlErr(102, "Incorrect syntax near ')'.")
                Dim g As New N("g"c, "", cur)
                cur = stk.Pop() : cur.Add(g) : i += 1
            Else
                Dim t = c.ToString(), last = If(cur.Count > 0, cur(cur.Count - 1), Nothing)
                i += 1
                If last IsNot Nothing AndAlso last.K = "o"c AndAlso ((t = "=" AndAlso "<>!".Contains(last.T)) OrElse (t = ">" AndAlso last.T = "<")) Then last.T &= t Else cur.Add(New N("o"c, t))
            End If
        End While
        If stk.Count > 0 Then Throw New SqlErr(102, "Incorrect syntax near '('.")
        Return cur
    End Function

    Shared Function E(l As List(Of N)) As String
        Dim sb As New StringBuilder, prev As N = Nothing
        For Each n In l
            If prev IsNot Nothing AndAlso Not IsOp(prev, ".") AndAlso Not IsOp(n, ".") AndAlso Not IsOp(n, ",") AndAlso Not (n.K = "g"c AndAlso (prev.K = "w"c OrElse prev.K = "q"c)) Then sb.Append(" "c)
            Select Case n.K
                Case "w"c : sb.Append(If(n.T.StartsWith("#"), "`" & n.T & "`", n.T))
                Case "q"c : sb.Append("`").Append(n.T.Replace("`", "``")).Append("`")
                Case "s"c : sb.Append("'").Append(n.T.Replace("'", "''")).Append("'")
                Case "g"c : sb.Append("(").Append(E(n.G)).Append(")")
                Case "c"c : sb.Append("CASE ").Append(E(n.G)).Append(" END")
                Case Else : sb.Append(n.T)
            End Select
            prev = n
        Next
        Return sb.ToString()
    End Function

    Shared Function IsOp(n As N, t As String) As Boolean
        Return n IsNot Nothing AndAlso n.K = "o"c AndAlso n.T = t
    End Function

    Shared Function IsW(n As N, t As String) As Boolean
        Return n IsNot Nothing AndAlso n.K = "w"c AndAlso n.T.Equals(t, StringComparison.OrdinalIgnoreCase)
    End Function

    Shared Function U(l As List(Of N), i As Integer) As String
        Return If(i >= 0 AndAlso i < l.Count AndAlso l(i).K = "w"c, l(i).T.ToUpperInvariant(), "")
    End Function

    Shared Function Args(l As List(Of N)) As List(Of List(Of N))
        Dim r As New List(Of List(Of N)) From {New List(Of N)}
        For Each n In l
            If IsOp(n, ",") Then r.Add(New List(Of N)) Else r(r.Count - 1).Add(n)
        Next
        Return r
    End Function

    Shared Function IsFn(n As N) As Boolean ' a word that names a function when a group follows it
        Return n.K = "w"c AndAlso (Not KW.Contains(n.T) OrElse IsW(n, "LEFT") OrElse IsW(n, "RIGHT"))
    End Function

    ' ---- statements
    Sub Batch(sql As String, Optional p As Dictionary(Of String, Object) = Nothing)
        prm = p
        Dim l = Lex(sql), i = 0
        While i < l.Count
            If IsOp(l(i), ";") Then i += 1 Else RunSt(ParseOne(l, i))
        End While
    End Sub

    Shared Function ParseOne(l As List(Of N), ByRef i As Integer) As St
        Dim u0 = U(l, i), s As New St
        If u0 = "IF" Then
            s.K = 1 : i += 1
            Dim c0 = i
            While i < l.Count AndAlso Not (l(i).K = "w"c AndAlso StartKw.Contains(l(i).T))
                i += 1
            End While
            s.C = l.GetRange(c0, i - c0)
            If i < l.Count Then s.A = ParseOne(l, i)
            While IsOp(If(i < l.Count, l(i), Nothing), ";")
                i += 1
            End While
            If U(l, i) = "ELSE" Then i += 1 : s.B = ParseOne(l, i)
            Return s
        End If
        If u0 = "BEGIN" AndAlso Not {"TRAN", "TRANSACTION", "DISTRIBUTED"}.Contains(U(l, i + 1)) Then
            s.K = 2 : i += 1
            While i < l.Count AndAlso U(l, i) <> "END"
                If IsOp(l(i), ";") Then i += 1 Else s.Kids.Add(ParseOne(l, i))
            End While
            i += 1
            Return s
        End If
        Dim st = i, cs = 0, j = i + 1
        While j < l.Count
            Dim w0 = U(l, j), prev = U(l, j - 1), seen = l.GetRange(st, j - st)
            If IsOp(l(j), ";") OrElse (w0 = "ELSE" AndAlso cs = 0) Then Exit While
            If w0 = "CASE" Then cs += 1
            If w0 = "END" Then
                If cs = 0 Then Exit While
                cs -= 1
            End If
            If StartKw.Contains(w0) Then
                Dim has = Function(k As String) seen.Any(Function(n) IsW(n, k))
                Dim cont = False
                Select Case w0
                    Case "SELECT" : cont = {"UNION", "ALL", "EXCEPT", "INTERSECT", "AS"}.Contains(prev) OrElse u0 = "WITH" OrElse (u0 = "INSERT" AndAlso Not has("SELECT") AndAlso Not has("VALUES"))
                    Case "SET" : cont = (u0 = "UPDATE" AndAlso Not has("SET")) OrElse u0 = "ALTER"
                    Case "UPDATE", "DELETE" : cont = prev = "ON"
                    Case "CREATE", "DROP", "ALTER" : cont = u0 = "ALTER"
                    Case "IF" : cont = prev = "TABLE" OrElse prev = "VIEW"
                    Case "ROLLBACK" : cont = prev = "WITH"
                End Select
                If Not cont Then Exit While
            End If
            j += 1
        End While
        i = j
        s.L = l.GetRange(st, i - st)
        Return s
    End Function

    Sub RunSt(s As St)
        If s.K = 1 Then
            Using c = Cmd("SELECT CASE WHEN " & E(X(s.C)) & " THEN 1 ELSE 0 END")
                If Convert.ToInt32(c.ExecuteScalar()) = 1 Then
                    If s.A IsNot Nothing Then RunSt(s.A)
                ElseIf s.B IsNot Nothing Then
                    RunSt(s.B)
                End If
            End Using
        ElseIf s.K = 2 Then
            For Each k In s.Kids
                RunSt(k)
            Next
        ElseIf s.L.Count > 0 Then
            Simple(s.L)
        End If
    End Sub

    Shared Function Name(n As N) As String
        Return If(n Is Nothing, "", n.T)
    End Function

    Function Value(n As N) As String ' a name or text, or the value of a variable or parameter
        If n Is Nothing OrElse n.K <> "w"c OrElse Not n.T.StartsWith("@") Then Return Name(n)
        Using c = Cmd("SELECT " & n.T)
            Return Convert.ToString(c.ExecuteScalar())
        End Using
    End Function

    Shared Function Qn(s As String) As String
        Return "`" & s.Replace("`", "``") & "`"
    End Function

    Sub Simple(l As List(Of N))
        Dim u0 = U(l, 0), u1 = U(l, 1), at = Function(k As Integer) If(k < l.Count, l(k), Nothing)
        lastSql = E(l)
        Select Case u0
            Case "USE" : UseDb(Name(at(1)))
            Case "CREATE", "DROP", "ALTER", "BACKUP", "RESTORE"
                If u1 <> "DATABASE" Then Sql(l) : Return
                Dim dbn = Value(at(If(U(l, 2) = "IF", 4, 2)))
                Select Case u0
                    Case "CREATE"
                        Exec("CREATE DATABASE " & Qn(dbn)) : Exec("REPLACE INTO master.mssql_dbs VALUES ('" & dbn.Replace("'", "''") & "')")
                    Case "DROP"
                        Exec("DROP DATABASE " & If(U(l, 2) = "IF", "IF EXISTS ", "") & Qn(dbn)) : Exec("DELETE FROM master.mssql_dbs WHERE name = '" & dbn.Replace("'", "''") & "'")
                    Case "BACKUP", "RESTORE"
                        Dim path = Value(at(l.FindIndex(Function(n) IsW(n, "DISK")) + 2))
                        If u0 = "BACKUP" Then
                            Using f As New FileStream(path, FileMode.Create)
                                Tool("mariadb-dump", "--single-transaction --skip-comments " & Qn(dbn).Replace("`", """"), Nothing, f)
                            End Using
                        Else
                            If Not File.Exists(path) Then Throw New SqlErr(3201, "Cannot open backup device '" & path & "'. Operating system error 2(The system cannot find the file specified.).")
                            Exec("DROP DATABASE IF EXISTS " & Qn(dbn)) : Exec("CREATE DATABASE " & Qn(dbn))
                            Exec("REPLACE INTO master.mssql_dbs VALUES ('" & dbn.Replace("'", "''") & "')")
                            Using f = File.OpenRead(path)
                                Tool("mariadb", Qn(dbn).Replace("`", """"), f, Nothing)
                            End Using
                            If curDb.Equals(dbn, StringComparison.OrdinalIgnoreCase) Then db.ChangeDatabase(dbn)
                            Maps.Clear()
                        End If
                End Select
            Case "DBCC", "PRINT", "CHECKPOINT", "RETURN", "SAVE", "GO"
            Case "EXEC", "EXECUTE"
                Dim k = 1
                While IsOp(at(k + 1), ".")
                    k += 2
                End While
                Dim proc = Name(at(k)), a = l.Where(Function(n) n.K = "s"c).Select(Function(n) n.T).ToList()
                If Not proc.Equals("xp_instance_regread", StringComparison.OrdinalIgnoreCase) Then Throw New SqlErr(2812, "Could not find stored procedure '" & proc & "'.")
                If a.Count > 0 AndAlso a.Last().Equals("BackupDirectory", StringComparison.OrdinalIgnoreCase) Then
                    Dim dir = Path.Combine(Environment.CurrentDirectory, "Backup")
                    Directory.CreateDirectory(dir)
                    Sql(Lex("SELECT 'BackupDirectory' AS Value, N'" & dir.Replace("'", "''") & "' AS Data"))
                End If
                Return
            Case "SET"
                If Name(at(1)).StartsWith("@") Then Sql(l) : Return
                Dim onv = U(l, l.Count - 1) = "ON"
                If u1 = "NOCOUNT" Then nocount = onv
                If u1 = "FMTONLY" Then fmtonly = onv
                If u1 = "NO_BROWSETABLE" Then browse = onv
            Case "DECLARE" ' T-SQL variables are MariaDB user variables, set to NULL or their initial value
                Dim sets As New List(Of String)
                For Each a In Args(l.GetRange(1, l.Count - 1))
                    Dim q = a.FindIndex(Function(n) IsOp(n, "=")), v = If(q > 0, X(a.GetRange(q + 1, a.Count - q - 1)), Lex("NULL"))
                    Dim ty = a.GetRange(1, If(q > 0, q, a.Count) - 1).Where(Function(n) Not IsW(n, "AS")).ToList()
                    sets.Add(a(0).T & " = " & If(If(ty.Count > 0, CastTo(v, ty, -1), Nothing), E(v)))
                Next
                Exec("SET " & String.Join(", ", sets))
            Case "BEGIN" : Tx("BEGIN")
            Case "COMMIT", "ROLLBACK" : Tx(u0)
            Case Else : Sql(l) : Return
        End Select
        Done(1, 0)
    End Sub

    ' runs mariadb-dump or mariadb on this server's MariaDB
    Shared Sub Tool(exe As String, a As String, input As Stream, output As Stream)
        Dim p = Process.Start(New ProcessStartInfo(exe, "-h127.0.0.1 -P" & MariaPort & " -uroot " & a) With {
            .UseShellExecute = False, .RedirectStandardInput = input IsNot Nothing, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim er = p.StandardError.ReadToEndAsync()
        If input IsNot Nothing Then input.CopyTo(p.StandardInput.BaseStream) : p.StandardInput.Close()
        p.StandardOutput.BaseStream.CopyTo(If(output, Stream.Null))
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New SqlErr(3013, "BACKUP/RESTORE DATABASE is terminating abnormally. " & er.Result)
    End Sub

    ' a statement for MariaDB: translate, reshape what MariaDB writes differently, run, send its rows or count
    Sub Sql(l As List(Of N))
        Dim o = X(l), k = U(o, 0), ddl = {"CREATE", "ALTER", "DROP"}.Contains(k)
        If k = "SELECT" Then
            Dim ii = o.FindIndex(Function(n) IsW(n, "INTO"))
            If ii > 0 Then
                Dim fe = o.FindIndex(ii, Function(n) IsW(n, "FROM"))
                If fe < 0 Then fe = o.Count
                Dim nm = E(o.GetRange(ii + 1, fe - ii - 1))
                o.RemoveRange(ii, fe - ii)
                o.InsertRange(0, Lex("CREATE " & If(nm.StartsWith("`#"), "TEMPORARY ", "") & "TABLE " & nm & " AS"))
                ddl = True
            End If
        ElseIf k = "UPDATE" Then
            Dim si = o.FindIndex(Function(n) IsW(n, "SET")), fi = If(si > 0, o.FindIndex(si, Function(n) IsW(n, "FROM")), -1)
            If fi > 0 Then
                Dim wi = o.FindIndex(fi, Function(n) IsW(n, "WHERE"))
                If wi < 0 Then wi = o.Count
                Dim tgt = o(si - 1), frm = o.GetRange(fi + 1, wi - fi - 1)
                Dim nw = Lex("UPDATE " & If(frm.Any(Function(n) (n.K = "w"c OrElse n.K = "q"c) AndAlso n.T.Equals(tgt.T, StringComparison.OrdinalIgnoreCase)), "", E(o.GetRange(1, si - 1)) & ", ") & E(frm))
                nw.AddRange(o.GetRange(si, fi - si)) : nw.AddRange(o.GetRange(wi, o.Count - wi)) : o = nw
            End If
        ElseIf k = "DELETE" Then
            Dim fs = o.FindAll(Function(n) IsW(n, "FROM")).Count
            If fs = 0 Then o.Insert(1, New N("w"c, "FROM"))
            If fs = 2 AndAlso IsW(o(1), "FROM") Then o.RemoveAt(1)
        ElseIf k = "INSERT" Then
            If Not IsW(o(1), "INTO") Then o.Insert(1, New N("w"c, "INTO"))
            If IsW(o.Last(), "VALUES") AndAlso IsW(o(o.Count - 2), "DEFAULT") Then o.RemoveAt(o.Count - 2) : o.InsertRange(o.Count - 1, {New N("g"c, "", New List(Of N))}) : o.Add(New N("g"c, "", New List(Of N)))
            Dim e0 = 2
            While e0 + 2 < o.Count AndAlso IsOp(o(e0 + 1), ".")
                e0 += 2
            End While
            Dim tbl = o(e0).T, vi = e0 + 1, cols As List(Of String) = Nothing, m = Map()
            If vi < o.Count AndAlso o(vi).K = "g"c Then cols = Args(o(vi).G).Select(Function(a) a.Last().T).ToList() : vi += 1
            If cols Is Nothing Then ' SQL Server's INSERT without a column list leaves out the identity column
                cols = m.Where(Function(p) p.Key.StartsWith(tbl & ".", StringComparison.OrdinalIgnoreCase) AndAlso Not p.Key.EndsWith(".#id")).Select(Function(p) p.Key.Substring(tbl.Length + 1)).ToList()
                If cols.Remove(Typ(tbl & ".#id")) Then o.Insert(vi, New N("g"c, "", Lex(String.Join(", ", cols.Select(AddressOf Qn))))) : vi += 1
            End If
            If IsW(If(vi < o.Count, o(vi), Nothing), "VALUES") Then ' SQL Server converts the values to the columns' types
                For j = vi + 1 To o.Count - 1
                    If o(j).K <> "g"c Then Continue For
                    Dim a = Args(o(j).G), nl As New List(Of N)
                    For c = 0 To a.Count - 1
                        If c > 0 Then nl.Add(New N("o"c, ","))
                        If a(c).Count = 1 AndAlso c < cols.Count Then nl.Add(Lit(a(c)(0), Typ(tbl & "." & cols(c)))) Else nl.AddRange(a(c))
                    Next
                    o(j) = New N("g"c, "", nl)
                Next
            End If
        ElseIf ddl AndAlso u(o, 1) = "TABLE" AndAlso k = "CREATE" Then
            Dim gi = o.FindIndex(Function(n) n.K = "g"c)
            If gi > 0 Then
                Dim defs = Args(o(gi).G).Select(AddressOf ColDef).ToList(), nl As New List(Of N)
                For Each d In defs
                    If nl.Count > 0 Then nl.Add(New N("o"c, ","))
                    nl.AddRange(d)
                Next
                o = o.GetRange(0, gi) : o.Add(New N("g"c, "", nl))
            End If
        ElseIf ddl AndAlso U(o, 1) = "TABLE" AndAlso k = "ALTER" Then
            Dim ai = 3
            While IsOp(If(ai < o.Count, o(ai), Nothing), ".")
                ai += 2
            End While
            Dim a = U(o, ai), di = o.FindIndex(Function(n) IsW(n, "DEFAULT"))
            If a = "ADD" AndAlso Not {"CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK"}.Contains(U(o, ai + 1)) Then
                Dim nl As New List(Of N)
                For Each d In Args(o.GetRange(ai + 1, o.Count - ai - 1))
                    If nl.Count > 0 Then nl.Add(New N("o"c, ","))
                    nl.AddRange(ColDef(d))
                Next
                o = o.GetRange(0, ai + 1) : o.Add(New N("g"c, "", nl))
            ElseIf a = "ADD" AndAlso di > 0 AndAlso IsW(o(o.Count - 2), "FOR") Then ' a named default: ALTER col SET DEFAULT
                o = o.GetRange(0, ai).Concat(Lex("ALTER " & E({o.Last()}.ToList()) & " SET DEFAULT")).Concat(o.GetRange(di + 1, o.Count - di - 3)).ToList()
            ElseIf a = "ALTER" AndAlso U(o, ai + 1) = "COLUMN" Then
                o = o.GetRange(0, ai).Concat(Lex("MODIFY")).Concat(ColDef(o.GetRange(ai + 2, o.Count - ai - 2))).ToList()
            Else
                o = Strip(o)
            End If
        ElseIf ddl Then
            o = Strip(o)
        End If
        Dim text = E(o), count = {"SELECT", "INSERT", "UPDATE", "DELETE"}.Contains(k) AndAlso Not nocount
        Try
            Using c = Cmd(text), r = c.ExecuteReader()
                Dim sets = 0
                Do
                    If r.FieldCount > 0 Then Rows(r) : sets += 1
                Loop While r.NextResult()
                If sets = 0 Then Done(If(count, &H11, 1), Math.Max(0, r.RecordsAffected))
            End Using
        Catch ex As MySqlException When ex.Number = 1118 AndAlso k = "CREATE" ' row too large: long text columns go off the row
            Exec(RegularExpressions.Regex.Replace(text, "VARCHAR\((\d+)\)", Function(m) If(CInt(m.Groups(1).Value) > 32, "TEXT", m.Value)))
            Done(1, 0)
        Finally
            If ddl Then Maps.Clear()
        End Try
    End Sub

    ' a column definition (or table constraint) of CREATE/ALTER TABLE with MariaDB's types
    Function ColDef(d As List(Of N)) As List(Of N)
        If d.Count < 2 OrElse {"CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX", "KEY"}.Contains(U(d, 0)) Then Return Strip(d)
        Dim r As New List(Of N) From {d(0)}, i = 2, a = ""
        If d.Count > 2 AndAlso d(2).K = "g"c Then a = E(d(2).G) : i = 3
        Dim n = 0, t = d(1).T.ToLowerInvariant()
        Integer.TryParse(a, n)
        Dim ty As String
        Select Case t
            Case "bit" : ty = "TINYINT(1)"
            Case "tinyint" : ty = "TINYINT UNSIGNED"
            Case "float" : ty = If(n > 0 AndAlso n <= 24, "FLOAT", "DOUBLE")
            Case "real" : ty = "FLOAT"
            Case "decimal", "numeric" : ty = "DECIMAL(" & If(a = "", "18,0", a) & ")"
            Case "money" : ty = "DECIMAL(19,4)"
            Case "smallmoney" : ty = "DECIMAL(10,4)"
            Case "datetime", "smalldatetime", "datetime2", "datetimeoffset" : ty = "DATETIME(3)"
            Case "time" : ty = "TIME(3)"
            Case "char", "nchar" : ty = If(n > 255, "TEXT", "CHAR(" & Math.Max(n, 1) & ")")
            Case "varchar", "nvarchar" : ty = If(a.ToLower() = "max", "LONGTEXT", If(n > 255, "TEXT", "VARCHAR(" & Math.Max(n, 1) & ")"))
            Case "text", "ntext", "xml", "sql_variant" : ty = "LONGTEXT"
            Case "varbinary", "binary" : ty = If(a.ToLower() = "max" OrElse n > 255, "LONGBLOB", t.ToUpper() & "(" & Math.Max(n, 1) & ")")
            Case "image" : ty = "LONGBLOB"
            Case "uniqueidentifier" : ty = "CHAR(36)"
            Case "sysname" : ty = "VARCHAR(128)"
            Case "timestamp", "rowversion" : ty = "BIGINT"
            Case Else : ty = d(1).T & If(a = "", "", "(" & a & ")")
        End Select
        r.AddRange(Lex(ty))
        Dim pk = d.Any(Function(x) IsW(x, "PRIMARY"))
        While i < d.Count
            Select Case U(d, i)
                Case "IDENTITY"
                    r.AddRange(Lex("AUTO_INCREMENT" & If(pk, "", " UNIQUE")))
                    If i + 1 < d.Count AndAlso d(i + 1).K = "g"c Then i += 1
                Case "CONSTRAINT", "COLLATE" : i += 1
                Case "ROWGUIDCOL", "SPARSE", "CLUSTERED", "NONCLUSTERED"
                Case "NOT"
                    If U(d, i + 1) = "FOR" Then i += 2 Else r.Add(d(i))
                Case Else : r.Add(d(i))
            End Select
            i += 1
        End While
        Return r
    End Function

    Shared Function Strip(d As List(Of N)) As List(Of N) ' index options and filegroups
        Dim r As New List(Of N), i = 0
        While i < d.Count
            Dim u0 = U(d, i)
            If u0 = "WITH" AndAlso i + 1 < d.Count AndAlso d(i + 1).K = "g"c Then
                i += 1
            ElseIf (u0 = "ON" OrElse u0 = "TEXTIMAGE_ON") AndAlso i + 1 < d.Count AndAlso d(i + 1).T.Equals("PRIMARY", StringComparison.OrdinalIgnoreCase) Then
                i += 1
            ElseIf u0 <> "CLUSTERED" AndAlso u0 <> "NONCLUSTERED" Then
                r.Add(d(i))
            End If
            i += 1
        End While
        Return r
    End Function

    ' ---- expressions: one level of T-SQL (groups done recursively) into MariaDB
    Function X(l As List(Of N)) As List(Of N)
        Dim o As New List(Of N), i = 0
        While i < l.Count
            Dim n = l(i), nx = If(i + 1 < l.Count, l(i + 1), Nothing)
            If n.K = "g"c Then o.Add(New N("g"c, "", X(n.G))) : i += 1 : Continue While
            If (n.K = "w"c OrElse n.K = "q"c) AndAlso IsOp(nx, ".") Then ' a dotted name: drop dbo, map system views
                Dim parts As New List(Of N) From {n}, j = i + 1
                While j + 1 < l.Count AndAlso IsOp(l(j), ".")
                    If IsOp(l(j + 1), ".") Then j += 1 : Continue While
                    If l(j + 1).K <> "w"c AndAlso l(j + 1).K <> "q"c AndAlso Not IsOp(l(j + 1), "*") Then Exit While
                    parts.Add(l(j + 1)) : j += 2
                End While
                Dim sys = SysView(parts.Select(Function(p) p.T.ToLowerInvariant()).ToList(), If(j < l.Count, l(j), Nothing))
                If sys IsNot Nothing Then
                    o.AddRange(sys)
                Else
                    parts = parts.Where(Function(p, k) k = parts.Count - 1 OrElse Not p.T.Equals("dbo", StringComparison.OrdinalIgnoreCase)).ToList()
                    For k = 0 To parts.Count - 1
                        If k > 0 Then o.Add(New N("o"c, "."))
                        o.Add(If(parts(k).K = "w"c AndAlso Reserved.Contains(parts(k).T), New N("q"c, parts(k).T), parts(k)))
                    Next
                End If
                i = j : Continue While
            End If
            If n.K = "w"c AndAlso nx IsNot Nothing AndAlso nx.K = "g"c Then
                Dim inner = X(nx.G), f = Fn(n.T.ToUpperInvariant(), inner)
                If f IsNot Nothing Then o.AddRange(f) Else o.Add(n) : o.Add(New N("g"c, "", inner))
                i += 2 : Continue While
            End If
            If n.K = "w"c Then
                Select Case n.T.ToUpperInvariant()
                    Case "@@IDENTITY" : n = New N("w"c, "LAST_INSERT_ID()")
                    Case "@@ROWCOUNT" : n = New N("w"c, "ROW_COUNT()")
                    Case "CURRENT_TIMESTAMP" : n = New N("w"c, "NOW(3)")
                    Case "SYSDATABASES", "SYSOBJECTS" : o.AddRange(SysView({n.T.ToLowerInvariant()}.ToList(), nx)) : i += 1 : Continue While
                    Case Else : If Reserved.Contains(n.T) Then n = New N("q"c, n.T)
                End Select
            End If
            o.Add(n) : i += 1
        End While
        Return Passes(o)
    End Function

    ' what one level needs besides the function calls: TOP, +, implicit conversions, HAVING; CASE … END is one operand
    Function Passes(o As List(Of N)) As List(Of N)
        Dim i = -1
        While i + 1 < o.Count
            i += 1
            If Not IsW(o(i), "CASE") Then Continue While
            Dim d = 0, j = i
            Do
                If IsW(o(j), "CASE") Then d += 1
                If IsW(o(j), "END") Then d -= 1
                j += 1
            Loop While d > 0 AndAlso j < o.Count
            If d > 0 Then Exit While
            Dim span = Passes(o.GetRange(i + 1, j - i - 2))
            o.RemoveRange(i, j - i) : o.Insert(i, New N("c"c, "", span))
        End While
        For j = 1 To o.Count - 2
            If IsW(o(j), "TOP") AndAlso {"SELECT", "DISTINCT", "ALL", "UPDATE", "DELETE"}.Contains(U(o, j - 1)) Then
                Dim cnt = If(o(j + 1).K = "g"c, E(o(j + 1).G), o(j + 1).T), pc = IsW(If(j + 2 < o.Count, o(j + 2), Nothing), "PERCENT")
                o.RemoveRange(j, If(pc, 3, 2))
                If Not pc Then o.AddRange(Lex("LIMIT " & cnt))
                Exit For
            End If
        Next
        If o.Any(Function(z) IsOp(z, "+")) Then o = Plus(o)
        For j = 0 To o.Count - 1 ' a text literal compared with a date or bit takes that type, as in SQL Server
            If o(j).K <> "s"c Then Continue For
            Dim t = ""
            If j >= 2 AndAlso "= < > <= >= <> !=".Split(" "c).Contains(If(o(j - 1).K = "o"c, o(j - 1).T, "")) Then
                t = ColType(Before(o, j - 2))
            ElseIf j >= 2 AndAlso IsW(o(j - 1), "BETWEEN") Then
                t = ColType(Before(o, j - 2))
            ElseIf j >= 4 AndAlso IsW(o(j - 1), "AND") AndAlso IsW(o(j - 3), "BETWEEN") Then
                t = ColType(Before(o, j - 4))
            ElseIf j + 2 < o.Count AndAlso "= < > <= >= <> !=".Split(" "c).Contains(If(o(j + 1).K = "o"c, o(j + 1).T, "")) Then
                t = ColType(After(o, j + 2))
            End If
            o(j) = Lit(o(j), t)
        Next
        For j = o.Count - 2 To 1 Step -1 ' a text column compared with a date is read as a date
            If o(j).K <> "o"c OrElse Not "= < > <= >= <> !=".Split(" "c).Contains(o(j).T) Then Continue For
            Dim a = Before(o, j - 1), b = After(o, j + 1), ta = ColType(a), tb = ColType(b)
            If ta = "d" AndAlso tb = "s" AndAlso b(0).K <> "s"c Then o.RemoveRange(j + 1, b.Count) : o.InsertRange(j + 1, Lex("master.mssql_dt(" & E(b) & ")"))
            If tb = "d" AndAlso ta = "s" AndAlso a(0).K <> "s"c Then o.RemoveRange(j - a.Count, a.Count) : o.InsertRange(j - a.Count, Lex("master.mssql_dt(" & E(a) & ")"))
        Next
        ' HAVING on grouped expressions (not aggregates) goes to WHERE: MariaDB's HAVING sees only selected columns
        Dim h = o.FindIndex(Function(n) IsW(n, "HAVING")), gb = o.FindIndex(Function(n) IsW(n, "GROUP"))
        If gb < 0 OrElse h < gb Then Return o
        Dim e0 = o.FindIndex(h, Function(n) IsW(n, "ORDER") OrElse IsW(n, "LIMIT") OrElse IsW(n, "UNION"))
        If e0 < 0 Then e0 = o.Count
        Dim c = o.GetRange(h + 1, e0 - h - 1), keep As New List(Of String), move As New List(Of String), cur As New List(Of N), btw = False
        While c.Count = 1 AndAlso c(0).K = "g"c
            c = c(0).G
        End While
        If c.Any(Function(n) IsW(n, "OR")) Then Return o
        For Each n In c.Concat({New N("w"c, "AND")})
            If IsW(n, "AND") AndAlso Not btw Then
                If Agg(cur) Then keep.Add("(" & E(cur) & ")") Else move.Add("(" & E(cur) & ")")
                cur = New List(Of N)
            Else
                btw = IsW(n, "BETWEEN") OrElse (btw AndAlso Not IsW(n, "AND"))
                cur.Add(n)
            End If
        Next
        If move.Count = 0 Then Return o
        Dim w = o.FindIndex(Function(n) IsW(n, "WHERE")), r As New List(Of N)
        If w >= 0 AndAlso w < gb Then
            r.AddRange(o.GetRange(0, w + 1)) : r.Add(New N("g"c, "", o.GetRange(w + 1, gb - w - 1))) : r.AddRange(Lex("AND " & String.Join(" AND ", move)))
        Else
            r.AddRange(o.GetRange(0, gb)) : r.AddRange(Lex("WHERE " & String.Join(" AND ", move)))
        End If
        r.AddRange(o.GetRange(gb, h - gb))
        If keep.Count > 0 Then r.AddRange(Lex("HAVING " & String.Join(" AND ", keep)))
        r.AddRange(o.GetRange(e0, o.Count - e0))
        Return r
    End Function

    Shared Function Agg(l As List(Of N)) As Boolean ' holds an aggregate
        Return l.Where(Function(n, i) (n.G IsNot Nothing AndAlso Agg(n.G)) OrElse (n.K = "w"c AndAlso i + 1 < l.Count AndAlso l(i + 1).K = "g"c AndAlso
            {"COUNT", "SUM", "AVG", "MIN", "MAX", "STDEV", "VAR", "GROUP_CONCAT"}.Contains(n.T.ToUpperInvariant()))).Any()
    End Function

    Shared Function SysView(p As List(Of String), nx As N) As List(Of N)
        Dim q = p.Where(Function(s) s <> "dbo" AndAlso s <> "master").ToList(), v As String = Nothing
        If q.Count = 1 AndAlso q(0) = "sysdatabases" OrElse q.SequenceEqual({"sys", "databases"}) Then v = SysDbs
        If q.Count = 1 AndAlso q(0) = "sysobjects" OrElse q.SequenceEqual({"sys", "objects"}) OrElse q.SequenceEqual({"sys", "tables"}) Then v = SysObjs
        If q.Count = 2 AndAlso q(0) = "information_schema" AndAlso (q(1) = "tables" OrElse q(1) = "columns") Then v = "(SELECT * FROM information_schema." & q(1).ToUpper() & " WHERE TABLE_SCHEMA = DATABASE())"
        If v Is Nothing Then Return Nothing
        Return Lex(v & If(nx IsNot Nothing AndAlso (nx.K = "q"c OrElse nx.K = "w"c AndAlso Not KW.Contains(nx.T) OrElse IsW(nx, "AS")), "", " AS `" & q.Last() & "`"))
    End Function

    ' SQL Server's functions in MariaDB's words (args already translated); Nothing leaves the call as it is
    Function Fn(f As String, inner As List(Of N)) As List(Of N)
        Dim a = Args(inner), s = Function(k As Integer) E(a(k))
        Dim r As String = Nothing
        Select Case f
            Case "ISNULL" : r = "IFNULL(" & E(inner) & ")"
            Case "IIF" : r = "IF(" & E(inner) & ")"
            Case "CHARINDEX" : r = "LOCATE(" & E(inner) & ")"
            Case "REPLICATE" : r = "REPEAT(" & E(inner) & ")"
            Case "DATALENGTH" : r = "LENGTH(" & E(inner) & ")"
            Case "COUNT_BIG" : r = "COUNT(" & E(inner) & ")"
            Case "LEN" : r = "CHAR_LENGTH(RTRIM(" & E(inner) & "))"
            Case "GETDATE", "SYSDATETIME" : r = "NOW(3)"
            Case "GETUTCDATE" : r = "UTC_TIMESTAMP(3)"
            Case "NEWID" : r = "UUID()"
            Case "SCOPE_IDENTITY", "IDENT_CURRENT" : r = "LAST_INSERT_ID()"
            Case "DB_NAME" : r = "DATABASE()"
            Case "OBJECT_ID"
                If a(0).Count = 1 AndAlso a(0)(0).K = "s"c Then r = "(SELECT 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = '" & a(0)(0).T.Split("."c).Last().Trim("["c, "]"c).Replace("'", "''") & "')"
            Case "ROUND" : If a.Count = 3 AndAlso s(2) <> "0" Then r = "TRUNCATE(" & s(0) & "," & s(1) & ")"
            Case "YEAR", "MONTH", "DAY" : r = f & "(" & Dt(a(0)) & ")"
            Case "DATEADD"
                Dim p = Part(s(0)), x = Dt(a(2))
                r = If(p = "ms", "DATE_ADD(" & x & ", INTERVAL (" & s(1) & ")*1000 MICROSECOND)", "DATE_ADD(" & x & ", INTERVAL (" & s(1) & ") " & Unit(p) & ")")
            Case "DATEPART", "DATENAME"
                Dim p = Part(s(0)), x = Dt(a(1))
                r = If(p = "wk", "(WEEK(" & x & ",0)+(DAYOFWEEK(MAKEDATE(YEAR(" & x & "),1))<>1))", If(p = "ms", "FLOOR(MICROSECOND(" & x & ")/1000)", If(p = "qq", "QUARTER", If(p = "dy", "DAYOFYEAR", If(p = "dw", "DAYOFWEEK", Unit(p)))) & "(" & x & ")"))
                If f = "DATENAME" Then r = If(p = "mm", "MONTHNAME(" & x & ")", If(p = "dw", "DAYNAME(" & x & ")", "CAST(" & r & " AS CHAR)"))
            Case "DATEDIFF" ' SQL Server counts the boundaries crossed
                Dim p = Part(s(0)), x = Dt(a(1)), y = Dt(a(2))
                Select Case p
                    Case "yy" : r = "(YEAR(" & y & ")-YEAR(" & x & "))"
                    Case "qq" : r = "((YEAR(" & y & ")*4+QUARTER(" & y & "))-(YEAR(" & x & ")*4+QUARTER(" & x & ")))"
                    Case "mm" : r = "((YEAR(" & y & ")*12+MONTH(" & y & "))-(YEAR(" & x & ")*12+MONTH(" & x & ")))"
                    Case "wk" : r = "FLOOR(((TO_DAYS(" & y & ")-DAYOFWEEK(" & y & "))-(TO_DAYS(" & x & ")-DAYOFWEEK(" & x & ")))/7)"
                    Case "hh" : r = "(FLOOR(TO_SECONDS(" & y & ")/3600)-FLOOR(TO_SECONDS(" & x & ")/3600))"
                    Case "mi" : r = "(FLOOR(TO_SECONDS(" & y & ")/60)-FLOOR(TO_SECONDS(" & x & ")/60))"
                    Case "ss" : r = "(TO_SECONDS(" & y & ")-TO_SECONDS(" & x & "))"
                    Case "ms" : r = "FLOOR(TIMESTAMPDIFF(MICROSECOND," & x & "," & y & ")/1000)"
                    Case Else : r = "(TO_DAYS(" & y & ")-TO_DAYS(" & x & "))"
                End Select
            Case "CAST"
                Dim ai = inner.FindLastIndex(Function(n) IsW(n, "AS"))
                If ai > 0 Then r = CastTo(inner.GetRange(0, ai), inner.GetRange(ai + 1, inner.Count - ai - 1), -1)
            Case "CONVERT"
                If a.Count >= 2 Then r = CastTo(a(1), a(0), If(a.Count > 2, CInt(s(2)), -1))
        End Select
        Return If(r Is Nothing, Nothing, Lex(r))
    End Function

    Function CastTo(x As List(Of N), ty As List(Of N), style As Integer) As String
        Dim t = ty(0).T.ToLowerInvariant(), a = If(ty.Count > 1 AndAlso ty(1).K = "g"c, E(ty(1).G), ""), ex = E(x), fmt As String = Nothing
        DateFormats.TryGetValue(If(style < 0 AndAlso ColType(x) = "d", 0, style), fmt)
        Select Case t
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname"
                If fmt IsNot Nothing Then Return "DATE_FORMAT(" & Dt(x) & ", '" & fmt & "')"
                Return "CAST(" & ex & " AS CHAR" & If(a = "" OrElse a.ToLower() = "max", "", "(" & a & ")") & ")"
            Case "int", "integer", "bigint", "smallint", "tinyint" : Return "CAST(TRUNCATE(" & ex & ",0) AS SIGNED)"
            Case "bit" : Return "(" & ex & "<>0)"
            Case "float", "real" : Return "CAST(" & ex & " AS DOUBLE)"
            Case "decimal", "numeric" : Return "CAST(" & ex & " AS DECIMAL(" & If(a = "", "18,0", a) & "))"
            Case "money" : Return "CAST(" & ex & " AS DECIMAL(19,4))"
            Case "smallmoney" : Return "CAST(" & ex & " AS DECIMAL(10,4))"
            Case "date", "datetime", "smalldatetime", "datetime2", "datetimeoffset", "time"
                Dim d = If(fmt IsNot Nothing AndAlso style > 0 AndAlso style <> 101 AndAlso style < 120, "STR_TO_DATE(" & ex & ", '" & fmt & "')", Dt(x))
                Return If(t = "date", "CAST(" & d & " AS DATE)", If(t = "time", "CAST(" & d & " AS TIME)", d))
            Case "uniqueidentifier" : Return "CAST(" & ex & " AS CHAR)"
            Case "varbinary", "binary", "image" : Return "CAST(" & ex & " AS BINARY)"
        End Select
        Return Nothing
    End Function

    ' an expression as a date: date columns and functions as they are, text through mssql_dt, literals parsed here
    Function Dt(x As List(Of N)) As String
        If ColType(x) = "d" Then Return E(x)
        If x.Count = 1 AndAlso x(0).K = "s"c Then
            Dim l = Lit(x(0), "d")
            If l IsNot x(0) Then Return "CAST(" & E({l}.ToList()) & " AS DATETIME(3))"
        End If
        Return "master.mssql_dt(" & E(x) & ")"
    End Function

    Shared Function Part(p As String) As String
        Select Case p.Trim("'"c, "`"c, " "c).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "yy"
            Case "quarter", "qq", "q" : Return "qq"
            Case "month", "mm", "m" : Return "mm"
            Case "dayofyear", "dy", "y" : Return "dy"
            Case "day", "dd", "d" : Return "dd"
            Case "week", "wk", "ww" : Return "wk"
            Case "weekday", "dw", "w" : Return "dw"
            Case "hour", "hh" : Return "hh"
            Case "minute", "mi", "n" : Return "mi"
            Case "second", "ss", "s" : Return "ss"
            Case "millisecond", "ms" : Return "ms"
        End Select
        Throw New SqlErr(155, "'" & p & "' is not a recognized datepart option.")
    End Function

    Shared Function Unit(p As String) As String
        Return New Dictionary(Of String, String) From {{"yy", "YEAR"}, {"qq", "QUARTER"}, {"mm", "MONTH"}, {"dy", "DAY"}, {"dd", "DAY"}, {"dw", "DAY"},
            {"wk", "WEEK"}, {"hh", "HOUR"}, {"mi", "MINUTE"}, {"ss", "SECOND"}}(p)
    End Function

    ' + of T-SQL: on two texts it joins them (CONCAT), on a date and a number it adds days
    Function Plus(o As List(Of N)) As List(Of N)
        Dim r As New List(Of N), run As New List(Of N)
        For Each n In o.Concat({CType(Nothing, N)})
            Dim bnd = n Is Nothing OrElse (n.K = "o"c AndAlso Not "+-*/%.&|^~".Contains(n.T)) OrElse (n.K = "w"c AndAlso KW.Contains(n.T) AndAlso Not (IsFn(n)))
            Dim isAlias = Not bnd AndAlso run.Count > 0 AndAlso n.K <> "o"c AndAlso run.Last().K <> "o"c AndAlso Not (n.K = "g"c AndAlso IsFn(run.Last()))
            If bnd OrElse isAlias Then
                Dim terms As New List(Of List(Of N)) From {New List(Of N)}
                For Each z In run
                    If IsOp(z, "+") Then terms.Add(New List(Of N)) Else terms.Last().Add(z)
                Next
                If terms.Count > 1 AndAlso terms.All(Function(t) t.Count > 0) Then
                    Dim acc = terms(0), at = ColType(acc)
                    For Each t In terms.Skip(1)
                        Dim tt = ColType(t)
                        If (at = "s" AndAlso tt <> "n" AndAlso tt <> "m" AndAlso tt <> "d") OrElse (at = "" AndAlso tt = "s") Then
                            acc = Lex("CONCAT(" & E(acc) & ", " & E(t) & ")") : at = "s"
                        ElseIf at = "d" AndAlso tt = "n" Then
                            acc = Lex("DATE_ADD(" & E(acc) & ", INTERVAL (" & E(t) & ") DAY)")
                        Else
                            acc = acc.Concat({New N("o"c, "+")}).Concat(t).ToList() : at = If(at = "" OrElse tt = "", "", "n")
                        End If
                    Next
                    run = acc
                End If
                r.AddRange(run) : run = New List(Of N)
                If n Is Nothing Then Exit For
                If isAlias Then run.Add(n) Else r.Add(n)
            Else
                run.Add(n)
            End If
        Next
        Return r
    End Function

    Shared Function Before(o As List(Of N), k As Integer) As List(Of N) ' the operand that ends at k
        If IsW(If(k >= 0, o(k), Nothing), "NOT") Then k -= 1
        If k < 0 Then Return New List(Of N)
        Dim s = k
        If o(s).K = "g"c AndAlso s > 0 AndAlso IsFn(o(s - 1)) Then s -= 1
        While s >= 2 AndAlso IsOp(o(s - 1), ".") AndAlso (o(s - 2).K = "w"c OrElse o(s - 2).K = "q"c)
            s -= 2
        End While
        Return o.GetRange(s, k - s + 1)
    End Function

    Shared Function After(o As List(Of N), k As Integer) As List(Of N) ' the operand that starts at k
        Dim e0 = k
        While e0 + 2 < o.Count AndAlso IsOp(o(e0 + 1), ".")
            e0 += 2
        End While
        If e0 + 1 < o.Count AndAlso o(e0 + 1).K = "g"c AndAlso IsFn(o(e0)) Then e0 += 1
        Return o.GetRange(k, e0 - k + 1)
    End Function

    ' a text literal in a place that takes a date, bit or number, as SQL Server converts it ($ and 1,000 only to money)
    Shared Function Lit(n As N, t As String) As N
        If n.K <> "s"c Then Return n
        Dim d As DateTime, m As Decimal
        If (t = "m" OrElse t = "n") AndAlso Decimal.TryParse(RegularExpressions.Regex.Replace(n.T, "\p{Sc}", ""), NumberStyles.Number, CultureInfo.InvariantCulture, m) Then
            If t = "m" Then Return New N("n"c, m.ToString(CultureInfo.InvariantCulture))
            If Not Double.TryParse(n.T, NumberStyles.Float, CultureInfo.InvariantCulture, 0.0) Then Throw New SqlErr(8114, "Error converting data type varchar to numeric.")
        End If
        If t = "d" AndAlso n.T.Trim() = "" Then Return New N("s"c, "1900-01-01")
        If t = "d" AndAlso DateTime.TryParse(n.T, US, DateTimeStyles.AllowWhiteSpaces, d) Then Return New N("s"c, d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.fff")))
        If t = "b" AndAlso (n.T.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse n.T.Equals("false", StringComparison.OrdinalIgnoreCase)) Then Return New N("n"c, If(n.T.Length = 4, "1", "0"))
        Return n
    End Function

    ' the type of an operand: s text, d date, b bit, m money, n other number, "" unknown
    Function ColType(t As List(Of N)) As String
        If t.Count = 0 Then Return ""
        If t.Count = 1 AndAlso t(0).K = "s"c Then Return "s"
        If t.Count = 1 AndAlso t(0).K = "n"c Then Return "n"
        If t.Count = 1 AndAlso t(0).K = "g"c Then Return ColType(t(0).G)
        If t.Count = 1 AndAlso t(0).K = "c"c Then ' CASE: the type of its first THEN
            Dim th = t(0).G.FindIndex(Function(n) IsW(n, "THEN")), en = t(0).G.FindIndex(th + 1, Function(n) IsW(n, "WHEN") OrElse IsW(n, "ELSE"))
            Return If(th < 0, "", ColType(t(0).G.GetRange(th + 1, If(en < 0, t(0).G.Count, en) - th - 1)))
        End If
        Dim l = t.Last()
        If l.K = "g"c AndAlso t.Count >= 2 AndAlso IsFn(t(t.Count - 2)) Then
            Dim f = t(t.Count - 2).T.ToUpperInvariant(), a = Args(l.G)
            If StrFns.Contains(f) Then Return "s"
            If DateFns.Contains(f) Then Return "d"
            If f = "IFNULL" OrElse f = "COALESCE" OrElse f = "IF" Then Return If(a.Skip(If(f = "IF", 1, 0)).Select(AddressOf ColType).FirstOrDefault(Function(x) x <> ""), "")
            If f = "CAST" Then
                Dim ty = U(l.G, l.G.FindLastIndex(Function(n) IsW(n, "AS")) + 1)
                Return If(ty = "CHAR", "s", If(ty.StartsWith("DATE") OrElse ty = "TIME", "d", "n"))
            End If
            If f = "MAX" OrElse f = "MIN" Then Return ColType(a(0))
            Return If({"COUNT", "SUM", "AVG", "ABS", "FLOOR", "CEILING", "CHAR_LENGTH", "LENGTH", "LOCATE", "TRUNCATE", "TO_DAYS", "TO_SECONDS"}.Contains(f), "n", "")
        End If
        If t.All(Function(n) n.K = "w"c OrElse n.K = "q"c OrElse IsOp(n, ".")) AndAlso l.K <> "o"c Then
            If l.T.StartsWith("@") Then Return ""
            Dim r = If(t.Count >= 3, Typ(t(t.Count - 3).T & "." & l.T), "")
            Return If(r <> "", r, Typ(l.T))
        End If
        Return ""
    End Function

    Function Typ(key As String) As String
        Dim r As String = Nothing
        Map().TryGetValue(key, r)
        Return If(r, "")
    End Function

    ' the column types of the current database, by "table.column" and "column"
    Function Map() As Dictionary(Of String, String)
        Dim m As Dictionary(Of String, String) = Nothing
        If Maps.TryGetValue(curDb.ToLowerInvariant(), m) Then Return m
        m = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using c As New MySqlCommand("SELECT TABLE_NAME, COLUMN_NAME, DATA_TYPE, COLUMN_TYPE, EXTRA FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() ORDER BY TABLE_NAME, ORDINAL_POSITION", db), r = c.ExecuteReader()
            While r.Read()
                Dim dt = r.GetString(2).ToLowerInvariant()
                Dim k = If(r.GetString(3).ToLowerInvariant() = "tinyint(1)", "b", If("char varchar text tinytext mediumtext longtext enum set".Split(" "c).Contains(dt), "s", If(dt = "date" OrElse dt = "datetime" OrElse dt = "timestamp", "d", If({"decimal(19,4)", "decimal(10,4)"}.Contains(r.GetString(3)), "m", "n"))))
                m(r.GetString(0) & "." & r.GetString(1)) = k
                If Not m.ContainsKey(r.GetString(1)) Then m(r.GetString(1)) = k
                If r.GetString(4).Contains("auto_increment") Then m(r.GetString(0) & ".#id") = r.GetString(1)
            End While
        End Using
        Maps(curDb.ToLowerInvariant()) = m
        Return m
    End Function
End Class
