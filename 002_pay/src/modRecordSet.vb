' Holds the shared ADO connections and global state, with helpers that open those connections, run
' SQL into client-side recordsets and read field values without raising on empty rows.
' OpenConnection refreshes the settings from the current user's ODBC registry entry, derives
' serverPath from the server name, then opens cnnDB through a DSN. getRS and getRS2 query cnnDB,
' getRS1 queries cnnDB1, and getRSwaitron queries a connection the caller passes in. When the link
' drops, getRS can restart the local SQL Server Express service, reopen cnnDB and retry the query.
' The instance openers build separate connections from StrConnectionProvider, serverPath or
' POSserverPath, so those values must be set before they run.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Module modRecordSet
	
	''' <summary>
	''' Main connection; OpenConnection and openUpdateConnection each replace it, getRS and getRS2
	''' read through it, and closeConnection releases it.
	''' </summary>
	Public cnnDB As ADODB.Connection
	''' <summary>
	''' Opened by openPricingConnection and queried by getRS1.
	''' </summary>
	Public cnnDB1 As ADODB.Connection
	'Database Object
	Public cnnDB2 As ADODB.Connection
	''' <summary>
	''' Opened by open4PAYMasterConnection; on one branch its connection string is the source of
	''' serverPath.
	''' </summary>
	Public cnnMaster As ADODB.Connection
	Public lIDc As String 'Picture
	Public St As String
	Public CheckDatalist As Short
	Public MyFormID As Short
	Public MfordtPicker As Short
	Public LoID As Short
	Public ManaLres As Short
	Public Myname1 As String
	Public RtBack As Short
	Public MHoldShow As Short
	Public SelShowRep As String
	Public TXAccess As String
	Public MDHold As Integer
	Public DeleteForLogin As Short
	''' <summary>
	''' Overwritten with the DSN name by each of the master, update and pricing openers.
	''' </summary>
	Public cnnDBname As String
	Public cnnIns As ADODB.Connection
	Public gDisp As Boolean
	Public picP As Boolean
	Public LabelfForRep As String
	Public OtherREs As String
	Public gDisplay As Boolean
	Public gDQuote As Short
	Public gMain As Short
	Public gInt As Short
	Public StrLocRep As String
	Public Myname As String
	Public RptHead As String
    ''' <summary>
    ''' Folder path ending in a backslash; IsServer and the shape openers depend on it.
    ''' </summary>
    Public serverPath As String
    ''' <summary>
    ''' Folder holding pricing.mdb and Secured.mdw; the pricing openers return Nothing while it is
    ''' empty.
    ''' </summary>
    Public POSserverPath As String
    Public dltDayEndID As Short
    Public intCur As Short
    ''' <summary>
    ''' VB array bounds are upper limits, so each of these three arrays has 101 slots, indices 0 to
    ''' 100.
    ''' </summary>
    Public intArrayProd(100) As String
    Public intArrayCode(100) As Short
    Public intArrayQty(100) As Short

    ''' <summary>
    ''' Evaluated once when the module initialises, so a process that runs past midnight keeps
    ''' writing to the file named for its start day.
    ''' </summary>
    Public AppLogFilePath As String = "c:\4PAY\Log\" & DateTime.Today.ToString("dd_MM_yyyy") & ".log"
    Public StrPubSqlDataPath As String = "C:\CYRETIAServer\SQLData"

    ''' <summary>
    ''' Built by InitilizeConnectionString with no catalog; openConnectionInstance appends Initial
    ''' Catalog to it.
    ''' </summary>
    Public StrConnectionProvider As String
    ''' <summary>
    ''' Grows by a line break plus a database name for each catalog openConnectionInstance could not
    ''' open.
    ''' </summary>
    Public tblMissing As String
    Public PubSQLServerName As String
    Public PubSQLServerUserName As String
    Public PubSQLServerPassword As String
    Public PubSQLDatabaseName As String

    ''' <summary>
    ''' Appends one line made of a UTC timestamp, a tab and the text; every exception is caught and
    ''' dropped, so logging never interrupts the caller.
    ''' </summary>
    Public Sub WriteLog(ByVal LogText As String)
        Try

            Dim oDirectory As String = System.IO.Path.GetDirectoryName(AppLogFilePath)
            If Not System.IO.Directory.Exists(oDirectory) Then
                System.IO.Directory.CreateDirectory(oDirectory)

            End If
            ' CreateText would truncate an existing file, so it runs only when the file is
            ' missing, and Close releases its handle before AppendText reopens the file.
            If Not System.IO.File.Exists(AppLogFilePath) Then
                System.IO.File.CreateText(AppLogFilePath).Close()
            End If

            Using oWriter As System.IO.StreamWriter = System.IO.File.AppendText(AppLogFilePath)
                ' hh gives a 12-hour hour with no AM/PM marker, so 13:05 UTC is written as 01_05.
                oWriter.WriteLine(DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_hh_mm_ss") & vbTab & LogText)
            End Using

        Catch oError As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' The shape openers call this when serverPath is empty and then test serverPath again.
    ''' </summary>
    Public Sub setServerPath()
    End Sub

    ''' <summary>
    ''' Opens sql on cnnDB with a client-side cursor and optimistic locking. On error it shows the
    ''' error and returns Nothing; one specific missing-table error from the Access ODBC driver
    ''' shows an upgrade prompt and ends the process.
    ''' </summary>
    Public Function getRS2(ByRef sql) As ADODB.Recordset
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        On Error GoTo PROC_ERR
        ' With a client-side cursor ADO supplies a static cursor, so the adOpenDynamic request is
        ' downgraded.
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(sql, cnnDB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        getRS2 = rs
        Exit Function
PROC_ERR:
        ' End terminates the whole application at once, with no further event handling.
        If Err.Number = "-2147217865" And Err.Description = "[Microsoft][ODBC Microsoft Access Driver] The Microsoft Jet database engine cannot find the input table or query 'Clock'.  Make sure it exists and that its name is spelled correctly." Then
            Call MsgBox("You need to run latest CYRETIA upgrade in order to use 4PAY. Please Contact CYRETIA or visit www.cyretia.example to download.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Upgrade Required")
            End
        Else
            MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Returns True once the named local SQL Server Express service is running, starting it first
    ''' if needed; if any call throws, for example because the service does not exist, it returns
    ''' False.
    ''' </summary>
    Public Function DetectSQLServices() As Boolean
        Dim objService As System.ServiceProcess.ServiceController
        Dim strServiceName As String = "MSSQL$SQLEXPRESS2012"
        objService = New System.ServiceProcess.ServiceController(strServiceName)
        Try
            Dim strServiceStatus As String = objService.Status.ToString()
            If Not strServiceStatus Is Nothing Then
                If Not CBool(objService.Status.Equals(System.ServiceProcess.ServiceControllerStatus.Running)) Then
                    objService.Start()
                    ' WaitForStatus has no timeout here, so the call blocks until the service
                    ' reports Running.
                    objService.WaitForStatus(System.ServiceProcess.ServiceControllerStatus.Running)
                    Return True
                Else
                    Return True
                End If
            End If
        Catch exception As System.Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs sql on cnnDB and returns the open recordset. With ThroghEx True any error is rethrown
    ''' to the caller. Otherwise, three link-failure messages lead to service detection, reopening
    ''' cnnDB and a recursive retry; any other error is shown and the SQL is logged.
    ''' </summary>
    Public Function getRS(ByVal sql As Object, Optional ByVal ThroghEx As Boolean = False) As ADODB.Recordset
        Dim rs As ADODB.Recordset
        Try
            rs = New ADODB.Recordset
            rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.Open(sql, cnnDB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Return rs
        Catch e As Exception
            If ThroghEx = False Then
                ' Matching is on message text, so a driver whose wording differs falls into the
                ' generic branch below.
                If (e.Message.Contains("[Microsoft][ODBC SQL Server Driver]Communication link failure") = True) Or (e.Message.Contains("[Microsoft][ODBC SQL Server Driver][DBMSLPCN]ConnectionWrite (WrapperWrite()).") = True) Or (e.Message.Contains("ConnectionWrite (send())") = True) Then
                    If DetectSQLServices() = True Then
                        If OpenConnection() = True Then
                            ' The retry passes False again, so each further link failure repeats
                            ' the detect, reconnect and retry cycle.
                            Return getRS(sql, False) 'Re-execute connection
                        End If
                    Else
                        MsgBox("There occured an error while processing SQL!" & vbCrLf & "Please restart 4PAY.", MsgBoxStyle.OkOnly, "GetRS4PAY")
                    End If
                Else
                    MsgBox("There occured an error while processing SQL!" & vbCrLf & e.Message, MsgBoxStyle.OkOnly, "GetRS")
                    WriteLog("Following SQL failed to execute!" & Environment.NewLine & sql & Environment.NewLine & e.Message)
                End If
            Else
                Throw e 'Throw Exception in case of execption exists(Useful where we needs to check the record with Exception)
            End If
        End Try
        ' Reached after a handled failure: rs is the Recordset created before Open failed, still
        ' closed but not Nothing, so callers must check it with TestRs, which returns False for
        ' it.
        Return rs
    End Function

    ''' <summary>
    ''' Same cursor settings and error handling as getRS2, but runs against cnnDB1.
    ''' </summary>
    Public Function getRS1(ByRef sql) As ADODB.Recordset
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        On Error GoTo PROC_ERR
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(sql, cnnDB1, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        getRS1 = rs
        Exit Function
PROC_ERR:
        If Err.Number = "-2147217865" And Err.Description = "[Microsoft][ODBC Microsoft Access Driver] The Microsoft Jet database engine cannot find the input table or query 'Clock'.  Make sure it exists and that its name is spelled correctly." Then
            Call MsgBox("You need to run latest CYRETIA upgrade in order to use 4PAY. Please Contact CYRETIA or visit www.cyretia.example to download.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Upgrade Required")
            End
        Else
            MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Derives the shared server folder from PubSQLServerName, so InitilizeConnectionString must
    ''' run first. The host is the text before the first backslash. '.', '(local)', this machine's
    ''' name in any case, or its first DNS address gives the local folder; any other host gives a
    ''' UNC path, so 'DBHOST\SQLEXPRESS' yields \\DBHOST\c\4PayServer\. An empty name returns an
    ''' empty string, and a lookup error shows a message and exits the process.
    ''' </summary>
    Public Function getServerPathFromRegistry() As String
        Dim strServerPath As String = ""
        Dim strLocalHostName As String
        Dim strLocalHostIP As String
        Dim strTempServerPath As String = ""
        Try
            strServerPath = PubSQLServerName
            If Convert.ToString(strServerPath) <> "" Then
                Dim arrServerPaths() As String
                arrServerPaths = Split(strServerPath, "\")
                strLocalHostName = System.Net.Dns.GetHostName()
                ' Only the first address is compared, so a server named by another of this
                ' machine's addresses takes the UNC branch.
                strLocalHostIP = System.Net.Dns.GetHostByName(strLocalHostName).AddressList(0).ToString
                If arrServerPaths(0) = "." Or arrServerPaths(0) = "(local)" Or arrServerPaths(0).ToString.ToUpper = strLocalHostName.ToUpper Or arrServerPaths(0) = strLocalHostIP Then
                    strTempServerPath = "c:\4PayServer\"
                Else
                    strTempServerPath = "\\" & arrServerPaths(0) & "\c\4PayServer\"
                End If
            End If
        Catch ex As Exception
            MsgBox("Unable to read the database path from ODBC " & vbCrLf & ex.Message)
            Environment.Exit(0)
        End Try

        getServerPathFromRegistry = strTempServerPath
    End Function


    ''' <summary>
    ''' Registry.GetValue returns the '' default when a value is missing and Nothing when the key is
    ''' absent. The provider string has no catalog; callers append one.
    ''' </summary>
    Private Sub InitilizeConnectionString()
        Try
            PubSQLServerName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4PAY\", "Server", "")
            PubSQLServerUserName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4PAY\", "UserName", "")
            PubSQLServerPassword = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4PAY\", "Password", "")
            PubSQLDatabaseName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4PAY\", "Database", "")
            StrConnectionProvider = "Provider=SQLOLEDB;Server=" & PubSQLServerName & ";User ID=" & PubSQLServerUserName & ";Password=" & PubSQLServerPassword & ";"
        Catch ex As Exception
            MsgBox("Error while reading DSN ! " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Recreates cnnDB, refreshes the settings and serverPath, then opens the DSN with the registry
    ''' credentials and returns True. A missing DSN returns False silently, four recognised server,
    ''' database or login messages show a message and end the process, and any other error returns
    ''' False.
    ''' </summary>
    Public Function OpenConnection() As Boolean
        Dim sConnStr As String
        sConnStr = "4PAY"
        Try
            WriteLog("Starting database connection...")
            cnnDB = New ADODB.Connection
            InitilizeConnectionString()
            serverPath = getServerPathFromRegistry()
            ' Both values are in seconds.
            cnnDB.CommandTimeout = 300
            cnnDB.ConnectionTimeout = 300

            ' The first argument is a DSN name, so the server and catalog for cnnDB come from the
            ' DSN, not from StrConnectionProvider.
            cnnDB.Open(sConnStr, PubSQLServerUserName, PubSQLServerPassword)
            OpenConnection = True
            WriteLog("Database connection setup successfully...")
        Catch e As Exception
            If e.Message.Contains("[Microsoft][ODBC Driver Manager] Data source name not found and no default driver specified") Then
                'This error generate when DSN is not exists

            ElseIf e.Message.Contains("[Microsoft][ODBC SQL Server Driver][DBNETLIB]SQL Server does not exist or access denied.") Then
                MsgBox("SQL Server does not exist or access denied.")
                End
            ElseIf e.Message.Contains("[Microsoft][ODBC SQL Server Driver][DBMSLPCN]SQL Server does not exist or access denied.") Then
                MsgBox("SQL Server does not exist or Service is Stopped")
                End
            ElseIf e.Message.Contains("[Microsoft][ODBC SQL Server Driver][SQL Server]Cannot open database") Then
                MsgBox("Database " & PubSQLDatabaseName & " does not exists")
                End
            ElseIf e.Message.Contains("[Microsoft][ODBC SQL Server Driver][SQL Server]Login failed for user 'sa'") Then
                MsgBox("Password for SA login is incorrect")
                End
            End If
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Opens cnnMaster through a DSN and sets serverPath, returning True. When Win7Ver is True,
    ''' serverPath is the whole text of a path file if present, else a fixed folder; otherwise it is
    ''' cut from the connection string. Any error returns False.
    ''' </summary>
    Function open4PAYMasterConnection() As Boolean
        Dim strMasterPath As String
        Dim fs As Scripting.FileSystemObject
        Dim ts As Object

        On Error GoTo PROC_ERR
        cnnDBname = "4ClockMaster"

        cnnMaster = New ADODB.Connection
        cnnMaster.Open(cnnDBname)
        fs = New Scripting.FileSystemObject
        If Win7Ver = True Then
            If fs.FileExists("C:\4CLOCK\4CLOCKWinPath.txt") = True Then
                ts = fs.OpenTextFile("C:\4CLOCK\4CLOCKWinPath.txt", Scripting.IOMode.ForReading, True)
				strMasterPath = ts.ReadAll
				ts.Close()
                serverPath = strMasterPath
            Else
                serverPath = "C:\4CLOCKMASTER\"
            End If
            open4PAYMasterConnection = True
        Else
            ' Example: ';DBQ=X:\Data\4ClockMaster.mdb;' gives X:\Data\4ClockMaster.mdb, then
            ' splitting the lowercased text on the file name keeps x:\data\ and UCase yields
            ' X:\DATA\. Without a DBQ attribute, index (1) raises and the handler returns False.
            serverPath = Split(Split(cnnMaster.ConnectionString, ";DBQ=")(1), ";")(0)
            serverPath = UCase(Split(LCase(serverPath), "4clockmaster.mdb")(0))
            open4PAYMasterConnection = True
        End If

        Exit Function


PROC_ERR:
        open4PAYMasterConnection = False
    End Function

    ''' <summary>
    ''' Replaces cnnDB, and any connection OpenConnection made, with one opened through another DSN.
    ''' On the Win7Ver branch serverPath is set as in the master opener; otherwise serverPath is
    ''' left unchanged.
    ''' </summary>
    Function openUpdateConnection() As Boolean
        Dim fs
        Dim ts As Object
        Dim strMasterPath As String

        On Error GoTo PROC_ERR
        cnnDBname = "4Clock"

        cnnDB = New ADODB.Connection
        cnnDB.Open(cnnDBname)
        fs = New Scripting.FileSystemObject
        If Win7Ver() = True Then
            If fs.FileExists("C:\4CLOCK\4CLOCKWinPath.txt") = True Then
                ts = fs.OpenTextFile("C:\4CLOCK\4CLOCKWinPath.txt", Scripting.IOMode.ForReading, True)
                strMasterPath = ts.ReadAll
                ts.Close()
                serverPath = strMasterPath
            Else
                serverPath = "C:\4CLOCK\"
            End If
            openUpdateConnection = True
        Else
            openUpdateConnection = True
        End If

        Exit Function

PROC_ERR:
        openUpdateConnection = False
    End Function

    ''' <summary>
    ''' Opens cnnDB1 with the registry credentials, so the connection settings must already be
    ''' loaded; any error returns False.
    ''' </summary>
    Function openPricingConnection() As Boolean
        Try
            cnnDBname = "cyretia"

            cnnDB1 = New ADODB.Connection
            cnnDB1.Open(cnnDBname, PubSQLServerUserName, PubSQLServerPassword)

            openPricingConnection = True
        Catch ex As Exception
            openPricingConnection = False
        End Try
    End Function

    ''' <summary>
    ''' Returns a new connection to the named catalog on the StrConnectionProvider server, with
    ''' 900-second timeouts. Being ByRef, a blank argument variable is overwritten with the default
    ''' name. 'Cannot open database' adds the name to tblMissing; other errors are shown. Both
    ''' failure cases return Nothing.
    ''' </summary>
    Function openConnectionInstance(Optional ByRef lDatabase As String = "") As ADODB.Connection
        Dim rsSetInstance As New ADODB.Connection
        Dim cnDBSetInstance As ADODB.Connection = Nothing
        Try
            If lDatabase.Trim = "" Then
                lDatabase = "4PAY"
            End If

            rsSetInstance.ConnectionString = StrConnectionProvider & "Initial Catalog=" & lDatabase & ";"
            rsSetInstance.CommandTimeout = 900
            rsSetInstance.ConnectionTimeout = 900
            rsSetInstance.Open()
            cnDBSetInstance = rsSetInstance

        Catch ex As Exception
            If ex.Message.Contains("Cannot open database") Then
                tblMissing = tblMissing & vbCrLf & lDatabase
            Else
                MsgBox(ex.Message)
            End If

        End Try
        Return cnDBSetInstance
    End Function

    ''' <summary>
    ''' Opens the given Access file, by default pricing.mdb, under POSserverPath with Jet 4.0 and
    ''' the Secured.mdw workgroup file from the same folder. Returns Nothing when POSserverPath is
    ''' empty or any step fails.
    ''' </summary>
    Function openPricingConnectionInstance(Optional ByRef lDatabase As String = "") As ADODB.Connection
        If lDatabase = "" Then
            lDatabase = "pricing.mdb"
        End If


        On Error GoTo PROC_ERR

        Dim rsSetInstance As New ADODB.Connection
        Dim cnDBSetInstance As ADODB.Connection = Nothing


        If POSserverPath = "" Then Exit Function
        Dim path As String = POSserverPath & lDatabase

        With rsSetInstance
            .Provider = "Microsoft.Jet.OLEDB.4.0"
            ' The workgroup file property is set before Open because Jet reads it when the
            ' connection starts.
            .Properties("Jet OLEDB:System Database").Value = "" & POSserverPath & "Secured.mdw"
            .Open(path, "JET_USER", "JET_PASSWORD")
        End With

        Return rsSetInstance


PROC_ERR:
        Return cnDBSetInstance
    End Function

    ''' <summary>
    ''' Opens 4Clock2.mdb under serverPath through the MSDataShape provider, so callers can run
    ''' hierarchical SHAPE commands over the Jet data. Returns Nothing if serverPath stays empty or
    ''' the open fails.
    ''' </summary>
    Function openConnectionShapeInstance() As ADODB.Connection
        Dim lDatabase As String
        Dim rsSetInstance As New ADODB.Connection
        Dim cnDBSetInstance As ADODB.Connection = Nothing


        On Error GoTo PROC_ERR
        If serverPath = "" Then setServerPath()
        If serverPath = "" Then Exit Function
        lDatabase = serverPath & "4Clock2.mdb"

        With rsSetInstance
            .Provider = "MSDataShape"
            .Open("Data Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & lDatabase & ";User Id=JET_USER;Password=JET_PASSWORD;Jet OLEDB:System Database=" & serverPath & "Secured.mdw")
        End With

        Return rsSetInstance


PROC_ERR:
        Return cnDBSetInstance
    End Function

    ''' <summary>
    ''' Pricing counterpart of openConnectionShapeInstance; any failure to open returns Nothing.
    ''' </summary>
    Function openPricingConnectionShapeInstance() As ADODB.Connection


        Dim lDatabase As String
        Dim rsSetInstance As New ADODB.Connection
        Dim cnDBSetInstance As ADODB.Connection = Nothing


        On Error GoTo PROC_ERR
        If serverPath = "" Then setServerPath()
        ' The guards test serverPath and POSserverPath; both file paths are built from POSserverPath.
        If serverPath = "" Then Exit Function
        If POSserverPath = "" Then Exit Function
        lDatabase = POSserverPath & "pricing.mdb"

        With rsSetInstance
            .Provider = "MSDataShape"
            .Open("Data Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & lDatabase & ";User Id=JET_USER;Password=JET_PASSWORD;Jet OLEDB:System Database=" & POSserverPath & "Secured.mdw")
        End With

        Return rsSetInstance

PROC_ERR:
        Return cnDBSetInstance
    End Function
    ''' <summary>
    ''' On Error Resume Next lets this run when cnnDB is already closed or Nothing, and cnnDB ends
    ''' as Nothing either way.
    ''' </summary>
    Sub closeConnection()
        On Error Resume Next
        cnnDB.Close()
        cnnDB = Nothing
    End Sub
    ''' <summary>
    ''' Uses the same cursor settings as getRS but has no error handling, so failures reach the
    ''' caller.
    ''' </summary>
    Public Function getRSwaitron(ByRef sql As Object, ByRef cn As ADODB.Connection) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        getRSwaitron = rs
    End Function
	
	''' <summary>
	''' Returns 0 at BOF or EOF, for DBNull, or for a non-numeric value, so '12.5' gives 12.5 and
	''' 'abc' gives 0. A Nothing recordset or an unknown field name still raises.
	''' </summary>
	Public Function GetFieldValueDouble(ByVal rs As ADODB.Recordset, ByVal strField As String) As Double
		Dim dblReturnValue As Double = 0
		'Assigns the default value of zero to the return value.
			If ((rs.BOF Or rs.EOF)) = False Then
				If IsDBNull(rs.Fields(strField).Value) = False Then
					If IsNumeric(rs.Fields(strField).Value) Then
						dblReturnValue = CDbl(rs.Fields(strField).Value)
						'Checks for a valid numeric value.
					End If
				End If
			End If

			GetFieldValueDouble = dblReturnValue
	End Function
	
	''' <summary>
	''' Returns '' at BOF or EOF or for DBNull; under Option Strict Off, non-string values are
	''' converted implicitly.
	''' </summary>
	Public Function GetFieldValueString(ByVal rs As ADODB.Recordset, ByRef strField As String) As String
		Dim strReturnValue As String
		strReturnValue = ""
		If ((rs.BOF Or rs.EOF) = False) Then
            'Check if record set is empty

            If (IsDBNull(rs.Fields(strField).Value) = False) Then
                strReturnValue = rs.Fields(strField).Value()
                'Assigns the return value.
            End If
        End If


		GetFieldValueString = strReturnValue

    End Function

    ''' <summary>
    ''' True only for an open recordset positioned on a row; Nothing, a closed recordset or an empty
    ''' one gives False.
    ''' </summary>
    Public Function TestRs(ByRef rs As ADODB.Recordset) As Boolean
        TestRs = False
        If Not rs Is Nothing Then
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                If ((rs.BOF Or rs.EOF) = False) Then
                    TestRs = True
                End If
            End If
        End If
    End Function


    ''' <summary>
    ''' Same pattern as closeConnection, applied to cnnDB2.
    ''' </summary>
    Sub closeUpdateConnection()
        On Error Resume Next
        cnnDB2.Close()
        cnnDB2 = Nothing
    End Sub

    ''' <summary>
    ''' True when serverPath contains the local server folder, compared in lower case; a UNC path
    ''' from getServerPathFromRegistry does not match, so the default False is returned.
    ''' </summary>
    Friend Function IsServer() As Boolean
        If serverPath.ToLower.Contains("c:\4payserver\") Then
            IsServer = True
        End If
    End Function

End Module
