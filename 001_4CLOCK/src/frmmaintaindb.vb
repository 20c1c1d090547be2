''' <summary>
''' Lets an operator close out an employee's open clock entry by typing or picking a login and a
''' logout time, then saving the worked time and the employee's running total. On load, the form
''' fills both boxes with the current time and shows the name of the person found by lIDc. The in
''' and out buttons set MfordtPicker and open frmdatepicker as a modal dialog. OK checks the input
''' and writes the times into the open Clock1 rows. It then has the database compute the seconds
''' between them, formats those as hours:minutes:seconds, and stores them in Clock and Clock1,
''' marking them logged out. Finally it adds that duration to the ClockSum total with carries and
''' writes the total back; Command5 and Command1 only forward to OK and Back.
''' </summary>
Friend Class frmmaintaindb
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdback.Click
        ' Close runs first and Dispose after it, so nothing on the form may be used once this
        ' handler returns.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdin.Click

        ' MfordtPicker is assigned before ShowDialog because the dialog is modal and blocks here
        ' until it closes; cmdout runs the same steps with 3 instead of 2.
        MfordtPicker = 2
        frmdatepicker.ShowDialog(frmLogin1)

    End Sub

    Private Sub cmdok_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click

        ' Any runtime error from here on, such as a failed query, a missing field or a failed
        ' conversion, moves on to the next statement instead of stopping the method, so later
        ' steps run with whatever values the variables already hold.
        On Error Resume Next

        Dim Mydate1, Mydate11 As Date
        Dim strTotalHrsWork, strHrsWork As String
        Dim myhrs3 As Integer
        Dim Mmin As Double
        Dim strMtotalhrs As String
        Dim myLogin, myLogout As String
        Dim rs, rs1 As ADODB.Recordset
        Dim strPersonID As Integer
        Dim strReason As String
        Dim dsec_hrs As Integer
        Dim strTotal As String
        Dim strAppend22 As Short
        Dim strstr2 As String
        Dim intSec As Date
        Dim intHr1 As Integer
        Dim D1A, D2A As Double
        Dim Dsec2A As Short
        Dim dmin2A As Integer
        Dim strMtotalhrs0 As String
        Dim myhrs2A As Double
        Dim Mmin4 As String
        Dim Mmin2, Mmin3 As Integer


        rs = New ADODB.Recordset
        ' This compares the raw texts before any parsing, so a form whose boxes were both left at
        ' the time set in Load is refused here. Two texts that differ but parse to the same moment
        ' pass this test.
        If CStr(txtlogin.Text) = CStr(txtlogout.Text) Then
            'Login and logout dates are equal
            MsgBox("Please enter the correct 'login date and time' and 'logout date and time'.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "4CLOCK")
            txtlogin.Focus()
            Exit Sub
        End If
        ' Quotes in lIDc are doubled before being placed in the SQL literal. PersonID is read from
        ' the first matching row, and every later query is filtered by it.
        rs = getRS("SELECT * FROM Person" & " WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "'")
        strPersonID = CInt(rs.Fields("PersonID").Value)

        'Check if login date and time was entered
        If Not IsDate(txtlogin.Text) Then
            MsgBox("Please enter the login date and time ", MsgBoxStyle.OkOnly, "4CLOCK")
            txtlogin.Focus()
            Exit Sub
        End If
        'Check if logout date and time was entered
        If Not IsDate(txtlogout.Text) Then
            MsgBox("Please enter the logout date and time ", MsgBoxStyle.OkOnly, "4CLOCK")
            txtlogout.Focus()
            Exit Sub
        End If
        'Check if login date/time is earlier or later than logout date/time
        Mydate1 = CDate(txtlogin.Text)
        Mydate11 = CDate(txtlogout.Text)
        ' Only a login strictly later than the logout is refused, because equal texts were already
        ' caught above.
        If Mydate1 > Mydate11 Then
            MsgBox("The Login date must be earlier than the Logout date.", MsgBoxStyle.OkCancel, "4CLOCK")
            txtlogin.Focus()
            Exit Sub
        End If

        ' An entry counts as open when its logout-check column is 0. The whole save runs only if
        ' the person has at least one such Clock1 row.
        rs1 = getRS("SELECT * FROM Clock1 WHERE ((PersonID=" & strPersonID & ")" & " AND (Tina_LogoutCheck1=0))")
        If rs1.RecordCount > 0 Then
            strReason = "Maintenance"
            ' Every open Clock1 row of the person gets the two times exactly as typed and the
            ' reason "Maintenance". These rows keep their open flag until the update further down,
            ' so the next query can still find them.
            rs = getRS("UPDATE Clock1 SET Tina_LoginDate1='" & Replace(txtlogin.Text, "'", "''") & "',Tina_LogoutDate1='" & Replace(txtlogout.Text, "'", "''") & "',Tina_Reason1='" & strReason & "'" & " WHERE ((PersonID=" & strPersonID & ")" & " AND (Tina_LogoutCheck1=0))")
            ' DateDiff(s, ...) lets the database count the seconds between the stored login and
            ' logout. For example, 08:00:00 to 17:30:15 gives 34215, and only the first returned
            ' row is used.
            rs = getRS("SELECT Tina1_TinaID,PersonID,Tina_Date,Tina_LoginDate1,Tina_LogoutDate1,DateDiff(s,[Tina_LoginDate1],[Tina_LogoutDate1]) AS Tina_HrsWorked FROM Clock1 WHERE PersonID = " & strPersonID & " and Tina_LogoutCheck1=0")
            myLogin = rs.Fields("Tina_LoginDate1").Value
            myLogout = rs.Fields("Tina_LogoutDate1").Value
            strTotalHrsWork = rs.Fields("Tina_HrsWorked").Value
            ' The sign is turned positive so that the range tests below always see a size in
            ' seconds.
            If rs.Fields("Tina_HrsWorked").Value < 0 Then
                rs.Fields("Tina_HrsWorked").Value = rs.Fields("Tina_HrsWorked").Value * (-1)
            End If
            ' The seconds are split three ways: 3600 or more gives hours, minutes and seconds; 60
            ' to 3599 gives minutes and seconds; 1 to 59 gives seconds only. A difference of
            ' exactly 0 matches none of them, and strMtotalhrs stays empty.
            If rs.Fields("Tina_HrsWorked").Value >= 3600 Then
                Mmin = rs.Fields("Tina_HrsWorked").Value
                D2A = rs.Fields("Tina_HrsWorked").Value
                ' Integer division and Mod split the total. For 34215, the hours D2A are
                ' 34215\3600 = 9, the remainder is 1815, the minutes myhrs2A are 1815\60 = 30, and
                ' the seconds Mmin4 are 1815 Mod 60 = 15.
                D2A = D2A \ 3600
                Mmin = Mmin Mod 3600
                myhrs2A = Mmin \ 60
                ' Mmin4 holds the seconds as a String, so the numeric tests and the adding further
                ' down convert it back to a number each time.
                Mmin4 = Mmin Mod 60
                ' Each of the eight branches puts a leading zero on any part below 10, so 9, 30
                ' and 15 become "09:30:15". Hours above 9 are written as they are, so 105 hours
                ' gives "105:..." with three digits.
                If Mmin4 <= 9 And myhrs2A <= 9 And D2A <= 9 Then
                    strMtotalhrs = "0" & D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                    strHrsWork = Mid(strMtotalhrs, 4, 2)
                    intSec = CDate(Mid(strMtotalhrs, 7, 2))
                ElseIf Mmin4 > 9 And myhrs2A <= 9 And D2A <= 9 Then
                    strMtotalhrs = "0" & D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf Mmin4 <= 9 And myhrs2A > 9 And D2A <= 9 Then
                    strMtotalhrs = "0" & D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf Mmin4 > 9 And myhrs2A > 9 And D2A <= 9 Then
                    strMtotalhrs = "0" & D2A & ":" & myhrs2A & ":" & Mmin4
                ElseIf Mmin4 <= 9 And myhrs2A <= 9 And D2A > 9 Then
                    strMtotalhrs = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf Mmin4 > 9 And myhrs2A <= 9 And D2A > 9 Then
                    strMtotalhrs = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf Mmin4 <= 9 And myhrs2A > 9 And D2A > 9 Then
                    strMtotalhrs = D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf Mmin4 > 9 And myhrs2A > 9 And D2A > 9 Then
                    strMtotalhrs = D2A & ":" & myhrs2A & ":" & Mmin4
                End If

            ElseIf rs.Fields("Tina_HrsWorked").Value < 3600 And rs.Fields("Tina_HrsWorked").Value >= 60 Then
                ' Here the hours stay 0 and are written as "00". For 754 seconds, the minutes are
                ' 754\60 = 12 and the seconds 754 Mod 60 = 34, giving "00:12:34".
                Mmin4 = rs.Fields("Tina_HrsWorked").Value
                myhrs2A = rs.Fields("Tina_HrsWorked").Value
                myhrs2A = myhrs2A \ 60
                Mmin4 = Mmin4 Mod 60
                If Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs = "00" & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                    strHrsWork = Mid(strMtotalhrs, 4, 2)
                ElseIf Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs = "00" & ":" & myhrs2A & ":" & Mmin4
                ElseIf Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs = "00" & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs = "00" & ":" & myhrs2A & ":" & "0" & Mmin4
                End If

            ElseIf rs.Fields("Tina_HrsWorked").Value > 0 And rs.Fields("Tina_HrsWorked").Value < 60 Then
                ' Below one minute only the seconds are set, so 7 gives "00:00:07" and D2A and
                ' myhrs2A keep their starting value of 0 for the total below.
                Mmin4 = rs.Fields("Tina_HrsWorked").Value
                If Mmin4 <= 9 Then
                    strMtotalhrs = "00" & ":" & "00" & ":" & "0" & Mmin4
                ElseIf Mmin4 > 9 Then
                    strMtotalhrs = "00" & ":" & "00" & ":" & Mmin4
                End If
            End If


            ' The same formatted duration is written both as the hours worked and as the total
            ' hours in Clock.
            strTotal = strMtotalhrs

            ' Every Clock row of the person is updated, not only one. The login check is set to 0
            ' and the logout check to 1, both written as quoted text.
            rs = getRS("UPDATE Clock SET Tina_HrsWorked='" & strMtotalhrs & "',Tina_TotalHrsWorked='" & strTotal & "',Tina_LoginCheck ='" & (0) & "',Tina_LogoutCheck='" & 1 & "' WHERE PersonID=" & strPersonID & "")

            rs = getRS("SELECT * FROM Clock WHERE PersonID=" & strPersonID & "")
            Dim logoutclock As String
            Dim hrsworkedclock As String
            Dim strAppend1clock As String
            Dim strLog As String
            Dim strrep As Short
            Dim mystring As String
            logoutclock = rs.Fields("Tina_LogoutDate").Value
            hrsworkedclock = rs.Fields("Tina_HrsWorked").Value
            strstr2 = "'"
            strrep = 1
            strLog = "''"
            mystring = OtherREs
            ' Single quotes in OtherREs are doubled only when one is found. The count passed to
            ' Replace is the position of the first quote, so a first quote at position 4 allows up
            ' to four replacements.
            strAppend22 = InStr(strrep, mystring, strstr2)
            If strAppend22 > 0 Then
                strAppend1clock = Replace(mystring, strstr2, strLog, 1, strAppend22, CompareMethod.Text)
            Else
                strAppend1clock = mystring
            End If

            ' This must come after the seconds were read at the SELECT above. Setting the logout
            ' check to 1 takes these rows out of the "open" filter, so a second click on OK finds
            ' no open entry.
            rs = getRS("UPDATE Clock1 SET Tina_HrsWorked1='" & strMtotalhrs & "',Tina_LogoutCheck1='" & 1 & "' WHERE ((PersonID=" & strPersonID & ")" & " AND (Tina_LogoutCheck1=0))")

            ' ClockSum keeps one running total per person, stored as text with the hours before
            ' the first colon.
            rs = getRS("SELECT * FROM ClockSum WHERE PersonID = " & strPersonID & "")
            Dim mydot As String
            mydot = ":"
            ' The hours are taken as the trimmed text before the first colon, so a total of any
            ' number of hour digits is read whole.
            D1A = Trim(Mid(rs.Fields("Tina_TotalHrsWorkeds").Value, 1, InStr(1, rs.Fields("Tina_TotalHrsWorkeds").Value, mydot, CompareMethod.Text) - 1))
            Dsec2A = Len(rs.Fields("Tina_TotalHrsWorkeds").Value)
            ' The length decides where the minutes and seconds sit. "105:20:45" has 9 characters,
            ' so the minutes come from position 5 and the seconds from 8. "09:30:15" has 8
            ' characters, so positions 4 and 7 are used.
            If Dsec2A >= 9 Then
                dmin2A = Mid(rs.Fields("Tina_TotalHrsWorkeds").Value, 5, 2)
                dsec_hrs = Mid(rs.Fields("Tina_TotalHrsWorkeds").Value, 8, 2)
            ElseIf Dsec2A < 9 Then
                dmin2A = Mid(rs.Fields("Tina_TotalHrsWorkeds").Value, 4, 2)
                dsec_hrs = Mid(rs.Fields("Tina_TotalHrsWorkeds").Value, 7, 2)
            End If
            ' The stored total is added to this session part by part, with no carry yet. Adding
            ' "09:30:15" to a session of 09:30:15 gives hours 18, minutes 60 and seconds 30, which
            ' the blocks below carry over.
            D2A += D1A
            myhrs2A += dmin2A
            Mmin4 += dsec_hrs

            ' The blocks below are separate If statements run in order, and each one tests the
            ' values as they stand at that point. Blocks that carry change D2A, myhrs2A or Mmin4,
            ' so a later block can match again and overwrite strMtotalhrs0; the last one that
            ' matches decides the result.
            If Mmin4 < 60 And Mmin4 > 9 And D2A <= 9 And (myhrs2A < 60 And myhrs2A > 9) Then
                strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & Mmin4
            End If
            If Mmin4 <= 9 And D2A <= 9 And (myhrs2A < 60 And myhrs2A > 9) Then
                strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & "0" & Mmin4
            End If
            If Mmin4 <= 9 And D2A <= 9 And myhrs2A <= 9 Then
                strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
            End If
            If Mmin4 < 60 And Mmin4 > 9 And D2A > 9 And (myhrs2A < 60 And myhrs2A > 9) Then
                strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
            End If
            ' Minutes of 60 or more are folded into the hours here. For example, 70 minutes become
            ' 10 minutes plus one hour, and Format pads the hours and minutes to two digits.
            If Mmin4 <= 9 And myhrs2A >= 60 Then
                myhrs3 = myhrs2A Mod 60
                Mmin3 = myhrs2A \ 60
                myhrs2A = myhrs3
                D2A += Mmin3
                strMtotalhrs0 = Format(D2A, "00") & ":" & Format(myhrs2A, "00") & ":" & "0" & Mmin4
            End If
            ' When both the seconds and the minutes overflow and the hours are above 9, the whole
            ' minutes in the seconds are moved into the reduced minutes. The minutes' own whole
            ' hours are added to D2A.
            If Mmin4 >= 60 And D2A > 9 And myhrs2A >= 60 Then
                myhrs3 = Mmin4 Mod 60
                Mmin3 = Mmin4 \ 60
                Mmin4 = myhrs3
                myhrs3 = 0
                myhrs3 = myhrs2A Mod 60
                intHr1 = myhrs2A \ 60
                myhrs2A = myhrs3
                D2A += intHr1
                myhrs2A += Mmin3
                If Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
                ElseIf Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                End If
            End If
            If Mmin4 < 60 And Mmin4 > 9 And D2A <= 9 And myhrs2A <= 9 Then
                strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & Mmin4
            End If
            ' This does the same double carry for single-digit minutes, then pads each part by the
            ' same below-10 rule.
            If Mmin4 >= 60 And D2A > 9 And myhrs2A <= 9 Then
                myhrs3 = Mmin4 Mod 60
                Mmin3 = Mmin4 \ 60
                Mmin4 = myhrs3
                myhrs3 = 0
                myhrs3 = myhrs2A Mod 60
                Mmin2 = myhrs2A \ 60
                myhrs2A = myhrs3
                D2A += Mmin2
                myhrs2A += Mmin3
                myhrs3 = 0
                Mmin3 = 0
                If D2A <= 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
                End If
            End If
            ' When only the seconds overflow and the hours and minutes are single digits, the
            ' extra minutes go into myhrs2A. Format "00" keeps the minutes at two digits even if
            ' they reach 10 or more.
            If Mmin4 >= 60 And D2A <= 9 And myhrs2A <= 9 Then
                myhrs3 = Mmin4 Mod 60
                Mmin3 = Mmin4 \ 60
                Mmin4 = myhrs3
                myhrs2A += Mmin3
                If Mmin4 <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & Format(myhrs2A, "00") & ":" & "0" & Mmin4
                ElseIf Mmin4 > 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & Format(myhrs2A, "00") & ":" & Mmin4
                End If


            End If

            ' This does the double carry when the hours are single digits but the minutes and
            ' seconds are both 60 or more.
            If Mmin4 >= 60 And D2A <= 9 And myhrs2A >= 60 Then
                myhrs3 = Mmin4 Mod 60
                Mmin3 = Mmin4 \ 60
                Mmin4 = myhrs3
                myhrs3 = 0
                myhrs3 = myhrs2A Mod 60
                Mmin2 = myhrs2A \ 60
                myhrs2A = myhrs3
                D2A += Mmin2
                myhrs2A += Mmin3
                myhrs3 = 0
                Mmin3 = 0
                If D2A <= 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
                End If
            End If
            ' Minutes of exactly 60 become 0 and add one hour. For example, 5:60:30 becomes
            ' "06:00:30", and since myhrs2A is then 0 the next block does not match again.
            If Mmin4 > 9 And Mmin4 < 60 And D2A <= 9 And myhrs2A = 60 Then
                myhrs3 = 0
                Mmin2 = myhrs2A \ 60
                myhrs2A = myhrs3
                D2A += Mmin2
                myhrs2A = 0
                myhrs3 = 0
                Mmin3 = 0

                If D2A <= 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
                End If
            End If
            ' This carries minutes of 60 or more into the hours when the seconds already fit. For
            ' example, 3 hours and 75 minutes become 4 hours and 15 minutes.
            If Mmin4 > 9 And Mmin4 < 60 And D2A <= 9 And myhrs2A >= 60 Then
                myhrs3 = 0
                myhrs3 = myhrs2A Mod 60
                Mmin2 = myhrs2A \ 60
                myhrs2A = myhrs3
                D2A += Mmin2
                myhrs2A = myhrs3
                myhrs3 = 0
                Mmin3 = 0
                If D2A <= 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
                End If
            End If
            ' The seconds are carried into the minutes first, and then any overflow of minutes is
            ' carried into the hours with \ and Mod 60. For example, 2:50:75 becomes 2:51:15.
            If Mmin4 >= 60 And D2A <= 9 And (myhrs2A > 9 And myhrs2A < 60) Then
                myhrs3 = Mmin4 Mod 60
                Mmin3 = Mmin4 \ 60
                Mmin4 = myhrs3
                myhrs3 = 0
                myhrs2A += Mmin3
                D2A += myhrs2A \ 60
                myhrs2A = myhrs2A Mod 60
                myhrs3 = 0
                Mmin3 = 0

                If D2A <= 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
                ElseIf D2A <= 9 And Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & Mmin4
                End If
            End If

            ' The whole minutes from the seconds are added to the current minutes. If that reaches
            ' 60 or more, the inner branches move the extra into D2A before formatting.
            If Mmin4 >= 60 And D2A > 9 And (myhrs2A < 60 And myhrs2A > 9) Then
                myhrs3 = Mmin4 Mod 60
                Mmin3 = Mmin4 \ 60
                Mmin4 = myhrs3
                Mmin3 += myhrs2A
                myhrs3 = 0
                myhrs2A = Mmin3
                Mmin3 = ""

                If Mmin4 > 9 And (myhrs2A > 9 And myhrs2A < 60) Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
                ElseIf Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":0" & myhrs2A & ":0" & Mmin4
                ElseIf Mmin4 <= 9 And myhrs2A >= 60 Then
                    Mmin3 = myhrs2A \ 60
                    D2A = Mmin3 + D2A
                    Mmin3 = 0
                    Mmin3 = myhrs2A Mod 60
                    myhrs2A = Mmin3
                    Mmin3 = 0
                    strMtotalhrs0 = D2A & ":0" & myhrs2A & ":0" & Mmin4
                ElseIf Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":0" & myhrs2A & ":" & Mmin4
                ElseIf Mmin4 >= 9 And myhrs2A >= 60 Then
                    Mmin3 = myhrs2A \ 60
                    D2A = Mmin3 + D2A
                    Mmin3 = 0
                    Mmin3 = myhrs2A Mod 60
                    myhrs2A = Mmin3
                    Mmin3 = 0
                    strMtotalhrs0 = D2A & ":0" & myhrs2A & ":" & Mmin4
                End If
            End If
            ' Hours above 9 and minutes from 10 to 59 need padding only on single-digit seconds.
            If Mmin4 <= 9 And D2A > 9 And (myhrs2A < 60 And myhrs2A > 9) Then

                strMtotalhrs0 = D2A & ":" & myhrs2A & ":0" & Mmin4
            End If

            ' The worked example from the addition ends here: 18 hours, 60 minutes and 30 seconds
            ' become "19:00:30", and the closing block gives the same text.
            If Mmin4 > 9 And Mmin4 < 60 And D2A > 9 And myhrs2A >= 60 Then
                myhrs3 = 0
                myhrs3 = myhrs2A Mod 60
                Mmin2 = myhrs2A \ 60
                myhrs2A = myhrs3
                D2A += Mmin2
                myhrs2A = myhrs3
                myhrs3 = 0
                Mmin3 = 0

                If D2A <= 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A <= 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = "0" & D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                    strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
                ElseIf D2A > 9 And Mmin4 <= 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & "0" & Mmin4
                ElseIf D2A > 9 And Mmin4 > 9 And myhrs2A > 9 Then
                    strMtotalhrs0 = D2A & ":" & myhrs2A & ":" & Mmin4
                End If
            End If

            ' These run last and overwrite any earlier result for their ranges.
            If D2A <= 9 And myhrs2A > 9 And Mmin4 > 9 Then
                strMtotalhrs0 = "0" & D2A & ":" & myhrs2A & ":" & Mmin4
            End If
            If D2A > 9 And Mmin4 > 9 And myhrs2A <= 9 Then
                strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & Mmin4
            End If
            If D2A > 9 And Mmin4 <= 9 And myhrs2A <= 9 Then
                strMtotalhrs0 = D2A & ":" & "0" & myhrs2A & ":" & "0" & Mmin4
            End If
            ' The logout check is set to 1, the logout text is stored as typed with its quotes
            ' doubled, and the carried total replaces the old one for the person.
            rs = getRS("UPDATE ClockSum SET Tina_LogoutChecks='" & 1 & "',Tina_LogoutDates='" & Replace(txtlogout.Text, "'", "''") & "',Tina_TotalHrsWorkeds='" & strMtotalhrs0 & "'" & " WHERE PersonID = " & strPersonID & "")

            ' Exit Sub here keeps the success path from reaching the branch for "no open entry".
            MsgBox("Record Updated Successfully. Enjoy your day!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "4CLOCK")
            Exit Sub
        ElseIf rs1.RecordCount < 1 Then
            ' This shows when the person has no Clock1 row whose logout check is 0, so nothing is
            ' written anywhere.
            MsgBox("You can only maintain an employee that forgot to logout and is still logged in", MsgBoxStyle.OkOnly, "4CLOCK")
            Exit Sub
        End If
    End Sub

    Private Sub cmdout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdout.Click

        ' This runs the same steps as cmdin, but with 3 in MfordtPicker.
        MfordtPicker = 3
        frmdatepicker.ShowDialog(frmLogin1)
    End Sub


    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        ' The OK handler is called directly with cmdok as the sender and a new EventArgs, so both
        ' buttons go through one path.
        cmdok_Click(cmdok, New System.EventArgs())
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' This forwards to the Back handler in the same way, so closing and disposing happen in
        ' only one place.
        cmdback_Click(cmdback, New System.EventArgs())
    End Sub

    Private Sub frmmaintaindb_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Rs As ADODB.Recordset
        Rs = New ADODB.Recordset
        ' Both boxes start with the same text, so pressing OK without changing either one is
        ' refused by the equal-text check.
        txtlogin.Text = Now
        txtlogout.Text = Now
        ' This uses the same lIDc lookup as OK, so the label names the person whose records OK
        ' will change.
        Rs = getRS("SELECT * FROM Person" & " WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "'")
        Myname = Rs.Fields("Person_FirstName").Value
        ' The label is built before the ProperCase conversion, so it shows the name as stored, and
        ' only Myname keeps the converted form.
        lblname.Text = "You are maintaining " & Myname & "'s record"
        Myname = StrConv(Myname, VbStrConv.ProperCase)
    End Sub

End Class
