' Logs one clocked-in person out and updates their time records. On load, CheckEmp finds the first
' Clock row whose login flag is set. It stores that person's id in lIDc and first name in Myname1,
' and shows the name with the current time in txtlogout. The logout button, or Command5, runs
' Logeveryoneout, which uses lIDc and that time text to close the person's Clock row and turn the
' login-to-logout gap into HH:MM:SS text. It then closes their open Clock1 rows and adds the
' session to the running total in ClockSum, passing each SQL text to getRS. After a successful
' logout CheckEmp runs again, so the form moves on to the next person still logged in.
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Friend Class frmformaintenaicenew
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		' Closing here writes nothing to the database; the person shown stays logged in.
		Me.Close()
	End Sub
	
	Private Sub cmddatetime_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddatetime.Click
		' ShowDialog blocks until the picker closes; its owner is frmLogin1, not this form.
		MfordtPicker = 1
		frmdatepicker.ShowDialog(frmLogin1)
	End Sub
	
	Private Sub cmdlogout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdlogout.Click
		' Acts on whichever person CheckEmp last stored in lIDc.
		Logeveryoneout()
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' A second button that does the same thing as cancel.
		cmdcancel_Click(cmdcancel, New System.EventArgs())
	End Sub
	
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		' A second button that does the same thing as logout.
		cmdlogout_Click(cmdlogout, New System.EventArgs())
	End Sub
	
	Private Sub frmformaintenaicenew_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' An error anywhere inside CheckEmp ends that call here and the form still opens; the
		' label and text box may then keep their designer text.
		On Error Resume Next
		CheckEmp()
	End Sub
	
	''' <summary>
	''' Walks the Clock rows until it finds one whose login flag is true, then loads that person's
	''' details into the shared fields and the controls. The declared return value is never set.
	''' </summary>
	Function CheckEmp() As Object
		Dim adoREs As ADODB.Recordset
		Dim adoREs2 As ADODB.Recordset
		Dim adoREs3 As ADODB.Recordset
		adoREs3 = New ADODB.Recordset
		adoREs2 = New ADODB.Recordset
		adoREs = New ADODB.Recordset
		Dim sSQL As Object
		
		' The walk stops at the first match, so the order in which the database returns rows
		' decides who is offered first.
		sSQL = "SELECT * FROM Clock"
		
		adoREs3 = getRS(sSQL)
		
		While Not adoREs3.EOF
			
			If adoREs3.Fields("Tina_LoginCheck").Value = True AndAlso adoREs3.RecordCount > 0 Then
				' Re-reads the matched row by PersonID and then looks up the Person row. A missing
				' Person row raises an error when the first name is read, and that error ends
				' CheckEmp.
				sSQL = "SELECT * FROM Clock WHERE PersonID=" & adoREs3.Fields("PersonID").Value & ""
				adoREs = getRS(sSQL)
				
				sSQL = "SELECT * FROM Person WHERE PersonID=" & adoREs.Fields("PersonID").Value & ""
				adoREs2 = getRS(sSQL)
				
				' lIDc chooses the rows Logeveryoneout works on, and Myname1 goes into its success
				' message, so this call must come first.
				lIDc = adoREs3.Fields("PersonID").Value
				Myname1 = adoREs2.Fields("Person_FirstName").Value
				lblname.Text = "Logging " & Myname1 & " Out"
				' This timestamp is captured when the person is chosen, not when logout is
				' clicked, and it is later written as the logout date.
				txtlogout.Text = Now
				' Only the first logged-in person is picked; a later call finds the next one once
				' this one's flag has been cleared.
				Exit Function
			End If
			' If no row matches, the loop ends and the controls keep whatever they showed before.
			adoREs3.MoveNext()
		End While
	End Function
	
	''' <summary>
	''' Closes the session of person lIDc. It updates Clock, works out hours worked, closes the
	''' Clock1 rows and adds the session to the ClockSum total, then calls CheckEmp to move to the
	''' next person.
	''' </summary>
	Function Logeveryoneout() As Object
		' A failing statement is skipped and the rest of the method runs on with whatever values
		' the variables already hold.
		On Error Resume Next
		Dim i As Integer
		Dim adoREs As ADODB.Recordset
		Dim adoREs2 As ADODB.Recordset
		Dim myx, myY As Short
		Dim clockoutdate, logoutTotalHrs As String
		Dim clockoutDateLong As String
		Dim timeClockout As System.DateTime
		Dim Mycolon As String
		Dim minutes2, hours2 As Double
		Dim mynewmin As String
		Dim logoutSum As Double
		Dim loginTotalHrs As Double
		Dim Secs As Integer
		Dim Mins As Integer
		Dim Hrs As Integer
		Dim logoutTotalHrsWorked As String
		Dim hourLogout, minutesLogout, secondsLogout As Integer
		Dim LogOT As String
		Dim sSQL As Object
		
		clockoutdate = Now
		
		adoREs = New ADODB.Recordset
		adoREs2 = New ADODB.Recordset
		
		myx = 1
		
		' The Clock1 query looks for sessions still open, with the login flag 1 and the logout
		' flag 0. Clock holds the person's current row.
		sSQL = "SELECT * FROM Clock1 WHERE PersonID=" & lIDc & " and Tina_LoginCheck1=1 and Tina_LogoutCheck1=0"
		adoREs2 = getRS(sSQL)
		sSQL = "SELECT * FROM Clock  WHERE PersonID=" & lIDc & ""
		adoREs = getRS(sSQL)
		
		' Only the no-open-session case acts: it shows a message and leaves before any update.
		If adoREs2.RecordCount > 0 Then
		ElseIf adoREs2.RecordCount < 1 Then 
			MsgBox("There are No employees that are still logged in", MsgBoxStyle.Information, "4CLOCK")
			Exit Function
		End If
		' If the Clock row's login flag is not true, the method ends without a message.
		If adoREs.Fields("Tina_LoginCheck").Value = True Then
			If adoREs.RecordCount > 0 Then
				sSQL = "SELECT * FROM Clock WHERE PersonID=" & adoREs.Fields("PersonID").Value & ""
				adoREs2 = getRS(sSQL)
				' The empty branch leaves a row that is already logged out untouched, so a
				' repeated click changes nothing.
				If adoREs2.Fields("Tina_LogoutCheck").Value = True Then
				ElseIf adoREs2.Fields("Tina_LoginCheck").Value = True Then 
					' The logout date has to be written before the DateDiff query below, which
					' measures against it.
					sSQL = "UPDATE Clock SET Tina_LoginCheck = '" & 0 & "',Tina_LogoutCheck='" & 1 & "',Tina_LogoutDate='" & txtlogout.Text & "' WHERE PersonID = " & adoREs.Fields("PersonID").Value & " "
					adoREs2 = getRS(sSQL)
					
					' DateDiff with s returns the whole seconds between login and logout as
					' Tina_HrsWorked.
					sSQL = "SELECT TinaID,PersonID,Tina_LoginDate,Tina_LogoutDate,DateDiff(s,[Tina_LoginDate],[Tina_LogoutDate]) AS Tina_HrsWorked FROM Clock WHERE PersonID=" & adoREs.Fields("PersonID").Value & ""
					adoREs2 = getRS(sSQL)
					'Hours Worked
					mynewmin = adoREs2.Fields("Tina_HrsWorked").Value
					
					' A logout date earlier than the login date gives a negative count; the sign
					' is flipped before the range tests.
					If adoREs2.Fields("Tina_HrsWorked").Value < 0 Then
						adoREs2.Fields("Tina_HrsWorked").Value = adoREs2.Fields("Tina_HrsWorked").Value * -1
					End If
					' For one hour or more the seconds are split into hours, minutes and seconds.
					' For example, 6645 s gives 6645\3600 = 1 h, remainder 3045, then 3045\60 = 50
					' min and 45 s left.
					If adoREs2.Fields("Tina_HrsWorked").Value >= 3600 Then
						
						loginTotalHrs = adoREs2.Fields("Tina_HrsWorked").Value
						hours2 = adoREs2.Fields("Tina_HrsWorked").Value
						hours2 = hours2 \ 3600
						loginTotalHrs = loginTotalHrs Mod 3600
						minutes2 = loginTotalHrs \ 60
						clockoutDateLong = loginTotalHrs Mod 60
						' Each part of 9 or less gets a leading "0". In the example, 1 h, 50 min,
						' 45 s takes the hours-up-to-9, both-over-9 branch and gives "01:50:45".
						' Hours above 9 are printed as they are.
						If (CDbl(clockoutDateLong) <= 9 And minutes2 <= 9 And hours2 <= 9) Then
							logoutTotalHrs = "0" & hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
							Mycolon = Mid(logoutTotalHrs, 4, 2)
							timeClockout = Mid(logoutTotalHrs, 7, 2)
							
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 <= 9 And hours2 <= 9) Then 
							logoutTotalHrs = "0" & hours2 & ":0" & minutes2 & ":" & clockoutDateLong
							
						ElseIf (CDbl(clockoutDateLong) <= 9 And minutes2 > 9 And hours2 <= 9) Then 
							logoutTotalHrs = "0" & hours2 & ":" & minutes2 & ":0" & clockoutDateLong
							
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 > 9 And hours2 <= 9) Then 
							logoutTotalHrs = "0" & hours2 & ":" & minutes2 & ":" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) <= 9 And minutes2 <= 9 And hours2 > 9) Then 
							logoutTotalHrs = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
							
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 <= 9 And hours2 > 9) Then 
							logoutTotalHrs = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
							
						ElseIf (CDbl(clockoutDateLong) <= 9 And minutes2 > 9 And hours2 > 9) Then 
							logoutTotalHrs = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
							
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 > 9 And hours2 > 9) Then 
							logoutTotalHrs = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						End If
						
					ElseIf (adoREs2.Fields("Tina_HrsWorked").Value < 3600 And adoREs2.Fields("Tina_HrsWorked").Value >= 60) Then  
						' Under an hour hours2 is never assigned, so it stays 0 for the total
						' further down. For example, 754 s gives 12 min 34 s and "00:12:34".
						clockoutDateLong = adoREs2.Fields("Tina_HrsWorked").Value
						minutes2 = adoREs2.Fields("Tina_HrsWorked").Value
						minutes2 = minutes2 \ 60
						clockoutDateLong = clockoutDateLong Mod 60
						If (CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrs = "00:0" & minutes2 & ":0" & clockoutDateLong
							Mycolon = Mid(logoutTotalHrs, 4, 2)
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then 
							logoutTotalHrs = "00:" & minutes2 & ":" & clockoutDateLong
							
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then 
							logoutTotalHrs = "00:0" & minutes2 & ":" & clockoutDateLong
							
						ElseIf (CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then 
							logoutTotalHrs = "00:" & minutes2 & ":0" & clockoutDateLong
							
						End If
					ElseIf (adoREs2.Fields("Tina_HrsWorked").Value > 0) And (adoREs2.Fields("Tina_HrsWorked").Value < 60) Then  
						' Under a minute only seconds are set; 7 s gives "00:00:07". An exact 0
						' matches no branch and leaves logoutTotalHrs unassigned.
						clockoutDateLong = adoREs2.Fields("Tina_HrsWorked").Value
						If CDbl(clockoutDateLong) <= 9 Then
							logoutTotalHrs = "00:00:0" & clockoutDateLong
						ElseIf CDbl(clockoutDateLong) > 9 Then 
							logoutTotalHrs = "00:00:" & clockoutDateLong
						End If
					End If
					' The same HH:MM:SS text goes into both the hours-worked and total columns of
					' Clock.
					clockoutdate = logoutTotalHrs
					
					sSQL = "UPDATE Clock SET Tina_HrsWorked='" & logoutTotalHrs & "',Tina_TotalHrsWorked='" & clockoutdate & "',Tina_LoginCheck ='" & 0 & "',Tina_LogoutCheck='" & 1 & "' WHERE PersonID=" & adoREs.Fields("PersonID").Value & ""
					adoREs2 = getRS(sSQL)
					sSQL = "SELECT * FROM Clock WHERE PersonID=" & adoREs.Fields("PersonID").Value & ""
					adoREs2 = getRS(sSQL)
					
					' The row is re-read so that Clock1 gets the logout date and hours in the form
					' the database stored them.
					clockoutdate = adoREs2.Fields("Tina_LogoutDate").Value
					logoutTotalHrs = adoREs2.Fields("Tina_HrsWorked").Value
					
					' Apostrophes in the reason are doubled so it can sit inside the single-quoted
					' SQL text. "Going Home" has none, so it is used unchanged.
					OtherREs = "Going Home"
					Hrs = InStr(myx, OtherREs, "'")
					If Hrs > 0 Then
						LogOT = Replace(OtherREs, "'", "''", 1, Hrs, Microsoft.VisualBasic.CompareMethod.Text)
					Else
						LogOT = OtherREs
					End If
					
					' The WHERE clause matches every Clock1 row of this person whose logout flag
					' is 0, so all of their open sessions are closed together.
					sSQL = "UPDATE Clock1 SET Tina_LogoutCheck1='" & 1 & "',Tina_LogoutDate1='" & clockoutdate & "',Tina_HrsWorked1='" & logoutTotalHrs & "',Tina_Reason1='" & LogOT & "' WHERE ((Tina_LogoutCheck1=0) and (PersonID = " & adoREs.Fields("PersonID").Value & "))"
					adoREs2 = getRS(sSQL)
					
					' The hours part of the stored running total is the text before its first
					' colon, so "12:30:45" gives 12 and "123:30:45" gives 123.
					sSQL = "SELECT * FROM ClockSum WHERE PersonID = " & adoREs.Fields("PersonID").Value & ""
					adoREs2 = getRS(sSQL)
					Mycolon = ":"
					logoutSum = Trim(Mid(adoREs2.Fields("Tina_TotalHrsWorkeds").Value, 1, InStr(1, adoREs2.Fields("Tina_TotalHrsWorkeds").Value, Mycolon, Microsoft.VisualBasic.CompareMethod.Text) - 1))
					myY = Len(adoREs2.Fields("Tina_TotalHrsWorkeds").Value)
					
					' Expects HHH:MM:SS (9 characters, minutes at 5 and seconds at 8) or HH:MM:SS
					' (8 characters, minutes at 4 and seconds at 7).
					If myY >= 9 Then
						
						minutesLogout = Mid(adoREs2.Fields("Tina_TotalHrsWorkeds").Value, 5, 2)
						
						secondsLogout = Mid(adoREs2.Fields("Tina_TotalHrsWorkeds").Value, 8, 2)
					ElseIf myY < 9 Then 
						
						minutesLogout = Mid(adoREs2.Fields("Tina_TotalHrsWorkeds").Value, 4, 2)
						
						secondsLogout = Mid(adoREs2.Fields("Tina_TotalHrsWorkeds").Value, 7, 2)
					End If
					' The session's parts are added to the stored parts one by one.
					' clockoutDateLong keeps the seconds as text, so each test below converts it
					' with CDbl.
					hours2 = hours2 + logoutSum
					minutes2 = minutes2 + minutesLogout
					clockoutDateLong = CDbl(clockoutDateLong) + secondsLogout
					
					' These blocks are separate Ifs, not ElseIf. Each one tests the values left by
					' the blocks before it, may carry seconds into minutes or minutes into hours,
					' and the last block that matches sets the text, so reordering them changes
					' the result. Example: a session of 01:50:40 plus a stored 02:30:30 gives 3 h,
					' 80 min, 70 s. The block for seconds >= 60, minutes >= 60 and hours <= 9
					' turns this into 4 h, 21 min, 10 s, and the final hours-up-to-9 block writes
					' "04:21:10".
					If (CDbl(clockoutDateLong) < 60 And CDbl(clockoutDateLong) > 9 And hours2 <= 9 And (minutes2 < 60 And minutes2 > 9)) Then
						logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":" & clockoutDateLong
					End If
					If (CDbl(clockoutDateLong) <= 9 And hours2 <= 9 And (minutes2 < 60 And minutes2 > 9)) Then
						logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":0" & clockoutDateLong
					End If
					If (CDbl(clockoutDateLong) <= 9 And hours2 <= 9 And minutes2 <= 9) Then
						logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
					End If
					' Once hours pass 9 they are written without padding; only minutes and seconds
					' still get a leading "0".
					If (CDbl(clockoutDateLong) < 60 And CDbl(clockoutDateLong) > 9 And hours2 > 9 And (minutes2 < 60 And minutes2 > 9)) Then
						logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
					End If
					' Carries whole hours out of the minutes and pads with Format. For example, 3
					' h 75 min 5 s becomes 4 h 15 min and "04:15:05"; no later block matches that
					' result.
					If (CDbl(clockoutDateLong) <= 9 And minutes2 >= 60) Then
						' Secs and i are reused as scratch space for a remainder and a carry in
						' the blocks below; their names say nothing about what they hold.
						Secs = minutes2 Mod 60
						i = minutes2 \ 60
						minutes2 = Secs
						hours2 = hours2 + i
						logoutTotalHrsWorked = Format(hours2, "00") & ":" & Format(minutes2, "00") & ":0" & clockoutDateLong
					End If
					' Reduces the minutes first, then adds the carry from the seconds. For
					' example, 12 h 70 min 65 s gives 5 s with a carry of 1, and 10 min with a
					' carry of 1 h, which makes "13:11:05".
					If (CDbl(clockoutDateLong) >= 60 And hours2 > 9 And minutes2 >= 60) Then
						Secs = CDbl(clockoutDateLong) Mod 60
						i = CDbl(clockoutDateLong) \ 60
						clockoutDateLong = Secs
						Secs = 0
						Secs = minutes2 Mod 60
						Mins = minutes2 \ 60
						minutes2 = Secs
						hours2 = hours2 + Mins
						minutes2 = minutes2 + i
						If (CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						End If
					End If
					
					If (CDbl(clockoutDateLong) < 60 And CDbl(clockoutDateLong) > 9 And hours2 <= 9 And minutes2 <= 9) Then
						logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":" & clockoutDateLong
					End If
					' With minutes at 9 or less the minute carry into hours is 0, so only the
					' seconds carry counts. For example, 11 h 5 min 75 s gives "11:06:15".
					If (CDbl(clockoutDateLong) >= 60 And hours2 > 9 And minutes2 <= 9) Then
						Secs = CDbl(clockoutDateLong) Mod 60
						i = CDbl(clockoutDateLong) \ 60
						clockoutDateLong = Secs
						Secs = 0
						Secs = minutes2 Mod 60
						hourLogout = minutes2 \ 60
						minutes2 = Secs
						hours2 = hours2 + hourLogout
						minutes2 = minutes2 + i
						Secs = 0
						i = 0
						If (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						End If
					End If
					' For example, 2 h 4 min 90 s gives 30 s and 5 min, written as "02:05:30".
					If (CDbl(clockoutDateLong) >= 60 And hours2 <= 9 And minutes2 <= 9) Then
						Secs = CDbl(clockoutDateLong) Mod 60
						i = CDbl(clockoutDateLong) \ 60
						clockoutDateLong = Secs
						minutes2 = minutes2 + i
						If (CDbl(clockoutDateLong) <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & Format(minutes2, "00") & ":0" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) > 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & Format(minutes2, "00") & ":" & clockoutDateLong
						End If
					End If
					If (CDbl(clockoutDateLong) >= 60 And hours2 <= 9 And minutes2 >= 60) Then
						Secs = CDbl(clockoutDateLong) Mod 60
						i = CDbl(clockoutDateLong) \ 60
						clockoutDateLong = Secs
						Secs = 0
						Secs = minutes2 Mod 60
						hourLogout = minutes2 \ 60
						minutes2 = Secs
						hours2 = hours2 + hourLogout
						minutes2 = minutes2 + i
						Secs = 0
						i = 0
						If (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						End If
					End If
					' Handles exactly 60 minutes: 3 h 60 min 25 s becomes "04:00:25". Because
					' minutes drop to 0 here, the block that follows, for 60 or more minutes, no
					' longer matches.
					If (CDbl(clockoutDateLong) > 9 And CDbl(clockoutDateLong) < 60 And hours2 <= 9 And minutes2 = 60) Then
						Secs = 0
						hourLogout = minutes2 \ 60
						minutes2 = Secs
						hours2 = hours2 + hourLogout
						minutes2 = 0
						Secs = 0
						i = 0
						If (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						End If
					End If
					' For example, 5 h 95 min 30 s becomes 6 h 35 min. No inner branch covers
					' hours up to 9 with minutes and seconds both over 9, so the block for that
					' case near the end writes "06:35:30".
					If (CDbl(clockoutDateLong) > 9 And CDbl(clockoutDateLong) < 60 And hours2 <= 9 And minutes2 >= 60) Then
						Secs = 0
						Secs = minutes2 Mod 60
						hourLogout = minutes2 \ 60
						minutes2 = Secs
						hours2 = hours2 + hourLogout
						minutes2 = Secs
						Secs = 0
						i = 0
						If (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						End If
					End If
					' The seconds carry can push minutes to 60, so the minutes are carried into
					' hours afterwards. For example, 7 h 59 min 75 s gives 15 s and 60 min, then 8
					' h 0 min: "08:00:15".
					If (CDbl(clockoutDateLong) >= 60 And hours2 <= 9 And (minutes2 > 9 And minutes2 < 60)) Then
						Secs = CDbl(clockoutDateLong) Mod 60
						i = CDbl(clockoutDateLong) \ 60
						clockoutDateLong = Secs
						Secs = 0
						minutes2 = minutes2 + i
						hours2 = hours2 + minutes2 \ 60
						minutes2 = minutes2 Mod 60
						Secs = 0
						i = 0
						If (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":" & clockoutDateLong
						End If
					End If
					' The seconds carry is added to the minutes, and inner branches carry a total
					' of 60 or more into hours. For example, 10 h 59 min 70 s gives 10 s and 60
					' min, then "11:00:10".
					If (CDbl(clockoutDateLong) >= 60 And hours2 > 9 And (minutes2 < 60 And minutes2 > 9)) Then
						Secs = CDbl(clockoutDateLong) Mod 60
						i = CDbl(clockoutDateLong) \ 60
						clockoutDateLong = Secs
						i = i + minutes2
						Secs = 0
						minutes2 = i
						i = ""
						If (CDbl(clockoutDateLong) > 9 And (minutes2 > 9 And minutes2 < 60)) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) <= 9 And minutes2 >= 60) Then
							i = minutes2 \ 60
							hours2 = i + hours2
							i = 0
							i = minutes2 Mod 60
							minutes2 = i
							i = 0
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (CDbl(clockoutDateLong) >= 9 And minutes2 >= 60) Then
							i = minutes2 \ 60
							hours2 = i + hours2
							i = 0
							i = minutes2 Mod 60
							minutes2 = i
							i = 0
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						End If
					End If
					' Covers hours over 9, seconds up to 9 and minutes 10–59, which the earlier
					' blocks leave as they are.
					If (CDbl(clockoutDateLong) <= 9 And hours2 > 9 And (minutes2 < 60 And minutes2 > 9)) Then
						logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
					End If
					' For example, 10 h 65 min 20 s becomes 11 h 5 min and "11:05:20".
					If (CDbl(clockoutDateLong) > 9 And CDbl(clockoutDateLong) < 60 And hours2 > 9 And minutes2 >= 60) Then
						Secs = 0
						Secs = minutes2 Mod 60
						hourLogout = minutes2 \ 60
						minutes2 = Secs
						hours2 = hours2 + hourLogout
						minutes2 = Secs
						Secs = 0
						i = 0
						If (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 <= 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = "0" & hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
							logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":0" & clockoutDateLong
						ElseIf (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
							logoutTotalHrsWorked = hours2 & ":" & minutes2 & ":" & clockoutDateLong
						End If
					End If
					' These final blocks rebuild the text from the parts as they now stand, for
					' three combinations that earlier inner branch lists do not cover. Being last,
					' they win whenever they match.
					If (hours2 <= 9 And CDbl(clockoutDateLong) > 9 And minutes2 > 9) Then
						logoutTotalHrsWorked = "0" & hours2 & ":" & minutes2 & ":" & clockoutDateLong
					End If
					If (hours2 > 9 And CDbl(clockoutDateLong) > 9 And minutes2 <= 9) Then
						logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":" & clockoutDateLong
					End If
					If (hours2 > 9 And CDbl(clockoutDateLong) <= 9 And minutes2 <= 9) Then
						logoutTotalHrsWorked = hours2 & ":0" & minutes2 & ":0" & clockoutDateLong
					End If
					
					' The ClockSum logout date also comes from txtlogout, so all three tables
					' record the same moment.
					sSQL = "UPDATE ClockSum SET Tina_LogoutChecks='" & 1 & "',Tina_LogoutDates='" & txtlogout.Text & "',Tina_TotalHrsWorkeds='" & logoutTotalHrsWorked & "' WHERE PersonID = " & adoREs.Fields("PersonID").Value & ""
					adoREs2 = getRS(sSQL)
					MsgBox(Myname1 & " logged out successfully!", MsgBoxStyle.Information, "4CLOCK")
					' After the login flag has been cleared, CheckEmp moves lIDc, the label and
					' txtlogout on to the next logged-in person. If there is none, the controls
					' keep this person's details.
					CheckEmp()
				End If
				myx = myx + 1
			ElseIf adoREs.RecordCount < 1 Then 
				myx = myx + 1
			End If
		End If
		
	End Function
End Class
