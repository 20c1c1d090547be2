Imports CrystalDecisions.CrystalReports.Engine
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module Module1
    ''' <summary>
    ''' Holds the lines of the letter being printed, one row per template line. CreateRS rebuilds it
    ''' before each print, AddRs fills it, and the Print methods hand it to the report through
    ''' RsToDataSet.
    ''' </summary>
    Private rsAggNotes As ADODB.Recordset
    ''' <summary>
    ''' Scopes the WageUpdated delete and every Company lookup in the print methods to a single
    ''' company.
    ''' </summary>
    Public CompanyID As Integer
    Public HoldTemp As Integer

    Public arrData() As String
    Public nCol As Short
    Public nRow As Short
    Public cnnVoucher As ADODB.Connection
    Public IsRegisteredandXp As Boolean = False
    Public IsBORegistered As Boolean = True
    Public rsPin As ADODB.Recordset
    Public userLogin As String
    Public nwPOS As Boolean
    Public POS_Name As String

    Public loginDate As Date
    Public instalDate As Date
    Public gSecKey As String
    Public EncKey As String = "ENC_KEY_PLACEHOLDER"
    Public SecurityCheck As Boolean = False
    ''' <summary>
    ''' Holds PingItem results in a ConcurrentQueue, which lets several threads enqueue and dequeue
    ''' without extra locking.
    ''' </summary>
    Public QueueResult As New Concurrent.ConcurrentQueue(Of PingItem)

    ''' <summary>
    ''' Selects the first combo item whose ItemData equals lngID by scanning the items in order. For
    ''' example, with item data 4, 9, 9 and lngID 9, index 1 is selected and the scan stops there.
    ''' </summary>
    Public Sub SetCombobyID(ByRef cbo As ComboBox, ByRef lngID As Integer)
        Dim i As Integer
        Dim lngTemp As Integer
        With cbo
            For i = 0 To .Items.Count - 1
                lngTemp = VB6.GetItemData(cbo, i)
                If lngTemp = lngID Then
                    .SelectedIndex = i
                    Exit Sub
                End If
            Next i
            ' This is reached only when no item matched, so a missing ID clears the selection
            ' instead of leaving the previous one in place.
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' A session counts as open when its logout text is empty or null. The open-session rows are
    ''' returned through rsClock1, and ValidateClockin reads the last login date from them on
    ''' clock-out. The result is TestRs on that recordset.
    ''' </summary>
    Public Function IsClockedIn(ByRef lngPersonID As Integer, ByRef rsClock1 As ADODB.Recordset) As Boolean
        rsClock1 = getRS("select * from Clock1 where (Tina_LogoutDate1 = '' or Tina_LogoutDate1 is null) and PersonID = " & lngPersonID, False)
        IsClockedIn = TestRs(rsClock1)
    End Function


    ''' <summary>
    ''' Removes only the current company's rows from WageUpdated; the table itself stays. The
    ''' function returns True once the delete runs, and the default False if it throws.
    ''' </summary>
    Public Function DropWageUpdateTable() As Boolean
        Try
            cnnDB.Execute("Delete From WageUpdated Where CompanyId=" & CompanyID & "")
            DropWageUpdateTable = True
        Catch ex As Exception
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Backs up FromDBName to a .bak file under C:\4PayServer\SqlData, then restores that backup as
    ''' ToDBName, but only if ToDBName does not already exist on the server. It works over a
    ''' connection to master so that neither database is the active one. Any failure ends in a
    ''' message box, and the function returns no value.
    ''' </summary>
    Public Function BackUpAndRestoreDataBase(ByVal FromDBName As String, ByVal ToDBName As String)
        Dim SQuery As String
        Dim SqlCommand As SqlClient.SqlCommand
        Dim SqlConn As SqlClient.SqlConnection
        Dim SqlConnStr As String
        Dim ErrMsg As String
        Try
            ' The names are placed inside [ ] and inside quoted literals in the SQL below, so a
            ' quote or closing bracket would end them early. Such names are refused before
            ' anything touches disk or server.
            If InStr(FromDBName, "'") > 0 Or InStr(FromDBName, "]") > 0 Or InStr(ToDBName, "'") > 0 Or InStr(ToDBName, "]") > 0 Then
                MsgBox("Error in restore Database For DB :" & FromDBName & vbTab & "Invalid database name.")
                Exit Function
            End If
            ' BACKUP appends to an existing media file by default, so the old file is removed
            ' first to keep exactly one backup set in it for the restore to read.
            If System.IO.File.Exists("C:\4PayServer\SqlData\" & FromDBName & ".bak") Then
                System.IO.File.Delete("C:\4PayServer\SqlData\" & FromDBName & ".bak")
            End If
            SqlCommand = New SqlClient.SqlCommand
            SqlConnStr = "Data Source=" & PubSQLServerName & "; User Id=" & PubSQLServerUserName & ";Password=" & PubSQLServerPassword & ";Initial Catalog =Master"
            ErrMsg = ""
            Try
                SqlConn = New SqlClient.SqlConnection(SqlConnStr)
                SqlConn.Open()
            Catch ex As Exception
                WriteLog("There occured an error while connecting to Master database to fix the broken links of the database!.." & ex.Message)
                ' The rethrow sends this failure to the outer Catch, so the user also sees the
                ' message box, and Finally still runs.
                Throw
            End Try

            SQuery = "BACKUP DATABASE [" & FromDBName & "] TO DISK = 'C:\4PayServer\SqlData\" & FromDBName & ".bak' With STATS"
            SqlCommand = New SqlClient.SqlCommand(SQuery, SqlConn)
            SqlCommand.ExecuteNonQuery()
            SqlCommand.Dispose()

            If FromDBName IsNot Nothing And ToDBName IsNot Nothing Then
                Dim PathData As String = "C:\4PayServer\SqlData"
                ' The MOVE clauses name logical files. For the "4pay2" source these are taken as
                ' ToDBName and ToDBName_log; for any other source they are FromDBName and
                ' FromDBName_log. The physical files always take the target name, e.g. backing up
                ' Acme into Acme2 moves Acme to Acme2.mdf and Acme_log to Acme2_log.ldf.
                If LCase(FromDBName) = "4pay2" Then
                    ' When a data file with the target name is already on disk, REPLACE is added
                    ' so the restore may overwrite it. Otherwise the plain form is used.
                    If System.IO.File.Exists("C:\4PayServer\SqlData\" & ToDBName & ".mdf") Then
                        SQuery = "IF not EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & ToDBName & "') RESTORE DATABASE [" & ToDBName & "] FROM DISK='" & PathData & "\" & FromDBName & ".bak' WITH  REPLACE, MOVE '" & ToDBName & "' TO '" & PathData & "\" & ToDBName & ".mdf', MOVE '" & ToDBName & "_log' TO '" & PathData & "\" & ToDBName & "_log.ldf'"
                    Else
                        SQuery = "IF NOT EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & ToDBName & "') RESTORE DATABASE [" & ToDBName & "] FROM DISK='" & PathData & "\" & FromDBName & ".bak' WITH MOVE '" & ToDBName & "' TO '" & PathData & "\" & ToDBName & ".mdf', MOVE '" & ToDBName & "_log' TO '" & PathData & "\" & ToDBName & "_log.ldf'"
                    End If
                Else
                    If System.IO.File.Exists("C:\4PayServer\SqlData\" & ToDBName & ".mdf") Then
                        SQuery = "IF not EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & ToDBName & "') RESTORE DATABASE [" & ToDBName & "] FROM DISK='" & PathData & "\" & FromDBName & ".bak' WITH  REPLACE, MOVE '" & FromDBName & "' TO '" & PathData & "\" & ToDBName & ".mdf', MOVE '" & FromDBName & "_log' TO '" & PathData & "\" & ToDBName & "_log.ldf'"
                    Else
                        SQuery = "IF NOT EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & ToDBName & "') RESTORE DATABASE [" & ToDBName & "] FROM DISK='" & PathData & "\" & FromDBName & ".bak' WITH MOVE '" & FromDBName & "' TO '" & PathData & "\" & ToDBName & ".mdf', MOVE '" & FromDBName & "_log' TO '" & PathData & "\" & ToDBName & "_log.ldf'"
                    End If
                End If
                SqlCommand = New SqlClient.SqlCommand(SQuery, SqlConn)
                SqlCommand.ExecuteNonQuery()
                SqlCommand.Dispose()
            End If
        Catch ex As Exception
            MsgBox("Error in restore Database For DB :" & FromDBName & vbTab & ex.Message)
        Finally
            ' SqlConn is still Nothing if the connection could not be constructed, hence the check
            ' before disposing.
            If SqlConn IsNot Nothing Then SqlConn.Dispose()
        End Try
    End Function
    Public Function GetServerPath()

    End Function
    ''' <summary>
    ''' Returns False when dtDate lies inside any of the person's sessions, with both ends
    ''' inclusive. For example, a session from 08:00 to 16:00 rejects both 12:00 and 16:00 exactly.
    ''' Rows whose login or logout text is not a date, such as an open session, are skipped, and a
    ''' person with no rows passes.
    ''' </summary>
    Public Function ValidateDateRang(ByRef lngPersonID As Integer, ByRef dtDate As Date) As Boolean
        Dim rsClock As ADODB.Recordset
        Dim dtToDate As Date
        Dim dtFrom As Date
        Dim strfrom As String
        Dim strTo As String
        rsClock = getRS("Select * from Clock1 where PersonID = " & lngPersonID, False)
        ValidateDateRang = True
        If TestRs(rsClock) Then
            Do While Not rsClock.EOF
                strfrom = GetFieldValueString(rsClock, "Tina_LoginDate1")
                strTo = GetFieldValueString(rsClock, "Tina_LogoutDate1")
                If IsDate(strfrom) And IsDate(strTo) Then
                    dtFrom = CDate(strfrom)
                    dtToDate = CDate(strTo)
                    If dtDate >= dtFrom And dtDate <= dtToDate Then
                        ValidateDateRang = False
                        Exit Do
                    End If
                End If
                rsClock.MoveNext()
            Loop
        End If
    End Function
    ''' <summary>
    ''' Adds up the lengths of the person's sessions whose Tina_Date text equals strDate and returns
    ''' whole hours only. For example, sessions of 3h40m and 2h30m give totals of 5h and 70m, which
    ''' normalise to 6h10m, so the result is 6.
    ''' </summary>
    Public Function GethoursinDay(ByRef lngPersonID As Integer, ByRef strDate As String) As Integer
        Dim rsClock As ADODB.Recordset
        Dim dtToDate As Date
        Dim dtFrom As Date
        Dim strfrom As String
        Dim strTo As String
        Dim lnghours As Integer
        Dim lngmin As Integer
        Dim lngseconds As Integer
        Dim lngTotalHours As Integer
        Dim lngTotalMin As Integer
        Dim lngTotalSeconds As Integer
        ' Doubling any apostrophe keeps the date text inside the SQL string literal.
        rsClock = getRS("Select * from Clock1 where PersonID = " & lngPersonID & " and Tina_Date = '" & Replace(strDate, "'", "''") & "'", False)
        lngTotalHours = 0
        lngTotalMin = 0
        lngTotalSeconds = 0
        If TestRs(rsClock) Then
            Do While Not rsClock.EOF
                strfrom = GetFieldValueString(rsClock, "Tina_LoginDate1")
                strTo = GetFieldValueString(rsClock, "Tina_LogoutDate1")
                lnghours = 0
                lngmin = 0
                lngseconds = 0
                If IsDate(strfrom) And IsDate(strTo) Then
                    dtFrom = CDate(strfrom)
                    dtToDate = CDate(strTo)
                    ' Each session is measured in seconds. GetHoursFormat then carries those
                    ' seconds into minutes and hours in place, without rounding, so only the
                    ' remainder under 60 is added to the seconds total.
                    lngseconds = CInt(DateDiff(DateInterval.Second, dtFrom, dtToDate, gdowDayofWeek, FirstWeekOfYear.System))
                    GetHoursFormat(lnghours, lngmin, lngseconds, False)
                End If
                lngTotalHours = lngTotalHours + lnghours
                lngTotalMin = lngTotalMin + lngmin
                lngTotalSeconds = lngTotalSeconds + lngseconds
                rsClock.MoveNext()
            Loop
            ' The summed minutes and seconds can exceed 60 again, so they are carried once more
            ' before the hours are read.
            GetHoursFormat(lngTotalHours, lngTotalMin, lngTotalSeconds, False)
        End If
        GethoursinDay = lngTotalHours
    End Function
    ''' <summary>
    ''' Checks a proposed clock-in or clock-out time, passed in dtLogoutDate for both cases, against
    ''' the person's sessions. Any rule that fires clears blnSuccess and sets a short message
    ''' (returned in strmessage) and a longer one that is shown. A shown warning can still be
    ''' accepted through stdMessageBox, and an accepted clock-out may bring back a new time in
    ''' dtLogoutDate.
    ''' </summary>
    Public Function ValidateClockin(ByRef blnClockingIn As Boolean, ByRef lngPersonID As Integer, Optional ByRef blnDisplayMessage As Boolean = True, Optional ByRef strmessage As String = "", Optional ByRef dtLogoutDate As Date = #12:00:00 AM#, Optional ByRef blnAllowPastLogins As Boolean = False) As Boolean
        Dim rsTemp As ADODB.Recordset
        Dim rsTemp1 As ADODB.Recordset
        Dim blnSuccess As Boolean
        Dim blnIsLoggedIn As Boolean
        Dim strLoginDate As String
        Dim dtLoginDate As Date
        Dim lngIcon As MsgBoxStyle
        Dim strName As String
        Dim strmessages As String
        Dim strheader As String
        Dim lngDayHours As Integer

        'CHECKS THAT PERSON EXISTS
        rsTemp = getRS("select * from Person where PersonID = " & lngPersonID, False)
        'CHECK IF PERSON IS LOGGED IN
        blnIsLoggedIn = IsClockedIn(lngPersonID, rsTemp1)

        ' The check starts as passing; the first rule below that matches turns it into a warning.
        blnSuccess = True
        lngIcon = vbInformation
        ' The long messages put strheader between their sentences: a line break when they are
        ' shown, a space otherwise.
        If blnDisplayMessage Then
            strheader = vbCrLf
        Else
            strheader = " "
        End If

        If TestRs(rsTemp) Then
            'SETS THE MESSAGE NAME TO CURRENT STAFF NAME
            strName = Left(GetFieldValueString(rsTemp, "Person_FirstName") & " " & GetFieldValueString(rsTemp, "Person_LastName"), 18)
            'LOGIN PROCESS

            If blnClockingIn And blnIsLoggedIn Then ' PERSON IS CLOCKED IN SO CANT BE LOGGED IN AGAIN
                strmessage = strName & " is already logged in."
                strmessages = strmessage
                blnSuccess = False

            ElseIf blnClockingIn Then
                'LOGIN PROCESS
                'CHECK IF THE PERSON HAS ANY RECORDS OF LOGGING IN BEFORE
                rsTemp1 = getRS("Select * from Clock1 where PersonID = " & lngPersonID & " order by Tina_LoginDate1 desc", False)

                'IF THE PERSON HAS ANY RECORDS
                If TestRs(rsTemp1) Then

                    ' The query is ordered by login date descending, so this first row is the
                    ' person's most recent login.
                    strLoginDate = GetFieldValueString(rsTemp1, "Tina_LoginDate1") 'RETRIVES THE LAST TIME THIS PERSON LOGGDED IN

                    If IsDate(strLoginDate) Then
                        dtLoginDate = CDate(strLoginDate) 'CONVERT IT TO A DATE

                        ' The latest existing login is later than the proposed time, so the new
                        ' session would start before one already recorded.
                        If dtLoginDate > dtLogoutDate Then 'CHECK WHETHER CURRENT LOGIN DATE IS LOGIN DATE FOR THE ROW THAT WILL BE LOGGING OUT 
                            'IF LOGINDATE IS GREATER THEN IT IS A FUTURE LOGIN
                            strmessage = strName & " future login. "
                            strmessages = strName & " has allready loged in, in the future. "
                            ' Without a Yes button the box offers only OK, so stdMessageBox
                            ' returns False and this case cannot be overridden unless past logins
                            ' are allowed.
                            If blnAllowPastLogins Then
                                strmessage = strmessage & "Go on?"
                                strmessages = strmessages & "Continue?"
                                lngIcon = vbInformation + vbYesNo
                            End If
                            blnSuccess = False
                        ElseIf blnClockingIn And Hour(dtLogoutDate) >= 12 Then 'CHECK IF THE HOUR IS GREATER THAN OR EQUALS TO 12
                            strmessage = strName & " login>12 Go on?"
                            strmessages = strName & " login after 12 Go on?"
                            blnSuccess = False
                            lngIcon = vbInformation + vbYesNo
                        End If

                    End If
                Else
                    ' The person has never clocked in, so the proposed time is compared with the
                    ' earliest login of anyone, which is the first row in ascending order.
                    rsTemp1 = getRS("Select * from Clock1 order by Tina_LoginDate1 asc", False)
                    If TestRs(rsTemp1) Then
                        strLoginDate = GetFieldValueString(rsTemp1, "Tina_LoginDate1")

                        If IsDate(strLoginDate) Then
                            dtLoginDate = CDate(strLoginDate)

                            If dtLoginDate > dtLogoutDate Then
                                strmessage = strName & "  Check date. Go on?"
                                strmessages = strName & " is loging in before other logins. Continue?"
                                lngIcon = vbInformation + vbYesNo 'IF THE MESSAGE IS DISPLAYED THE ICON WILL BE AN INFORMATION ICON PLUS YES NO BUTTONS
                                blnSuccess = False
                            ElseIf blnClockingIn And Hour(dtLogoutDate) >= 12 Then
                                strmessage = strName & " login>12 Go on?"
                                strmessages = strName & " login after 12 Go on?"
                                blnSuccess = False
                                lngIcon = vbInformation + vbYesNo
                            End If
                        End If
                    End If
                End If
                'END CLOCKING IN
            ElseIf Not blnClockingIn And Not blnIsLoggedIn Then 'LOGOUT PROCESS

                'USER IS ALREADY LOGGED OUT. COULD NOT LOG OUT
                strmessage = strName & " already logged out."
                ' A clock-out needs an open session, which IsClockedIn did not find.
                strmessages = strName & " is already logged out." & strheader & "First log in."
                blnSuccess = False
            ElseIf Not blnClockingIn Then
                'LOGING OUT PROCESS

                'GET THE LOGIN DATE OF THE LAST TIME THE USER LOGGED IN
                strLoginDate = GetFieldValueString(rsTemp1, "Tina_LoginDate1")
                If IsDate(strLoginDate) Then
                    dtLoginDate = CDate(strLoginDate)
                    'WE CHECK IF THE LOGOUT DATE IS BEFORE THE LOGIN DATE
                    If dtLoginDate > dtLogoutDate Then 'ERROR IN THE LOGIN DATE
                        'Cancel the login
                        strmessage = "Date incorrect."
                        strmessages = "Login date is greater than logout date. Can't continue."
                        blnSuccess = False
                    ElseIf DateDiff(DateInterval.Hour, dtLoginDate, dtLogoutDate) > 12 Then 'DIFFERENCE BETWEEN LOGIN DATE AND TIME IS MORE THAN 12 HOURS
                        strmessage = strName & " logout > 12hrs Go on?"
                        strmessages = strName & " logout date is greater than 12 hours. Go on?"
                        lngIcon = vbInformation + vbYesNo
                        blnSuccess = False
                    ElseIf DateDiff(DateInterval.Hour, dtLoginDate, dtLogoutDate) = 0 Then 'DIFFERENCE BETWEEN LOGIN DATE AND LOGUT DATE IS LESS THAN 1 HOUR
                        strmessage = strName & " Logout < hour.Go on?"
                        strmessages = strName & " Loging out will give less than a hour. Continue?"
                        blnSuccess = False
                        lngIcon = vbInformation + vbYesNo
                    ElseIf Hour(dtLogoutDate) < 12 Then 'LOGUT DATE IS LESS THAT 12:00PM
                        strmessage = strName & " logout < 12. Go on?"
                        strmessages = strName & " has loging out in the morning. Continue?"
                        lngIcon = vbInformation + vbYesNo
                        blnSuccess = False
                    Else
                        'CHECK WHETHER THE TOTAL HOURS FOR THE DAY EXCEED 12
                        lngDayHours = GethoursinDay(lngPersonID, VB6.Format(dtLoginDate, "short date"))
                        If lngDayHours > 12 Then
                            strmessage = strName & " logout >12hrs Go on?"
                            strmessages = strName & " total logout time is greater than 12 hours. Go on?"
                            lngIcon = vbInformation + vbYesNo
                            blnSuccess = False
                        End If
                    End If
                Else
                    'DATE ERROR
                    strmessage = "Date error. Continue?"
                    strmessages = "Could not extract last Loged in Date. Continue?"
                    lngIcon = vbInformation + vbYesNo
                    blnSuccess = False
                End If
                'END LOGOUT PROCESS
            End If

            'IF EVERYTHING PERFORMED CORRECTLY THEN GO AHEAD AND CHECK IF THE LOGOUT DATE
            'DOESNT OVERLAP OTHER LOGINS
            If blnSuccess Then
                'CHECK THAT THE NEW LOGIN DOES NOT FALL IN BETWEEN LOGINS
                If ValidateDateRang(lngPersonID, dtLogoutDate) = False Then
                    strmessage = "Date range error."
                    strmessages = "The login you are attempting falls within another login session. Aborting"
                    blnSuccess = False
                End If
            End If
        Else
            blnSuccess = False
            ' Without display no message is set, and the length test below then returns plain
            ' False.
            If blnDisplayMessage Then
                strmessage = "Person not found."
                strmessages = "Person Details could not be found."
            End If
        End If

        ' Only a warning with a message is shown. stdMessageBox returns True if the user confirms
        ' or the override form approves, so the result can be True while blnSuccess is False.
        If blnDisplayMessage And Len(strmessage) > 0 Then
            ValidateClockin = stdMessageBox(blnSuccess, strmessages, lngIcon, True, Not blnClockingIn, dtLoginDate)
        Else
            ValidateClockin = blnSuccess
        End If
        ' This combination arises only from an approved clock-out warning, because without the box
        ' the result equals blnSuccess. dtLoginDate was passed by reference to stdMessageBox and
        ' may now hold the override form's logout date, which is handed back to the caller.
        If blnSuccess = False And ValidateClockin = True And blnClockingIn = False Then
            dtLogoutDate = dtLoginDate
        End If
    End Function
    ''' <summary>
    ''' gdowDayofWeek sets the first day of the week, which changes the "w" and "ww" parts; "yyyy",
    ''' "m" and "y" do not depend on it.
    ''' </summary>
    Public Function MyDatePart(ByRef dtDate As Date, ByRef strPart As String) As Integer
        MyDatePart = DatePart(strPart, dtDate, gdowDayofWeek, FirstWeekOfYear.System)
    End Function
    ''' <summary>
    ''' Each output is an optional reference argument, so callers can pick only the parts they need;
    ''' all five are still computed.
    ''' </summary>
    Public Sub GetDateParts(ByVal dtDate As Date, Optional ByRef lngyear As Integer = 0, Optional ByRef lngMonth As Integer = 0, Optional ByRef lngDayofWeek As Integer = 0, Optional ByRef lngDayofYear As Integer = 0, Optional ByRef lngWeekofYear As Integer = 0)
        lngyear = MyDatePart(dtDate, "yyyy")
        lngMonth = MyDatePart(dtDate, "m")
        lngDayofWeek = MyDatePart(dtDate, "w")
        lngDayofYear = MyDatePart(dtDate, "y")
        lngWeekofYear = MyDatePart(dtDate, "ww")
    End Sub
    ''' <summary>
    ''' Normalises the three values in place and returns them as text. Seconds carry into minutes,
    ''' any leftover second rounds up to a whole minute when rounding is on, and then minutes carry
    ''' into hours. For example, 0h 59m 61s with rounding becomes 60m 1s, then 61m 0s, then 1h 1m,
    ''' giving "01:01". Without rounding it gives "01:00:01". Hours are never wrapped at 24.
    ''' </summary>
    Public Function GetHoursFormat(ByRef lnghours As Integer, ByRef lngmin As Integer, ByRef lngseconds As Integer, Optional ByRef blnRoundtoMin As Boolean = True) As String
        Dim temp As Integer
        If lngseconds >= 60 Then
            temp = Fix(lngseconds / 60)
            lngmin = lngmin + temp
            lngseconds = lngseconds Mod 60
        End If
        If lngseconds > 0 And blnRoundtoMin Then
            lngmin = lngmin + 1
            lngseconds = 0
        End If
        If lngmin >= 60 Then
            temp = Fix(lngmin / 60)
            lnghours = lnghours + temp
            lngmin = lngmin Mod 60
        End If
        If blnRoundtoMin Then
            GetHoursFormat = VB6.Format(lnghours, "00") & ":" & VB6.Format(lngmin, "00")
        Else
            GetHoursFormat = VB6.Format(lnghours, "00") & ":" & VB6.Format(lngmin, "00") & ":" & VB6.Format(lngseconds, "00")
        End If

    End Function
    ''' <summary>
    ''' Reads the fraction as minutes written in hundredths, so 7.30 means 7h 30m, not 7.3 hours.
    ''' The Double is rounded when stored into the Integer, which turns 29.999… from 0.30 × 100 back
    ''' into 30. Seconds are always 0.
    ''' </summary>
    Public Sub ConverttoTime(ByRef dblTime As Double, ByRef lngHour As Integer, ByRef lngmin As Integer, Optional ByRef lngSecond As Integer = 0)
        lngHour = Fix(dblTime)
        lngmin = (dblTime - lngHour) * 100
        lngSecond = 0
    End Sub
    ''' <summary>
    ''' Fills hours, minutes and seconds from colon-separated text. For example, "08:15" sets 8 and
    ''' 15 and leaves lngseconds as it was; parts beyond the third are ignored. A part that is not a
    ''' number raises when converted to Integer.
    ''' </summary>
    Public Sub SplitTime(ByRef strtime As String, ByRef lnghours As Integer, ByRef lngmin As Integer, ByRef lngseconds As Integer)
        Dim strarray As Object
        strarray = Split(strtime, ":")
        If IsArray(strarray) Then
            If UBound(strarray, 1) >= 0 Then lnghours = strarray(0)
            If UBound(strarray, 1) >= 1 Then lngmin = strarray(1)
            If UBound(strarray, 1) >= 2 Then lngseconds = strarray(2)
        End If
    End Sub
    ''' <summary>
    ''' A valid result returns True without a prompt. Otherwise the message is shown titled with the
    ''' assembly name. Yes with override opens frmOverRide, and its approval decides the result; Yes
    ''' without override returns True; any other answer returns False. When the form shows a date
    ''' and approves, dtDate is replaced with the logout date chosen there.
    ''' </summary>
    Public Function stdMessageBox(ByVal blnvalid As Boolean, ByVal strmessage As String, ByRef msgstyle As MsgBoxStyle, Optional ByVal blnOverRide As Boolean = False, Optional ByVal blnShowDate As Boolean = False, Optional ByRef dtDate As Date = #12:00:00 AM#) As Boolean
        Dim frmOverRideTemp As frmOverRide
        Dim boxResult As MsgBoxResult
        If Not blnvalid Then
            boxResult = MsgBox(strmessage, msgstyle, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name)
            If boxResult = MsgBoxResult.Yes And blnOverRide Then
                frmOverRideTemp = New frmOverRide
                frmOverRideTemp.mblnShowDate = blnShowDate
                frmOverRideTemp.mstrMessage = strmessage
                If frmOverRideTemp.mblnShowDate Then
                    frmOverRideTemp.mdtLastLogIn = dtDate
                End If
                ' The login form is activated before and after the modal dialog so focus returns
                ' to it afterwards.
                focusMdi() : frmOverRideTemp.ShowDialog() : focusMdi()
                blnvalid = frmOverRideTemp.mblnApproved
                If frmOverRideTemp.mblnShowDate And frmOverRideTemp.mblnApproved Then
                    dtDate = frmOverRideTemp.mdtLogoutDate
                End If
            ElseIf boxResult = MsgBoxResult.Yes Then
                blnvalid = True
            End If
        End If
        stdMessageBox = blnvalid
    End Function

    ''' <summary>
    ''' Both wrappers use the same fixed key, strEncrypt through RC4 and strDecrypt through RC4D.
    ''' </summary>
    Public Function strEncrypt(ByRef strPassword As String) As String
        strEncrypt = RC4(strPassword, "RC4_KEY_PLACEHOLDER")
    End Function
    Public Function strDecrypt(ByRef strPassword As String) As String
        strDecrypt = RC4D(strPassword, "RC4_KEY_PLACEHOLDER")
    End Function
    ''' <summary>
    ''' Permutes a 256-entry table with the key, then XORs each ASCII byte of Expression with the
    ''' next keystream byte. The result is built by appending each output byte as decimal text, e.g.
    ''' bytes 7 and 200 give "7200". An empty key or expression returns Nothing. On Error Resume
    ''' Next lets any failing statement be skipped while the loop carries on.
    ''' </summary>
    Public Function RC4(ByVal Expression As String, ByVal Password As String) As String
        On Error Resume Next

        Dim ByteArr() As Byte, ByteKey() As Byte
        Dim s(255) As Short
        Dim i As Integer, j As Integer, Dummy As Integer
        Dim ByteSwap As Byte

        If Len(Password) = 0 Then Exit Function
        If Len(Expression) = 0 Then Exit Function

        ReDim ByteKey(Len(Password))

        ' ASCII encoding turns each non-ASCII character into "?" before it is used.
        ByteKey = System.Text.Encoding.ASCII.GetBytes(Password)

        For i = 0 To 255
            s(i) = i
        Next i

        i = 0 : j = 0 : Dummy = 0

        For i = 0 To 255
            ' The key bytes are reused in a cycle, so a 3-character key feeds bytes 0, 1, 2, 0, 1,
            ' 2… into the shuffle.
            j = (j + s(i) + ByteKey(i Mod Len(Password))) Mod 256

            ByteSwap = s(i)
            s(i) = s(j)
            s(j) = ByteSwap
        Next i

        i = 0 : j = 0 : Dummy = 0

        ByteArr = System.Text.Encoding.ASCII.GetBytes(Expression)

        For Dummy = 0 To Len(Expression)
            i = (i + 1) Mod 256
            j = (j + s(i)) Mod 256

            ByteSwap = s(i)
            s(i) = s(j)
            s(j) = ByteSwap

            ' The keystream byte is the table entry at the sum of the two just-swapped entries,
            ' taken modulo 256.
            ByteArr(Dummy) = ByteArr(Dummy) Xor s((s(i) + s(j)) Mod 256)

            RC4 &= ByteArr(Dummy)
        Next Dummy

    End Function
    ''' <summary>
    ''' Runs the same key schedule and keystream as RC4 over the ASCII bytes of Expression. The
    ''' XORed bytes are decoded as UTF-16 text and passed through StrConv rather than joined as
    ''' numbers. Errors are skipped in the same way.
    ''' </summary>
    Public Function RC4D(ByVal Expression As String, ByVal Password As String) As String
        On Error Resume Next

        Dim ByteArr() As Byte, ByteKey() As Byte
        Dim s(255) As Short
        Dim i As Integer, j As Integer, Dummy As Integer
        Dim ByteSwap As Byte

        If Len(Password) = 0 Then Exit Function
        If Len(Expression) = 0 Then Exit Function

        ReDim ByteKey(Len(Password))

        ByteKey = System.Text.Encoding.ASCII.GetBytes(Password)

        For i = 0 To 255
            s(i) = i
        Next i

        i = 0 : j = 0 : Dummy = 0

        For i = 0 To 255
            j = (j + s(i) + ByteKey(i Mod Len(Password))) Mod 256
            ByteSwap = s(i)
            s(i) = s(j)
            s(j) = ByteSwap
        Next i
        i = 0 : j = 0 : Dummy = 0
        ByteArr = System.Text.Encoding.ASCII.GetBytes(Expression)
        For Dummy = 0 To Len(Expression)
            i = (i + 1) Mod 256
            j = (j + s(i)) Mod 256

            ByteSwap = s(i)
            s(i) = s(j)
            s(j) = ByteSwap

            ByteArr(Dummy) = ByteArr(Dummy) Xor s((s(i) + s(j)) Mod 256)
        Next Dummy
        RC4D = StrConv(System.Text.Encoding.Unicode.GetString(ByteArr), vbUnicode(""))
    End Function
    ''' <summary>
    ''' Fills the agreement template from serverPath with the given values, one report row per
    ''' template line. It then sets the company header from the Company table, shows the report
    ''' modally in frmdetail and records an audit entry. Placeholders are matched case-sensitively,
    ''' and any exception, for example from an unparseable date, ends in an error box.
    ''' </summary>
    Public Sub PrintAgreement(ByVal strName As String, ByVal Depname As String, ByVal DEmployed As String, ByVal BasicSal As String, ByVal Leave As String, ByVal Days As String, ByVal Sick As String, ByVal Position As String, ByVal TerminationDate As String, ByVal Bonus As String, ByVal Company_Name As String)
        Dim crv1 As New ReportDocument
        Dim intFileNo As Short
        Dim intJumpLines As Short
        Dim strTemp As String
        Dim tempFile As String
        Dim arrTemp() As String
        Dim Settlement As ADODB.Recordset
        Dim strPhone As String
        Dim strEmail As String
        Dim strFax As String
        ' The cryAggreement layout supplies the Section1 text objects named below.
        crv1 = New cryAggreement
        Try
            'Load Text file for Setting
            Cursor.Current = Cursors.WaitCursor
            intFileNo = FreeFile()
            tempFile = serverPath & "4PAYAgreement.txt"
            ' The returned error text is ignored. If the file is missing or empty, arrTemp stays
            ' unassigned, and UBound raises into the Catch, which shows the error box.
            FileAggreementLoadToArray(arrTemp, tempFile)
            ' CreateRS has to run before AddRs; it replaces the shared recordset so lines from an
            ' earlier print do not carry over.
            Call CreateRS()
            strTemp = ""
            For intJumpLines = 0 To UBound(arrTemp)
                strTemp = arrTemp(intJumpLines)
                strTemp = Replace(strTemp, "$Name$", strName)
                strTemp = Replace(strTemp, "$dept$", Depname)
                ' Both placeholder spellings receive the same date, converted to text in the
                ' current culture. CDate raises if the text is not a date.
                strTemp = Replace(strTemp, "$DEmployed$", CDate(DEmployed).Date)
                strTemp = Replace(strTemp, "$DateEmployed$", CDate(DEmployed).Date)
                strTemp = Replace(strTemp, "$Basic$", BasicSal)
                strTemp = Replace(strTemp, "$Bonus$", Bonus)
                strTemp = Replace(strTemp, "$LEAVE$", Leave)
                strTemp = Replace(strTemp, "$DAYS$", Days)
                strTemp = Replace(strTemp, "$SICK$", Sick)
                strTemp = Replace(strTemp, "$POSITION$", Position)
                strTemp = Replace(strTemp, "$TerminationDate$", CDate(TerminationDate).Date)
                strTemp = Replace(strTemp, "$Company$", Company_Name)
                AddRs(strTemp)
            Next
            Settlement = New ADODB.Recordset
            Settlement = getRS("SELECT * FROM Company Where CompanyId=" & CompanyID & "", False)
            ' This assumes the company row exists; reading fields from an empty result raises into
            ' the Catch.
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txtCompany"), TextObject).Text = Settlement.Fields("Company_Name").Value
            ' A null address shows "NA", while a null phone, email or fax leaves only its label.
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txtAddress"), TextObject).Text = IIf(IsDBNull(Settlement.Fields("Company_PhysicalAddress").Value), "NA", Settlement.Fields("Company_PhysicalAddress").Value)
            strPhone = "Tel: " & IIf(IsDBNull(Settlement.Fields("company_telephone").Value), "", Settlement.Fields("company_telephone").Value)
            strEmail = "Email: " & IIf(IsDBNull(Settlement.Fields("Company_Email").Value), "", Settlement.Fields("Company_Email").Value)
            strFax = "Fax: " & IIf(IsDBNull(Settlement.Fields("Company_Fax").Value), "", Settlement.Fields("Company_Fax").Value)
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txttelEmail"), TextObject).Text = strPhone & "/ " & strFax & "/ " & strEmail
            rsAggNotes.MoveFirst() ' the letter from its first line, not from the last one added
            ' RsToDataTable copies from the current row to the end, so the position set just above
            ' decides which lines reach the report.
            crv1.Database.Tables(0).SetDataSource(RsToDataSet(rsAggNotes).Tables(0))
            frmdetail.CRViewer1.ReportSource = crv1
            frmdetail.mReport = crv1
            frmdetail.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            ' The audit entry is written only after the viewer dialog closes.
            focusMdi() : frmdetail.ShowDialog(frmLogin1) : focusMdi()
            Cursor.Current = Cursors.Default
            AuditTrack("has printed a contract aggreement  for " & strName)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Error printing agreement: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Works like PrintAgreement with the settlement template and the cryFinalSettlement layout.
    ''' Its address object is named Text2, and $NOTICE$ is filled with dots as a blank to be written
    ''' in by hand.
    ''' </summary>
    Public Sub PrintSettlement(ByRef strName As String, ByRef TotSal As String, ByRef LeavePay As String, ByRef LeaveDays As String, ByVal EmployDate As String, ByVal Company_Name As String)
        Dim crv1 As ReportDocument
        Dim intFileNo As Short
        Dim intJumpLines As Short
        Dim strTemp As String
        Dim tempFile As String
        Dim arrTemp() As String
        Dim Settlement As ADODB.Recordset
        Dim strPhone As String
        Dim strEmail As String
        Dim strFax As String
        Try
            crv1 = New ReportDocument
            crv1 = New cryFinalSettlement
            Settlement = New ADODB.Recordset
            Cursor.Current = Cursors.WaitCursor
            intFileNo = FreeFile()
            tempFile = serverPath & "4PAYSettlement.txt"
            FileAggreementLoadToArray(arrTemp, tempFile)
            Call CreateRS()
            strTemp = ""
            For intJumpLines = 0 To UBound(arrTemp)
                strTemp = arrTemp(intJumpLines)
                strTemp = Replace(strTemp, "$NAME$", strName)
                strTemp = Replace(strTemp, "$TOTAL$", TotSal)
                strTemp = Replace(strTemp, "$NOTICE$", "........")
                strTemp = Replace(strTemp, "$RLEAVE$", LeavePay)
                strTemp = Replace(strTemp, "$LEAVE$", LeaveDays)
                ' CDate raises on a bad employment date, which ends the print in the error box.
                strTemp = Replace(strTemp, "$DEmployed$", CDate(EmployDate).Date)
                strTemp = Replace(strTemp, "$DateEmployed$", CDate(EmployDate).Date)
                strTemp = Replace(strTemp, "$Company$", Company_Name)
                AddRs(strTemp)
            Next
            Settlement = getRS("SELECT * FROM Company Where CompanyId=" & CompanyID & "", False)
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txtCompany"), TextObject).Text = Settlement.Fields("Company_Name").Value
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("Text2"), TextObject).Text = IIf(IsDBNull(Settlement.Fields("Company_PhysicalAddress").Value), "NA", Settlement.Fields("Company_PhysicalAddress").Value)
            strPhone = "Tel: " & IIf(IsDBNull(Settlement.Fields("company_telephone").Value), "", Settlement.Fields("company_telephone").Value)
            strEmail = "Email: " & IIf(IsDBNull(Settlement.Fields("Company_Email").Value), "", Settlement.Fields("Company_Email").Value)
            strFax = "Fax: " & IIf(IsDBNull(Settlement.Fields("Company_Fax").Value), "", Settlement.Fields("Company_Fax").Value)
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txttelEmail"), TextObject).Text = strPhone & "/ " & strFax & "/ " & strEmail

            rsAggNotes.MoveFirst() ' the letter from its first line, not from the last one added
            crv1.Database.Tables(0).SetDataSource(RsToDataSet(rsAggNotes).Tables(0))
            frmdetail.CRViewer1.ReportSource = crv1
            frmdetail.mReport = crv1
            frmdetail.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            focusMdi() : frmdetail.ShowDialog(frmLogin1) : focusMdi()
            Cursor.Current = Cursors.Default
            AuditTrack("has printed a final settlement  for " & strName)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Error printing settlement: " & ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Reads the whole file and splits it on CRLF into asLines, returning "" on success or the
    ''' error description. Files with bare LF endings give a single line, a trailing CRLF adds an
    ''' empty last line, and a zero-length file leaves asLines untouched.
    ''' </summary>
    Public Function FileAggreementLoadToArray(ByRef asLines() As String, ByRef strPath As String)
        On Error GoTo LoadInErr
        Dim intFileNo As Integer
        Dim FileLength As Integer
        Dim s As String
        intFileNo = FreeFile()
        FileOpen(intFileNo, strPath, OpenMode.Binary, OpenAccess.Read)  ' Load new file
        FileLength = FileLen(strPath) ' LOF gives 0 under Mono
        If Not (FileLength = 0) Then
            s = New [String](" "c, FileLength) ' Reserve length
            ' The VB file handle is closed first so ReadAllText can open the file independently.
            FileClose(intFileNo) : s = IO.File.ReadAllText(strPath) ' Read file into string s (FileGet reads nothing under Mono)
            asLines = Split(s, vbCrLf) ' Break file into lines
        End If
        FileClose(intFileNo) : Return ""
LoadInErr:
        ' intFileNo is nonzero only once FreeFile ran, so only a number actually assigned is
        ' closed.
        FileAggreementLoadToArray = Err.Description : If intFileNo Then FileClose(intFileNo) : Exit Function
    End Function
    ''' <summary>
    ''' Reads the whole file into one string through FileGet, sized by LOF. The error label is also
    ''' reached on success by falling through, so the file is closed on both paths.
    ''' </summary>
    Public Function FileLoad(ByVal sFileName As String) As String
        On Error GoTo FileLoadErr

        Dim iFile As Short
        Dim iFileLength As Integer

        iFile = FreeFile()
        FileOpen(CInt(iFile), sFileName, OpenMode.Binary, OpenAccess.Read) ' Load new file
        iFileLength = LOF(CInt(iFile))
        FileLoad = New [String](" "c, iFileLength)
        FileGet(CInt(iFile), FileLoad, 1, False)    ' Read file into string
FileLoadErr: FileClose(CInt(iFile))
        On Error GoTo 0
    End Function
    ''' <summary>
    ''' Builds an in-memory recordset with no connection and a single text column, DocLine, of up to
    ''' 10000 characters. Errors are ignored, and AddRs then has nothing to write to.
    ''' </summary>
    Private Sub CreateRS()
        Try
            rsAggNotes = New ADODB.Recordset
            With rsAggNotes
                .Fields.Append("DocLine", ADODB.DataTypeEnum.adBSTR, 10000, ADODB.FieldAttributeEnum.adFldUnspecified)
                .Open()
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Appends one row holding a template line. Failures are ignored, so that line is silently left
    ''' out of the letter.
    ''' </summary>
    Private Sub AddRs(ByRef strDocLine As String)
        Try
            With rsAggNotes
                .AddNew()
                .Fields("Docline").Value = strDocLine
                .Update()
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Works like PrintAgreement with the warning template and the cryWarning layout. An empty
    ''' offence or action becomes a dotted blank line to fill in by hand. The issue and expiry dates
    ''' are inserted as given, while the employment date goes through CDate.
    ''' </summary>
    Public Sub PrintWarning(ByVal strName As String, ByVal EmpNo As String, ByVal DateIssued As String, ByVal DateExpire As String, ByVal IssuedBy As String, ByVal Position As String, ByVal Designation As String, ByVal strOffence As String, ByVal strAction As String, ByVal EmployDate As String, ByVal Company_Name As String)
        Dim crv1 As ReportDocument
        Dim intFileNo As Short
        Dim intJumpLines As Short
        Dim strTemp As String
        Dim tempFile As String
        Dim arrTemp() As String
        Dim Settlement As ADODB.Recordset
        Dim strPhone As String
        Dim strEmail As String
        Dim strFax As String
        Try
            crv1 = New ReportDocument
            crv1 = New cryWarning
            Cursor.Current = Cursors.WaitCursor
            intFileNo = FreeFile()
            tempFile = serverPath & "4PAYWarning.txt"
            FileAggreementLoadToArray(arrTemp, tempFile)
            Call CreateRS()
            strTemp = ""
            For intJumpLines = 0 To UBound(arrTemp)
                strTemp = arrTemp(intJumpLines)
                strTemp = Replace(strTemp, "$Name$", strName)
                strTemp = Replace(strTemp, "$issuedBy$", IssuedBy)
                strTemp = Replace(strTemp, "$Designation$", Designation)
                strTemp = Replace(strTemp, "$ExpiryDate$", DateExpire)
                strTemp = Replace(strTemp, "$DateIssued$", DateIssued)
                strTemp = Replace(strTemp, "$Action$", IIf(strAction = "", "............................................................................", strAction))
                strTemp = Replace(strTemp, "$Offence$", IIf(strOffence = "", "..........................................................................", strOffence))
                strTemp = Replace(strTemp, "$EmpNo$", EmpNo)
                strTemp = Replace(strTemp, "$Position$", Position)
                strTemp = Replace(strTemp, "$DEmployed$", CDate(EmployDate).Date)
                strTemp = Replace(strTemp, "$DateEmployed$", CDate(EmployDate).Date)
                strTemp = Replace(strTemp, "$Company$", Company_Name)
                AddRs(strTemp)
            Next
            Settlement = New ADODB.Recordset
            Settlement = getRS("SELECT * FROM Company Where CompanyId=" & CompanyID & "", False)
            ' Walks the lines to the end without reading them; the MoveFirst further down puts the
            ' position back before the copy.
            rsAggNotes.MoveFirst()
            Do While Not rsAggNotes.EOF
                rsAggNotes.MoveNext()
            Loop
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txtCompany"), TextObject).Text = Settlement.Fields("Company_Name").Value
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txtAddress"), TextObject).Text = IIf(IsDBNull(Settlement.Fields("Company_PhysicalAddress").Value), "NA", Settlement.Fields("Company_PhysicalAddress").Value)
            strPhone = "Tel: " & IIf(IsDBNull(Settlement.Fields("company_telephone").Value), "", Settlement.Fields("company_telephone").Value)
            strEmail = "Email: " & IIf(IsDBNull(Settlement.Fields("Company_Email").Value), "", Settlement.Fields("Company_Email").Value)
            strFax = "Fax: " & IIf(IsDBNull(Settlement.Fields("Company_Fax").Value), "", Settlement.Fields("Company_Fax").Value)
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txttelEmail"), TextObject).Text = strPhone & "/ " & strFax & "/ " & strEmail

            rsAggNotes.MoveFirst() ' the letter from its first line, not from the end the loop above left
            crv1.Database.Tables(0).SetDataSource(RsToDataSet(rsAggNotes).Tables(0))
            frmdetail.CRViewer1.ReportSource = crv1
            frmdetail.mReport = crv1
            frmdetail.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            focusMdi() : frmdetail.ShowDialog(frmLogin1) : focusMdi()
            AuditTrack("has printed a warning letter for " & strName)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Error printing warning letter: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like PrintAgreement with the leave template and the cryLeaveForm layout, filling the
    ''' name, employment date, company and days already taken.
    ''' </summary>
    Public Sub PrintLeaveForm(ByRef strName As String, ByRef DateEmployed As String, ByRef strDaysTaken As String, ByVal Company_Name As String)
        Dim crv1 As ReportDocument
        Dim intFileNo As Short
        Dim intJumpLines As Short
        Dim strTemp As String
        Dim tempFile As String
        Dim arrTemp() As String
        Dim Settlement As ADODB.Recordset
        Dim strPhone As String
        Dim strEmail As String
        Dim strFax As String
        Try
            crv1 = New ReportDocument
            crv1 = New cryLeaveForm
            Settlement = New ADODB.Recordset
            Cursor.Current = Cursors.WaitCursor
            intFileNo = FreeFile()
            tempFile = serverPath & "4PAYLeave.txt"
            FileAggreementLoadToArray(arrTemp, tempFile)
            Call CreateRS()
            strTemp = ""
            For intJumpLines = 0 To UBound(arrTemp)
                strTemp = arrTemp(intJumpLines)
                strTemp = Replace(strTemp, "$Name$", strName)
                strTemp = Replace(strTemp, "$DEmployed$", CDate(DateEmployed).Date)
                strTemp = Replace(strTemp, "$DateEmployed$", CDate(DateEmployed).Date)
                strTemp = Replace(strTemp, "$Company$", Company_Name)
                ' The placeholder is matched exactly as spelt in the template text.
                strTemp = Replace(strTemp, "$DaysAlreadTaken$", strDaysTaken)
                AddRs(strTemp)
            Next
            Settlement = getRS("SELECT * FROM Company Where CompanyId=" & CompanyID & "", False)
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txtCompany"), TextObject).Text = Settlement.Fields("Company_Name").Value
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txtAddress"), TextObject).Text = IIf(IsDBNull(Settlement.Fields("Company_PhysicalAddress").Value), "NA", Settlement.Fields("Company_PhysicalAddress").Value)
            strPhone = "Tel: " & IIf(IsDBNull(Settlement.Fields("company_telephone").Value), "", Settlement.Fields("company_telephone").Value)
            strEmail = "Email: " & IIf(IsDBNull(Settlement.Fields("Company_Email").Value), "", Settlement.Fields("Company_Email").Value)
            strFax = "Fax: " & IIf(IsDBNull(Settlement.Fields("Company_Fax").Value), "", Settlement.Fields("Company_Fax").Value)
            CType(crv1.ReportDefinition.Sections("Section1").ReportObjects("txttelEmail"), TextObject).Text = strPhone & "/ " & strFax & "/ " & strEmail
            rsAggNotes.MoveFirst() ' the letter from its first line, not from the last one added
            crv1.Database.Tables(0).SetDataSource(RsToDataSet(rsAggNotes).Tables(0))
            frmdetail.CRViewer1.ReportSource = crv1
            frmdetail.mReport = crv1
            frmdetail.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            focusMdi() : frmdetail.ShowDialog(frmLogin1) : focusMdi()
            Cursor.Current = Cursors.Default
            AuditTrack("has printed a leave form for " & strName)

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Error printing leave form: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the DataSet that owns the table built by RsToDataTable, named "Table1"; the print
    ''' methods read it as Tables(0).
    ''' </summary>
    Public Function RsToDataSet(ByVal rs As ADODB.Recordset) As DataSet
        Dim saveDataSet As DataSet
        saveDataSet = RsToDataTable(rs, "Table1").DataSet
        RsToDataSet = saveDataSet
    End Function
    'Fills a DataSet's table from the rows left in the recordset (OleDb cannot read ADO recordsets here).
    Public Function RsToDataTable(ByVal rs As ADODB.Recordset, Optional ByVal TableName As String = "temp") As DataTable
        ' Every column is typed Object, and values including DBNull are copied as stored. The
        ' recordset is left at EOF, so a second call without MoveFirst yields an empty table.
        Dim ds As New DataSet
        Dim dt As DataTable = ds.Tables.Add(TableName)
        Dim i As Integer
        For i = 0 To rs.Fields.Count - 1
            dt.Columns.Add(rs.Fields(i).Name, GetType(Object))
        Next
        Do While Not rs.EOF
            Dim row(rs.Fields.Count - 1) As Object
            For i = 0 To rs.Fields.Count - 1
                row(i) = rs.Fields(i).Value
            Next
            dt.Rows.Add(row)
            rs.MoveNext()
        Loop
        RsToDataTable = dt
    End Function

    ''' <summary>
    ''' Posts a progress message, then returns frmRegister.ConInternet's verdict as True or False,
    ''' optionally telling the user when it is False.
    ''' </summary>
    Public Function GetConnectionStatus(Optional ByVal ShowMessage As Boolean = True)
        LicenseMgmt.UpdateProgress("Checking internet connectivity")

        Dim frmRegTemp As New frmRegister
        If Not frmRegTemp.ConInternet() Then
            If ShowMessage Then
                MsgBox("No Internet Connectivity, please check internet settings and try again.")
            End If
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' loginDate is always today. instalDate is the creation time of the serverPath folder and
    ''' stays unchanged when that folder is missing.
    ''' </summary>
    Public Sub getLoginDate()
        Dim fso As New Scripting.FileSystemObject
        Dim foldr As Scripting.Folder
        loginDate = Today
        If fso.FolderExists(serverPath) = True Then
            foldr = fso.GetFolder(serverPath)
            instalDate = foldr.DateCreated
        End If
    End Sub
    ''' <summary>
    ''' Shows the checkbox only when more than one company is active. A zero record count leaves its
    ''' visibility as it was, and errors are ignored.
    ''' </summary>
    Public Sub ControlVisible(ByRef chk As CheckBox)
        Try
            Dim rs As ADODB.Recordset
            rs = getRS("Select Count(CompanyID) cnt From Company Where Active=1", False)
            If rs.RecordCount <> 0 Then
                If rs.Fields("cnt").Value > 1 Then
                    chk.Visible = True
                Else
                    chk.Visible = False
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Errors are ignored so a closed or disposed login form does not stop the caller.
    ''' </summary>
    Public Sub focusMdi()
        On Error Resume Next
        frmLogin1.Activate() : frmLogin1.Focus()
    End Sub

    ''' <summary>
    ''' Pairs a counter with a status flag; QueueResult carries instances of it.
    ''' </summary>
    Public Class PingItem
        Public Counter As Integer
        Public Status As Boolean

    End Class

End Module
