' Stands in for ADODB (Microsoft ActiveX Data Objects 2.x) as ADO over SQLOLEDB or an ODBC data source talks to
' SQL Server: Connection, Recordset (client-side static cursor: all rows read on Open), Fields/Field, Command/Parameters,
' Property and the enums used, doing the work over System.Data.SqlClient.
Namespace ADODB
    Public Enum CursorLocationEnum : adUseNone = 1 : adUseServer = 2 : adUseClient = 3 : End Enum
    Public Enum CursorTypeEnum : adOpenUnspecified = -1 : adOpenForwardOnly = 0 : adOpenKeyset = 1 : adOpenDynamic = 2 : adOpenStatic = 3 : End Enum
    Public Enum LockTypeEnum : adLockUnspecified = -1 : adLockReadOnly = 1 : adLockPessimistic = 2 : adLockOptimistic = 3 : adLockBatchOptimistic = 4 : End Enum
    Public Enum ObjectStateEnum : adStateClosed = 0 : adStateOpen = 1 : adStateConnecting = 2 : adStateExecuting = 4 : adStateFetching = 8 : End Enum
    Public Enum ParameterDirectionEnum : adParamUnknown = 0 : adParamInput = 1 : adParamOutput = 2 : adParamInputOutput = 3 : adParamReturnValue = 4 : End Enum
    Public Enum FieldAttributeEnum : adFldUnspecified = -1 : adFldUpdatable = 4 : adFldIsNullable = 32 : adFldMayBeNull = 64 : End Enum
    Public Enum DataTypeEnum
        adEmpty = 0 : adSmallInt = 2 : adInteger = 3 : adSingle = 4 : adDouble = 5 : adCurrency = 6 : adDate = 7 : adBSTR = 8
        adBoolean = 11 : adVariant = 12 : adDecimal = 14 : adTinyInt = 16 : adUnsignedTinyInt = 17 : adBigInt = 20 : adGUID = 72
        adBinary = 128 : adChar = 129 : adWChar = 130 : adNumeric = 131 : adDBDate = 133 : adDBTime = 134 : adDBTimeStamp = 135
        adVarChar = 200 : adLongVarChar = 201 : adVarWChar = 202 : adLongVarWChar = 203 : adVarBinary = 204 : adLongVarBinary = 205
    End Enum

    Friend Module Ado
        ' ADO's errors: a COMException whose ErrorCode is ADO's HRESULT (Err.Number) and whose Message is ADO's text.
        Friend Function Fault(hr As Integer, msg As String) As Exception
            Return New COMException(msg, hr)
        End Function
        Friend Function Closed() As Exception
            Return Fault(&H800A0E78, "Operation is not allowed when the object is closed.")
        End Function
        Friend Function NoConnection() As Exception
            Return Fault(&H800A0E7D, "The connection cannot be used to perform this operation. It is either closed or invalid in this context.")
        End Function
        Friend Function NetType(t As DataTypeEnum) As Type
            Select Case t
                Case DataTypeEnum.adInteger : Return GetType(Integer)
                Case DataTypeEnum.adSmallInt : Return GetType(Short)
                Case DataTypeEnum.adTinyInt, DataTypeEnum.adUnsignedTinyInt : Return GetType(Byte)
                Case DataTypeEnum.adBigInt : Return GetType(Long)
                Case DataTypeEnum.adSingle : Return GetType(Single)
                Case DataTypeEnum.adDouble : Return GetType(Double)
                Case DataTypeEnum.adCurrency, DataTypeEnum.adDecimal, DataTypeEnum.adNumeric : Return GetType(Decimal)
                Case DataTypeEnum.adBoolean : Return GetType(Boolean)
                Case DataTypeEnum.adDate, DataTypeEnum.adDBDate, DataTypeEnum.adDBTime, DataTypeEnum.adDBTimeStamp : Return GetType(Date)
                Case DataTypeEnum.adGUID : Return GetType(Guid)
                Case DataTypeEnum.adBinary, DataTypeEnum.adVarBinary, DataTypeEnum.adLongVarBinary : Return GetType(Byte())
                Case DataTypeEnum.adEmpty, DataTypeEnum.adVariant : Return GetType(Object)
            End Select
            Return GetType(String)
        End Function
        ' The ADO type that SQLOLEDB reports for a SQL Server column type.
        Friend Function AdoType(sqlType As String) As DataTypeEnum
            Select Case sqlType.ToLowerInvariant()
                Case "int" : Return DataTypeEnum.adInteger
                Case "smallint" : Return DataTypeEnum.adSmallInt
                Case "tinyint" : Return DataTypeEnum.adUnsignedTinyInt
                Case "bigint" : Return DataTypeEnum.adBigInt
                Case "bit" : Return DataTypeEnum.adBoolean
                Case "real" : Return DataTypeEnum.adSingle
                Case "float" : Return DataTypeEnum.adDouble
                Case "money", "smallmoney" : Return DataTypeEnum.adCurrency
                Case "decimal", "numeric" : Return DataTypeEnum.adNumeric
                Case "datetime", "smalldatetime", "datetime2", "date", "time" : Return DataTypeEnum.adDBTimeStamp
                Case "char" : Return DataTypeEnum.adChar
                Case "varchar" : Return DataTypeEnum.adVarChar
                Case "text" : Return DataTypeEnum.adLongVarChar
                Case "nchar" : Return DataTypeEnum.adWChar
                Case "ntext", "xml" : Return DataTypeEnum.adLongVarWChar
                Case "uniqueidentifier" : Return DataTypeEnum.adGUID
                Case "binary", "timestamp" : Return DataTypeEnum.adBinary
                Case "varbinary" : Return DataTypeEnum.adVarBinary
                Case "image" : Return DataTypeEnum.adLongVarBinary
            End Select
            Return DataTypeEnum.adVarWChar
        End Function
        ' A value as a field or parameter of .NET type t holds it (ADO converts what is assigned); Nothing is Null.
        Friend Function Coerce(v As Object, t As Type) As Object
            If TypeOf v Is Field Then v = DirectCast(v, Field).Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If t Is GetType(Object) OrElse t.IsInstanceOfType(v) Then Return v
            Return Conversions.ChangeType(v, t)
        End Function
    End Module

    Public Class [Property]
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class Connection
        Friend Db As SqlConnection, Tx As SqlTransaction, Odbc As Boolean
        Private ReadOnly Props As New Dictionary(Of String, [Property])(StringComparer.OrdinalIgnoreCase)
        Public Property ConnectionString As String = ""
        Public Property CommandTimeout As Integer = 30
        Public Property ConnectionTimeout As Integer = 15
        Public Property Provider As String = "MSDASQL"

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(Db IsNot Nothing AndAlso Db.State = ConnectionState.Open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property
        ' Provider-specific properties are kept as set.
        Public ReadOnly Property Properties(Name As String) As [Property]
            Get
                If Not Props.ContainsKey(Name) Then Props(Name) = New [Property] With {.Name = Name}
                Return Props(Name)
            End Get
        End Property

        ' Opens a connection string (Provider=SQLOLEDB;Server=…;User ID=…;Password=…;Initial Catalog=…) or an ODBC data
        ' source name, which is looked up as the ODBC driver manager does: HKCU\Software\ODBC\odbc.ini\<name>.
        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If State = ObjectStateEnum.adStateOpen Then Throw Fault(&H800A0E79, "Operation is not allowed when the object is open.")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim given As New DbConnectionStringBuilder(), s As New SqlConnectionStringBuilder With {.Pooling = False, .ConnectTimeout = ConnectionTimeout}
            given.ConnectionString = If(Me.ConnectionString.Contains("="), Me.ConnectionString, "DSN=" & Me.ConnectionString)
            Dim prov = If(given.ContainsKey("Provider"), CStr(given("Provider")), Provider)
            If Not {"SQLOLEDB", "MSDASQL", "SQLNCLI"}.Any(Function(p) prov.StartsWith(p, StringComparison.OrdinalIgnoreCase)) Then
                Throw Fault(&H800A0E7A, "Provider cannot be found. It may not be properly installed.")
            End If
            Odbc = False
            For Each k As String In given.Keys
                Dim v = CStr(given(k))
                If k.Equals("Provider", StringComparison.OrdinalIgnoreCase) Then
                ElseIf k.Equals("DSN", StringComparison.OrdinalIgnoreCase) Then
                    Dim key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ODBC\odbc.ini\" & v)
                    If key Is Nothing Then Throw Fault(&H80004005, "[Microsoft][ODBC Driver Manager] Data source name not found and no default driver specified")
                    s.DataSource = CStr(key.GetValue("Server", ""))
                    s.InitialCatalog = CStr(key.GetValue("Database", ""))
                    s.UserID = CStr(key.GetValue("UserName", ""))
                    s.Password = CStr(key.GetValue("Password", ""))
                    Odbc = True
                Else
                    Try
                        s(k) = v ' Server, Data Source, User ID, UID, Password, PWD, Initial Catalog, Database …; others are not SqlClient's
                    Catch ex As ArgumentException
                    End Try
                End If
            Next
            If UserID <> "" Then s.UserID = UserID
            If Password <> "" Then s.Password = Password
            Try
                Db = New SqlConnection(s.ConnectionString)
                Db.Open()
            Catch ex As Exception
                Db = Nothing
                Throw Fail(ex)
            End Try
        End Sub

        ' A SqlClient error as ADO reports it: through an ODBC data source with the ODBC driver's prefixes.
        Friend Function Fail(ex As Exception) As Exception
            If TypeOf ex Is COMException Then Return ex
            Dim q = TryCast(ex, SqlException)
            If q Is Nothing Then Return Fault(&H80004005, ex.Message)
            Dim m = If(q.Errors.Count > 0, q.Errors(0).Message, q.Message), net = q.Class >= 20
            If net AndAlso Db Is Nothing Then
                m = If(Odbc, "[Microsoft][ODBC SQL Server Driver][DBNETLIB]SQL Server does not exist or access denied.", "[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied.")
            ElseIf net Then
                m = If(Odbc, "[Microsoft][ODBC SQL Server Driver]Communication link failure", "[DBNETLIB][ConnectionWrite (send()).]General network error. Check your network documentation.")
            ElseIf Odbc Then
                m = "[Microsoft][ODBC SQL Server Driver][SQL Server]" & m
            End If
            Return Fault(If(net, &H80004005, &H80040E14), m)
        End Function

        Friend Function Cmd(sql As String, args As Object()) As SqlCommand
            If State <> ObjectStateEnum.adStateOpen Then Throw NoConnection()
            Dim c As New SqlCommand(sql, Db, Tx) With {.CommandTimeout = CommandTimeout}
            For i = 0 To If(args Is Nothing, 0, args.Length) - 1
                c.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
            Next
            Return c
        End Function
        ' Runs a statement that returns no rows; gives the number of rows affected.
        Friend Function Run(sql As String, args As Object()) As Integer
            Try
                Using c = Cmd(sql, args)
                    Return c.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Throw Fail(ex)
            End Try
        End Function

        ' Returns a Recordset: open with the rows when the SQL returns rows, closed otherwise.
        Public Function Execute(CommandText As String) As Recordset
            Dim r As New Recordset
            r.Fill(Me, CommandText, Nothing)
            Return r
        End Function
        Public Function BeginTrans() As Integer
            If State <> ObjectStateEnum.adStateOpen Then Throw NoConnection()
            Tx = Db.BeginTransaction()
            Return 1
        End Function
        Public Sub CommitTrans()
            If Tx Is Nothing Then Throw Fault(&H800A0CAE, "No transaction is active.")
            Tx.Commit()
            Tx = Nothing
        End Sub
        Public Sub RollbackTrans()
            If Tx Is Nothing Then Throw Fault(&H800A0CAE, "No transaction is active.")
            Tx.Rollback()
            Tx = Nothing
        End Sub
        Public Sub Close()
            If Db Is Nothing Then Throw Closed()
            Db.Close()
            Db = Nothing
            Tx = Nothing
        End Sub
    End Class

    Public Class Recordset
        Private ReadOnly Flds As New Fields(Me)
        Friend ReadOnly Rows As New List(Of Object())
        Private ReadOnly More As New Queue(Of Recordset)
        Private Conn As Connection, Src As String, Args As Object(), Pos As Integer, Opened As Boolean
        Private Orig As Object(), Changed As Boolean(), Editing As Boolean, Adding As Boolean
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer

        Public ReadOnly Property Fields As Fields
            Get
                Return Flds
            End Get
        End Property
        ' rs("x") and rs!x: the Field (used without .Value it acts as its value); rs("x") = v sets the value.
        Default Public Property Item(Index As Object) As Object
            Get
                Return Flds.Get(Index)
            End Get
            Set(value As Object)
                Flds.Get(Index).Value = value
            End Set
        End Property
        Public Property ActiveConnection As Object
            Get
                Return Conn
            End Get
            Set(value As Object)
                If TypeOf value Is String Then
                    Dim c As New Connection
                    c.Open(CStr(value))
                    value = c
                End If
                Conn = DirectCast(value, Connection)
            End Set
        End Property
        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(Opened, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property
        Public ReadOnly Property RecordCount As Integer
            Get
                If Not Opened Then Throw Closed()
                Return Rows.Count
            End Get
        End Property
        Public ReadOnly Property BOF As Boolean
            Get
                If Not Opened Then Throw Closed()
                Return Pos < 0 OrElse Rows.Count = 0
            End Get
        End Property
        Public ReadOnly Property EOF As Boolean
            Get
                If Not Opened Then Throw Closed()
                Return Pos >= Rows.Count
            End Get
        End Property

        ' Opens a SELECT (all rows are read), runs any other statement (the Recordset stays closed, as ADO leaves it),
        ' or, with no source, opens a fabricated Recordset built with Fields.Append.
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
            If Opened Then Throw Fault(&H800A0E79, "Operation is not allowed when the object is open.")
            If ActiveConnection IsNot Nothing Then Me.ActiveConnection = ActiveConnection
            If Source Is Nothing Then
                Rows.Clear()
                Pos = 0
                Opened = True
            Else
                Fill(Conn, CStr(Source), Nothing)
            End If
        End Sub

        ' Runs sql and reads every result that has columns: the first into this Recordset, the rest for NextRecordset.
        Friend Sub Fill(cn As Connection, sql As String, a As Object())
            If cn Is Nothing Then Throw NoConnection()
            More.Clear()
            Conn = cn : Src = sql : Args = a
            Try
                Using c = cn.Cmd(sql, a), r = c.ExecuteReader(CommandBehavior.KeyInfo)
                    Dim t As Recordset = Me
                    Do
                        If r.FieldCount > 0 Then
                            If t Is Nothing Then t = New Recordset : More.Enqueue(t)
                            t.Load(r, cn, sql)
                            t = Nothing
                        End If
                    Loop While r.NextResult()
                End Using
            Catch ex As Exception
                Throw cn.Fail(ex)
            End Try
        End Sub
        ' Reads the columns (with the base table and column, key and identity that the server reports in browse mode, as
        ' ADO asks for them) and every row.
        Private Sub Load(r As SqlDataReader, cn As Connection, sql As String)
            Dim st As DataTable = Nothing
            Try
                st = r.GetSchemaTable()
            Catch ex As Exception
            End Try
            Dim m = Text.RegularExpressions.Regex.Match(sql, "^\s*select\b.*?\bfrom\s+((?:\[[^\]]+\]|[\w#$]+)(?:\.(?:\[[^\]]+\]|[\w#$]+))*)", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
            Flds.L.Clear() : Rows.Clear()
            For i = 0 To r.FieldCount - 1
                Dim f As New Field(Me, i, r.GetName(i), AdoType(r.GetDataTypeName(i)), r.GetFieldType(i)), bt = Info(st, i, "BaseTableName"), bc = Info(st, i, "BaseColumnName")
                f.Table = If(bt <> "", "[" & bt & "]", If(Info(st, i, "IsExpression") = "True" OrElse Not m.Success, Nothing, m.Groups(1).Value))
                f.Column = If(bc <> "", bc, f.Name)
                f.Ident = Info(st, i, "IsIdentity") = "True" OrElse Info(st, i, "IsAutoIncrement") = "True"
                f.Key = f.Ident OrElse Info(st, i, "IsKey") = "True"
                Flds.L.Add(f)
            Next
            Do While r.Read()
                Dim v(r.FieldCount - 1) As Object
                r.GetValues(v)
                Rows.Add(v)
            Loop
            Conn = cn : Src = sql : Pos = 0 : Opened = True : Editing = False : Adding = False
        End Sub
        Private Shared Function Info(st As DataTable, i As Integer, name As String) As String
            Return If(st IsNot Nothing AndAlso st.Columns.Contains(name) AndAlso i < st.Rows.Count, Convert.ToString(st.Rows(i)(name)), "")
        End Function

        Public Function NextRecordset() As Recordset
            Return If(More.Count > 0, More.Dequeue(), Nothing)
        End Function
        Public Sub Requery(Optional Options As Integer = -1)
            If Not Opened Then Throw Closed()
            Opened = False
            Fill(Conn, Src, Args)
        End Sub
        Public Sub Close()
            If Not Opened Then Throw Closed()
            Opened = False : Editing = False : Adding = False
            Rows.Clear()
        End Sub

        Private Sub Go(p As Integer, fails As Boolean)
            If fails Then Throw Fault(&H800A0BCD, "Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Pos = p
        End Sub
        Public Sub MoveFirst()
            Go(0, BOF AndAlso EOF)
        End Sub
        Public Sub MoveLast()
            Go(Rows.Count - 1, BOF AndAlso EOF)
        End Sub
        Public Sub MoveNext()
            Go(Pos + 1, EOF)
        End Sub
        Public Sub MovePrevious()
            Go(Pos - 1, BOF)
        End Sub

        ' The current row (raises ADO's errors when closed or at BOF/EOF).
        Friend Function Row() As Object()
            If EOF OrElse BOF Then Go(Pos, True)
            Return Rows(Pos)
        End Function
        Friend Sub SetValue(i As Integer, v As Object)
            Dim r = Row()
            v = Coerce(v, Flds.L(i).NetType)
            If Equals(r(i), v) Then Return
            If Not Editing Then Orig = CType(r.Clone(), Object()) : Changed = New Boolean(r.Length - 1) {} : Editing = True
            r(i) = v
            Changed(i) = True
        End Sub

        Public Sub AddNew()
            If Editing Then Update()
            If Not Opened Then Throw Closed()
            Rows.Add(Enumerable.Repeat(Of Object)(DBNull.Value, Flds.Count).ToArray())
            Pos = Rows.Count - 1
            Changed = New Boolean(Flds.Count - 1) {}
            Editing = True : Adding = True
        End Sub
        ' Writes the new or changed row to its table (the columns' base table): INSERT of the fields set, or UPDATE of the
        ' fields changed where the key (identity or primary key, else all the original values) matches. Without a
        ' connection the change stays in the Recordset.
        Public Sub Update()
            If Not Editing Then Return
            Dim r = Row(), ch = Enumerable.Range(0, r.Length).Where(Function(i) Changed(i)).ToList()
            Dim t = If(Conn Is Nothing, Nothing, ch.Select(Function(i) Flds.L(i).Table).FirstOrDefault(Function(x) x IsNot Nothing))
            If t IsNot Nothing Then
                Dim cols = ch.Where(Function(i) Flds.L(i).Table = t).ToList(), ps = cols.Select(Function(i) r(i)).ToList()
                Dim names = cols.Select(Function(i) "[" & Flds.L(i).Column & "]")
                If Adding Then
                    Conn.Run("INSERT INTO " & t & " (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", names.Select(Function(c, j) "@p" & j)) & ")", ps.ToArray())
                    Dim id = Flds.L.FindIndex(Function(f) f.Ident AndAlso f.Table = t)
                    If id >= 0 Then r(id) = Coerce(Conn.Cmd("SELECT @@IDENTITY", Nothing).ExecuteScalar(), Flds.L(id).NetType)
                ElseIf Conn.Run("UPDATE " & t & " SET " & String.Join(", ", names.Select(Function(c, j) c & " = @p" & j)) & " WHERE " & Where(t, Orig, ps), ps.ToArray()) = 0 Then
                    Throw Fault(&H80040E38, "Row cannot be located for updating. Some values may have been changed since it was last read.")
                End If
            End If
            Editing = False : Adding = False
        End Sub
        Public Sub Delete(Optional AffectRecords As Integer = 1)
            Dim r = Row(), ps As New List(Of Object), t = Flds.L.Select(Function(f) f.Table).FirstOrDefault(Function(x) x IsNot Nothing)
            If Not Adding AndAlso Conn IsNot Nothing AndAlso t IsNot Nothing Then Conn.Run("DELETE FROM " & t & " WHERE " & Where(t, If(Editing, Orig, r), ps), ps.ToArray())
            Rows.RemoveAt(Pos)
            Editing = False : Adding = False
        End Sub
        Private Function Where(t As String, o As Object(), ps As List(Of Object)) As String
            Dim fs = Flds.L.Where(Function(f) f.Table = t).ToList(), k = fs.Where(Function(f) f.Key).ToList(), w As New List(Of String)
            If k.Count = 0 Then k = fs.Where(Function(f) Not TypeOf o(f.Ix) Is Byte() AndAlso f.Type <> DataTypeEnum.adLongVarChar AndAlso f.Type <> DataTypeEnum.adLongVarWChar).ToList()
            For Each f In k
                If TypeOf o(f.Ix) Is DBNull Then
                    w.Add("[" & f.Column & "] IS NULL")
                Else
                    w.Add("[" & f.Column & "] = @p" & ps.Count)
                    ps.Add(o(f.Ix))
                End If
            Next
            Return String.Join(" AND ", w)
        End Function
    End Class

    Public Class Fields
        Implements IEnumerable
        Friend ReadOnly L As New List(Of Field)
        Private ReadOnly Rs As Recordset
        Friend Sub New(rs As Recordset)
            Me.Rs = rs
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return L.Count
            End Get
        End Property
        ' By name (any case) or by number: the Field.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return [Get](Index)
            End Get
        End Property
        Friend Function [Get](Index As Object) As Field
            Dim f As Field = Nothing
            If TypeOf Index Is String Then
                f = L.Find(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
            ElseIf Index IsNot Nothing AndAlso IsNumeric(Index) AndAlso CInt(Index) >= 0 AndAlso CInt(Index) < L.Count Then
                f = L(CInt(Index))
            End If
            If f Is Nothing Then Throw Fault(&H800A0CC1, "Item cannot be found in the collection corresponding to the requested name or ordinal.")
            Return f
        End Function
        ' Defines a field of a fabricated Recordset (before Open).
        Public Sub Append(Name As String, Type As DataTypeEnum, Optional DefinedSize As Integer = 0, Optional Attrib As FieldAttributeEnum = FieldAttributeEnum.adFldUnspecified, Optional FieldValue As Object = Nothing)
            L.Add(New Field(Rs, L.Count, Name, Type, NetType(Type)))
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return L.GetEnumerator()
        End Function
    End Class

    ' A column of the current row. Without .Value it acts as its value: VB's conversions and Format take it through
    ' IConvertible/IFormattable, and its operators (late-bound ones too) work on the value.
    Public Class Field
        Implements IConvertible, IFormattable
        Private ReadOnly Rs As Recordset
        Friend ReadOnly Ix As Integer, NetType As System.Type
        Friend Table, Column As String, Key, Ident As Boolean ' where Update writes it
        Public ReadOnly Property Name As String
        Public ReadOnly Property Type As DataTypeEnum
        Friend Sub New(rs As Recordset, ix As Integer, name As String, type As DataTypeEnum, netType As System.Type)
            Me.Rs = rs : Me.Ix = ix : Me.Name = name : Me.Type = type : Me.NetType = netType
        End Sub
        Public Property Value As Object
            Get
                Return Rs.Row()(Ix)
            End Get
            Set(v As Object)
                Rs.SetValue(Ix, v)
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return If(TypeOf Value Is DBNull, "", CStr(Value))
        End Function

        Private Function Formatted(format As String, p As IFormatProvider) As String Implements IFormattable.ToString
            Return If(TypeOf Value Is IFormattable, DirectCast(Value, IFormattable).ToString(format, p), ToString())
        End Function
        Private Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Return Convert.GetTypeCode(Value)
        End Function
        Private Function ToBoolean(p As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return Convert.ToBoolean(Value, p)
        End Function
        Private Function ToChar(p As IFormatProvider) As Char Implements IConvertible.ToChar
            Return Convert.ToChar(Value, p)
        End Function
        Private Function ToSByte(p As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return Convert.ToSByte(Value, p)
        End Function
        Private Function ToByte(p As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return Convert.ToByte(Value, p)
        End Function
        Private Function ToInt16(p As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return Convert.ToInt16(Value, p)
        End Function
        Private Function ToUInt16(p As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return Convert.ToUInt16(Value, p)
        End Function
        Private Function ToInt32(p As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return Convert.ToInt32(Value, p)
        End Function
        Private Function ToUInt32(p As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return Convert.ToUInt32(Value, p)
        End Function
        Private Function ToInt64(p As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return Convert.ToInt64(Value, p)
        End Function
        Private Function ToUInt64(p As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return Convert.ToUInt64(Value, p)
        End Function
        Private Function ToSingle(p As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return Convert.ToSingle(Value, p)
        End Function
        Private Function ToDouble(p As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return Convert.ToDouble(Value, p)
        End Function
        Private Function ToDecimal(p As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return Convert.ToDecimal(Value, p)
        End Function
        Private Function ToDateTime(p As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return Convert.ToDateTime(Value, p)
        End Function
        Private Function ToText(p As IFormatProvider) As String Implements IConvertible.ToString
            Return Convert.ToString(Value, p)
        End Function
        Private Function ToType(t As System.Type, p As IFormatProvider) As Object Implements IConvertible.ToType
            Return Convert.ChangeType(Value, t, p)
        End Function

        Private Shared Function V(o As Object) As Object
            Return If(TypeOf o Is Field, DirectCast(o, Field).Value, o)
        End Function
        Public Shared Operator =(a As Field, b As Object) As Object
            Return Operators.CompareObjectEqual(V(a), V(b), False) : End Operator
        Public Shared Operator =(a As Object, b As Field) As Object
            Return Operators.CompareObjectEqual(V(a), V(b), False) : End Operator
        Public Shared Operator =(a As Field, b As Field) As Object
            Return Operators.CompareObjectEqual(V(a), V(b), False) : End Operator
        Public Shared Operator <>(a As Field, b As Object) As Object
            Return Operators.CompareObjectNotEqual(V(a), V(b), False) : End Operator
        Public Shared Operator <>(a As Object, b As Field) As Object
            Return Operators.CompareObjectNotEqual(V(a), V(b), False) : End Operator
        Public Shared Operator <>(a As Field, b As Field) As Object
            Return Operators.CompareObjectNotEqual(V(a), V(b), False) : End Operator
        Public Shared Operator <(a As Field, b As Object) As Object
            Return Operators.CompareObjectLess(V(a), V(b), False) : End Operator
        Public Shared Operator <(a As Object, b As Field) As Object
            Return Operators.CompareObjectLess(V(a), V(b), False) : End Operator
        Public Shared Operator <(a As Field, b As Field) As Object
            Return Operators.CompareObjectLess(V(a), V(b), False) : End Operator
        Public Shared Operator >(a As Field, b As Object) As Object
            Return Operators.CompareObjectGreater(V(a), V(b), False) : End Operator
        Public Shared Operator >(a As Object, b As Field) As Object
            Return Operators.CompareObjectGreater(V(a), V(b), False) : End Operator
        Public Shared Operator >(a As Field, b As Field) As Object
            Return Operators.CompareObjectGreater(V(a), V(b), False) : End Operator
        Public Shared Operator <=(a As Field, b As Object) As Object
            Return Operators.CompareObjectLessEqual(V(a), V(b), False) : End Operator
        Public Shared Operator <=(a As Object, b As Field) As Object
            Return Operators.CompareObjectLessEqual(V(a), V(b), False) : End Operator
        Public Shared Operator <=(a As Field, b As Field) As Object
            Return Operators.CompareObjectLessEqual(V(a), V(b), False) : End Operator
        Public Shared Operator >=(a As Field, b As Object) As Object
            Return Operators.CompareObjectGreaterEqual(V(a), V(b), False) : End Operator
        Public Shared Operator >=(a As Object, b As Field) As Object
            Return Operators.CompareObjectGreaterEqual(V(a), V(b), False) : End Operator
        Public Shared Operator >=(a As Field, b As Field) As Object
            Return Operators.CompareObjectGreaterEqual(V(a), V(b), False) : End Operator
        Public Shared Operator +(a As Field, b As Object) As Object
            Return Operators.AddObject(V(a), V(b)) : End Operator
        Public Shared Operator +(a As Object, b As Field) As Object
            Return Operators.AddObject(V(a), V(b)) : End Operator
        Public Shared Operator +(a As Field, b As Field) As Object
            Return Operators.AddObject(V(a), V(b)) : End Operator
        Public Shared Operator -(a As Field, b As Object) As Object
            Return Operators.SubtractObject(V(a), V(b)) : End Operator
        Public Shared Operator -(a As Object, b As Field) As Object
            Return Operators.SubtractObject(V(a), V(b)) : End Operator
        Public Shared Operator -(a As Field, b As Field) As Object
            Return Operators.SubtractObject(V(a), V(b)) : End Operator
        Public Shared Operator *(a As Field, b As Object) As Object
            Return Operators.MultiplyObject(V(a), V(b)) : End Operator
        Public Shared Operator *(a As Object, b As Field) As Object
            Return Operators.MultiplyObject(V(a), V(b)) : End Operator
        Public Shared Operator *(a As Field, b As Field) As Object
            Return Operators.MultiplyObject(V(a), V(b)) : End Operator
        Public Shared Operator /(a As Field, b As Object) As Object
            Return Operators.DivideObject(V(a), V(b)) : End Operator
        Public Shared Operator /(a As Object, b As Field) As Object
            Return Operators.DivideObject(V(a), V(b)) : End Operator
        Public Shared Operator /(a As Field, b As Field) As Object
            Return Operators.DivideObject(V(a), V(b)) : End Operator
        Public Shared Operator &(a As Field, b As Object) As Object
            Return Operators.ConcatenateObject(V(a), V(b)) : End Operator
        Public Shared Operator &(a As Object, b As Field) As Object
            Return Operators.ConcatenateObject(V(a), V(b)) : End Operator
        Public Shared Operator &(a As Field, b As Field) As Object
            Return Operators.ConcatenateObject(V(a), V(b)) : End Operator
        Public Shared Operator Not(a As Field) As Object
            Return Operators.NotObject(V(a)) : End Operator
        Public Shared Operator -(a As Field) As Object
            Return Operators.NegateObject(V(a)) : End Operator
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New Parameters
        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function
        ' Runs CommandText with its ? placeholders bound to the parameters in order.
        Public Function Execute() As Recordset
            Dim sql As New Text.StringBuilder, n = 0, quoted = False
            For Each ch In CommandText
                If ch = "'"c Then quoted = Not quoted
                If ch = "?"c AndAlso Not quoted Then sql.Append("@p" & n) : n += 1 Else sql.Append(ch)
            Next
            Dim r As New Recordset
            r.Fill(ActiveConnection, sql.ToString(), Parameters.L.Select(Function(p) Coerce(p.Value, NetType(p.Type))).ToArray())
            Return r
        End Function
    End Class

    Public Class Parameters
        Friend ReadOnly L As New List(Of Parameter)
        Public Sub Append(Object_ As Object)
            L.Add(DirectCast(Object_, Parameter))
        End Sub
    End Class

    Public Class Parameter
        Public Property Name As String
        Public Property Type As DataTypeEnum
        Public Property Direction As ParameterDirectionEnum
        Public Property Size As Integer
        Public Property Value As Object
    End Class
End Namespace
