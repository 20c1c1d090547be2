' Stands in for Microsoft SQL Server, the server that the programs reach through System.Data.SqlClient and ADO:
' a TDS 7.4 server on 127.0.0.1 that runs each T-SQL statement on MariaDB (translation: TSql.vb), with SQL Server
' Browser on UDP 127.0.0.1:1434 (while no other server holds it) so that named instances (.\SQLEXPRESS2012) reach it.
'   mono SqlServer.exe [--port N] [--mariadb N]            serve (ports also from App.config: Port, MariaDbPort)
'   mono SqlServer.exe [--mariadb N] --apply <db> <file>   run a T-SQL script's GO-separated batches, creating <db>
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports MySqlConnector

Module Program
    Public MariaPort As Integer

    Function Main(args As String()) As Integer
        Dim port = CInt(If(ConfigurationManager.AppSettings("Port"), "14330"))
        MariaPort = CInt(If(ConfigurationManager.AppSettings("MariaDbPort"), "14331"))
        Dim apply As String() = Nothing, s As Session = Nothing
        For i = 0 To args.Length - 1
            Select Case args(i)
                Case "--port" : i += 1 : port = CInt(args(i))
                Case "--mariadb" : i += 1 : MariaPort = CInt(args(i))
                Case "--apply" : apply = {args(i + 1), args(i + 2)} : i += 2
                Case Else : port = CInt(args(i))
            End Select
        Next
        Try
            Using c As New MySqlConnection(Session.Cs())
                c.Open()
                For Each q In {"CREATE DATABASE IF NOT EXISTS master", "CREATE TABLE IF NOT EXISTS master.mssql_dbs (name VARCHAR(128) PRIMARY KEY)",
                               "SET sql_mode=''", Session.DtFunction}
                    Call New MySqlCommand(q, c).ExecuteNonQuery()
                Next
            End Using
            If apply IsNot Nothing Then
                Dim q = "[" & apply(0).Replace("]", "]]") & "]"
                s = New Session(Nothing)
                s.Open("master")
                s.Batch("IF NOT EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & apply(0).Replace("'", "''") & "') CREATE DATABASE " & q & " USE " & q)
                For Each b In RegularExpressions.Regex.Split(File.ReadAllText(apply(1)), "^\s*GO\s*;?\s*$", RegularExpressions.RegexOptions.Multiline Or RegularExpressions.RegexOptions.IgnoreCase)
                    s.Batch(b)
                Next
                Return 0
            End If
        Catch ex As Exception
            Console.Error.WriteLine(If(s Is Nothing, "", s.Failed & vbLf) & Session.Describe(ex, If(s Is Nothing, Nothing, s.Failed)).Item2) : Return 1
        End Try
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Try ' SQL Server Browser on UDP 1434 (SqlClient's fixed port), if no other server holds it: every named instance is this one
            Dim u As New UdpClient(AddressFamily.InterNetwork) With {.ExclusiveAddressUse = True}
            u.Client.Bind(New IPEndPoint(IPAddress.Loopback, 1434))
            Call New Thread(Sub() Browser(u, port)) With {.IsBackground = True}.Start()
        Catch ex As SocketException
        End Try
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & port & " over MariaDB on 127.0.0.1:" & MariaPort)
        Do
            Dim c = l.AcceptTcpClient()
            Dim t As New Thread(AddressOf New Session(c).Serve) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    ' answers CLNT_UCAST_INST (4, instance name, 0) with SVR_RESP (5, length, the instance's text with this server's TCP port)
    Sub Browser(u As UdpClient, port As Integer)
        Do
            Dim from As New IPEndPoint(IPAddress.Any, 0), b = u.Receive(from)
            If b.Length < 2 OrElse b(0) <> 4 Then Continue Do
            Dim r = Encoding.ASCII.GetBytes("ServerName;localhost;InstanceName;" & Encoding.ASCII.GetString(b, 1, b.Length - 1).TrimEnd(ChrW(0)) & ";IsClustered;No;Version;11.0.2100.60;tcp;" & port & ";;")
            u.Send({CByte(5), CByte(r.Length And 255), CByte(r.Length >> 8)}.Concat(r).ToArray(), r.Length + 3, from)
        Loop
    End Sub
End Module

Class SqlErr
    Inherits Exception
    Public Num As Integer
    Sub New(n As Integer, m As String)
        MyBase.New(m) : Num = n
    End Sub
End Class

Partial Class Session
    ReadOnly client As TcpClient
    Private ns As NetworkStream
    ReadOnly buf As New MemoryStream
    ReadOnly w As New BinaryWriter(buf)
    Private pkt As Integer = 4096, lastDone As Integer = -1, doneTok As Byte = &HFD, tran As Long, tranSeq As Long
    Private nocount, browse, fmtonly As Boolean, loginDb As String = "master", curDb As String = "master"
    Shared ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34}

    ReadOnly Property Failed As String
        Get
            Return lastSql
        End Get
    End Property

    Sub New(c As TcpClient)
        client = c
    End Sub

    Sub Serve()
        Try
            ns = client.GetStream()
            Do
                Dim type, status As Integer
                Dim m = ReadMsg(type, status)
                If m Is Nothing Then Exit Do
                Select Case type
                    Case &H12 ' PRELOGIN: version 11.0.2100, encryption not supported, no MARS
                        w.Write(New Byte() {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF, 11, 0, 8, &H34, 0, 0, 2, 0, 0})
                    Case &H10 : If Not Login(m) Then Flush() : Exit Do
                    Case 1, 3, &HE
                        If (status And 8) <> 0 Then ResetSession()
                        Dim p = BitConverter.ToInt32(m, 0) ' ALL_HEADERS
                        If type = 1 Then
                            RunBatch(Encoding.Unicode.GetString(m, p, m.Length - p), Nothing)
                        ElseIf type = 3 Then
                            Rpc(m, p)
                        Else
                            Try
                                Select Case BitConverter.ToUInt16(m, p)
                                    Case 5 : Tx("BEGIN")
                                    Case 7 : Tx("COMMIT")
                                    Case 8 : Tx("ROLLBACK")
                                End Select
                                Done(0, 0)
                            Catch ex As Exception
                                ErrTok(ex) : Done(2, 0)
                            End Try
                        End If
                    Case 6 : Done(&H20, 0) ' attention
                End Select
                Flush()
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.WriteLine(ex)
        Finally
            client.Close()
            If db IsNot Nothing Then db.Dispose()
        End Try
    End Sub

    Function ReadMsg(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte, first = True
        Do
            If Not Fill(h, 8) Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim b((CInt(h(2)) << 8 Or h(3)) - 9) As Byte
            If Not Fill(b, b.Length) Then Return Nothing
            ms.Write(b, 0, b.Length)
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Function Fill(b As Byte(), n As Integer) As Boolean
        Dim o = 0
        While o < n
            Dim k = ns.Read(b, o, n - o)
            If k <= 0 Then Return False
            o += k
        End While
        Return True
    End Function

    Sub Flush()
        Dim d = buf.ToArray(), o = 0, id = 1
        buf.SetLength(0) : lastDone = -1
        If ns Is Nothing Then Return
        Do
            Dim n = Math.Min(d.Length - o, pkt - 8)
            ns.Write(New Byte() {4, CByte(If(o + n >= d.Length, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0}, 0, 8)
            ns.Write(d, o, n) : o += n : id += 1
        Loop While o < d.Length
    End Sub

    Function Login(m As Byte()) As Boolean
        pkt = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
        loginDb = Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, 68), BitConverter.ToUInt16(m, 70) * 2)
        If loginDb = "" Then loginDb = "master"
        Try
            Open(loginDb)
        Catch ex As Exception
            ErrTok(If(TypeOf ex Is SqlErr, New SqlErr(4060, "Cannot open database """ & loginDb & """ requested by the login. The login failed."), ex)) : Done(2, 0)
            Return False
        End Try
        Env(1, curDb, "master") : EnvB(7, Collation, {}) : Env(2, "us_english", "")
        Dim pn = "Microsoft SQL Server"
        w.Write(CByte(&HAD)) : w.Write(CUShort(10 + pn.Length * 2)) : w.Write(CByte(1)) : w.Write(New Byte() {&H74, 0, 0, 4})
        BV(pn) : w.Write(New Byte() {11, 0, 8, &H34})
        Env(4, pkt.ToString(), "4096") : Done(0, 0)
        Return True
    End Function

    Sub ResetSession()
        If tran <> 0 Then Tx("ROLLBACK")
        nocount = False : browse = False : fmtonly = False
        If curDb <> loginDb Then db.ChangeDatabase(loginDb) : curDb = loginDb
        buf.SetLength(0)
    End Sub

    ' runs one batch; errors become an ERROR token (SqlException on the client) and end the batch
    Sub RunBatch(sql As String, prm As Dictionary(Of String, Object))
        Try
            Batch(sql, prm)
        Catch ex As Exception
            ErrTok(ex) : Done(2, 0)
        End Try
        If doneTok = &HFD Then
            If lastDone < 0 Then Done(0, 0) Else buf.GetBuffer()(lastDone + 1) = CByte(buf.GetBuffer()(lastDone + 1) And &HFE)
        End If
    End Sub

    Sub Rpc(m As Byte(), p As Integer)
        Dim r As New BinaryReader(New MemoryStream(m, p, m.Length - p), Encoding.Unicode)
        While r.BaseStream.Position < r.BaseStream.Length
            Dim nl = r.ReadUInt16(), proc = If(nl = &HFFFF, "#" & r.ReadUInt16(), New String(r.ReadChars(nl)))
            r.ReadUInt16()
            Dim vals As New List(Of Object), prm As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            While r.BaseStream.Position < r.BaseStream.Length
                Dim b = r.ReadByte()
                If b = &HFF OrElse b = &H80 Then Exit While
                Dim pn = New String(r.ReadChars(b))
                r.ReadByte()
                Dim v = ReadVal(r)
                If vals.Count >= 2 AndAlso pn <> "" Then prm(pn) = v
                vals.Add(v)
            End While
            doneTok = &HFF
            If proc = "#10" OrElse proc.ToLowerInvariant().EndsWith("sp_executesql") Then
                RunBatch(CStr(vals(0)), prm)
            Else
                ErrTok(New SqlErr(2812, "Could not find stored procedure '" & proc & "'."))
            End If
            doneTok = &HFD
            w.Write(CByte(&H79)) : w.Write(0) ' RETURNSTATUS
            lastDone = CInt(buf.Position) : w.Write(CByte(&HFE)) : w.Write(CUShort(0)) : w.Write(CUShort(&HE0)) : w.Write(0L)
        End While
    End Sub

    Shared Function ReadVal(r As BinaryReader) As Object
        Dim t = r.ReadByte(), n As Integer, scale As Byte
        Select Case t
            Case &H1F : Return DBNull.Value
            Case &H30 : Return r.ReadByte()
            Case &H32 : Return r.ReadByte() <> 0
            Case &H34 : Return r.ReadInt16()
            Case &H38 : Return r.ReadInt32()
            Case &H7F : Return r.ReadInt64()
            Case &H3B : Return r.ReadSingle()
            Case &H3E : Return r.ReadDouble()
            Case &H3C : Return (CLng(r.ReadInt32()) << 32 Or r.ReadUInt32()) / 10000D
            Case &H7A : Return r.ReadInt32() / 10000D
            Case &H3D : Return Dt1900(r.ReadInt32(), r.ReadUInt32())
            Case &H3A : Return New DateTime(1900, 1, 1).AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24, &H6A, &H6C
                r.ReadByte()
                If t = &H6A OrElse t = &H6C Then r.ReadByte() : scale = r.ReadByte()
                n = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26 : Return If(n = 1, r.ReadByte(), If(n = 2, r.ReadInt16(), If(n = 4, r.ReadInt32(), r.ReadInt64())))
                    Case &H68 : Return r.ReadByte() <> 0
                    Case &H6D : Return If(n = 4, r.ReadSingle(), r.ReadDouble())
                    Case &H6E : Return If(n = 4, r.ReadInt32() / 10000D, (CLng(r.ReadInt32()) << 32 Or r.ReadUInt32()) / 10000D)
                    Case &H6F : Return If(n = 4, New DateTime(1900, 1, 1).AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16()), Dt1900(r.ReadInt32(), r.ReadUInt32()))
                    Case &H24 : Return New Guid(r.ReadBytes(16)).ToString()
                End Select
                Dim pos = r.ReadByte() = 1, b(15) As Byte
                r.ReadBytes(n - 1).CopyTo(b, 0)
                Return New Decimal(BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4), BitConverter.ToInt32(b, 8), Not pos, scale)
            Case &H28, &H29, &H2A, &H2B
                If t <> &H28 Then scale = r.ReadByte()
                n = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Dim b(7) As Byte, tl = If(t = &H28, 0, If(t = &H2B, n - 5, n - 3))
                r.ReadBytes(tl).CopyTo(b, 0)
                Dim tm = TimeSpan.FromTicks(BitConverter.ToInt64(b, 0) * CLng(Math.Pow(10, 7 - scale)))
                If t = &H29 Then Return tm
                Dim d(3) As Byte
                r.ReadBytes(3).CopyTo(d, 0)
                If t = &H2B Then r.ReadInt16()
                Return New DateTime(1, 1, 1).AddDays(BitConverter.ToInt32(d, 0)) + tm
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD, &H23, &H63, &H22
                Dim ml = If(t = &H23 OrElse t = &H63 OrElse t = &H22, r.ReadInt32(), r.ReadUInt16())
                If t <> &HA5 AndAlso t <> &HAD AndAlso t <> &H22 Then r.ReadBytes(5)
                Dim bytes As Byte() = Nothing
                If t = &H23 OrElse t = &H63 OrElse t = &H22 Then
                    n = r.ReadInt32() : If n >= 0 Then bytes = r.ReadBytes(n)
                ElseIf ml = &HFFFF Then
                    If r.ReadUInt64() <> ULong.MaxValue Then
                        Dim ms As New MemoryStream
                        Do
                            n = r.ReadInt32()
                            If n = 0 Then Exit Do
                            ms.Write(r.ReadBytes(n), 0, n)
                        Loop
                        bytes = ms.ToArray()
                    End If
                Else
                    n = r.ReadUInt16() : If n <> &HFFFF Then bytes = r.ReadBytes(n)
                End If
                If bytes Is Nothing Then Return DBNull.Value
                If t = &HE7 OrElse t = &HEF OrElse t = &H63 Then Return Encoding.Unicode.GetString(bytes)
                If t = &HA5 OrElse t = &HAD OrElse t = &H22 Then Return bytes
                Return Encoding.GetEncoding(28591).GetString(bytes)
        End Select
        Throw New SqlErr(8016, "The parameter type 0x" & t.ToString("X2") & " is not supported by this server.")
    End Function

    Shared Function Dt1900(days As Integer, ticks As UInteger) As DateTime
        Return New DateTime(1900, 1, 1).AddDays(days).AddTicks(CLng(ticks) * 100000L \ 3L)
    End Function

    Sub Tx(k As String)
        If k = "BEGIN" Then
            If tran <> 0 Then Return
            Exec("START TRANSACTION") : tranSeq += 1 : tran = tranSeq : EnvB(8, BitConverter.GetBytes(tran), {})
        Else
            If tran = 0 Then Throw New SqlErr(If(k = "COMMIT", 3902, 3903), "The " & k & " TRANSACTION request has no corresponding BEGIN TRANSACTION.")
            Exec(k) : EnvB(If(k = "COMMIT", 9, 10), {}, BitConverter.GetBytes(tran)) : tran = 0
        End If
    End Sub

    ' ---- tokens
    Sub BV(s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub Env(t As Byte, nv As String, ov As String)
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + 2 * (nv.Length + ov.Length))) : w.Write(t) : BV(nv) : BV(ov)
    End Sub

    Sub EnvB(t As Byte, nv As Byte(), ov As Byte())
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + nv.Length + ov.Length)) : w.Write(t)
        w.Write(CByte(nv.Length)) : w.Write(nv) : w.Write(CByte(ov.Length)) : w.Write(ov)
    End Sub

    Sub Done(st As Integer, cnt As Long, Optional cmd As Integer = 0)
        lastDone = CInt(buf.Position)
        w.Write(doneTok) : w.Write(CUShort(st)) : w.Write(CUShort(cmd)) : w.Write(cnt)
    End Sub

    Shared ReadOnly Errs As New Dictionary(Of Integer, Tuple(Of Integer, String)) From {
        {1146, Tuple.Create(208, "Invalid object name '{0}'.")}, {1054, Tuple.Create(207, "Invalid column name '{0}'.")},
        {1049, Tuple.Create(911, "Database '{0}' does not exist. Make sure that the name is entered correctly.")},
        {1050, Tuple.Create(2714, "There is already an object named '{0}' in the database.")},
        {1007, Tuple.Create(1801, "Database '{0}' already exists. Choose a different database name.")},
        {1062, Tuple.Create(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key. The duplicate key value is ({0}).")},
        {1048, Tuple.Create(515, "Cannot insert the value NULL into column '{0}'; column does not allow nulls. INSERT fails.")},
        {1109, Tuple.Create(4104, "The multi-part identifier could not be bound: {1}")},
        {1008, Tuple.Create(3701, "Cannot drop the database '{0}', because it does not exist or you do not have permission.")},
        {1051, Tuple.Create(3701, "Cannot drop the table '{0}', because it does not exist or you do not have permission.")},
        {1064, Tuple.Create(102, "Incorrect syntax: {1}")}}

    ' SQL Server's error number and text for an exception
    Shared Function Describe(ex As Exception, Optional sql As String = Nothing) As Tuple(Of Integer, String)
        If TypeOf ex Is SqlErr Then Return Tuple.Create(CType(ex, SqlErr).Num, ex.Message)
        Dim me2 = TryCast(ex, MySqlException), e As Tuple(Of Integer, String) = Nothing
        If me2 Is Nothing OrElse Not Errs.TryGetValue(me2.Number, e) Then Return Tuple.Create(50000, ex.Message)
        Dim q = RegularExpressions.Regex.Match(ex.Message, "(?<![a-z])'([^']*)'").Groups(1).Value
        If me2.Number <> 1062 Then q = q.Substring(q.LastIndexOf("."c) + 1)
        Dim orig = RegularExpressions.Regex.Match(If(sql, ""), "\b" & RegularExpressions.Regex.Escape(q) & "\b", RegularExpressions.RegexOptions.IgnoreCase)
        If orig.Success Then q = orig.Value ' the name as the statement spells it
        Return Tuple.Create(e.Item1, String.Format(e.Item2, q, ex.Message))
    End Function

    Sub ErrTok(ex As Exception)
        Dim d = Describe(ex, lastSql), msg = Left(d.Item2, 4000), sv = "SQLSERVER"
        If TypeOf ex IsNot SqlErr Then Console.WriteLine("Error " & d.Item1 & ": " & d.Item2 & vbLf & "  in: " & lastSql)
        w.Write(CByte(&HAA)) : w.Write(CUShort(14 + 2 * (msg.Length + sv.Length))) : w.Write(d.Item1) : w.Write(CByte(1)) : w.Write(CByte(16))
        w.Write(CUShort(msg.Length)) : w.Write(Encoding.Unicode.GetBytes(msg)) : BV(sv) : BV("") : w.Write(1)
    End Sub

    ' a result set: COLMETADATA (SQL Server's types), [TABNAME, COLINFO in browse mode], ROWs, DONE
    Sub Rows(r As MySqlDataReader)
        Dim n = r.FieldCount, st = r.GetSchemaTable(), k(n - 1) As Char, sz(n - 1) As Integer, sc(n - 1) As Integer, tabs As New List(Of String)
        w.Write(CByte(&H81)) : w.Write(CUShort(n))
        For i = 0 To n - 1
            Dim row = st.Rows(i), ty = r.GetFieldType(i)
            Dim auto = row.Table.Columns.Contains("IsAutoIncrement") AndAlso True.Equals(row("IsAutoIncrement"))
            w.Write(0) : w.Write(CUShort(If(auto, &H19, 9)))
            Select Case Type.GetTypeCode(ty)
                Case TypeCode.Boolean : k(i) = "B"c : w.Write(New Byte() {&H68, 1})
                Case TypeCode.Byte : k(i) = "1"c : w.Write(New Byte() {&H26, 1})
                Case TypeCode.SByte, TypeCode.Int16 : k(i) = "2"c : w.Write(New Byte() {&H26, 2})
                Case TypeCode.UInt16, TypeCode.Int32 : k(i) = "4"c : w.Write(New Byte() {&H26, 4})
                Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64 : k(i) = "8"c : w.Write(New Byte() {&H26, 8})
                Case TypeCode.Single : k(i) = "R"c : w.Write(New Byte() {&H6D, 4})
                Case TypeCode.Double : k(i) = "F"c : w.Write(New Byte() {&H6D, 8})
                Case TypeCode.DateTime : k(i) = "T"c : w.Write(New Byte() {&H6F, 8})
                Case TypeCode.Decimal
                    Dim p = Math.Min(38, CInt(If(TypeOf row("NumericPrecision") Is DBNull, 38, row("NumericPrecision"))))
                    sc(i) = Math.Min(p, CInt(If(TypeOf row("NumericScale") Is DBNull, 0, row("NumericScale"))))
                    If sc(i) = 4 AndAlso (p >= 19 OrElse p = 10) Then
                        k(i) = If(p = 10, "m"c, "M"c) : w.Write(New Byte() {&H6E, CByte(If(p = 10, 4, 8))})
                    Else
                        k(i) = "D"c : w.Write(New Byte() {&H6A, 17, CByte(Math.Max(p, 1)), CByte(sc(i))})
                    End If
                Case Else
                    Dim cs = CInt(If(TypeOf row("ColumnSize") Is DBNull, 0, row("ColumnSize")))
                    If ty Is GetType(Byte()) Then
                        k(i) = "Y"c : sz(i) = If(cs > 0 AndAlso cs <= 8000, cs, 0) : w.Write(CByte(&HA5)) : w.Write(CUShort(If(sz(i) = 0, &HFFFF, sz(i))))
                    Else
                        k(i) = "S"c : sz(i) = If(cs > 0 AndAlso cs <= 4000, cs * 2, 0) : w.Write(CByte(&HE7)) : w.Write(CUShort(If(sz(i) = 0, &HFFFF, sz(i)))) : w.Write(Collation)
                    End If
            End Select
            Dim bt = If(row("BaseTableName"), "").ToString()
            If bt <> "" AndAlso Not tabs.Contains(bt) Then tabs.Add(bt)
            BV(r.GetName(i))
        Next
        If browse Then
            Dim ms As New MemoryStream, tw As New BinaryWriter(ms)
            For Each t In tabs
                tw.Write(CByte(1)) : tw.Write(CUShort(t.Length)) : tw.Write(Encoding.Unicode.GetBytes(t))
            Next
            w.Write(CByte(&HA4)) : w.Write(CUShort(ms.Length)) : w.Write(ms.ToArray())
            ms.SetLength(0)
            For i = 0 To n - 1
                Dim row = st.Rows(i), bt = If(row("BaseTableName"), "").ToString(), bc = If(row("BaseColumnName"), "").ToString()
                Dim stt = If(bt = "", 4, 0) Or If(True.Equals(row("IsKey")), 8, 0) Or If(bt <> "" AndAlso bc <> r.GetName(i), &H20, 0)
                tw.Write(CByte(i + 1)) : tw.Write(CByte(tabs.IndexOf(bt) + 1)) : tw.Write(CByte(stt))
                If (stt And &H20) <> 0 Then tw.Write(CByte(bc.Length)) : tw.Write(Encoding.Unicode.GetBytes(bc))
            Next
            w.Write(CByte(&HA5)) : w.Write(CUShort(ms.Length)) : w.Write(ms.ToArray())
        End If
        Dim cnt = 0L
        While Not fmtonly AndAlso r.Read()
            w.Write(CByte(&HD1))
            For i = 0 To n - 1
                Dim v = r.GetValue(i)
                If TypeOf v Is DBNull Then
                    If k(i) <> "S"c AndAlso k(i) <> "Y"c Then
                        w.Write(CByte(0))
                    ElseIf sz(i) = 0 Then
                        w.Write(ULong.MaxValue)
                    Else
                        w.Write(UShort.MaxValue)
                    End If
                    Continue For
                End If
                Select Case k(i)
                    Case "B"c : w.Write(CByte(1)) : w.Write(CByte(If(Convert.ToBoolean(v), 1, 0)))
                    Case "1"c : w.Write(CByte(1)) : w.Write(Convert.ToByte(v))
                    Case "2"c : w.Write(CByte(2)) : w.Write(Convert.ToInt16(v))
                    Case "4"c : w.Write(CByte(4)) : w.Write(Convert.ToInt32(v))
                    Case "8"c : w.Write(CByte(8)) : w.Write(If(TypeOf v Is ULong, CLng(CULng(v) And Long.MaxValue), Convert.ToInt64(v)))
                    Case "R"c : w.Write(CByte(4)) : w.Write(Convert.ToSingle(v))
                    Case "F"c : w.Write(CByte(8)) : w.Write(Convert.ToDouble(v))
                    Case "M"c
                        Dim x = CLng(Decimal.Round(CDec(v) * 10000D))
                        w.Write(CByte(8)) : w.Write(CInt(x >> 32)) : w.Write(CUInt(x And &HFFFFFFFFL))
                    Case "m"c : w.Write(CByte(4)) : w.Write(CInt(Decimal.Round(CDec(v) * 10000D)))
                    Case "D"c
                        Dim d = CDec(v), bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(Decimal.Round(d, sc(i)) * CDec(Math.Pow(10, sc(i))))))
                        w.Write(CByte(17)) : w.Write(CByte(If(d < 0, 0, 1))) : w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
                    Case "T"c
                        Dim d = CDate(v)
                        If d < New DateTime(1753, 1, 1) Then d = New DateTime(1753, 1, 1)
                        Dim days = (d.Date - New DateTime(1900, 1, 1)).Days, ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 3 / 100000.0))
                        If ticks >= 25920000 Then days += 1 : ticks = 0
                        w.Write(CByte(8)) : w.Write(days) : w.Write(CUInt(ticks))
                    Case Else
                        Dim b = If(k(i) = "Y"c, CType(v, Byte()), Encoding.Unicode.GetBytes(If(TypeOf v Is DateTime, CDate(v).ToString("yyyy-MM-dd HH:mm:ss"), Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))))
                        If sz(i) = 0 Then
                            w.Write(CULng(b.Length))
                            If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                            w.Write(0)
                        Else
                            w.Write(CUShort(b.Length)) : w.Write(b)
                        End If
                End Select
            Next
            cnt += 1
        End While
        Done(If(nocount, 1, &H11), cnt, &HC1)
    End Sub
End Class
