' Holds the shared ADO connection, program-wide state and the query helpers built on it.
' OpenConnection must run first. It builds the provider string from the ODBC DSN values in the
' registry when none is set, resolves the server path and opens cnnDB through the DSN. getRS then
' queries that connection and returns client-side static recordsets. openConnectionInstance opens
' separate connections to a named catalog from the same provider string, getRSwaitron queries any
' given connection, and RsToDataTable copies recordset rows into a DataTable.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Module modRecordSet
    ''' <summary>
    ''' Opened by OpenConnection, read by getRS and cleared by closeConnection.
    ''' </summary>
    Public cnnDB As ADODB.Connection
    Public cnnDB1, cnnIns As ADODB.Connection
    Public PubSQLServerName, PubSQLServerUserName, PubSQLServerPassword As String
    Public lIDc As String
    Public StrPubSqlDataPath As String = "C:\CYRETIAServer\SQLData"
    Public ConnectionStringProvider As String
    Public St As String
    Public CheckDatalist, MyFormID, MfordtPicker, LoID, ManaLres As Short
    Public Myname1 As String
    Public RtBack, MHoldShow As Short
    Public SelShowRep As String
    Public TXAccess, OtherREs As String
    Public MDHold As Integer
    Public DeleteForLogin As Short
    Public intArrayProd(100) As String
    Public intArrayCode(100), intArrayQty(100) As Short
    Public cnnDBname, serverPath As String


    Public gDisp, picP As Boolean
    Public LabelfForRep As String
    Public gDisplay As Boolean
    Public gDQuote As Short
    Public gMain, gInt As Short
    Public StrLocRep As String

    Public Myname As String
    Public RptHead As String
    Public gPersonID As Short
    Public dltDayEndID, intCur As Short

    ''' <summary>
    ''' Ends with a semicolon so openConnectionInstance can append Initial Catalog; stays empty
    ''' until InitilizeConnectionString runs.
    ''' </summary>
    Public StrConnectionProvider As String
    ''' <summary>
    ''' Each database that could not be opened is appended on its own line, preceded by a line
    ''' break.
    ''' </summary>
    Public tblMissing As String

    ''' <summary>
    ''' The client-side static cursor lets callers use RecordCount and MoveLast. On failure the
    ''' error is shown and Nothing is returned, so callers must test for Nothing.
    ''' </summary>
    Function getRS(ByRef sql As Object, Optional ByVal ShowError As Boolean = True) As ADODB.Recordset
        'The following On Error statement enables error-handling routines.
        On Error GoTo LERR
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(sql, cnnDB, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        getRS = rs
        GoTo VSE
LERR:
        ' Only the missing Clock table error ends the whole program through End; every other error
        ' just shows its number and description.
        If Err.Number() = -2147217865 And Err.Description = "[Microsoft][ODBC Microsoft Access Driver] The Microsoft Jet database engine cannot find the input table or query 'Clock'.  Make sure it exists and that its name is spelled correctly." Then

            MsgBox("You need to run latest CYRETIA upgrade in order to use 4CLOCK. Please Contact CYRETIA or visit www.vendor.example to download.", MsgBoxStyle.Exclamation, "Upgrade Required")
            End
        Else
            MsgBox(Err.Number() & " - " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
        Exit Function


VSE:
    End Function
    ''' <summary>
    ''' Opens by DSN name with the registry user and password rather than StrConnectionProvider. It
    ''' returns False on an exception without showing it, but a failure while resolving the server
    ''' path exits the process first.
    ''' </summary>
    Public Function OpenConnection() As Boolean
        Dim DBName As String
        DBName = "cyretia"
        Try
            cnnDB = New ADODB.Connection
            If StrConnectionProvider = "" Then
                InitilizeConnectionString()
            End If
            serverPath = getServerPathFromRegistry()
            cnnDB.Open(DBName, PubSQLServerUserName, PubSQLServerPassword)
            OpenConnection = True
        Catch ex As Exception
            OpenConnection = False
        End Try
    End Function
    Public Function openConnectionInstance(Optional ByRef lDatabase As String = "") As ADODB.Connection
        ' This local connection hides the module's cnnDB, so the shared connection is untouched.
        Dim cnnDB As ADODB.Connection
        cnnDB = New ADODB.Connection
        Dim retValue As ADODB.Connection = Nothing
        Try
            ' lDatabase is ByRef, so a caller's blank variable receives Pricing.
            If (lDatabase.Trim = "") Then
                lDatabase = "Pricing"
            End If
            ' Relies on StrConnectionProvider already being built by OpenConnection.
            cnnDB.ConnectionString = StrConnectionProvider & "Initial Catalog=" & lDatabase & ";"
            cnnDB.CommandTimeout = 900
            cnnDB.ConnectionTimeout = 900
            cnnDB.Open()
            retValue = cnnDB

        Catch ex As Exception
            ' A missing database is recorded silently and Nothing is returned; other failures are
            ' shown, then Nothing is returned as well.
            If (ex.Message.Contains("Cannot open database")) Then
                tblMissing &= vbCrLf & lDatabase
            Else
                MsgBox(ex.Message)
            End If
        End Try
        Return retValue
    End Function

    Public Sub closeConnection() 'This function is to be used only for connections open using OpenConnection
        ' Ignores the error when cnnDB was never opened or is already Nothing.
        On Error Resume Next
        cnnDB.Close()
        cnnDB = Nothing
    End Sub
    Private Sub InitilizeConnectionString()
        Try
            ' Missing registry values come back as empty strings.
            PubSQLServerName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\cyretia\", "Server", "")
            PubSQLServerUserName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\cyretia\", "UserName", "")
            PubSQLServerPassword = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\cyretia\", "Password", "")
            StrConnectionProvider = "Provider=SQLOLEDB;Server=" & PubSQLServerName & ";User ID=" & PubSQLServerUserName & ";Password=" & PubSQLServerPassword & ";"
        Catch ex As Exception
            MsgBox("Error while reading DSN ! " & ex.Message)
        End Try
    End Sub
    Public Function GetConnectionStringProvider() As String
        GetConnectionStringProvider = ConnectionStringProvider
    End Function
    ''' <summary>
    ''' Uses the same cursor as getRS but on the caller's connection and without error handling, so
    ''' exceptions reach the caller.
    ''' </summary>
    Function getRSwaitron(ByRef sql As Object, ByRef cn As ADODB.Connection) As ADODB.Recordset

        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        getRSwaitron = rs

    End Function

    'This function returns the path for server based on the SQL Server name.
    'It will return c:\4posserver if sql server name is '.' or '(local)' or the host name or its address.
    Public Function getServerPathFromRegistry() As String
        ' This local hides the module's serverPath, which changes only through OpenConnection's
        ' assignment.
        Dim serverPath As String = ""
        Dim sName() As String
        Dim hostName As String
        Dim addr As String
        Dim retvalue As String = ""
        Try
            serverPath = PubSQLServerName

            ' An empty server name returns an empty path.
            If Convert.ToString(serverPath) <> "" Then
                ' Splitting on the backslash compares only the host of a named instance, e.g.
                ' MYHOST\SQLEXPRESS is checked as MYHOST.
                sName = Split(serverPath, "\")
                hostName = System.Net.Dns.GetHostName()
                addr = System.Net.Dns.GetHostByName(hostName).AddressList.GetValue(0).ToString()
                ' A server named ".", "(local)", this machine's name or its first address maps to
                ' the local folder; any other host maps to a share path on that host.
                If sName(0) = "." Or sName(0) = "(local)" Or sName(0).ToString().ToUpper() = hostName.ToUpper Or sName(0) = addr Then
                    retvalue = "c:\cyretiaServer\"
                Else
                    retvalue = "\\" & sName(0) & "\c\cyretiaServer\"
                End If
            End If
        Catch ex As Exception
            MsgBox("Unable to read the database path from ODBC " & vbCrLf & ex.Message)
            ' Any lookup failure ends the process with exit code 0.
            Environment.Exit(0)
        End Try
        getServerPathFromRegistry = retvalue
    End Function

    'Brings the main window to the front, as the dialogs shared with the payroll program expect.
    Public Sub focusMdi()
        On Error Resume Next
        frmLogin1.Activate() : frmLogin1.Focus()
    End Sub

    'This function will convert RS to datatable
    Public Function RsToDataTable(ByVal rs As ADODB.Recordset, Optional ByVal TableName As String = "temp") As DataTable
        'Fill the DataSet from the rows left in the recordset (OleDb cannot read ADO recordsets here).
        Dim ds As New DataSet
        ' An empty TableName makes the DataSet give the table a default name, which is why it is
        ' fetched by index below.
        Dim dt As DataTable = ds.Tables.Add(TableName)
        Dim i As Integer
        For i = 0 To rs.Fields.Count - 1
            ' A repeated name (SELECT * over a join) gets a number, as the OleDb adapter names it.
            Dim name As String = rs.Fields(i).Name, n As Integer = 0
            ' Repeats get a numeric suffix, e.g. three ID fields become ID, ID1 and ID2.
            Do While dt.Columns.Contains(name)
                n += 1 : name = rs.Fields(i).Name & n
            Loop
            ' Object-typed columns accept any field value, including DBNull.
            dt.Columns.Add(name, GetType(Object))
        Next
        ' Reading starts at the current position without MoveFirst, so rows already passed are
        ' skipped and rs is left at EOF.
        Do While Not rs.EOF
            Dim row(rs.Fields.Count - 1) As Object
            For i = 0 To rs.Fields.Count - 1
                row(i) = rs.Fields(i).Value
            Next
            dt.Rows.Add(row)
            rs.MoveNext()
        Loop
        If TableName = "" Then
            RsToDataTable = ds.Tables(0)
        Else
            RsToDataTable = ds.Tables(TableName)
        End If
    End Function

    ''' <summary>Dates show and convert as yyyy/MM/dd on this thread, as the payroll's start sets them.</summary>
    Public Sub setShortDateFormat()
        ' The culture is cloned so the change applies to a writable copy, and only this thread's
        ' culture is replaced.
        Dim ci As Globalization.CultureInfo = CType(Threading.Thread.CurrentThread.CurrentCulture.Clone(), Globalization.CultureInfo)
        ci.DateTimeFormat.ShortDatePattern = "yyyy/MM/dd"
        ci.DateTimeFormat.DateSeparator = "/"
        Threading.Thread.CurrentThread.CurrentCulture = ci
    End Sub

End Module
