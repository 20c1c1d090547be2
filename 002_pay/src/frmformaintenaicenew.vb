''' <summary>
''' A form that signs out one clocked-in employee at a time. On load, CheckEmp finds the first Clock
''' row flagged as logged in and stores that person's ID and first name in the shared lIDc and
''' Myname1. It also puts the current time in txtlogout. The logout buttons run Logeveryoneout. That
''' method reads lIDc and the txtlogout text, marks the Clock row logged out and gets the worked
''' seconds from an SQL DateDiff. It formats those seconds as hh:mm:ss text, closes the person's
''' open Clock1 rows for the current year and adds the shift to the running total in ClockSum. It
''' then calls CheckEmp again to load the next flagged employee, while a shared default instance is
''' kept through DefInstance.
''' </summary>
Friend Class frmformaintenaicenew
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The shared default instance that DefInstance returns. It is filled by the constructor, by
    ''' the DefInstance getter or by its setter.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmformaintenaicenew
    ''' <summary>
    ''' This flag is True only while the DefInstance getter is building a new form, so the
    ''' constructor knows to register itself as the default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The constructor registers this form as the default instance in two cases. The first is while
    ''' DefInstance is building it. The second is when this form's type declares the assembly's
    ''' entry point and no default exists yet.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Once a default exists, later instances leave the shared field untouched. They remain
        ' independent forms.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Assembly.EntryPoint is Nothing when the assembly has no entry point. Reading
                ' DeclaringType would then throw, and the empty Catch swallows that, so no default
                ' is set here.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The getter creates the form lazily. It also creates a new one when the stored form has been
    ''' disposed, so a form closed by cmdCancel is replaced by a fresh one on the next access.
    ''' </summary>
    Public Shared Property DefInstance() As frmformaintenaicenew
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised around the New call so the constructor stores Me as the
                ' default. It is lowered straight after, so later plain New calls do not take
                ' over.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmformaintenaicenew()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmformaintenaicenew)
            ' The setter replaces the reference without disposing the previous form.
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
        ' Disposing the form makes IsDisposed true, which is what lets DefInstance build a
        ' replacement later.
        Me.Dispose()
    End Sub
    Private Sub cmddatetime_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddatetime.Click
        ' MfordtPicker is set before the modal date picker opens. ShowDialog blocks until the
        ' picker closes, and focusMdi runs on both sides of that wait.
        MfordtPicker = 1
        focusMdi()
        frmdatepicker.ShowDialog()
        focusMdi()
    End Sub
    Private Sub cmdlogout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdlogout.Click
        ' Logout always acts on whichever employee the last CheckEmp call stored in lIDc.
        Me.Logeveryoneout()
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Command1 reuses the cancel handler, so both buttons dispose the form.
        cmdCancel_Click(cmdcancel, New System.EventArgs())
    End Sub
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        ' Command5 reuses the logout handler, so both buttons run Logeveryoneout.
        cmdlogout_Click(cmdlogout, New System.EventArgs())
    End Sub
    Private Sub frmformaintenaicenew_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any error in CheckEmp ends its scan here, for example no Clock rows or no matching
        ' Person row. The form still opens, possibly with the name label and logout box left
        ' unset.
        On Error Resume Next
        Me.CheckEmp()
    End Sub
    ''' <summary>
    ''' This picks the first Clock row with Tina_LoginCheck set, and only that one, as the
    ''' employee to sign out. It sets lIDc and Myname1, which Logeveryoneout reads. It has no error
    ''' handler of its own; both callers use Resume Next, so an error ends the scan and the caller
    ''' continues after the call.
    ''' </summary>
    Function CheckEmp()
        ' These New recordsets are replaced by the objects getRS1 and getRS return, so the initial
        ' instances are not used.
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        rs = getRS1("SELECT * FROM Clock")
        ' The loop scans Clock rows in the order the query returns them and stops at the first
        ' flagged row.
        Do While rs.EOF <> True
            ' A row qualifies only when its Tina_LoginCheck is True and the recordset reports a
            ' positive RecordCount.
            If rs.Fields("Tina_LoginCheck").Value = True AndAlso rs.RecordCount > 0 Then
                ' rs2 re-reads Clock by the same PersonID. Its first row's PersonID is then used
                ' for the Person lookup through getRS.
                rs2 = getRS1("SELECT * FROM Clock WHERE PersonID=" & rs.Fields("PersonID").Value & "")
                rs1 = getRS("SELECT * FROM Person WHERE PersonID=" & rs2.Fields("PersonID").Value & "", False)
                ' lIDc is the key that every query in Logeveryoneout filters on.
                lIDc = rs.Fields("PersonID").Value
                Myname1 = rs1.Fields("Person_FirstName").Value
                lblname.Text = "Logging " & Myname1 & " Out"
                ' txtlogout holds the text of Now. Whatever the box holds when logout runs is
                ' written as the logout date to Clock and ClockSum.
                txtlogout.Text = Now
                ' Leaving here means only one employee is loaded per call. The next flagged row is
                ' found only after this one is logged out and CheckEmp runs again.
                Exit Do
            End If
            rs.MoveNext()
        Loop
    End Function
    ''' <summary>
    ''' This method logs out the employee in lIDc. Because of On Error Resume Next, any failing step
    ''' is skipped and later steps still run with whatever values stand. Such a step could be a
    ''' missing ClockSum row or text that will not convert to a number.
    ''' </summary>
    Function Logeveryoneout()
        On Error Resume Next
        ' In a VB.NET Dim list, one As clause types every name before it, so all of these are
        ' String.
        Dim Nowdate, tempDate, total_time, totalhrvalue, TotalHrsvalue2 As String
        Dim nostring, instring, whereinstr, repstr, InstrChar2 As String
        Dim actionstr, namestring As String
        Dim InstrChar1, Totallen, Totallen1, boxnum As Short
        Dim jtotalhr As Double
        Dim jtotalmin, jtotalsec As Integer
        Dim mysecs, MyDays, Myminutes As Double
        ' MyDayMins is a String that holds the seconds part. Comparisons and + with numbers
        ' convert it to a number, while & joins its digits into the time text.
        Dim MyDay As Date, MyDayMins As String
        Dim NewMinsMins, Newhrs, Newhrs1, Newhrs2 As Integer

        ' Nowdate starts as the current time, but it is overwritten with the shift's time text
        ' before it is ever written to the database.
        Nowdate = Now
        Dim rs As New ADODB.Recordset
        Dim rs1 As Object
        Dim rs2 As New ADODB.Recordset
        boxnum = 1

        'Finding out if employee logged is logged in
        rs2 = getRS1("SELECT * FROM Clock1 WHERE PersonID=" & lIDc & " and Tina_LoginCheck1=true and Tina_LogoutCheck1=FALSE")
        rs = getRS1("SELECT * FROM Clock  WHERE PersonID=" & lIDc & "")
        ' A positive count has nothing to do in this branch. It only lets execution continue past
        ' the If.
        If rs2.RecordCount > 0 Then

        ElseIf rs2.RecordCount < 1 Then
            MsgBox("There are No employees that are still logged in", MsgBoxStyle.Information)
            Exit Function
        End If

        ' Only the first Clock row for this person is tested. If its Tina_LoginCheck is not True,
        ' the method ends silently with no message.
        If rs.Fields("Tina_LoginCheck").Value = True Then

            If rs.RecordCount > 0 Then
                ' rs1 is declared As Object, so rs1("field") is late-bound to the recordset's
                ' default Fields lookup.
                rs1 = getRS1("SELECT * FROM Clock WHERE PersonID=" & rs.Fields("PersonID").Value & "")

                'checking if employee is not logged out
                If rs1("Tina_LogoutCheck") = True Then

                Else
                    'checking if employee has logged in before logging them out
                    If rs1("Tina_LoginCheck") = True Then
                        'updating login check to FALSE and logout check to TRUE after logging out
                        rs1 = getRS1("UPDATE Clock SET Tina_LoginCheck = '" & False & "',Tina_LogoutCheck='" & True & "',Tina_LogoutDate='" & txtlogout.Text & "' WHERE PersonID = " & rs.Fields("PersonID").Value & " ")
                        ' DateDiff('s', ...) in the query returns whole seconds between the stored
                        ' login and logout dates. For example, login 08:00:00 and logout 16:30:15
                        ' give 30615. The result is aliased Tina_HrsWorked, so the reads below see
                        ' these seconds, not the column's stored text.
                        rs1 = getRS1("SELECT TinaID,PersonID,Tina_LoginDate,Tina_LogoutDate,DateDiff('s',[Tina_LoginDate],[Tina_LogoutDate]) AS Tina_HrsWorked FROM Clock WHERE PersonID=" & rs.Fields("PersonID").Value & "")
                        totalhrvalue = rs1("Tina_HrsWorked")

                        'checking if logout time is smaller than login time, then change the sign of seconds
                        If rs1("Tina_HrsWorked") < 0 Then
                            ' The sign is flipped so a logout stored earlier than the login gives
                            ' the same positive duration as the reverse order.
                            rs1("Tina_HrsWorked") = rs1("Tina_HrsWorked") * (-1)
                        End If
                        'if seconds are greater than 3600 then convert them to hours,mins and secs
                        If rs1("Tina_HrsWorked") >= 3600 Then
                            mysecs = rs1("Tina_HrsWorked")
                            MyDays = rs1("Tina_HrsWorked")
                            ' MyDays holds whole hours here. For 30615 seconds: 30615 \ 3600 = 8
                            ' hours, leaving 1815 seconds. 1815 \ 60 = 30 minutes, and 1815 Mod 60
                            ' = 15 seconds, which gives "08:30:15".
                            MyDays = MyDays \ 3600
                            mysecs = mysecs Mod 3600
                            Myminutes = (mysecs) \ 60
                            MyDayMins = mysecs Mod 60
                            'making sure that when time result is an integer less than 10, a zero is added
                            If MyDayMins <= 9 And Myminutes <= 9 And MyDays <= 9 Then

                                total_time = "0" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""

                                tempDate = Mid(total_time, 4, 2)
                                MyDay = Mid(total_time, 7, 2)
                            ElseIf MyDayMins > 9 And Myminutes <= 9 And MyDays <= 9 Then

                                total_time = "0" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDayMins <= 9 And Myminutes > 9 And MyDays <= 9 Then

                                total_time = "0" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDayMins > 9 And Myminutes > 9 And MyDays <= 9 Then

                                total_time = "0" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDayMins <= 9 And Myminutes <= 9 And MyDays > 9 Then

                                total_time = MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDayMins > 9 And Myminutes <= 9 And MyDays > 9 Then

                                total_time = MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDayMins <= 9 And Myminutes > 9 And MyDays > 9 Then

                                total_time = MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDayMins > 9 And Myminutes > 9 And MyDays > 9 Then

                                total_time = MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            End If
                            'checking if seconds are between 3600 and 60
                        ElseIf rs1("Tina_HrsWorked") < 3600 And rs1("Tina_HrsWorked") >= 60 Then
                            ' In this range MyDays is not assigned and keeps its initial 0, so
                            ' ClockSum later gains no hours from this shift. For example, 1815
                            ' seconds gives 30 minutes and 15 seconds, which is "00:30:15".
                            MyDayMins = rs1("Tina_HrsWorked")
                            Myminutes = rs1("Tina_HrsWorked")
                            Myminutes = Myminutes \ 60
                            MyDayMins = MyDayMins Mod 60
                            'making sure that when time result is an integer less than 10, a zero is added
                            If MyDayMins <= 9 And Myminutes <= 9 Then
                                total_time = "00:0" & Myminutes & ":0" & MyDayMins & ""
                                tempDate = Mid(total_time, 4, 2)
                            ElseIf MyDayMins > 9 And Myminutes > 9 Then
                                total_time = "00:" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDayMins > 9 And Myminutes <= 9 Then
                                total_time = "00:0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDayMins <= 9 And Myminutes > 9 Then
                                total_time = "00:" & Myminutes & ":0" & MyDayMins & ""
                            End If
                        ElseIf rs1("Tina_HrsWorked") > 0 And rs1("Tina_HrsWorked") < 60 Then
                            ' Under a minute, only the seconds are set; Myminutes and MyDays stay
                            ' 0. For example, 42 seconds gives "00:00:42".
                            MyDayMins = rs1("Tina_HrsWorked")
                            If MyDayMins <= 9 Then
                                total_time = "00:00:0" & MyDayMins
                            ElseIf MyDayMins > 9 Then
                                total_time = "00:00:" & MyDayMins
                            End If
                        End If

                        ' Nowdate is given the same text, so Clock's Tina_HrsWorked and
                        ' Tina_TotalHrsWorked both hold this shift's time rather than a running
                        ' total.
                        Nowdate = total_time
                        rs1 = getRS1("UPDATE Clock SET Tina_HrsWorked='" & total_time & "',Tina_TotalHrsWorked='" & Nowdate & "',Tina_LoginCheck ='" & False & "',Tina_LogoutCheck='" & True & "' WHERE PersonID=" & rs.Fields("PersonID").Value & "")

                        'Saving total time worked by employee in clock1 table
                        rs1 = getRS1("SELECT * FROM Clock WHERE PersonID=" & rs.Fields("PersonID").Value & "")

                        actionstr = rs1("Tina_LogoutDate")
                        namestring = rs1("Tina_HrsWorked")

                        nostring = "'"
                        InstrChar1 = 1
                        instring = "''"
                        ' OtherREs is not declared in this method, so the value assigned here
                        ' remains after the call.
                        OtherREs = "Going Home"
                        whereinstr = OtherREs
                        ' Totallen is the position of the first apostrophe, or 0 when there is
                        ' none.
                        Totallen = InStr(InstrChar1, whereinstr, nostring, CompareMethod.Binary)
                        If Totallen > 0 Then
                            ' Replace starts at character 1 and doubles up to Totallen
                            ' apostrophes, so the text can sit inside a quoted SQL literal. For
                            ' example, "O'Brien" has its first quote at 2 and becomes "O''Brien".
                            ' "Going Home" has no apostrophe and passes through unchanged.
                            repstr = Replace(whereinstr, nostring, instring, 1, Totallen, CompareMethod.Text)

                        Else

                            repstr = whereinstr

                        End If

                        ' This closes every open Clock1 row for the person whose Tina_year
                        ' equals Year(Now) at the moment of logout, not the year typed in
                        ' txtlogout. The reason written is always the fixed text set above.
                        rs1 = getRS1("UPDATE Clock1 SET Tina_LogoutCheck1='" & True & "',Tina_LogoutDate1='" & actionstr & "',Tina_HrsWorked1='" & namestring & "',Tina_Reason1='" & repstr & "' WHERE ((Tina_LogoutCheck1=false) and (PersonID = " & rs.Fields("PersonID").Value & " and Tina_year = " & Year(Now) & "))")
                        'saving total time worked by employee in clocksum table
                        rs1 = getRS1("SELECT * FROM ClockSum WHERE PersonID = " & rs.Fields("PersonID").Value & "")
                        InstrChar2 = ":"
                        ' The hours are the text before the first colon, so "12:40:50" gives 12.
                        ' Text without a colon makes Mid get a length of -1. The resulting error
                        ' is skipped, and jtotalhr keeps its initial 0.
                        jtotalhr = CDbl(Trim(Mid(rs1("Tina_TotalHrsWorkeds"), 1, InStr(1, rs1("Tina_TotalHrsWorkeds"), InstrChar2, CompareMethod.Text) - 1)))
                        Totallen1 = Len(rs1("Tina_TotalHrsWorkeds"))
                        ' Text of 9 or more characters is read as three-digit hours, so
                        ' "100:05:07" gives minutes at position 5 and seconds at position 8.
                        ' Shorter text is read as two-digit hours, with minutes at 4 and seconds
                        ' at 7.
                        If Totallen1 >= 9 Then
                            jtotalmin = Mid(rs1("Tina_TotalHrsWorkeds"), 5, 2)
                            jtotalsec = Mid(rs1("Tina_TotalHrsWorkeds"), 8, 2)
                        ElseIf Totallen1 < 9 Then
                            jtotalmin = Mid(rs1("Tina_TotalHrsWorkeds"), 4, 2)
                            jtotalsec = Mid(rs1("Tina_TotalHrsWorkeds"), 7, 2)
                        End If

                        ' Each part is added separately, with no carry yet. For example, a
                        ' 00:30:15 shift plus a stored 01:10:20 gives 1 h, 40 min and 35 s, and
                        ' the first block below writes "01:40:35".
                        MyDays = MyDays + jtotalhr
                        Myminutes = Myminutes + jtotalmin
                        MyDayMins = MyDayMins + jtotalsec
                        ' These If blocks are independent, not an ElseIf chain. A block that
                        ' carries seconds or minutes changes the values that every later block
                        ' tests, so the last block that matches decides TotalHrsvalue2. Example: a
                        ' shift of 08:30:15 plus a stored 12:40:50 gives 20 h, 70 min and 65 s.
                        ' The block for seconds and minutes both at 60 or more turns that into
                        ' 21:11:05, and the later two-digit block writes the same text again.
                        If MyDayMins < 60 And MyDayMins > 9 And MyDays <= 9 And Myminutes < 60 And Myminutes > 9 Then

                            ' This block covers a one-digit hour with minutes and seconds both
                            ' two-digit and under 60, so no carry is needed.
                            TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                        End If
                        ' This block covers a one-digit hour, two-digit minutes and one-digit
                        ' seconds, padding the seconds only.
                        If MyDayMins <= 9 And MyDays <= 9 And Myminutes < 60 And Myminutes > 9 Then

                            TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                        End If
                        ' All three parts are 9 or less, so every part gets a leading zero.
                        If MyDayMins <= 9 And MyDays <= 9 And Myminutes <= 9 Then

                            TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                        End If
                        ' This block covers two-digit parts throughout with nothing to carry, so
                        ' the text is written as it stands.
                        If MyDayMins < 60 And MyDayMins > 9 And MyDays > 9 And Myminutes < 60 And Myminutes > 9 Then

                            TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                        End If
                        'if total secs are <= 9 and total mins are >= 60 then mod totalmins by 60 and take the result
                        If MyDayMins <= 9 And Myminutes >= 60 Then
                            NewMinsMins = Myminutes Mod 60
                            Newhrs = Myminutes \ 60
                            Myminutes = NewMinsMins
                            MyDays = MyDays + Newhrs

                            TotalHrsvalue2 = "" & Format(MyDays, "00") & ":" & Format(Myminutes, "00") & ":0" & MyDayMins & ""
                        End If
                        'if total secs >= 60 and total hrs >9 and total newtotalmins >=60
                        If MyDayMins >= 60 And MyDays > 9 And Myminutes >= 60 Then
                            NewMinsMins = MyDayMins Mod 60
                            Newhrs = MyDayMins \ 60
                            MyDayMins = NewMinsMins
                            NewMinsMins = 0
                            NewMinsMins = Myminutes Mod 60
                            Newhrs1 = Myminutes \ 60
                            Myminutes = NewMinsMins
                            MyDays = MyDays + Newhrs1
                            Myminutes = Myminutes + Newhrs
                            If MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDayMins > 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            End If
                        End If
                        ' This block covers a one-digit hour, one-digit minutes and two-digit
                        ' seconds under 60, padding hours and minutes.
                        If MyDayMins < 60 And MyDayMins > 9 And MyDays <= 9 And Myminutes <= 9 Then

                            TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                        End If
                        ' The seconds carry into minutes and the minutes into hours. For example,
                        ' 12 h 5 min 70 s becomes 12 h 6 min 10 s, which is "12:06:10".
                        If MyDayMins >= 60 And MyDays > 9 And Myminutes <= 9 Then
                            NewMinsMins = MyDayMins Mod 60
                            Newhrs = MyDayMins \ 60
                            MyDayMins = NewMinsMins
                            NewMinsMins = 0
                            NewMinsMins = Myminutes Mod 60
                            Newhrs2 = Myminutes \ 60
                            Myminutes = NewMinsMins
                            MyDays = MyDays + Newhrs2
                            Myminutes = Myminutes + Newhrs
                            NewMinsMins = 0
                            Newhrs = 0

                            If MyDays <= 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            End If
                        End If
                        ' Only the seconds carry here, and Format pads the minutes. For example, 3
                        ' h 4 min 75 s becomes "03:05:15".
                        If MyDayMins >= 60 And MyDays <= 9 And Myminutes <= 9 Then
                            NewMinsMins = MyDayMins Mod 60
                            Newhrs = MyDayMins \ 60
                            MyDayMins = NewMinsMins
                            Myminutes = Myminutes + Newhrs

                            If MyDayMins <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Format(Myminutes, "00") & ":0" & MyDayMins & ""
                            ElseIf MyDayMins > 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Format(Myminutes, "00") & ":" & MyDayMins & ""

                            End If

                        End If
                        ' Both seconds and minutes overflow with a one-digit hour. The same
                        ' two-step carry as the two-digit-hour block above is applied.
                        If MyDayMins >= 60 And MyDays <= 9 And Myminutes >= 60 Then
                            NewMinsMins = MyDayMins Mod 60
                            Newhrs = MyDayMins \ 60
                            MyDayMins = NewMinsMins
                            NewMinsMins = 0
                            NewMinsMins = Myminutes Mod 60
                            Newhrs2 = Myminutes \ 60
                            Myminutes = NewMinsMins
                            MyDays = MyDays + Newhrs2
                            Myminutes = Myminutes + Newhrs

                            NewMinsMins = 0
                            Newhrs = 0
                            If MyDays <= 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            End If
                        End If
                        ' Exactly 60 minutes becomes one more hour and zero minutes. For example,
                        ' 4 h 60 min 30 s gives "05:00:30". The minutes are then 0, so the next
                        ' block's test of 60 or more no longer matches.
                        If MyDayMins > 9 And MyDayMins < 60 And MyDays <= 9 And Myminutes = 60 Then
                            NewMinsMins = 0
                            Newhrs2 = Myminutes \ 60
                            Myminutes = NewMinsMins
                            MyDays = MyDays + Newhrs2
                            Myminutes = 0
                            NewMinsMins = 0
                            Newhrs = 0
                            If MyDays <= 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            End If
                        End If
                        ' Surplus minutes roll into hours while the two-digit seconds stay as they
                        ' are. For example, 4 h 75 min 30 s gives "05:15:30".
                        If MyDayMins > 9 And MyDayMins < 60 And MyDays <= 9 And Myminutes >= 60 Then
                            NewMinsMins = 0
                            NewMinsMins = Myminutes Mod 60
                            Newhrs2 = Myminutes \ 60
                            Myminutes = NewMinsMins
                            MyDays = MyDays + Newhrs2
                            Myminutes = NewMinsMins
                            NewMinsMins = 0
                            Newhrs = 0
                            If MyDays <= 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            End If
                        End If
                        'totalsecs >=60 and total hrs <=9 and total mins > 9
                        If MyDayMins >= 60 And MyDays <= 9 And Myminutes > 9 And Myminutes < 60 Then

                            NewMinsMins = MyDayMins Mod 60
                            Newhrs = MyDayMins \ 60
                            MyDayMins = NewMinsMins
                            NewMinsMins = 0
                            Myminutes = Myminutes + Newhrs
                            MyDays = MyDays + Myminutes \ 60
                            Myminutes = Myminutes Mod 60
                            NewMinsMins = 0
                            Newhrs = 0
                            If MyDays <= 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins > 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            End If
                        End If
                        ' The seconds' carry is added to the two-digit minutes. For example, 12 h
                        ' 30 min 70 s gives "12:31:10". The inner branches handle the case where
                        ' that addition reaches 60 minutes.
                        If MyDayMins >= 60 And MyDays > 9 And Myminutes < 60 And Myminutes > 9 Then
                            NewMinsMins = MyDayMins Mod 60
                            Newhrs = MyDayMins \ 60
                            MyDayMins = NewMinsMins
                            Newhrs = Newhrs + Myminutes
                            NewMinsMins = 0
                            Myminutes = Newhrs
                            Newhrs = ""
                            If MyDayMins > 9 And (Myminutes > 9 And Myminutes < 60) Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDayMins <= 9 And Myminutes >= 60 Then
                                Newhrs = Myminutes \ 60
                                MyDays = Newhrs + MyDays
                                Newhrs = 0
                                Newhrs = Myminutes Mod 60
                                Myminutes = Newhrs
                                Newhrs = 0

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDayMins >= 9 And Myminutes >= 60 Then
                                Newhrs = Myminutes \ 60
                                MyDays = Newhrs + MyDays
                                Newhrs = 0
                                Newhrs = Myminutes Mod 60
                                Myminutes = Newhrs
                                Newhrs = 0

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            End If
                        End If
                        ' This block covers a two-digit hour and two-digit minutes under 60 with
                        ' one-digit seconds, padding the seconds only.
                        If MyDayMins <= 9 And MyDays > 9 And Myminutes < 60 And Myminutes > 9 Then

                            TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                        End If
                        ' The minutes carry into hours while the seconds are kept. For example, 15
                        ' h 70 min 20 s gives "16:10:20".
                        If MyDayMins > 9 And MyDayMins < 60 And MyDays > 9 And Myminutes >= 60 Then
                            NewMinsMins = 0
                            NewMinsMins = Myminutes Mod 60
                            Newhrs2 = Myminutes \ 60
                            Myminutes = NewMinsMins
                            MyDays = MyDays + Newhrs2
                            Myminutes = NewMinsMins
                            NewMinsMins = 0
                            Newhrs = 0
                            If MyDays <= 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays <= 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "0" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes <= 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins <= 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":0" & MyDayMins & ""
                            ElseIf MyDays > 9 And MyDayMins > 9 And Myminutes > 9 Then

                                TotalHrsvalue2 = "" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                            End If
                        End If
                        ' These last three blocks only format the current values. Because they run
                        ' after every carry block, they rewrite the text whenever the carried
                        ' values fall in their ranges.
                        If MyDays <= 9 And MyDayMins > 9 And Myminutes > 9 Then

                            TotalHrsvalue2 = "0" & MyDays & ":" & Myminutes & ":" & MyDayMins & ""
                        End If
                        If MyDays > 9 And MyDayMins > 9 And Myminutes <= 9 Then

                            TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":" & MyDayMins & ""
                        End If
                        If MyDays > 9 And MyDayMins <= 9 And Myminutes <= 9 Then

                            TotalHrsvalue2 = "" & MyDays & ":0" & Myminutes & ":0" & MyDayMins & ""
                        End If

                        ' The new total is written back as text, together with the txtlogout value
                        ' as ClockSum's logout date. This text is what the next logout parses at
                        ' the top of this section.
                        rs1 = getRS1("UPDATE ClockSum SET Tina_LogoutChecks='" & True & "',Tina_LogoutDates='" & txtlogout.Text & "',Tina_TotalHrsWorkeds='" & TotalHrsvalue2 & "' WHERE PersonID = " & rs.Fields("PersonID").Value & "")

                        MsgBox(Myname1 & " logged out successfully!", MsgBoxStyle.Information)
                        ' This person's Clock row now has Tina_LoginCheck False, so CheckEmp moves
                        ' on to the next flagged row. If none is left, the name label and logout
                        ' box keep their previous text.
                        Call CheckEmp()
                    End If
                End If
                boxnum = boxnum + 1
            ElseIf rs.RecordCount < 1 Then
                boxnum = boxnum + 1
            End If
        End If
    End Function
End Class
