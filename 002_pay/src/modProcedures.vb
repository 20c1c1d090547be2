' Holds shared helpers for showing forms, gating features behind a registration check and a date
' check, and appending audit lines to a daily log file. checkSecurity reads a stored key from the
' registry and looks for a matching row in the terminals table through getRS. When there is no
' match, it walks the user through frmReg and frmPOSCode, then writes the key to both the registry
' and the table. CheckForRegistration wraps checkSecurity, CheckDate compares the company
' terminate date with today, and AuditTrack builds its log folder from serverPath after calling
' GetServerPath.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Module modProcedures
    ''' <summary>
    ''' Shows, maximizes and focuses the form, in that order.
    ''' </summary>
    Public Sub LoadForm(ByRef srcForm As Form)
        srcForm.Show()
        srcForm.WindowState = System.Windows.Forms.FormWindowState.Maximized
        srcForm.Activate()
    End Sub
    ''' <summary>
    ''' Returns True only when the stored key matches a terminals row or the user finishes
    ''' registration; every other path, including declining the licence prompt, leaves the default
    ''' False.
    ''' </summary>
    Function checkSecurity() As Boolean
        Dim rs As New Recordset
        Dim TEMP_VB As Object
        ' Errors are skipped here, so a failed registry open or read leaves tmpVal empty and the
        ' machine is handled as unregistered.
        On Error Resume Next
        Dim strSQL As String
        Dim lngKeyHand As Integer
        Dim tmpVal As String
        Dim lngResult As Integer

        'Open key in the registry
        tmpVal = ""
        lngResult = modUtilities.RegOpenKeyEx(RegHKEYLOCALMACHINE, "Software\Microsoft\MELRAVEX", 0, 1, lngKeyHand)
        TEMP_VB = lngKeyHand
        lngResult = modUtilities.QueryValueEx(TEMP_VB, "LastUsedKEYPAY", tmpVal)
        modUtilities.RegCloseKey(TEMP_VB)

        ' An empty or missing value is normalised to "0", so both cases take the first-time
        ' registration branch below.
        If tmpVal = "" Then tmpVal = "0"

        If tmpVal = "0" Then
            checkSecurity = False
            On Error Resume Next
            If frmReg.RegYes Then
                If frmPOSCode.setupCode Then
                    If MsgBox("By Clicking 'Yes' you confirm that you understand the licensing agreement." & vbCrLf & vbCrLf & "Do you wish to continue?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "REGISTRATION") = MsgBoxResult.Yes Then
                        ' The key written to the registry is the same strCDKey inserted into
                        ' terminals, so a later call can find the row in the lookup branch.
                        lngResult = modUtilities.RegCreateKeyEx(RegHKEYLOCALMACHINE, "Software\Microsoft\MELRAVEX\server", 0, "pay", 0, 63, 0, TEMP_VB, 0)
                        lngResult = modUtilities.RegOpenKeyEx(RegHKEYLOCALMACHINE, "Software\Microsoft\MELRAVEX", 0, 63, TEMP_VB)
                        modUtilities.SetValueEx(TEMP_VB, "LastUsedKEYPAY", 1, strCDKey)
                        modUtilities.RegCloseKey(TEMP_VB)
                        cnnDB.Execute("INSERT INTO terminals (POS_IPAddress,POS_Code) VALUES ('" & getSerialNumber() & "', '" & Replace(strCDKey, "'", "''") & "')")
                        checkSecurity = True
                        Exit Function
                    Else
                        Exit Function
                    End If
                Else
                    checkSecurity = False
                    Exit Function
                End If
            Else
                checkSecurity = False
                Exit Function
            End If
        Else
            ' Single quotes in the stored key are doubled so it stays inside the SQL string
            ' literal; a row matching both columns means this terminal is already registered.
            strSQL = "select * from terminals WHERE POS_IPAddress = '" & getSerialNumber() & "' AND POS_Code = '" & Replace(Trim(tmpVal), "'", "''") & "'"
            rs = getRS(strSQL, False)
            If rs.RecordCount > 0 Then
                checkSecurity = True
                Exit Function
            Else
                ' A stored key with no matching row gets the same registration flow as a missing
                ' key.
                If frmReg.RegYes Then
                    If frmPOSCode.setupCode Then
                        If MsgBox("By Clicking 'Yes' you confirm that you understand the licensing agreement." & vbCrLf & vbCrLf & "Do you wish to continue?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "REGISTRATION") = MsgBoxResult.Yes Then
                            lngResult = modUtilities.RegCreateKeyEx(RegHKEYLOCALMACHINE, "Software\Microsoft\MELRAVEX\server", 0, "pay", 0, 63, 0, TEMP_VB, 0)
                            lngResult = modUtilities.RegOpenKeyEx(RegHKEYLOCALMACHINE, "Software\Microsoft\MELRAVEX", 0, 63, TEMP_VB)
                            modUtilities.SetValueEx(TEMP_VB, "LastUsedKEYPAY", 1, strCDKey)
                            modUtilities.RegCloseKey(TEMP_VB)
                            cnnDB.Execute("INSERT INTO terminals (POS_IPAddress,POS_Code) VALUES ('" & getSerialNumber() & "', '" & Replace(strCDKey, "'", "''") & "')")
                            checkSecurity = True
                            Exit Function
                        Else
                            Exit Function
                        End If
                    Else
                        checkSecurity = False
                        Exit Function
                    End If
                Else
                    checkSecurity = False
                    Exit Function
                End If
            End If
        End If

    End Function

    Private Function getSerialNumber() As String
    End Function

    ''' <summary>
    ''' Returns the result of checkSecurity unchanged.
    ''' </summary>
    Public Function CheckForRegistration() As Boolean
        Dim rsSecurity As New Recordset

        CheckForRegistration = False
        If checkSecurity() Then
            CheckForRegistration = True
        End If
    End Function
    'Code to check the Terminate Date and the license
    'expiry period
    Public Function CheckDate() As Boolean
        Dim rsComp As Recordset
        Dim strSQL As String

        ' With a stored terminate date of day D, the check passes through day D+9 and fails from
        ' day D+10, when the message is shown. A null date is set to today and passes; an empty
        ' company table returns False.
        CheckDate = False
        strSQL = "select * from company"
        rsComp = getRS(strSQL, False)
        If Not rsComp.RecordCount = 0 Then
            If IsDBNull(rsComp.Fields("Company_TerminateDate").Value) Then
                cnnDB.Execute("UPDATE Company SET Company_TerminateDate = #" & Today & "#;")
                CheckDate = True
            Else
                If Today >= CDate(rsComp.Fields("Company_TerminateDate").Value).AddDays(10) Then
                    MsgBox("This feature is only available for registered version of the 4Pay system." & vbCrLf & "Please contact your 4Pay representative.", 16, "4Pay Expired")
                Else
                    CheckDate = True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Always reports success; no serial is examined.
    ''' </summary>
    Public Function CheckSerial() As Boolean
        CheckSerial = True
    End Function

    Public Sub AuditTrack(ByRef strTasks As String)
        Dim intFile As Integer
        Dim strPath As String

        ' Any failure while logging is skipped rather than raised to the caller.
        On Error Resume Next
        intFile = FreeFile()
        strPath = VB6.Format(Now, "yyyymmdd")

        GetServerPath()
        ' Strips either database file name to leave the folder, so C:\DATA\4CLOCK.MDB becomes
        ' C:\DATA\; the path is lowercased for matching and uppercased afterwards.
        serverPath = UCase(Split(LCase(serverPath), "4clock.mdb")(0))
        serverPath = UCase(Split(LCase(serverPath), "4clock2.mdb")(0))
        ' The Log folder is created only when Dir finds no such directory.
        If Len(Dir(serverPath & "\Log", FileAttribute.Directory)) = 0 Then
            MkDir(serverPath & "\Log")
        End If

        ' One file per day, named by the date and opened for append, so earlier entries of that
        ' day are kept.
        FileOpen(intFile, serverPath & "\Log\4Paylog" & VB6.Format(Now, "yyyymmdd") & ".txt", OpenMode.Append)
        ' Each line holds the date, the long time, Myname and the task text; WriteLine wraps the
        ' string in quotes.
        WriteLine(intFile, strPath & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & Myname & " " & strTasks)
        FileClose(intFile)
    End Sub

End Module
