Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Staff login form. Staff clock in or out with an access ID typed into txtaccess or with a
''' fingerprint match. On load it sets up the ODBC DSNs if either connection fails, prepares the
''' pole display and checks the terminal registration. After that it subscribes to the fingerprint
''' readers.
''' </summary>
Friend Class frmmainA
	Inherits System.Windows.Forms.Form
    Dim nStartTimer As Single
    Dim nEndTimer As Single

    ' Verify finger print process is started
    Dim Loading As Boolean
    ''' <summary>
    ''' op and Fdev are WithEvents so that op_Done, op_SampleReady and Fdev_SampleAcquired receive
    ''' their events.
    ''' </summary>
    Private WithEvents op As DPSDKOPSLib.FPGetTemplate
    Dim tp As DpSdkEngLib.FPTemplate
    Private WithEvents myDevices As DpSdkEngLib.FPDevices
    Private WithEvents Fdev As DpSdkEngLib.FPDevice
    Dim vp As DpSdkEngLib.FPVerify
    ''' <summary>
    ''' PersonID of the last fingerprint match. op_Done sets it and then uses it to look up the
    ''' Person row.
    ''' </summary>
    Dim gID As Short
    Dim gLastIndex As Short
    ''' <summary>
    ''' vp.Compare writes the match flag here, and startVerify returns it.
    ''' </summary>
    Dim result As Boolean

    Dim arData() As Byte '/// Encrypted Serial Number
    Dim arPWord() As Byte '/// PassWord to decrypt with

	Dim m_intCipher As Short    ' /// 0 = Blowfish
    ' /// 1 = DES
    ' /// 2 = Triple DES
    ' /// 3 = Rijndael

    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hWndParent As Integer, ByVal fRequest As Integer, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Integer
    ''' <summary>
    ''' fRequest codes for SQLConfigDataSource. AddDSN always removes a DSN before adding it, so an
    ''' existing entry is replaced.
    ''' </summary>
    Private Const ODBC_ADD_DSN As Short = 1
    Private Const ODBC_REMOVE_DSN As Short = 3

Private Structure STARTUPINFO
        Dim cb As Integer
        Dim lpReserved As String
        Dim lpDesktop As String
        Dim lpTitle As String
        Dim dwX As Integer
        Dim dwY As Integer
        Dim dwXSize As Integer
        Dim dwYSize As Integer
        Dim dwXCountChars As Integer
        Dim dwYCountChars As Integer
        Dim dwFillAttribute As Integer
        Dim dwFlags As Integer
        Dim wShowWindow As Short
        Dim cbReserved2 As Short
        Dim lpReserved2 As Integer
        Dim hStdInput As Integer
        Dim hStdOutput As Integer
        Dim hStdError As Integer
    End Structure
    Private Structure PROCESS_INFORMATION
        Dim hProcess As Integer
        Dim hThread As Integer
        Dim dwProcessID As Integer
        Dim dwThreadID As Integer
    End Structure
    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
    Private Declare Function CreateProcessA Lib "kernel32" (ByVal lpApplicationName As String, ByVal lpCommandLine As String, ByVal lpProcessAttributes As Integer, ByVal lpThreadAttributes As Integer, ByVal bInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByVal lpEnvironment As Integer, ByVal lpCurrentDirectory As String, ByRef lpStartupInfo As STARTUPINFO, ByRef lpProcessInformation As PROCESS_INFORMATION) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer
    Private Declare Function GetExitCodeProcess Lib "kernel32" (ByVal hProcess As Integer, ByRef lpExitCode As Integer) As Integer

    Private Const NORMAL_PRIORITY_CLASS As Integer = &H20S
    ''' <summary>
    ''' As a Short, -1 widens to the Integer -1, which is the all-ones "wait forever" value.
    ''' </summary>
    Private Const INFINITE As Short = -1

    Dim gMasterPath As String
    Dim gSecurityCode As String
    Dim gSecKey As String

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmmainA
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates the shared default form on first use, and again once the old one is disposed.
    ''' m_InitializingDefInstance makes the constructor store itself as the default instead of
    ''' testing the entry point.
    ''' </summary>
    Public Shared Property DefInstance() As frmmainA
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmmainA()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmmainA)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Keeps one Clock row per person per year and week, with a matching ClockSum row, then adds
    ''' one Clock1 row for this login. dtDate defaults to Now.
    ''' </summary>
    Public Sub Clockin(ByRef lngPersonID As Integer, Optional ByRef dtDate As Object = Nothing)
        Dim strSQL As String
        Dim rs As ADODB.Recordset
        Dim lngYear As Integer
        Dim lngMonth As Integer
        Dim lngDay As Integer
        Dim lngWeek As Integer
        Dim lngDayOfYear As Integer

        ' Clock In:
        ' 1. Ensure that we haven't clocked in
        ' 2. Insert new clock record

        If IsNothing(dtDate) Then
            dtDate = Now
        End If

        ' lngYear, lngMonth, lngDay, lngDayOfYear and lngWeek come from dtDate. The week number
        ' decides which Clock row the login belongs to.
        GetDateParts(dtDate, lngYear, lngMonth, lngDay, lngDayOfYear, lngWeek)

        ' Clock rows are keyed by PersonID, Tina_Year and Tina_WeekOfYear. The month is not part
        ' of this lookup.
        strSQL = "Select * from Clock where PersonID = " & lngPersonID & " and Tina_Year = " & lngYear & " and Tina_WeekOfYear = " & lngWeek
        rs = getRS(strSQL)
        If Not (TestRs(rs)) Then
            strSQL = "insert into clock (PersonID, Tina_Year, Tina_MonthOfYear, Tina_WeekOfYear) values (" & lngPersonID & ", " & lngYear & ", " & lngMonth & ", " & lngWeek & ")"
            getRS(strSQL)
            ' Selects again because the insert returns nothing. This reads back the TinaID of the
            ' row just added.
            strSQL = "Select * from Clock where PersonID = " & lngPersonID & " and Tina_Year = " & lngYear & " and Tina_MonthOfYear = " & lngMonth & " and Tina_WeekOfYear = " & lngWeek
            rs = getRS(strSQL)
            ' The ClockSum row carries the Clock row's TinaID. ClockOut adds each session's hours
            ' to it.
            strSQL = "insert into clocksum (TinaSum_TinaID,PersonID, Tina_Year, Tina_MonthOfYear, Tina_WeekOfYear) values (" & GetFieldValueString(rs, "TinaID") & ", " & lngPersonID & ", " & lngYear & ", " & lngMonth & ", " & lngWeek & ")"
            getRS(strSQL)
        End If

        ' Tina_LogoutDate1 is left empty, because ClockOut finds the open session by a null or
        ' empty logout. Tina_LoginDate1 is dtDate as text, and ClockOut parses it back with IsDate
        ' and CDate, so the text must parse under the same locale. TinaID comes from the current
        ' row of rs, which is either the existing week row or the row just reselected.
        strSQL = "insert into Clock1 (Tina1_TinaID, PersonID, Tina_Date, Tina_LoginDate1, Tina_Year, Tina_MonthOfYear, Tina_DayOfWeek, Tina_WeekOfYear, Tina_DayOfYear) values (" _
            & GetFieldValueString(rs, "TinaID") & ", " _
            & lngPersonID & ", '" _
            & VB6.Format(dtDate, "short date") & "', '" _
            & dtDate & "', " & lngYear & ", " & lngMonth & ", " & lngDay & ", " & lngWeek & ", " & lngDayOfYear & ")"

        getRS1(strSQL)

    End Sub

    ''' <summary>
    ''' Closes the person's open Clock1 session and adds its hours to ClockSum. Nothing is written
    ''' if the login text is not a date or the login is later than dtLogoutDate.
    ''' </summary>
    Public Sub ClockOut(ByRef lngPersonID As Integer, ByRef dtLogoutDate As Date, ByRef strReason As String)
        Dim rs As ADODB.Recordset
        Dim rs1 As ADODB.Recordset
        Dim dateLogin As Date
        Dim lngHrsWorked As Integer
        Dim strHrsWorked As String
        Dim lngHour As Integer
        Dim lngMin As Integer
        Dim strSQL As String
        Dim lngTinaID As Integer

        Dim strHrs As String
        Dim iHour, iMin, iSec As Integer

        ' An open session has a null or empty logout. Only the first such row is read, but the
        ' update below closes every open row for the person with the same values.
        rs = getRS("select * from Clock1 where (Tina_LogoutDate1 is null or Tina_LogoutDate1 = '') and personID = " & lngPersonID)

        If (TestRs(rs)) Then
            With rs
                strHrsWorked = GetFieldValueString(rs, "Tina_LoginDate1")
                If (IsDate(strHrsWorked)) Then
                    dateLogin = CDate(strHrsWorked)
                    If (Date.Compare(dateLogin, dtLogoutDate) <= 0) Then
                        ' The length is counted in seconds, e.g. login 08:00:00 and logout
                        ' 16:30:00 give 30600.
                        lngHrsWorked = DateDiff(Microsoft.VisualBasic.DateInterval.Second, dateLogin, dtLogoutDate, gdowDayofWeek)
                        strHrsWorked = GetHoursFormat(lngHour, lngMin, lngHrsWorked)

                        ' Single quotes in the reason are doubled so the SQL literal stays closed.
                        strSQL = "update Clock1 set Tina_LogoutDate1 = '" & dtLogoutDate & "' ,Tina_HrsWorked1 = '" & strHrsWorked & "', Tina_Reason1='" & Replace(strReason, "'", "''") & "' where (Tina_LogoutDate1 is null or Tina_LogoutDate1 = '') and personID = " & lngPersonID
                        getRS(strSQL)

                        ' Tina1_TinaID leads back to the week's Clock and ClockSum rows.
                        lngTinaID = GetFieldValueString(rs, "Tina1_TinaID")

                        rs1 = getRS("select * from ClockSum where TinaSum_TinaID = " & lngTinaID)

                        ' With no ClockSum row, iHour, iMin and iSec start at 0, and the update
                        ' below matches no row.
                        If TestRs(rs1) Then
                            SplitTime(GetFieldValueString(rs1, "Tina_TotalHrsWorkeds"), iHour, iMin, iSec)
                        End If

                        iHour = iHour + lngHour
                        iMin = iMin + lngMin
                        iSec = iSec + lngHrsWorked

                        getRS("update ClockSum set Tina_TotalHrsWorkeds = '" & GetHoursFormat(iHour, iMin, iSec) & "' where TinaSum_TinaID = " & lngTinaID)

                    End If
                End If
            End With
        End If
    End Sub
    Private Function ExecCmd(ByRef cmdline As String)
        Dim pps As STARTUPINFO
        Dim ttp As PROCESS_INFORMATION
	End Function
	''' <summary>
	''' Registers an Access ODBC DSN for strDB. On Windows 7 and later it first writes the database
	''' folder to a path text file. With delete True it only removes the DSN and returns that
	''' result. Errors are shown and return False.
	''' </summary>
	Private Function AddDSN(ByVal strDSN As String, ByVal strDescription As String, ByRef strDB As String, Optional ByRef delete As Boolean = False) As Boolean
        On Error GoTo PROC_ERR

        Dim oldDatabase As String
        Dim strDriver As String
        Dim fso, f, p As Object

        Dim RetVal As Boolean
        Dim strAttributes As String

        If Win7Ver() Then
            fso = New Scripting.FileSystemObject
            If strDSN = "4CLOCK" Then
                If fso.FileExists("C:\4CLOCK\4CLOCKWinPath.txt") = True Then
                    fso.DeleteFile("C:\4CLOCK\4CLOCKWinPath.txt", True)
                End If
                ' Removes the file name and keeps the folder with its trailing backslash. Replace
                ' is case-sensitive, so a file name cased differently is written unchanged.
                oldDatabase = Replace(strDB, "\4CLOCK.mdb", "\")
                f = fso.OpenTextFile("C:\4CLOCK\4CLOCKWinPath.txt", Scripting.IOMode.ForWriting, True)
                f.Write(oldDatabase)
                f.Close()
            Else
                If fso.FileExists("C:\CYRETIA\CYRETIAWinPath.txt") = True Then
                    fso.DeleteFile("C:\CYRETIA\CYRETIAWinPath.txt", True)
                End If
                oldDatabase = Replace(strDB, "\pricing.mdb", "\")
                f = fso.OpenTextFile("C:\CYRETIA\CYRETIAWinPath.txt", Scripting.IOMode.ForWriting, True)
                f.Write(oldDatabase)
                f.Close()
            End If
        End If

        strDriver = "Microsoft Access Driver (*.mdb)"

        Dim sFile As String
        Dim x As Integer

        'find the folder
        sFile = strDB
        ' Trims one character at a time back to the last backslash, so sFile ends in "\". A path
        ' with no backslash trims down to empty, and then Left with length -1 raises, which ends
        ' in PROC_ERR.
        Do While Microsoft.VisualBasic.Right(sFile, 1) <> "\"
            sFile = Microsoft.VisualBasic.Left(sFile, Len(sFile) - 1)
        Loop

        ' Append DSN, Desc, and DBQ attributes.
        strAttributes = strAttributes & "DESCRIPTION=" & strDescription & Chr(0)
        strAttributes = strAttributes & "DSN=" & strDSN & Chr(0)
        strAttributes = strAttributes & "DBQ=" & strDB & Chr(0)
        ' The workgroup file Secured.mdw is expected in the same folder as the database.
        strAttributes = strAttributes & "systemDB=" & sFile & "Secured.mdw" & Chr(0)
        strAttributes = strAttributes & "UID=YOUR_DB_USER" & Chr(0)
        strAttributes = strAttributes & "PWD=YOUR_DB_PASSWORD" & Chr(0)
        ' Removing first lets the add replace an older entry. The result of the removal counts
        ' only when delete is True.
        RetVal = SQLConfigDataSource(0, ODBC_REMOVE_DSN, strDriver, strAttributes)

        If delete Then
            AddDSN = RetVal
            Exit Function
        End If
        If SQLConfigDataSource(0, ODBC_ADD_DSN, strDriver, strAttributes) Then
            '
            ' *** The new data source has just been configured into the  ***
            ' *** system. To use it within Access select File-Get        ***
            ' *** External Data-Link Tables, select Files of type        ***
            ' *** ODBC Databases () and then specify this new data       ***
            ' *** source as your file source                             ***
            '

            RetVal = True
        Else
            RetVal = False
        End If


        AddDSN = RetVal

        On Error GoTo 0
        Exit Function

PROC_ERR:
		AddDSN = False
		MsgBox(Err.Description, MsgBoxStyle.Information)
		Exit Function
	End Function
	
	''' <summary>
	''' Shows the text on lblInfo and echoes it to the pole display. Refresh paints at once because
	''' callers keep working on the UI thread. Callers that pass a message and then "" leave the
	''' label blank, so the message shows only briefly.
	''' </summary>
	Public Sub SetInfo(ByRef strinfo As String)
		lblInfo.Text = strinfo
		lblInfo.Refresh()

        displayPoleAmount(strinfo, Nothing)
	End Sub
	
    Public Sub Reset_frmEncStrings()
        arData = Nothing
        arPWord = Nothing
    End Sub

    Public Function startVerify() As Boolean
        On Error GoTo PROC_ERR
        startVerify = result
        Exit Function
PROC_ERR:
        If (Err.Number = 429) Then
            MsgBox("Driver/Device missing for Finger Print Reader", MsgBoxStyle.Critical)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical)
            Resume Next
        End If
    End Function

    ''' <summary>
    ''' Subscribes this window to every connected reader, once. When myDevices is already set it
    ''' does nothing. The device collection is indexed from 1. Error 429 means the reader's COM
    ''' objects cannot be created.
    ''' </summary>
    Public Sub Trigger()
        On Error GoTo PROC_ERR
        Dim i As Integer
        If (myDevices Is Nothing) Then
            myDevices = New DpSdkEngLib.FPDevices
            Dim TempDev As DpSdkEngLib.FPDevice
            TempDev = New DpSdkEngLib.FPDevice
            If (myDevices.Count > 0) Then
                For i = 1 To myDevices.Count
                    Fdev = myDevices.Item(i)
                    ' The window handle is passed as a 32-bit integer.
                    Fdev.SubScribe(DpSdkEngLib.AIDevPriorities.AI_DEV_NORMAL_PRIORITY, Me.Handle.ToInt32)
                Next
            End If
        End If
        Exit Sub
PROC_ERR:
        If (Err.Number = 429) Then
            MsgBox("Driver/Device missing for Finger Print Reader", MsgBoxStyle.Critical)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical)
            Resume Next
        End If
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        '
        '   *** Exit button.
        '
        ManaLres = 0

        cmdExit_Click(cmdexit, New System.EventArgs())
    End Sub

    Private Sub Fdev_Error(ByVal errcode As Integer)
    End Sub

    ''' <summary>
    ''' Runs from the constructor, before Load. It makes the application folder the current drive
    ''' and directory, so relative paths resolve there.
    ''' </summary>
    Private Sub Form_Initialize_Renamed()
        ChDrive(VB6.GetPath)
        ChDir(VB6.GetPath)

        Initial_settings()
        Reset_frmEncStrings()
    End Sub

    ''' <summary>
    ''' Enables the pole display only when the port registry value is set and not "0". Tag 1 is what
    ''' doComDisplay tests. The port itself always runs at 9600,n,8,1.
    ''' </summary>
    Private Sub configDisplay()
        On Error Resume Next
        Dim retval As Object
        Dim lReturnValue As Integer
        Dim strbaud, strstopbits, strparity, strPort, strdatabits, strsettings As String
        Dim rs As ADODB.Recordset

        'baudRate
        strbaud = ""
        lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, KEY_QUERY_VALUE, retval)
        lReturnValue = QueryValueEx(retval, "4CLOCKserialBaudRate", strbaud)
        lReturnValue = RegCloseKey(retval)
        If strbaud = "" Then
            strsettings = "0"
        Else
            strsettings = strbaud
        End If
        'parity
        strparity = ""
        lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, KEY_QUERY_VALUE, retval)
        lReturnValue = QueryValueEx(retval, "4CLOCKserialParity", strparity)
        lReturnValue = RegCloseKey(retval)

        If strparity = "" Then
            strsettings = "0"
        Else
            strsettings = strsettings & "," & strparity
        End If
        'DataBits
        strdatabits = ""
        lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, KEY_QUERY_VALUE, retval)
        lReturnValue = QueryValueEx(retval, "4CLOCKserialDataBits", strdatabits)
        lReturnValue = RegCloseKey(retval)

        If strdatabits = "" Then
            strsettings = "0"
        Else
            strsettings = strsettings & "," & strdatabits
        End If
        'stopbits
        strstopbits = ""
        lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, KEY_QUERY_VALUE, retval)
        lReturnValue = QueryValueEx(retval, "4CLOCKserialStopBits", strstopbits)
        lReturnValue = RegCloseKey(retval)

        If strstopbits = "" Then
            strsettings = "0"
        Else
            strsettings = strsettings & "," & strstopbits
        End If
        'serialPort
        strPort = ""
        lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, KEY_QUERY_VALUE, retval)
        lReturnValue = QueryValueEx(retval, "4CLOCKserialPort", strPort)
        lReturnValue = RegCloseKey(retval)

        If (strPort = "") Or (strPort = "0") Then
            comDisplay.Tag = 0
        Else
            comDisplay.Tag = 1
            comDisplay.Settings = ("9600,n,8,1")
            comDisplay.RTSEnable = True
            ' Thresholds of 1 raise a comm event for every character received or sent.
            comDisplay.RThreshold = 1
            comDisplay.SThreshold = 1
            comDisplay.CommPort = CShort(strPort)
        End If

    End Sub

    Public Sub displayPoleAmount(ByRef Name_Renamed As Object, ByRef Amount As Object)
        On Error Resume Next
        Dim retval As Object    'Windows handle to an open registry key.
        Dim vbrowser As String
        Dim intLoop As Short
        Dim newarray As Object
        Dim strLine1, strLine2, topline As String
        Dim Lptr As Short
        Dim poleplaintext As String
        Dim lReturnValue As Integer
        lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, KEY_QUERY_VALUE, retval)
        lReturnValue = QueryValueEx(retval, "PolePlainText", poleplaintext)
        lReturnValue = RegCloseKey(retval)

        If (poleplaintext = "") Or (poleplaintext = "0") Then
            ' Collapses double spaces once. A run of three or more spaces still leaves an empty
            ' word.
            newarray = Split(Replace(Name_Renamed, "  ", " "), " ")

            If IsArray(newarray) = True Then
                If LBound(newarray) <= UBound(newarray) Then
                    strLine1 = newarray(LBound(newarray))
                    For Lptr = LBound(newarray) + 1 To UBound(newarray)
                        If strLine2 = "" Then
                            If Len(strLine1 & " " & newarray(Lptr)) > 20 Then
                                strLine2 = newarray(Lptr)
                            Else
                                strLine1 = strLine1 & " " & newarray(Lptr)
                            End If
                        Else
                            strLine2 = strLine2 & " " & newarray(Lptr)
                        End If
                    Next Lptr
                End If
            End If

            vbrowser = " " & Amount
            strLine2 = Microsoft.VisualBasic.Left(strLine2 & New String(" ", 20), 20)
            strLine2 = Microsoft.VisualBasic.Left(strLine2, 20 - Len(vbrowser)) & vbrowser
        Else
            newarray = Split(Replace(Name_Renamed, "  ", " "), " ")

            strLine1 = newarray(LBound(newarray))

            For Lptr = LBound(newarray) + 1 To UBound(newarray)
                If strLine2 = "" Then
                    If Len(strLine1 & " " & newarray(Lptr)) > 18 Then
                        strLine2 = newarray(Lptr)
                    Else
                        strLine1 = strLine1 & " " & newarray(Lptr)
                    End If
                Else
                    strLine2 = strLine2 & " " & newarray(Lptr)
                End If
            Next Lptr

            ' The amount is shown with 2 decimals, e.g. 12.5 becomes " 12.50".
            vbrowser = " " & FormatNumber(Amount, 2)
            strLine2 = Microsoft.VisualBasic.Left(strLine2 & New String(" ", 20), 20)
            strLine2 = Microsoft.VisualBasic.Left(strLine2, 20 - Len(vbrowser)) & vbrowser
        End If
        Call doComDisplay(strLine1, strLine2)
    End Sub

    ''' <summary>
    ''' Opens the port for each message and closes it afterwards, so the port is not held between
    ''' messages. Plain mode sends "!#1" and "!#2" prefixed lines. The other mode trims, pads and
    ''' cuts each line to exactly 20 characters. Line1 and Line2 are ByRef, so these edits change
    ''' the caller's variables.
    ''' </summary>
    Public Sub doComDisplay(ByRef Line1 As String, ByRef Line2 As String)
        On Error Resume Next
        Dim retval As Object    'Windows handle to an open registry key.
        Dim lReturnValue As Integer
        Dim poleplaintext As String

        If comDisplay.Tag = "1" Then
            comDisplay.PortOpen = True
            lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, KEY_QUERY_VALUE, retval)
            lReturnValue = QueryValueEx(retval, "PolePlainText", poleplaintext)
            lReturnValue = RegCloseKey(retval)

            If (poleplaintext = "") Or (poleplaintext = "0") Then
                comDisplay.Output = "!#1" & Line1 & vbCrLf
                comDisplay.Output = "!#2" & Line2 & vbCrLf
            Else
                Line1 = Trim(Line1)
                Line2 = Trim(Line2)
                If Line2 = "" Then Line2 = " "

                ' Total and Change lines keep their label and move the last 10 characters to the
                ' right edge.
                If Microsoft.VisualBasic.Left(Line1, 5) = "Total" Then
                    Line1 = "Total     " & Microsoft.VisualBasic.Right(Line1, 10)
                End If
                If Microsoft.VisualBasic.Left(Line2, 6) = "Change" Then
                    Line2 = "Change    " & Microsoft.VisualBasic.Right(Line2, 10)
                End If

                If Len(Line1) < 20 Then
                    Line1 = Line1 & New String(" ", 20 - Len(Line1))
                End If
                If Len(Line2) < 20 Then
                    Line2 = Line2 & New String(" ", 20 - Len(Line2))
                End If

                Line1 = Microsoft.VisualBasic.Left(Line1, 20)
                Line2 = Microsoft.VisualBasic.Left(Line2, 20)

                comDisplay.Output = Chr(13)
                comDisplay.Output = Line1
                comDisplay.Output = vbCrLf
                comDisplay.Output = Line2
            End If
            comDisplay.PortOpen = False
        End If
    End Sub
    ''' <summary>
    ''' Unsubscribes every reader before End, because End stops the process without running further
    ''' form code.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexit.Click
        Dim i As Integer
        SetInfo("")
        If Not (myDevices Is Nothing) Then
            For i = 1 To myDevices.Count
                Fdev = myDevices.Item(i)
                Fdev.UnSubScribe()
            Next
            myDevices = Nothing
        End If
        End
    End Sub

    ''' <summary>
    ''' Walks the whole Person table comparing the typed ID. On a row with a matching ID, the
    ''' disabled check runs first, so a disabled row met earlier stops the search even if an enabled
    ''' row with the same ID follows. The first enabled match is clocked in when ValidateClockin
    ''' agrees.
    ''' </summary>
    Private Sub cmdlogin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdlogin.Click
        ' Login if possible
        On Error GoTo errorHandler

        Dim rs As New ADODB.Recordset
        rs = getRS("SELECT * FROM Person")

        Dim lngPersonID As Integer
        Dim blnAuto As Boolean
        Dim blnAllowAutoLogout As Boolean
        Dim dtLogoutTime As Date
        Dim blnAllowOvertime As Boolean
        Dim strReason As String

        If txtaccess.Text = "" Then
            SetInfo("Please Enter Access Scan ID")
            SetInfo("")
            txtaccess.Focus()
            Exit Sub
        End If

        ' MoveFirst on an empty recordset raises, and the error goes to errorHandler.
        rs.MoveFirst()
        Do While Not rs.EOF

            If (txtaccess.Text = rs.Fields("Person_QuickAccess").Value) And (rs.Fields("Person_Disabled").Value = True) Then
                SetInfo("ID Invalid, Please Try Again")
                SetInfo("")
                txtaccess.Text = ""
                txtaccess.Focus()
                Exit Sub
            End If

            If (txtaccess.Text = rs.Fields("Person_QuickAccess").Value) And (rs.Fields("Person_Disabled").Value = False) Then
                lngPersonID = GetFieldValueDouble(rs, "PersonID")
                blnAuto = True
                blnAllowAutoLogout = True
                dtLogoutTime = Now()
                blnAllowOvertime = False

                ' Clockin runs only when ValidateClockin returns True. The prompt below is reset
                ' either way.
                If ValidateClockin(blnAuto, lngPersonID, blnAllowAutoLogout, strReason, dtLogoutTime, blnAllowOvertime) Then

                    Clockin(lngPersonID)

                    SetInfo(Microsoft.VisualBasic.Left(GetFieldValueString(rs, "Person_FirstName") & " " & GetFieldValueString(rs, "Person_LastName"), 18) & ", you have logged IN")

                End If
                Label1.Text = "Put your finger on the sensor ..."
                SetInfo("Put your finger on the sensor ...")
                txtaccess.Text = ""

                Exit Sub
            End If
            rs.MoveNext()
        Loop
        SetInfo("ID Invalid, Please Try Again")
        SetInfo("")
        txtaccess.Text = ""
        ' Errors are ignored from here only so that a failing Focus cannot reach the handler.
        On Error Resume Next
        txtaccess.Focus()
        Exit Sub

errorHandler:
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' First rejects the ID if any disabled row has it, then requires an enabled row. For a valid
    ''' ID it passes the ID, the first name and the logout time to frmlogout and shows it modally.
    ''' </summary>
    Private Sub cmdlogout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdlogout.Click

        Dim lngYear As Integer
        Dim lngWeek As Integer
        Dim lngMonth As Integer

        On Error Resume Next
        lngWeek = VB6.Format(Now, "w")
        lngWeek = VB6.Format(Now, "ww")
        lngMonth = VB6.Format(Now, "m")
        lngYear = VB6.Format(Now, "y")

        Dim rs, rs1, rs2 As ADODB.Recordset
        rs = New ADODB.Recordset
        rs2 = New ADODB.Recordset
        rs1 = New ADODB.Recordset

        If txtaccess.Text = "" Then
            SetInfo("Please Enter ID")
            SetInfo("")
            Exit Sub
        End If

        ' Single quotes in the typed ID are doubled for the SQL literal.
        rs1 = getRS("SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(txtaccess.Text, "'", "''") & "'")
        While Not (rs1.EOF)
            If (txtaccess.Text = rs1.Fields("Person_QuickAccess").Value) And (rs1.Fields("Person_Disabled").Value = True) Then
                SetInfo("ID Invalid, Please Try Again")
                SetInfo("")
                txtaccess.Text = ""
                txtaccess.Focus()
                Exit Sub
            End If
            rs1.MoveNext()
        End While

        rs1 = getRS("SELECT * FROM Person WHERE ((Person_QuickAccess='" & Replace(txtaccess.Text, "'", "''") & "') and (Person_Disabled=FALSE))")

        Dim lngPersonID As Integer


        If TestRs(rs1) Then
            lngPersonID = GetFieldValueDouble(rs1, "PersonID")
        Else
            SetInfo("ID Invalid, Please Try Again")
            SetInfo("")
            txtaccess.Text = ""
            txtaccess.Focus()

            Exit Sub
        End If

        Dim dtLogoutTime As Date
        dtLogoutTime = Now()

        Dim strReason As String

        Dim blnValid As Boolean

        ' The SQL match may ignore case, but this comparison does not.
        If txtaccess.Text = rs1.Fields("Person_QuickAccess").Value Then
            If ValidateClockin(False, lngPersonID, True, strReason, dtLogoutTime, False) = False Then
                SetInfo("")
                txtaccess.Text = ""
                cmdlogout.Focus()
                Exit Sub
            End If

            ' Manager login stays disabled while the logout dialog is open, and is re-enabled only
            ' on this path.
            Me.Command1.Enabled = False

            rs2 = getRS("SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(txtaccess.Text, "'", "''") & "' ")
            ' Copied before txtaccess is cleared below.
            TXAccess = txtaccess.Text
            LoID = 2
            Myname = rs2.Fields("Person_FirstName").Value


            txtaccess.Text = ""


            frmlogout.mblnDisplayMessage = False
            ' The logout time is taken at the click, so time spent in the dialog is not counted.
            frmlogout.mdtLogoutDate = dtLogoutTime

            focusMdi()
            frmlogout.ShowDialog()
            focusMdi()

            Label1.Text = "Put your finger on the sensor ..."
            SetInfo("Put your finger on the sensor ...")

            Me.Command1.Enabled = True
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click

    End Sub

    Private Sub cmdScan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdScan.Click
        ' Handle Scan Finger Print button
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        frmmanager.ShowDialog()
    End Sub

    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        cmdlogin_Click(cmdlogin, New System.EventArgs())
    End Sub

    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        cmdlogout_Click(cmdlogout, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so Escape from any control disposes the form.
    ''' </summary>
    Private Sub frmmainA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 27 Then
            Me.Dispose()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Load order: pole display, version label, main DSN, pricing DSN, company data, registration,
    ''' then the fingerprint readers. If a connection fails, the default path is tried, then a file
    ''' dialog. Cancelling ends the application. A new DSN also ends it, after asking for a restart.
    ''' </summary>
    Private Sub frmmainA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        configDisplay()

        ' Major and minor come from the file version, and the revision from the assembly version.
        lblVer.Text = "Version: " & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart & "." & My.Application.Info.Version.Revision

        Dim rs As ADODB.Recordset

        If OpenConnection() = False Then
            Dim fso As New Scripting.FileSystemObject
            Dim dialogname As String
            If fso.FileExists("c:\4CLOCK\4CLOCK.mdb") = True Then
                dialogname = "c:\4CLOCK\4CLOCK.mdb"
            Else
                CDmaster.DialogTitle = "Select the path to the 4PAY application database ..."
                CDmaster.Filter = "Application Data Base|4CLOCK.mdb"
                CDmaster.FileName = ""
                CDmaster.ShowOpen()
                dialogname = CDmaster.FileName
            End If
            If dialogname = "" Then
                End
            Else
                If AddDSN("4CLOCK", "4PAY database File", dialogname) = True Then
                    ' The form is disposed before the message, so it is not left showing behind
                    ' it.
                    Me.Dispose()
                    MsgBox("The new data source has just been configured into the application suite." & vbCrLf & vbCrLf & "Please restart this application", MsgBoxStyle.Information, "DATA SOURCE")
                    End
                Else
                    End
                End If
            End If
        End If

        If openPricingConnection() = False Then
            Dim fso As New Scripting.FileSystemObject
            Dim dialogname As String
            If fso.FileExists("c:\cyretiaServer\pricing.mdb") = True Then
                dialogname = "c:\cyretiaServer\pricing.mdb"
            Else
                CDmaster.DialogTitle = "Select the path to the application database ..."
                CDmaster.Filter = "Application Data Base|pricing.mdb"
                CDmaster.FileName = ""
                CDmaster.ShowOpen()
                dialogname = CDmaster.FileName
            End If
            If dialogname = "" Then
                End
            Else
                If AddDSN("CYRETIA", "CYRETIA Pricing File", dialogname) = True Then
                    Me.Dispose()
                    MsgBox("The new data source has just been configured into the application suite." & vbCrLf & vbCrLf & "Please restart this application", MsgBoxStyle.Information, "DATA SOURCE")
                    End
                Else
                    End
                End If
            End If
        End If

        Load_CompanyData()

        SetInfo("")

        ' While the terminal is unregistered, the first run stores today in Company_Pramd. From 10
        ' days later onward the application ends at load. For example, stored on day D, it runs
        ' through D+9 and ends from D+10.
        If checkSecurity() = False Then
            rs = getRS("SELECT * FROM company")
            If rs.RecordCount <> 0 Then
                If IsDBNull(rs.Fields("Company_Pramd").Value) Then
                    cnnDB.Execute("UPDATE Company SET Company_Pramd = #" & Today & "#;")
                ElseIf Today >= rs.Fields("Company_Pramd").Value + 10 Then
                    End
                End If
            End If
        End If
        Dim rs1, rs2 As ADODB.Recordset
        rs2 = New ADODB.Recordset
        rs1 = New ADODB.Recordset
        rs = getRS1("SELECT * FROM Clock")
        If rs.RecordCount < 1 Then
            Dim dblEmpID, dblTINAid, dblYear, dblMont, dblWeek, dblTotalworked As Double
            Dim strLogout, strReason, strTotal, strDayofYear, strDayofWeek As String

            rs = getRS("select * from Person")
            rs.MoveFirst()

            While Not (rs.EOF)
                dblEmpID = rs.Fields("PersonID").Value
                strLogout = " "
                strReason = " "
                strDayofYear = " "
                strDayofWeek = 0
                strTotal = 0
                dblYear = 0
                dblMont = 1

                rs.MoveNext()
            End While

        ElseIf rs.RecordCount > 1 Then
        End If
        ' Runs last so the readers subscribe only after the databases and registration are ready.
        Trigger()
	End Sub

    ''' <summary>
    ''' Returns the volume serial of the drive that holds the application folder, or "" when the
    ''' folder is missing. It is stored as the terminal key in terminals.POS_IPAddress.
    ''' </summary>
    Private Function getSerialNumber() As String
        Dim fs As Scripting.FileSystemObject
        Dim strPath As String
        Dim gMasterPath As String

        Dim dFile As Scripting.Folder


        getSerialNumber = ""

        strPath = VB6.GetPath()

		If (gMasterPath = "1") Then
			' We override cos GETPATH may not be what it needs to be.
			strPath = "C:\4CLOCK"
		End If

		fs = New Scripting.FileSystemObject
		If (fs.FolderExists(strPath)) Then
			dFile = fs.GetFolder(strPath)
			getSerialNumber = dFile.Drive.SerialNumber
		End If
    End Function

    ''' <summary>
    ''' Returns True only when the stored key and this drive's serial match a terminals row, or
    ''' after a completed registration. Declining any step leaves the default False. On Error Resume
    ''' Next lets errors fall through to that result.
    ''' </summary>
    Private Function checkSecurity() As Boolean
        Dim rsCr As ADODB.Recordset
        Dim strRegKey As String
        Dim lReturnValue As Integer
        Dim retval As Object    'Windows handle to an open registry key.
        rsCr = New ADODB.Recordset
        On Error Resume Next

        strRegKey = ""
        lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\Microsoft\MRC", 0, KEY_QUERY_VALUE, retval)
        lReturnValue = QueryValueEx(retval, "LastUsedKEYPAY", strRegKey)
        lReturnValue = RegCloseKey(retval)

        Dim strtxt1, strtxt2S As String

        If strRegKey = "" Then
            strtxt1 = "0"
        Else
            strtxt1 = strRegKey
        End If

        If (strtxt1 = "0") Then
            'display reg form
            On Error Resume Next

            If frmReg.RegYes Then

                If frmPOSCode.setupCode Then
                    If MsgBox("By Clicking 'Yes' you confirm that you understand the licensing agreement." + vbNewLine + vbNewLine + "Do you wish to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "REGISTRATION") = MsgBoxResult.Yes Then


                        ' Creating the server subkey also creates the parent key if it is missing,
                        ' so the open on the next line can succeed.
                        lReturnValue = RegCreateKeyEx(HKEY_LOCAL_MACHINE, "Software\Microsoft\MRC\server", 0, "pay", 0, KEY_ALL_ACCESS, 0, retval, 0)
                        lReturnValue = RegCloseKey(retval)
                        lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\Microsoft\MRC", 0, KEY_ALL_ACCESS, retval)

                        lReturnValue = SetValueEx(retval, "LastUsedKEYPAY", REG_SZ, strCDKey)
                        lReturnValue = RegCloseKey(retval)

                        ' Pairs this drive's serial with the key, so later runs pass the lookup in
                        ' the Else branch.
                        cnnDB.Execute("INSERT INTO terminals (POS_IPAddress,POS_Code) VALUES ('" & getSerialNumber() & "', '" & strCDKey & "')")

                        checkSecurity = True

                    End If
                Else
                    checkSecurity = False
                End If

            Else
                checkSecurity = False
            End If
        Else

            ' The key's quotes are doubled. The serial is used as returned.
            Dim rs As String = "select * from terminals WHERE POS_IPAddress = '" & getSerialNumber() & "' AND POS_Code = '" & Replace(Trim(strtxt1), "'", "''") & "'"
            rsCr = getRS(rs)

            If rsCr.RecordCount > 0 Then
                checkSecurity = True
            Else
                If frmReg.RegYes Then
                    If frmPOSCode.setupCode Then
                        If MsgBox("By Clicking 'Yes' you confirm that you understand the licensing agreement." + vbNewLine + vbNewLine + "Do you wish to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "REGISTRATION") = MsgBoxResult.Yes Then
                            lReturnValue = RegCreateKeyEx(HKEY_LOCAL_MACHINE, "Software\Microsoft\MRC\server", 0, "pay", 0, KEY_ALL_ACCESS, 0, retval, 0)
                            lReturnValue = RegCloseKey(retval)
                            lReturnValue = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\Microsoft\MRC", 0, KEY_ALL_ACCESS, retval)

                            lReturnValue = SetValueEx(retval, "LastUsedKEYPAY", REG_SZ, strCDKey)
                            lReturnValue = RegCloseKey(retval)

                            cnnDB.Execute("INSERT INTO terminals (POS_IPAddress,POS_Code) VALUES ('" & getSerialNumber() & "', '" & strCDKey & "')")
                            checkSecurity = True
                        End If

                    Else
                        checkSecurity = False
                    End If
                Else
                    checkSecurity = False
                End If
            End If
        End If
    End Function

    Private Function checkSecurity_WRONG() As Boolean
        On Error GoTo ErrorHandler
        Dim rsCR As ADODB.Recordset
        Dim lngAccessKey As Integer
        Dim lngProductKey As Integer
        Dim lngcylinders As Integer
        Dim lngProductID As Integer
        Dim lngcylindersSold As Integer
        Dim lngSerialNum As Integer
        Dim lngNewSerialNum As Integer
        Dim blnRegistered As Boolean
        Dim arDataA() As Byte    '/// Encrypted Serial Number
        Dim arDataB() As Byte    '/// Encrypted Serial Number

        Dim clsCryptoX As clsCryptoAPI
        rsCR = getRS("SELECT * From Company")

        If rsCR.RecordCount <> 0 Then
            If rsCR.Fields("Company_Prams").Value <> "" Then

                Dim temparData As Object
                Dim m_strSerNum As String

                clsCryptoX = New clsCryptoAPI
                Application.DoEvents()
                temparData = clsCryptoX.ConvertStringFromHex(Microsoft.VisualBasic.Left(rsCR.Fields("Company_Prams").Value, 6))
                Application.DoEvents()

                arData = clsCryptoX.StringToByteArray(temparData)
                Application.DoEvents()
                arPWord = clsCryptoX.StringToByteArray(Val(Microsoft.VisualBasic.Right(rsCR.Fields("Company_Prams").Value, 5)))
                Application.DoEvents()

                clsCryptoX.PassWord = CType(VB6.CopyArray(arPWord), Byte())
                Application.DoEvents()
                clsCryptoX.InputData = CType(VB6.CopyArray(arData), Byte())
                Application.DoEvents()

                If clsCryptoX.Decrypt(2, 1) Then
                    Application.DoEvents()

                    arData = CType(VB6.CopyArray(clsCryptoX.OutputData), Byte())
                    m_strSerNum = clsCryptoX.ByteArrayToString(arData)
                End If

                If m_strSerNum = "pay" Then
                    checkSecurity_WRONG = True
                Else
                    If frmReg.RegYes Then
                        If frmPOSCode.setupCode Then
                            If MsgBox("By Clicking 'Yes' you confirm that you understand the licensing agreement." + vbNewLine + vbNewLine + "Do you wish to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "REGISTRATION") = MsgBoxResult.Yes Then
                                cnnDB.Execute("UPDATE Company SET Company_Prams = '" & strCDKey & "';")
                                checkSecurity_WRONG = True
                            End If
                        Else
                            checkSecurity_WRONG = False
                        End If
                    Else
                        checkSecurity_WRONG = False
                    End If
                End If
                clsCryptoX = Nothing
                temparData = New String(Chr(0), 250)
            Else
                If frmReg.RegYes Then
                    If frmPOSCode.setupCode Then
                        If MsgBox("By Clicking 'Yes' you confirm that you understand the licensing agreement." + vbNewLine + vbNewLine + "Do you wish to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "REGISTRATION") = MsgBoxResult.Yes Then
                            cnnDB.Execute("UPDATE Company SET Company_Prams = '" & strCDKey & "';")
                            checkSecurity_WRONG = True
                        End If
                    Else
                        checkSecurity_WRONG = False
                    End If
                Else
                    checkSecurity_WRONG = False
                End If
            End If
        End If


        Exit Function
ErrorHandler:
        If Err.Number = "3265" And Err.Description = "Item cannot be found in the collection corresponding to the requested name or ordinal." Then
            MsgBox("You need to run latest CYRETIA upgrade in order to use 4PAY. Please Contact CYRETIA or visit www.vendor.example to download.", MsgBoxStyle.Exclamation, "Upgrade Required")
            End
        Else
            MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
    End Function

    ''' <summary>
    ''' These let op_Done reuse the typed-ID login and logout paths.
    ''' </summary>
    Public Function FLogin() As Object
        cmdlogin_Click(cmdlogin, New System.EventArgs())
    End Function

    Public Function FLogout() As Object
        cmdlogout_Click(cmdlogout, New System.EventArgs())
    End Function

    ''' <summary>
    ''' Goes through the exit path, which unsubscribes the readers and ends the process.
    ''' </summary>
    Private Sub frmmainA_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        Command3_Click(Command3, New System.EventArgs())
        ' Free up the object now that we are done
        Dim tp As DpSdkEngLib.FPTemplate
        tp = Nothing
        op = Nothing
        vp = Nothing
    End Sub

    Private Sub myDevices_DeviceConnected(ByVal serNum As String)
    End Sub

    Private Sub myDevices_DeviceDisconnected(ByVal serNum As String)
    End Sub

    ''' <summary>
    ''' Compares the captured template with each stored PersonFPLnk template, and the first match
    ''' sets gID. Cost grows with the number of enrolled prints. A disabled person is refused even
    ''' on a match. Otherwise their access ID is put into txtaccess, and the person is logged out if
    ''' clocked in, or logged in if not.
    ''' </summary>
    Private Sub op_Done(ByVal pTemplate As Object)
        On Error GoTo PROC_ERR
        tp = pTemplate
        Dim fp As String
        Dim a, rc As String
        Dim rs As ADODB.Recordset
        Dim temp As DpSdkEngLib.FPTemplate
        op = New DPSDKOPSLib.FPGetTemplate
        vp = New DpSdkEngLib.FPVerify
        Dim rs1, rs2 As ADODB.Recordset
        rs1 = New ADODB.Recordset
        rs2 = New ADODB.Recordset
        Dim Counter As Short
        Counter = 1
        ' Reset so that a previous match cannot survive an empty table.
        result = False
        ' Search the database for a matching template
        rs = getRS("SELECT * FROM PersonFPLnk")
        If rs.RecordCount > 0 Then

            While Not rs.EOF

                fp = rs.Fields("Person_FP").Value

                Dim protectCode, protectCode2 As Object
                temp = New DpSdkEngLib.FPTemplate
                a = temp.Import(fp)
                ' Compare writes the match flag into result.
                rc = vp.Compare(temp, pTemplate, result, protectCode, protectCode2)


                temp = Nothing

                If result = True Then
                    gID = rs.Fields("PersonID").Value
                    Exit While
                End If
                rs.MoveNext()
            End While
        End If

        If result = True Then
            rs1 = getRS("SELECT * FROM Person WHERE PersonID = " & CInt(gID) & "")
            If rs1.Fields("Person_Disabled").Value = True Then
                MsgBox("Your Finger Print is not valid. Please contact your system administrator!", MsgBoxStyle.Information)
                Picture1.Focus()
                Exit Sub
            End If
            ' Filling txtaccess sends the fingerprint through the same ID checks as a typed login.
            txtaccess.Text = rs1.Fields("Person_QuickAccess").Value
            Label1.Text = "Passed !!! Finger prints matched for    " & UCase(rs1.Fields("Person_FirstName").Value) & " " & UCase(rs1.Fields("Person_LastName").Value)
            Picture1.Image = Nothing
            Picture1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 192, 0))
            Label1.Refresh()

            If IsClockedIn(gID, rs2) Then

                FLogout()
            Else

                FLogin()
            End If
        Else

            SetInfo("Failed !!! Finger prints NOT matched")
            Picture1.Image = Nothing
            Picture1.BackColor = System.Drawing.Color.Red
            SetInfo("Put your finger on the sensor ...")
            Label1.Refresh()
        End If

        ' Free up the object now that we are done
        temp = Nothing
        op = Nothing
        vp = Nothing
        Picture1.Image = Nothing
        Picture1.BackColor = System.Drawing.Color.White
        ' Does nothing unless myDevices is Nothing.
        Trigger()

        Exit Sub
PROC_ERR:
        If (Err.Number = 429) Then
            MsgBox("Driver/Device missing for Finger Print Reader", MsgBoxStyle.Critical)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical)
            ' Errors other than 429 are shown and execution resumes at the next line.
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' Sizes the shown sample to Picture1 in pixels. Twips divided by twips per pixel gives the
    ''' original width back, e.g. 129 gives 129.
    ''' </summary>
    Private Sub op_SampleReady(ByVal pSample As Object)
        ' Got the sample and show on form
        On Error GoTo PROC_ERR
        pSample.PictureOrientation = DpSdkEngLib.AIOrientation.Or_Portrait
        pSample.PictureWidth = VB6.PixelsToTwipsX(Picture1.Width) / VB6.TwipsPerPixelX
        pSample.PictureHeight = VB6.PixelsToTwipsY(Picture1.Height) / VB6.TwipsPerPixelY
        Picture1.Image = pSample.Picture
        SetInfo("Validating finger print")

        Exit Sub
PROC_ERR:
        If (Err.Number = 429) Then
            MsgBox("Driver/Device missing for Finger Print Reader", MsgBoxStyle.Critical)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical)
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' Turns the raw reader sample into a picture and feature template, then matches it through
    ''' op_Done.
    ''' </summary>
    Private Sub Fdev_SampleAcquired(ByVal pRawSample As Object)
        Dim Template As DpSdkEngLib.FPSample
        Dim RawSample As DpSdkEngLib.FPRawSamplePro
        RawSample = New DpSdkEngLib.FPRawSamplePro
        Dim ftrex As DpSdkEngLib.FPFtrEx
        Dim qq As DpSdkEngLib.AISampleQuality
        Dim templ1 As DpSdkEngLib.FPTemplate

        RawSample.Convert(pRawSample, Template)
        Template.PictureOrientation = DpSdkEngLib.AIOrientation.Or_Portrait
        Template.PictureWidth = VB6.PixelsToTwipsX(Picture1.Width) / VB6.TwipsPerPixelX
        Template.PictureHeight = VB6.PixelsToTwipsY(Picture1.Height) / VB6.TwipsPerPixelY
        Picture1.Image = Template.Picture
        SetInfo("Validating finger print")
        ftrex = New DpSdkEngLib.FPFtrEx
        ftrex.Process(Template, DpSdkEngLib.AITemplateTypes.AI_TEMPLATE_FT_VERIFY, templ1, qq)
        ftrex.Process(Template, DpSdkEngLib.AITemplateTypes.AI_TEMPLATE_FT_IDENTIFY, templ1, qq)
        op_Done(templ1)
        Template = Nothing
        RawSample = Nothing
        ftrex = Nothing
        templ1 = Nothing
    End Sub
End Class
