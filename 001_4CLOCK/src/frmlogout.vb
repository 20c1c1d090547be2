Option Strict Off
Option Explicit On

''' <summary>
''' Form that records a logout. The user picks a reason from the list or types one, and
''' cmdlogout_Click closes the person's open Clock session and stores its length as an hh:mm:ss
''' string. It then closes the open Clock1 row with that reason and adds the session to the running
''' total kept in ClockSum. The form reads the shared values LoID, TXAccess, lIDc, ManaLres, Myname
''' and OtherREs, and goes through OpenConnection and getRS for every database access.
''' </summary>
Friend Class frmlogout
	Inherits System.Windows.Forms.Form
	Public mblnisLoaded As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub cmblogout_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmblogout.TextChanged
    End Sub

    ''' <summary>
    ''' Making the text box visible when "Other" is chosen is the signal cmdlogout_Click uses to
    ''' take the reason from txtother instead of the list. Any other choice hides it again. This
    ''' handler also fires during frmlogout_Load and Reason, because those set SelectedIndex as each
    ''' item is added.
    ''' </summary>
    Private Sub cmblogout_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmblogout.SelectedIndexChanged
        On Error Resume Next

        Dim lRs As New ADODB.Recordset

        If cmblogout.Text = "Other" Then
            txtother.Visible = True
            lblother.Visible = True
            txtother.Focus()
        ElseIf cmblogout.Text <> "Other" Then
            txtother.Visible = False
            lblother.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Setting the shared TXAccess and LoID to 0 means neither logout branch can be reached until
    ''' they are set again, because cmdlogout_Click only acts when LoID is 2 or 3.
    ''' </summary>
    Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdback.Click
        TXAccess = 0
        LoID = 0
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Validates the reason and stores it in OtherREs. For LoID 2 it performs the logout inline,
    ''' keyed by TXAccess; for LoID 3 it hands over to LogoutForManager, which reads the same
    ''' OtherREs, so the reason has to be stored before that call. Any other LoID ends after
    ''' validation. Because of On Error Resume Next, a statement that raises an error is skipped and
    ''' execution carries on with the next one.
    ''' </summary>
    Private Sub cmdlogout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdlogout.Click
        On Error Resume Next
        Dim lRs As ADODB.Recordset

        Dim tmps, hr, mins, dtim, sqlsss, tms As String
        Dim rmin As Double
        Dim dt As Date
        Dim lX, lOtat As Short
        Dim rx1 As String

        ' Now is turned into text using the current culture's date format. That text is later
        ' placed inside a quoted UPDATE value, so the database has to be able to parse it in that
        ' form.
        dtim = Now
        tms = Now

        ' The four branches are tested in order. A visible but empty text box, or a hidden box
        ' with no list choice, stops with a prompt. Otherwise OtherREs takes the typed text when
        ' the box is visible and the list text when it is not. For example, choosing "Other" and
        ' typing "Doctor" gives OtherREs = "Doctor".
        If txtother.Visible = True And txtother.Text = "" Then
            MsgBox("Please enter logout reason in the 'Other' Text Box", MsgBoxStyle.Information, "4CLOCK")
            txtother.Focus()
            Exit Sub
        ElseIf txtother.Visible = False And cmblogout.Text = "" Then
            MsgBox("Please select logout reason from drop down menu.", MsgBoxStyle.Information, "4CLOCK")
            Exit Sub

        ElseIf txtother.Visible = True And txtother.Text <> "" Then
            OtherREs = txtother.Text
        ElseIf txtother.Visible = False And cmblogout.Text <> "" Then
            OtherREs = cmblogout.Text
        End If

        ' Only LoID values 2 and 3 lead anywhere past this point. Value 2 uses TXAccess to find
        ' the person, and value 3 delegates to LogoutForManager.
        If LoID = 2 Then
            Dim dy, mn, mym As String
            Dim rsecs, rhrs, lC5 As Double
            Dim q, ss, OthersTR As String
            Dim lRs3 As ADODB.Recordset
            Dim rsec, lrd, lrmin, lrmins As Integer
            Dim rhr2, rmin2 As Integer
            Dim lRx As String
            Dim lRx1 As Short
            Dim lStrSQL As Object

            'Workings for Clock Table
            lStrSQL = "SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(TXAccess, "'", "''") & "' "
            ' Single quotes in TXAccess are doubled so the value stays inside the quoted literal.
            ' The PersonID of this Person row keys every Clock, Clock1 and ClockSum statement that
            ' follows.
            lRs3 = getRS(lStrSQL)

            ' Loads every Clock row for the person; the loop below inspects them one at a time.
            lStrSQL = "SELECT * FROM Clock WHERE PersonID=" & lRs3.Fields("PersonID").Value & ""

            lRs = getRS(lStrSQL)

            ' The loop stops at the first row that has a flag set. A set logout flag ends with the
            ' "already logged out" message, and a set login flag runs the whole logout and then
            ' exits. Rows with neither flag are passed over by MoveNext, and if no row qualifies
            ' the method ends without any message.
            While (Not (lRs.EOF))
                ' Repeats the filter of the Person query by comparing the entered access value
                ' with the stored one.
                If TXAccess = lRs3.Fields("Person_QuickAccess").Value Then
                    If lRs.Fields("Tina_LogoutCheck").Value = True Then
                        MsgBox("You are already Logged Out. If you want to login use Login button", MsgBoxStyle.Information, "4CLOCK")
                        Exit Sub
                    ElseIf lRs.Fields("Tina_LoginCheck").Value = True Then
                        ' The WHERE clause uses only PersonID, so every Clock row of the person
                        ' has its login flag cleared, its logout flag set and the logout time
                        ' stamped, not just the current row. The flags are sent as the quoted text
                        ' '0' and '1'.
                        lStrSQL = "UPDATE Clock SET Tina_LoginCheck = '" & 0 & "',Tina_LogoutCheck='" & 1 & "',Tina_LogoutDate='" & dtim & "' " & "WHERE PersonID = " & lRs3.Fields("PersonID").Value & ""
                        lRs = getRS(lStrSQL)
                        ' DateDiff with the s unit returns the seconds between login and logout,
                        ' exposed as the computed column Tina_HrsWorked. The branches below split
                        ' that count into hours, minutes and seconds.
                        lStrSQL = "SELECT TinaID,PersonID,Tina_LoginDate,Tina_LogoutDate,DateDiff(s,[Tina_LoginDate],[Tina_LogoutDate]) AS Tina_HrsWorked FROM Clock WHERE PersonID = " & lRs3.Fields("PersonID").Value & ""
                        lRs = getRS(lStrSQL)

                        dy = lRs.Fields("Tina_LoginDate").Value
                        mn = lRs.Fields("Tina_LogoutDate").Value

                        OthersTR = lRs.Fields("Tina_HrsWorked").Value

                        ' A negative difference, where logout is stamped earlier than login, is
                        ' negated so the range tests below see a positive count.
                        If lRs.Fields("Tina_HrsWorked").Value < 0 Then
                            lRs.Fields("Tina_HrsWorked").Value = lRs.Fields("Tina_HrsWorked").Value * -1
                        End If

                        ' Worked example for 3725 seconds: rhrs = 3725 \ 3600 = 1, rsecs = 3725
                        ' Mod 3600 = 125, rmin = 125 \ 60 = 2 and tmps = 125 Mod 60 = 5, so the
                        ' first branch gives "01:02:05". The eight branches differ only in which
                        ' parts get a leading zero. An hour count of 10 or more is written without
                        ' padding, so 37000 seconds gives "10:16:40".
                        If lRs.Fields("Tina_HrsWorked").Value >= 3600 Then
                            rsecs = lRs.Fields("Tina_HrsWorked").Value
                            rhrs = lRs.Fields("Tina_HrsWorked").Value
                            rhrs = (rhrs \ 3600)
                            rsecs = rsecs Mod 3600

                            rmin = rsecs \ 60
                            ' tmps is declared as String, so this remainder is stored as text.
                            ' With Option Strict Off, the comparisons with 9 below and the later
                            ' additions convert it back to a number.
                            tmps = rsecs Mod 60

                            If (tmps <= 9) And (rmin <= 9) And (rhrs <= 9) Then
                                mym = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                                mins = Mid(mym, 4, 2)
                                dt = CDate(Mid(mym, 7, 2))
                            ElseIf (tmps > 9) And (rmin <= 9) And (rhrs <= 9) Then
                                mym = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf (tmps <= 9) And (rmin > 9) And (rhrs <= 9) Then
                                mym = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf (tmps > 9) And (rmin > 9) And (rhrs <= 9) Then
                                mym = "0" & rhrs & ":" & rmin & ":" & tmps

                            ElseIf (tmps <= 9) And (rmin <= 9) And (rhrs > 9) Then
                                mym = rhrs & ":" & "0" & rmin & ":" & "0" & tmps

                            ElseIf (tmps > 9) And (rmin <= 9) And (rhrs > 9) Then
                                mym = rhrs & ":" & "0" & rmin & ":" & tmps

                            ElseIf (tmps <= 9) And (rmin > 9) And (rhrs > 9) Then
                                mym = rhrs & ":" & rmin & ":" & "0" & tmps

                            ElseIf (tmps > 9) And (rmin > 9) And (rhrs > 9) Then
                                mym = rhrs & ":" & rmin & ":" & tmps
                            End If

                        ElseIf (lRs.Fields("Tina_HrsWorked").Value < 3600) And (lRs.Fields("Tina_HrsWorked").Value >= 60) Then
                            ' For a session under one hour only minutes and seconds are split.
                            ' rhrs is never assigned on this path, so it keeps its initial 0, and
                            ' that 0 is what the ClockSum step later adds. For example, 615
                            ' seconds gives rmin 10, tmps 15 and "00:10:15".
                            tmps = lRs.Fields("Tina_HrsWorked").Value
                            rmin = lRs.Fields("Tina_HrsWorked").Value
                            rmin = (rmin \ 60)
                            tmps = tmps Mod 60

                            If (tmps <= 9) And (rmin <= 9) Then
                                mym = "00:0" & rmin & ":0" & tmps
                                mins = Mid(mym, 4, 2)
                            ElseIf (tmps > 9) And (rmin > 9) Then
                                mym = "00:" & rmin & ":" & tmps
                            ElseIf (tmps > 9) And (rmin <= 9) Then
                                mym = "00:0" & rmin & ":" & tmps
                            ElseIf (tmps <= 9) And (rmin > 9) Then
                                mym = "00:" & rmin & ":0" & tmps
                            End If

                        ElseIf (lRs.Fields("Tina_HrsWorked").Value > 0) And (lRs.Fields("Tina_HrsWorked").Value < 60) Then
                            ' For a session under a minute only the seconds are set, and rmin and
                            ' rhrs stay 0; 7 seconds gives "00:00:07". A difference of exactly 0
                            ' matches none of the three ranges, so mym stays empty and an empty
                            ' string is what gets stored.
                            tmps = lRs.Fields("Tina_HrsWorked").Value
                            If tmps <= 9 Then
                                mym = "00:00:0" & tmps
                            ElseIf tmps > 9 Then
                                mym = "00:00:" & tmps
                            End If
                        End If

                        ' Overwriting tms with the session string makes the next UPDATE store the
                        ' same value in both Tina_HrsWorked and Tina_TotalHrsWorked.
                        tms = mym

                        ' Stores the formatted session length and repeats the flag change, again
                        ' on every Clock row of the person.
                        lStrSQL = "UPDATE Clock SET Tina_HrsWorked='" & mym & "',Tina_TotalHrsWorked='" & tms & "',Tina_LoginCheck ='" & 0 & "',Tina_LogoutCheck='" & 1 & "' WHERE PersonID=" & lRs3.Fields("PersonID").Value & ""
                        lRs = getRS(lStrSQL)

                        ' Reading Clock again supplies the stored logout date and session string
                        ' for the Clock1 update; the first row returned is the one used.
                        lStrSQL = "SELECT * FROM Clock WHERE PersonID=" & lRs3.Fields("PersonID").Value & ""
                        lRs = getRS(lStrSQL)
                        'Workings for Clock1/Clock2 Table
                        dy = lRs.Fields("Tina_LogoutDate").Value
                        mn = lRs.Fields("Tina_HrsWorked").Value

                        ' Doubling every single quote keeps the reason inside the quoted SQL
                        ' literal, so "Doctor's visit" becomes "Doctor''s visit". When InStr finds
                        ' no quote, the text is used unchanged.
                        q = "'"
                        lX = 1

                        rx1 = "''"
                        ss = OtherREs
                        lRx = ""
                        lRx1 = 0
                        lRx1 = InStr(lX, ss, q)
                        If lRx1 > 0 Then
                            lRx = Replace(ss, q, rx1, 1, -1, CompareMethod.Text)
                        Else
                            lRx = ss
                        End If

                        ' The condition Tina_LogoutCheck1=0 limits the update to the person's
                        ' Clock1 rows that are still open. Rows closed by earlier logouts keep
                        ' their own date, length and reason.
                        lStrSQL = "UPDATE Clock1 SET Tina_LogoutCheck1='" & 1 & "',Tina_LogoutDate1='" & dy & "',Tina_HrsWorked1='" & mn & "',Tina_Reason1='" & lRx & "'  WHERE ((Tina_LogoutCheck1=0) and (PersonID = " & lRs3.Fields("PersonID").Value & "))"

                        lRs = getRS(lStrSQL)
                        ' ClockSum holds the running total as an h:mm:ss string. The code below
                        ' splits that string, adds this session's parts and writes the result
                        ' back.
                        lStrSQL = "SELECT * FROM ClockSum WHERE PersonID = " & lRs3.Fields("PersonID").Value & ""
                        lRs = getRS(lStrSQL)
                        'Digit Abstracting
                        sqlsss = ":"
                        ' The hours are the text before the first colon, e.g. 5 from "05:40:30" or
                        ' 123 from "123:40:30". If the stored total has no colon, Mid is given a
                        ' length of -1 and raises an error; On Error Resume Next skips it, which
                        ' leaves lC5 at 0.
                        lC5 = Trim(Mid(lRs.Fields("Tina_TotalHrsWorkeds").Value, 1, InStr(1, lRs.Fields("Tina_TotalHrsWorkeds").Value, sqlsss, CompareMethod.Text) - 1))
                        lOtat = Len(lRs.Fields("Tina_TotalHrsWorkeds").Value)

                        ' The other two fields are read at fixed offsets chosen by the string's
                        ' length. A string of 9 or more characters is read as having a three-digit
                        ' hour, so "123:40:30" gives 40 and 30. A shorter string is read as having
                        ' a two-digit hour, so "05:40:30" also gives 40 and 30.
                        If lOtat >= 9 Then

                            rhr2 = Mid(lRs.Fields("Tina_TotalHrsWorkeds").Value, 5, 2)
                            rmin2 = Mid(lRs.Fields("Tina_TotalHrsWorkeds").Value, 8, 2)
                        ElseIf lOtat < 9 Then

                            rhr2 = Mid(lRs.Fields("Tina_TotalHrsWorkeds").Value, 4, 2)
                            rmin2 = Mid(lRs.Fields("Tina_TotalHrsWorkeds").Value, 7, 2)
                        End If
                        ' The totals are added field by field. Hours go onto rhrs, the stored
                        ' middle field (held in rhr2) onto rmin, and the stored last field (held
                        ' in rmin2) onto tmps. Using + between the String tmps and an Integer adds
                        ' them as numbers under Option Strict Off. For example, a session of 1, 2,
                        ' 5 plus "05:40:30" gives 6, 42 and 35.
                        rhrs += lC5
                        rmin += rhr2
                        tmps = tmps + rmin2

                        ' From here on, separate If blocks carry 60 or more seconds into minutes
                        ' and 60 or more minutes into hours, then build hr with a leading zero on
                        ' any part below 10. The blocks are not chained with ElseIf, so a later
                        ' block can see values an earlier one already normalized and overwrite hr;
                        ' the last block that matches decides the result. For 6, 42, 35 this block
                        ' yields "06:42:35".
                        If (tmps < 60) And (tmps > 9) And (rhrs <= 9) And ((rmin < 60) And (rmin > 9)) Then
                            hr = "0" & rhrs & ":" & rmin & ":" & tmps
                        End If

                        If (tmps <= 9) And (rhrs <= 9) And ((rmin < 60) And (rmin > 9)) Then
                            hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                        End If

                        If (tmps <= 9) And (rhrs <= 9) And (rmin <= 9) Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        End If

                        If (tmps < 60) And (tmps > 9) And (rhrs > 9) And ((rmin < 60) And (rmin > 9)) Then
                            hr = rhrs & ":" & rmin & ":" & tmps
                        End If

                        ' Handles minutes of 60 or more with seconds below 10. For example, 6, 75,
                        ' 5 becomes rmin 15 and rhrs 7, and Format pads the hour and minutes to
                        ' give "07:15:05".
                        If (tmps <= 9) And (rmin >= 60) Then
                            rsec = CInt(rmin Mod 60)
                            lrmin = CInt(rmin \ 60)
                            rmin = rsec
                            rhrs = rhrs + lrmin
                            hr = Format(rhrs, "00") & ":" & Format(rmin, "00") & ":" & "0" & tmps
                        End If

                        ' Handles overflowing seconds and minutes with a two-digit hour. The
                        ' minutes are reduced and their whole hours added first, then the carry
                        ' from the seconds is added to the reduced minutes. For example, 12, 70,
                        ' 65 gives tmps 5, rmin 10 + 1 = 11 and rhrs 13, which is "13:11:05".
                        If (tmps >= 60) And (rhrs > 9) And (rmin >= 60) Then

                            rsec = CInt(tmps Mod 60)
                            lrmin = CInt(tmps \ 60)
                            tmps = rsec
                            rsec = 0
                            rsec = CInt(rmin Mod 60)
                            lrmins = CInt(rmin \ 60)
                            rmin = rsec
                            rhrs = rhrs + lrmins
                            rmin = rmin + lrmin

                            If tmps <= 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf tmps <= 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf tmps > 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & tmps

                            ElseIf tmps > 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            End If
                        End If

                        ' Only the seconds need no padding here; the hour and minutes each get a
                        ' leading zero, so 3, 4, 25 becomes "03:04:25".
                        If (tmps < 60) And (tmps > 9) And (rhrs <= 9) And (rmin <= 9) Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                        End If

                        ' Applies the same two-step carry as the block above, for minutes below 10
                        ' with a two-digit hour. For example, 12, 5, 70 gives tmps 10 and rmin 5 +
                        ' 1 = 6, which is "12:06:10".
                        If (tmps >= 60) And (rhrs > 9) And (rmin <= 9) Then
                            rsec = CInt(tmps Mod 60)
                            lrmin = CInt(tmps \ 60)
                            tmps = rsec
                            rsec = 0
                            rsec = CInt(rmin Mod 60)
                            lrd = CInt(rmin \ 60)
                            rmin = rsec
                            rhrs = rhrs + lrd
                            rmin = rmin + lrmin
                            rsec = 0
                            lrmin = 0
                            If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                                hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & tmps
                            End If
                        End If

                        ' Handles overflowing seconds with a one-digit hour and minutes. Only the
                        ' seconds carry is applied, and Format keeps the minutes at two digits, so
                        ' 6, 5, 70 gives "06:06:10".
                        If (tmps >= 60) And (rhrs <= 9) And (rmin <= 9) Then

                            rsec = CInt(tmps Mod 60)
                            lrd = CInt(tmps \ 60)
                            tmps = rsec
                            rmin = rmin + lrd

                            If tmps <= 9 Then
                                hr = "0" & rhrs & ":" & Format(rmin, "00") & ":" & "0" & tmps
                            ElseIf tmps > 9 Then
                                hr = "0" & rhrs & ":" & Format(rmin, "00") & ":" & tmps
                            End If
                        End If

                        ' Handles overflow in both fields with a one-digit hour. The minutes are
                        ' reduced and their hours added, then the seconds carry goes onto the
                        ' minutes. For example, 6, 70, 65 gives tmps 5, rmin 11 and rhrs 7, which
                        ' is "07:11:05".
                        If (tmps >= 60) And (rhrs <= 9) And (rmin >= 60) Then
                            rsec = CInt(tmps Mod 60)
                            lrd = CInt(tmps \ 60)
                            tmps = rsec
                            rsec = 0
                            rsec = CInt(rmin Mod 60)
                            lrmin = CInt(rmin \ 60)
                            rmin = rsec
                            rhrs = rhrs + lrmin
                            rmin = rmin + lrd
                            rsec = 0
                            lrd = 0
                            If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                                hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & tmps
                            End If

                        End If

                        ' Minutes of exactly 60 become one extra hour and are reset to 0, so 6,
                        ' 60, 15 gives "07:00:15".
                        If (tmps > 9) And (tmps < 60) And (rhrs <= 9) And (rmin = 60) Then
                            rsec = 0
                            lrd = CInt(rmin \ 60)
                            rmin = rsec
                            rhrs = rhrs + lrd
                            rmin = 0
                            rsec = 0
                            lrmin = 0
                            If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                                hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & tmps

                            End If

                        End If

                        ' For 60 or more minutes with seconds from 10 to 59, the remainder stays
                        ' as minutes and the whole hours are added, so 6, 75, 20 becomes 7, 15,
                        ' 20. This block's own list has no case for a one-digit hour with both
                        ' other parts above 9. That string, "07:15:20", is produced by the final
                        ' check for that shape.
                        If (tmps > 9) And (tmps < 60) And (rhrs <= 9) And (rmin >= 60) Then
                            rsec = 0
                            rsec = CInt(rmin Mod 60)
                            lrd = CInt(rmin \ 60)
                            rmin = rsec
                            rhrs = rhrs + lrd
                            rmin = rsec
                            rsec = 0
                            lrmin = 0
                            If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                                hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & tmps

                            End If

                        End If

                        ' Handles overflowing seconds with a one-digit hour and two-digit minutes.
                        ' The carry goes onto the minutes, and if they reach 60 the extra hour is
                        ' moved across. For example, 6, 59, 75 gives tmps 15 and rmin 60, then
                        ' rhrs 7 and rmin 0, which is "07:00:15".
                        If (tmps >= 60) And (rhrs <= 9) And ((rmin > 9) And (rmin < 60)) Then
                            rsec = CInt(tmps Mod 60)
                            lrd = CInt(tmps \ 60)
                            tmps = rsec
                            rsec = 0
                            rmin = rmin + lrd
                            rhrs = rhrs + rmin \ 60
                            rmin = rmin Mod 60
                            rsec = 0
                            lrd = 0
                            If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                                hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & tmps
                            ElseIf rhrs <= 9 And tmps > 9 And rmin > 9 Then
                                hr = "0" & rhrs & ":" & rmin & ":" & tmps
                            End If

                        End If

                        ' For a two-digit hour, the seconds carry is added to the minutes, and the
                        ' inner branches fold minutes of 60 or more into hours. For example, 12,
                        ' 59, 70 gives tmps 10 and rmin 60; the last branch then makes rhrs 13 and
                        ' rmin 0, giving "13:00:10".
                        If (tmps >= 60) And (rhrs > 9) And ((rmin < 60) And (rmin > 9)) Then
                            rsec = CInt(tmps Mod 60)
                            lrd = CInt(tmps \ 60)
                            tmps = rsec
                            lrd = CInt(lrd + rmin)
                            rsec = 0
                            rmin = lrd
                            lrd = ""
                            If tmps > 9 And (rmin > 9 And rmin < 60) Then
                                hr = rhrs & ":" & rmin & ":" & tmps
                            ElseIf tmps <= 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf tmps <= 9 And rmin >= 60 Then
                                lrd = CInt(rmin \ 60)
                                rhrs = lrd + rhrs
                                lrd = 0
                                lrd = CInt(rmin Mod 60)
                                rmin = lrd
                                lrd = 0
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps

                            ElseIf tmps > 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf tmps >= 9 And rmin >= 60 Then
                                lrd = CInt(rmin \ 60)
                                rhrs = lrd + rhrs
                                lrd = 0
                                lrd = CInt(rmin Mod 60)
                                rmin = lrd
                                lrd = 0
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            End If

                        End If

                        ' With a two-digit hour and two-digit minutes already in range, only the
                        ' seconds below 10 need a leading zero, e.g. "12:34:05".
                        If (tmps <= 9) And (rhrs > 9) And ((rmin < 60) And (rmin > 9)) Then
                            hr = rhrs & ":" & rmin & ":" & "0" & tmps
                        End If

                        ' Applies the same reduction of overflowing minutes as the one-digit-hour
                        ' case earlier, here for a two-digit hour. For example, 12, 75, 20 becomes
                        ' 13, 15, 20, which is "13:15:20".
                        If (tmps > 9) And (tmps < 60) And (rhrs > 9) And (rmin >= 60) Then
                            rsec = 0
                            rsec = CInt(rmin Mod 60)
                            lrd = CInt(rmin \ 60)
                            rmin = rsec
                            rhrs = rhrs + lrd
                            rmin = rsec
                            rsec = 0
                            lrmin = 0
                            If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                                hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                                hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                                hr = rhrs & ":" & "0" & rmin & ":" & tmps
                            ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & "0" & tmps
                            ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                                hr = rhrs & ":" & rmin & ":" & tmps

                            End If

                        End If

                        ' These three checks run after every carry has been applied. They set hr
                        ' again for the shapes that remain, including a one-digit hour with both
                        ' other parts above 9.
                        If (rhrs <= 9) And (tmps > 9) And (rmin > 9) Then
                            hr = "0" & rhrs & ":" & rmin & ":" & tmps
                        End If

                        If (rhrs > 9) And (tmps > 9) And (rmin <= 9) Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        End If
                        If (rhrs > 9) And (tmps <= 9) And (rmin <= 9) Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        End If
                        ' hr is written back as the new running total together with the Clock
                        ' logout value read after the update. The success message follows, and
                        ' Exit Sub ends the loop.
                        lStrSQL = "UPDATE ClockSum SET Tina_LogoutChecks='" & 1 & "',Tina_LogoutDates='" & dy & "',Tina_TotalHrsWorkeds='" & hr & "' WHERE PersonID = " & lRs3.Fields("PersonID").Value & ""
                        lRs = getRS(lStrSQL)
                        MsgBox("You are successfully Logged out. Enjoy your day!", MsgBoxStyle.Information, "4CLOCK")
                        Exit Sub
                    End If
                End If
                ' Reached only for Clock rows that have neither flag set.
                lRs.MoveNext()
            End While
        ElseIf LoID = 3 Then
            ' LogoutForManager performs the same logout but identifies the person through lIDc.
            Call LogoutForManager()
        End If
    End Sub

    Private Sub cmdnew_Click()
    End Sub

    ''' <summary>
    ''' Opens the reason-maintenance form modally with frmLogin1 as its owner. frmlogout_Load
    ''' enables this button only when ManaLres is 2.
    ''' </summary>
    Private Sub cmdmaintain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdmaintain.Click
        frmmaintainLreason.ShowDialog(frmLogin1)
    End Sub

    ''' <summary>
    ''' Delegates to the back handler, so both buttons reset the shared values in the same way.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        cmdback_Click(cmdback, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Delegates to the logout handler, so both buttons run the same validation and logout.
    ''' </summary>
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        cmdlogout_Click(cmdlogout, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Enter (code 13) runs the logout and Escape (code 27) runs the back action. A null character
    ''' (code 0) is marked as handled so it is not processed further.
    ''' </summary>
    Private Sub frmlogout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim lX As Short = Asc(eventArgs.KeyChar)
        If lX = 13 Then
            cmdlogout_Click(cmdlogout, New System.EventArgs())
        ElseIf lX = 27 Then
            cmdback_Click(cmdback, New System.EventArgs())
        End If
        If lX = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enables the maintenance button for ManaLres 2 and disables it for 0; any other value leaves
    ''' the designer's setting in place. OpenConnection runs before the first query.
    ''' </summary>
    Private Sub frmlogout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim lRs As New ADODB.Recordset

        Dim lC As Short

        Select Case ManaLres
            Case 2
                cmdmaintain.Enabled = True

            Case 0
                cmdmaintain.Enabled = False
        End Select

        OpenConnection()
        ' The label is set before Myname is converted, so the greeting shows the name as it was.
        ' Only the shared value is changed to proper case afterwards.
        lblname.Text = "Hi " & Myname

        Myname = StrConv(Myname, vbProperCase)

        Dim lStrSQL As Object

        lStrSQL = "SELECT * FROM LogoutReason"

        lRs = getRS(lStrSQL)
        ' Each reason is added and then selected, which fires SelectedIndexChanged once per item.
        ' "Other" is appended last and the first reason is selected. If RecordCount is not above 0
        ' (ADO reports -1 when it cannot count), the list stays empty and "Other" is not added
        ' either. Unlike Reason, this does not clear the items first.
        If lRs.RecordCount > 0 Then
            lRs.MoveFirst()

            While (Not (lRs.EOF))
                cmblogout.Items.Add((lRs.Fields("LogoutReason").Value))
                cmblogout.SelectedIndex = lC
                lC = lC + 1
                lRs.MoveNext()
            End While

            cmblogout.Items.Add(("Other"))
            cmblogout.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Performs the same logout as the LoID 2 path of cmdlogout_Click, but keyed by lIDc, and it
    ''' first refuses a disabled person. The reason comes from OtherREs, which cmdlogout_Click sets
    ''' before calling this function. It returns no explicit value; its results are shown only
    ''' through message boxes.
    ''' </summary>
    Public Function LogoutForManager()
        On Error Resume Next

        Dim hr, mins, sqlsss, tms As String
        Dim dt As Date
        Dim rsecs, rmin, rhrs As Double
        Dim tmps As String
        Dim lX, ldn As Short
        Dim rx1 As String
        Dim lRs As ADODB.Recordset

        Dim rsec, lrd As Integer
        Dim dtim As String

        Dim q, ss, OthersTR, dy, mn, mym As String
        Dim lRs2 As ADODB.Recordset
        Dim dm2 As Double
        Dim rhr2, rmin2, lrmin, lrmins As Integer
        Dim lRx As String
        Dim lRx1 As Short
        Dim lStrSQL As Object

        ' The text form of Now becomes the logout time written into Clock, formatted in the
        ' current culture as in cmdlogout_Click.
        dtim = Now
        tms = Now
        lRs = New ADODB.Recordset
        'Workings for Clock Table
        lStrSQL = "SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "'"
        lRs = getRS(lStrSQL)
        ' When the entered value matches a person marked disabled, the function stops with a
        ' message before any table is touched.
        If (lIDc = lRs.Fields("Person_QuickAccess").Value) And (lRs.Fields("Person_Disabled").Value = True) Then
            MsgBox("The Access Scan ID you entered is not valid. Please contact your system administrator!", MsgBoxStyle.Information, "4CLOCK")
            Exit Function
        End If

        lStrSQL = "SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "'"
        ' The same Person query runs again. Its PersonID keys all the Clock, Clock1 and ClockSum
        ' statements below.
        lRs = getRS(lStrSQL)

        lStrSQL = "SELECT * FROM Clock WHERE PersonID=" & lRs.Fields("PersonID").Value & ""

        lRs2 = getRS(lStrSQL)

        ' Follows the same loop rule as cmdlogout_Click: the first row with its logout flag set
        ' ends with a message, and the first row with its login flag set runs the logout and
        ' exits.
        While (Not (lRs2.EOF))
            If lIDc = lRs.Fields("Person_QuickAccess").Value Then
                If lRs2.Fields("Tina_LogoutCheck").Value = True Then
                    MsgBox("You are already Logged Out. If you want to login use Login button", MsgBoxStyle.Information, "4CLOCK")
                    Exit Function
                ElseIf lRs2.Fields("Tina_LoginCheck").Value = True Then
                    ' The flag change runs directly through cnnDB.Execute instead of getRS. As on
                    ' the other path, the WHERE clause touches every Clock row of the person.
                    modRecordSet.cnnDB.Execute("UPDATE Clock SET Tina_LoginCheck = '" & 0 & "',Tina_LogoutCheck='" & 1 & "',Tina_LogoutDate='" & dtim & "' " & "WHERE PersonID = " & lRs.Fields("PersonID").Value & " ")
                    lRs2 = getRS("SELECT TinaID,PersonID,Tina_LoginDate,Tina_LogoutDate,DateDiff(s,[Tina_LoginDate],[Tina_LogoutDate]) AS Tina_HrsWorked FROM Clock WHERE PersonID = " & lRs.Fields("PersonID").Value & "")
                    dy = lRs2.Fields("Tina_LoginDate").Value
                    mn = lRs2.Fields("Tina_LogoutDate").Value
                    OthersTR = lRs2.Fields("Tina_HrsWorked").Value

                    If lRs2.Fields("Tina_HrsWorked").Value < 0 Then
                        lRs2.Fields("Tina_HrsWorked").Value = lRs2.Fields("Tina_HrsWorked").Value * -1
                    End If

                    ' Uses the same seconds split as the LoID 2 path. For example, 4000 seconds
                    ' gives rhrs 1, rsecs 400, rmin 6 and tmps 40, which is "01:06:40".
                    If lRs2.Fields("Tina_HrsWorked").Value >= 3600 Then
                        rsecs = lRs2.Fields("Tina_HrsWorked").Value
                        rhrs = lRs2.Fields("Tina_HrsWorked").Value
                        rhrs = (rhrs \ 3600)
                        rsecs = rsecs Mod 3600

                        rmin = rsecs \ 60
                        tmps = rsecs Mod 60

                        If (tmps <= 9) And (rmin <= 9) And (rhrs <= 9) Then
                            mym = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                            mins = Mid(mym, 4, 2)
                            dt = CDate(Mid(mym, 7, 2))
                        ElseIf (tmps > 9) And (rmin <= 9) And (rhrs <= 9) Then
                            mym = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf (tmps <= 9) And (rmin > 9) And (rhrs <= 9) Then
                            mym = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf (tmps > 9) And (rmin > 9) And (rhrs <= 9) Then
                            mym = "0" & rhrs & ":" & rmin & ":" & tmps

                        ElseIf (tmps <= 9) And (rmin <= 9) And (rhrs > 9) Then
                            mym = rhrs & ":" & "0" & rmin & ":" & "0" & tmps

                        ElseIf (tmps > 9) And (rmin <= 9) And (rhrs > 9) Then
                            mym = rhrs & ":" & "0" & rmin & ":" & tmps

                        ElseIf (tmps <= 9) And (rmin > 9) And (rhrs > 9) Then
                            mym = rhrs & ":" & rmin & ":" & "0" & tmps

                        ElseIf (tmps > 9) And (rmin > 9) And (rhrs > 9) Then
                            mym = rhrs & ":" & rmin & ":" & tmps
                        End If

                    ElseIf (lRs2.Fields("Tina_HrsWorked").Value < 3600) And (lRs2.Fields("Tina_HrsWorked").Value >= 60) Then
                        ' Under an hour, rhrs keeps its initial 0. For example, 125 seconds gives
                        ' rmin 2, tmps 5 and "00:02:05".
                        tmps = lRs2.Fields("Tina_HrsWorked").Value
                        rmin = lRs2.Fields("Tina_HrsWorked").Value
                        rmin = (rmin \ 60)
                        tmps = tmps Mod 60

                        If (tmps <= 9) And (rmin <= 9) Then
                            mym = "00:0" & rmin & ":0" & tmps
                            mins = Mid(mym, 4, 2)
                        ElseIf (tmps > 9) And (rmin > 9) Then
                            mym = "00:" & rmin & ":" & tmps
                        ElseIf (tmps > 9) And (rmin <= 9) Then
                            mym = "00:0" & rmin & ":" & tmps
                        ElseIf (tmps <= 9) And (rmin > 9) Then
                            mym = "00:" & rmin & ":0" & tmps
                        End If

                    ElseIf (lRs2.Fields("Tina_HrsWorked").Value > 0) And (lRs2.Fields("Tina_HrsWorked").Value < 60) Then
                        ' Under a minute, rmin and rhrs stay 0. A difference of exactly 0 leaves
                        ' mym empty.
                        tmps = lRs2.Fields("Tina_HrsWorked").Value
                        If tmps <= 9 Then
                            mym = "00:00:0" & tmps
                        ElseIf tmps > 9 Then
                            mym = "00:00:" & tmps
                        End If
                    End If
                    ' tms takes the session string, so the same value is stored in both Clock
                    ' columns.
                    tms = mym

                    lStrSQL = "UPDATE Clock SET Tina_HrsWorked='" & mym & "',Tina_TotalHrsWorked='" & tms & "',Tina_LoginCheck ='" & 0 & "',Tina_LogoutCheck='" & 1 & "' WHERE PersonID=" & lRs.Fields("PersonID").Value & ""
                    lRs2 = getRS(lStrSQL)

                    lStrSQL = "SELECT * FROM Clock WHERE PersonID=" & lRs.Fields("PersonID").Value & ""
                    lRs2 = getRS(lStrSQL)
                    'Workings for Clock1/Clock2 Table

                    dy = lRs2.Fields("Tina_LogoutDate").Value
                    mn = lRs2.Fields("Tina_HrsWorked").Value

                    ' Single quotes in the reason are doubled before it goes into the Clock1
                    ' update, as in cmdlogout_Click.
                    q = "'"
                    lX = 1
                    rx1 = "''"
                    ss = OtherREs
                    lRx = ""
                    lRx1 = 0
                    lRx1 = InStr(lX, ss, q)
                    If lRx1 > 0 Then
                        lRx = Replace(ss, q, rx1, 1, -1, CompareMethod.Text)
                    Else
                        lRx = ss
                    End If

                    ' Only the person's Clock1 rows with Tina_LogoutCheck1=0 are closed.
                    lStrSQL = "UPDATE Clock1 SET Tina_LogoutCheck1='" & 1 & "',Tina_LogoutDate1='" & dy & "',Tina_HrsWorked1='" & mn & "',Tina_Reason1='" & lRx & "' WHERE ((Tina_LogoutCheck1=0) and (PersonID = " & lRs.Fields("PersonID").Value & "))"
                    lRs2 = getRS(lStrSQL)
                    lStrSQL = "SELECT * FROM ClockSum WHERE PersonID = " & lRs.Fields("PersonID").Value & ""
                    lRs2 = getRS(lStrSQL)
                    'Digit Abstracting
                    sqlsss = ":"
                    ' The hours of the stored ClockSum total are the text before the first colon.
                    ' The length test that follows picks the offsets of the other two fields, just
                    ' as in cmdlogout_Click.
                    dm2 = Trim(Mid(lRs2.Fields("Tina_TotalHrsWorkeds").Value, 1, InStr(1, lRs2.Fields("Tina_TotalHrsWorkeds").Value, sqlsss, CompareMethod.Text) - 1))
                    ldn = Len(lRs2.Fields("Tina_TotalHrsWorkeds").Value)

                    If ldn >= 9 Then

                        rhr2 = Mid(lRs2.Fields("Tina_TotalHrsWorkeds").Value, 5, 2)
                        rmin2 = Mid(lRs2.Fields("Tina_TotalHrsWorkeds").Value, 8, 2)
                    ElseIf ldn < 9 Then

                        rhr2 = Mid(lRs2.Fields("Tina_TotalHrsWorkeds").Value, 4, 2)
                        rmin2 = Mid(lRs2.Fields("Tina_TotalHrsWorkeds").Value, 7, 2)
                    End If
                    ' The stored middle field is added to the minutes and the last field to the
                    ' seconds, with the String tmps adding numerically.
                    rhrs += dm2
                    rmin = rmin + rhr2
                    tmps = tmps + rmin2

                    ' As in cmdlogout_Click, these If blocks are independent of one another, and
                    ' the last block that matches sets hr.
                    If (tmps < 60) And (tmps > 9) And (rhrs <= 9) And ((rmin < 60) And (rmin > 9)) Then
                        hr = "0" & rhrs & ":" & rmin & ":" & tmps
                    End If

                    If (tmps <= 9) And (rhrs <= 9) And ((rmin < 60) And (rmin > 9)) Then
                        hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                    End If

                    If (tmps <= 9) And (rhrs <= 9) And (rmin <= 9) Then
                        hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                    End If

                    If (tmps < 60) And (tmps > 9) And (rhrs > 9) And ((rmin < 60) And (rmin > 9)) Then
                        hr = rhrs & ":" & rmin & ":" & tmps
                    End If

                    If (tmps <= 9) And (rmin >= 60) Then
                        rsec = CInt(rmin Mod 60)
                        lrmin = CInt(rmin \ 60)
                        rmin = rsec
                        rhrs = rhrs + lrmin
                        hr = Format(rhrs, "00") & ":" & Format(rmin, "00") & ":" & "0" & tmps
                    End If

                    ' Example: a session of 2, 30, 45 plus a stored "08:40:30" gives 10, 70, 75.
                    ' This block turns that into tmps 15, rmin 10 + 1 = 11 and rhrs 11, which is
                    ' "11:11:15".
                    If (tmps >= 60) And (rhrs > 9) And (rmin >= 60) Then
                        rsec = CInt(tmps Mod 60)
                        lrmin = CInt(tmps \ 60)
                        tmps = rsec
                        rsec = 0
                        rsec = CInt(rmin Mod 60)
                        lrmins = CInt(rmin \ 60)
                        rmin = rsec
                        rhrs = rhrs + lrmins
                        rmin = rmin + lrmin

                        If tmps <= 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf tmps <= 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf tmps > 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & tmps

                        ElseIf tmps > 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        End If

                    End If

                    If (tmps < 60) And (tmps > 9) And (rhrs <= 9) And (rmin <= 9) Then
                        hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                    End If

                    ' With a two-digit hour and minutes below 10, the seconds carry is added after
                    ' the minutes are reduced, so 12, 5, 70 gives "12:06:10".
                    If (tmps >= 60) And (rhrs > 9) And (rmin <= 9) Then
                        rsec = CInt(tmps Mod 60)
                        lrmin = CInt(tmps \ 60)
                        tmps = rsec
                        rsec = 0
                        rsec = CInt(rmin Mod 60)
                        lrd = CInt(rmin \ 60)
                        rmin = rsec
                        rhrs = rhrs + lrd
                        rmin = rmin + lrmin
                        rsec = 0
                        lrmin = 0
                        If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                            hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & tmps
                        End If

                    End If

                    ' Only the seconds carry applies here, so 6, 5, 70 gives "06:06:10".
                    If (tmps >= 60) And (rhrs <= 9) And (rmin <= 9) Then

                        rsec = CInt(tmps Mod 60)
                        lrd = CInt(tmps \ 60)
                        tmps = rsec
                        rmin = rmin + lrd

                        If tmps <= 9 Then
                            hr = "0" & rhrs & ":" & Format(rmin, "00") & ":" & "0" & tmps
                        ElseIf tmps > 9 Then
                            hr = "0" & rhrs & ":" & Format(rmin, "00") & ":" & tmps
                        End If
                    End If

                    ' Both fields are reduced and the seconds carry is added to the minutes, so 6,
                    ' 70, 65 gives "07:11:05".
                    If (tmps >= 60) And (rhrs <= 9) And (rmin >= 60) Then
                        rsec = CInt(tmps Mod 60)
                        lrd = CInt(tmps \ 60)
                        tmps = rsec
                        rsec = 0
                        rsec = CInt(rmin Mod 60)
                        lrmin = CInt(rmin \ 60)
                        rmin = rsec
                        rhrs = rhrs + lrmin
                        rmin = rmin + lrd
                        rsec = 0
                        lrd = 0
                        If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                            hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & tmps
                        End If

                    End If

                    ' Minutes of exactly 60 become one hour, so 6, 60, 15 gives "07:00:15".
                    If (tmps > 9) And (tmps < 60) And (rhrs <= 9) And (rmin = 60) Then
                        rsec = 0
                        lrd = CInt(rmin \ 60)
                        rmin = rsec
                        rhrs = rhrs + lrd
                        rmin = 0
                        rsec = 0
                        lrmin = 0
                        If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                            hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & tmps

                        End If

                    End If

                    ' For example, 6, 75, 20 becomes 7, 15, 20. The final one-digit-hour check
                    ' then writes "07:15:20".
                    If (tmps > 9) And (tmps < 60) And (rhrs <= 9) And (rmin >= 60) Then
                        rsec = 0
                        rsec = CInt(rmin Mod 60)
                        lrd = CInt(rmin \ 60)
                        rmin = rsec
                        rhrs = rhrs + lrd
                        rmin = rsec
                        rsec = 0
                        lrmin = 0
                        If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                            hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & tmps

                        End If

                    End If

                    ' The carry from the seconds may bring the minutes to 60, in which case they
                    ' roll into the hour; 6, 59, 75 gives "07:00:15".
                    If (tmps >= 60) And (rhrs <= 9) And ((rmin > 9) And (rmin < 60)) Then
                        rsec = CInt(tmps Mod 60)
                        lrd = CInt(tmps \ 60)
                        tmps = rsec
                        rsec = 0
                        rmin = rmin + lrd
                        rhrs = rhrs + rmin \ 60
                        rmin = rmin Mod 60
                        rsec = 0
                        lrd = 0
                        If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                            hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & tmps
                        ElseIf rhrs <= 9 And tmps > 9 And rmin > 9 Then
                            hr = "0" & rhrs & ":" & rmin & ":" & tmps
                        End If

                    End If

                    ' For example, 12, 59, 70 becomes tmps 10 and rmin 60, and the last inner
                    ' branch turns that into "13:00:10".
                    If (tmps >= 60) And (rhrs > 9) And ((rmin < 60) And (rmin > 9)) Then
                        rsec = CInt(tmps Mod 60)
                        lrd = CInt(tmps \ 60)
                        tmps = rsec
                        lrd = CInt(lrd + rmin)
                        rsec = 0
                        rmin = lrd
                        lrd = ""
                        If tmps > 9 And (rmin > 9 And rmin < 60) Then
                            hr = rhrs & ":" & rmin & ":" & tmps
                        ElseIf tmps <= 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf tmps <= 9 And rmin >= 60 Then
                            lrd = CInt(rmin \ 60)
                            rhrs = lrd + rhrs
                            lrd = 0
                            lrd = CInt(rmin Mod 60)
                            rmin = lrd
                            lrd = 0
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps

                        ElseIf tmps > 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf tmps >= 9 And rmin >= 60 Then
                            lrd = CInt(rmin \ 60)
                            rhrs = lrd + rhrs
                            lrd = 0
                            lrd = CInt(rmin Mod 60)
                            rmin = lrd
                            lrd = 0
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        End If

                    End If

                    If (tmps <= 9) And (rhrs > 9) And ((rmin < 60) And (rmin > 9)) Then
                        hr = rhrs & ":" & rmin & ":" & "0" & tmps
                    End If

                    ' For a two-digit hour, overflowing minutes are reduced, so 12, 75, 20 gives
                    ' "13:15:20".
                    If (tmps > 9) And (tmps < 60) And (rhrs > 9) And (rmin >= 60) Then
                        rsec = 0
                        rsec = CInt(rmin Mod 60)
                        lrd = CInt(rmin \ 60)
                        rmin = rsec
                        rhrs = rhrs + lrd
                        rmin = rsec
                        rsec = 0
                        lrmin = 0
                        If rhrs <= 9 And tmps <= 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps <= 9 And rmin > 9 Then
                            hr = "0" & rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs <= 9 And tmps > 9 And rmin <= 9 Then
                            hr = "0" & rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin <= 9 Then
                            hr = rhrs & ":" & "0" & rmin & ":" & tmps
                        ElseIf rhrs > 9 And tmps <= 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & "0" & tmps
                        ElseIf rhrs > 9 And tmps > 9 And rmin > 9 Then
                            hr = rhrs & ":" & rmin & ":" & tmps

                        End If

                    End If

                    ' These final checks set hr for the shapes that remain after all carries.
                    If (rhrs <= 9) And (tmps > 9) And (rmin > 9) Then
                        hr = "0" & rhrs & ":" & rmin & ":" & tmps
                    End If

                    If (rhrs > 9) And (tmps > 9) And (rmin <= 9) Then
                        hr = rhrs & ":" & "0" & rmin & ":" & tmps
                    End If
                    If (rhrs > 9) And (tmps <= 9) And (rmin <= 9) Then
                        hr = rhrs & ":" & "0" & rmin & ":" & "0" & tmps
                    End If

                    ' Stores Today as the logout date. The LoID 2 path instead stores the Clock
                    ' logout value read back after its update.
                    lStrSQL = "UPDATE ClockSum SET Tina_LogoutChecks='" & 1 & "',Tina_LogoutDates='" & Today & "',Tina_TotalHrsWorkeds='" & hr & "' WHERE PersonID = " & lRs.Fields("PersonID").Value & ""
                    lRs2 = getRS(lStrSQL)
                    MsgBox("You are successfully Logged out. Enjoy your day!", MsgBoxStyle.Information, "4CLOCK")
                    Exit Function
                End If
            End If
            lRs2.MoveNext()
        End While
    End Function

    ''' <summary>
    ''' Fills the reason list the same way frmlogout_Load does, but clears the items first, so
    ''' repeated calls do not duplicate entries. It does not call OpenConnection itself.
    ''' </summary>
    Public Function Reason()
        On Error Resume Next

        Dim lRs As ADODB.Recordset
        Dim k As Short

        lRs = New ADODB.Recordset

        ' As in frmlogout_Load, the greeting is set before Myname is converted to proper case.
        lblname.Text = "Hi " & Myname

        Myname = StrConv(Myname, vbProperCase)
        cmblogout.Items.Clear()

        Dim lStrSQL As Object

        lStrSQL = "SELECT * FROM LogoutReason"

        lRs = getRS(lStrSQL)
        ' Selecting each reason as it is added fires SelectedIndexChanged. If RecordCount is not
        ' above 0, the list is left empty with no "Other" entry.
        If lRs.RecordCount > 0 Then
            lRs.MoveFirst()

            While (Not (lRs.EOF))
                cmblogout.Items.Add((lRs.Fields("Logoutreason").Value))
                cmblogout.SelectedIndex = k
                k = k + 1
                lRs.MoveNext()
            End While

            cmblogout.Items.Add(("Other"))
            cmblogout.SelectedIndex = 0
        End If

    End Function
End Class
