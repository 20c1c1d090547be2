' Records leave for one employee, whose PersonID, SexID, DateEmployed and strPerson the caller
' sets before the form loads, because every query uses them. Load fills the leave-type combo,
' lists past LeaveTran rows, works out annual leave earned, taken and carried over, and reads the
' person's working-day flags. Choosing a leave type computes days due. Changing either date makes
' CheckWeekend recount working days into txtDays, using the module-level blnPers* flags that
' LoadWorkingDays sets. Close validates, saves a new LeaveTran row and disposes the form, while
' Undo disposes it without saving.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmLeavemanagement
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the single shared form instance used through DefInstance.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmLeavemanagement
	''' <summary>
	''' True only while DefInstance is constructing a new form.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public CallInt As Integer
	Public blnAdd As Boolean
	''' <summary>
	''' Key used in every LeaveTran, PersonAllowedLeave, PersonData and Person_WorkingDays query
	''' here, so it must be set before Load runs.
	''' </summary>
	Public PersonID As Integer
	Public Code As String 'Code ID of the leave type
	Public CodeID As Integer 'Code ID of the allowed leave.
	Public CodeName As String
	Public DaysTaken As Integer
	''' <summary>
	''' Compared against the literal "Male" to block leave type 4.
	''' </summary>
	Public SexID As String
	''' <summary>
	''' Whole calendar-month boundaries between DateEmployed and today, set by
	''' CalaculateLeaveDaysEarned and used to pro-rate leave.
	''' </summary>
	Public Months As Integer
	Public DateEmployed As Date
	Public strPerson As String
	''' <summary>
	''' Creates a new form when none exists or the last one was disposed, so callers always get a
	''' usable instance.
	''' </summary>
	Public Shared Property DefInstance() As frmLeavemanagement
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLeavemanagement()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmLeavemanagement)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	''' <summary>
	''' Days due for leave type 1 come from the annual-leave boxes filled at load, earned - taken +
	''' carried over, so 21 - 5 + 2 gives 18. Other types use the person's allowed Duration less all
	''' days already booked under that type, plus carried over, so 10 - 3 + 0 gives 7.
	''' </summary>
	Private Sub cboLeaveTypes_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLeaveTypes.Change
		Dim DaysTaken As Integer
		Dim RsLT As New ADODB.Recordset
        If cboLeaveTypes.CtlText <> "" Then
            ' Leave type 4 is refused for a male employee, and the combo and days due are reset.
            If Val(cboLeaveTypes.BoundText) = 4 And SexID = "Male" Then
                MsgBox(" A male can not take maternity leave", MsgBoxStyle.Information)
                cboLeaveTypes.BoundText = 0
                txtDaysDue.Text = 0
            Else
                Dim strSQL As String = " SELECT sum(Days) as DaysTaken from LeaveTran where PersonID  = " & PersonID & " AND LeaveType = " & Val(cboLeaveTypes.BoundText) & ""
                RsLT = getRS(strSQL, False)
                ' SUM returns one NULL row when the person has no transactions of this type, so
                ' NULL becomes 0.
                If RsLT.RecordCount <> 0 Then DaysTaken = (IIf(IsDBNull(RsLT("DaysTaken").Value), 0, RsLT("DaysTaken").Value))
                ' The same recordset variable is reused for the allowance row of the selected
                ' type.
                RsLT = getRS("select Duration from PersonAllowedLeave where PersonID  = " & PersonID & " AND LeavetypeID = " & Val(cboLeaveTypes.BoundText) & " ", False)
                If Val(cboLeaveTypes.BoundText) = 1 Then
                    'get days due
                    txtDaysDue.Text = Val(txtLeaveDaysEarned.Text) - Val(txtLeaveDaysTaken.Text) + Val(txtDaysCarriedOver.Text)
                Else
                    If RsLT.RecordCount <> 0 Then
                        txtDaysDue.Text = RsLT("Duration").Value - DaysTaken + Val(txtDaysCarriedOver.Text)
                    Else
                        ' With no allowance row for this person and type, no days are due.
                        txtDaysDue.Text = 0
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        Dim Response As MsgBoxResult
        ' Cells(0) holds LeaveTranID and Cells(5) holds Processed, following the column order
        ' LoadLeaveTran adds.
        If Val(lvwLeavemenagement.Rows.Count) > 0 Then
            If lvwLeavemenagement.CurrentCell IsNot Nothing Then
                Response = MsgBox("Are you sure that you want to delete the leave taken", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

                If Response = MsgBoxResult.Yes Then
                    ' Only rows not yet processed can be deleted. The PersonID filter also keeps
                    ' the delete to this employee's rows.
                    If Not CBool(lvwLeavemenagement.CurrentRow.Cells(5).Value) Then
                        Call getRS(" DELETE FROM Leavetran Where   LeaveTranID = " & lvwLeavemenagement.CurrentRow.Cells(0).Value & " AND PersonID= " & PersonID & "", False)
                        AuditTrack(" has deleted leave days for " & strPerson & "")
                        LoadLeaveTran()
                    Else
                        MsgBox(" Period for this leave is already ended therefore can't be deleted", MsgBoxStyle.Information)
                    End If
                End If
            Else
                ' With no row selected, the entry controls are cleared instead.
                cboLeaveTypes.defText = Nothing
                txtDays.Text = ""
                txtDaysDue.Text = ""
                txtEndDate.Text = ""
                txtStartDate.Text = ""
            End If
        End If
    End Sub
	''' <summary>
	''' Inserts with no checks of its own, because cmdClose_Click calls Validate_Renamed first. Any
	''' conversion or database error, such as CLng on an empty txtDays, jumps to L1, shows the
	''' number and description, and leaves through L0.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        On Error GoTo L1
		Dim RsLeaveT As New ADODB.Recordset
        ' Runs before the insert on every save.
        Call DropWageUpdateTable()

        getRS(" INSERT INTO LEAVETRAN(PersonID,WagePeriodNumber,LeaveType,Days,DateStarted,DateEnded,Processed) " & _
        "VALUES(" & PersonID & "," & gintCompanyPeriod & " ," & CLng(cboLeaveTypes.BoundText) & " , " & CLng(txtDays.Text) & ",'" & CDate(DTPicker1.Value) & "','" & CDate(DTPicker2.Value) & "',0)", False)
        Call LoadLeaveTran()
        AuditTrack(" has entered leave days for " & strPerson & "")
        ' The grid is reloaded and the audit entry written before the inputs are cleared.
        Call ClearControls()
L0:
		Exit Sub
L1: 

		MsgBox(Err.Number & "-" & Err.Description)
		Resume L0
	End Sub
	''' <summary>
	''' Checks run in order, and the first failure shows its message and returns False. Days taken
	''' must be above 0 and no more than days due, and the end date must not be before the start
	''' date.
	''' </summary>
	Private Function Validate_Renamed() As Boolean
		Dim RsTran As ADODB.Recordset
		Dim StrTran As String
		Validate_Renamed = False
        RsTran = New ADODB.Recordset
        If cboLeaveTypes.CtlText = "" Then
            MsgBox("Please enter the leave type", MsgBoxStyle.Information)
        ElseIf txtStartDate.Text = "" Then
            MsgBox("Please enter the start date", MsgBoxStyle.Information)
        ElseIf txtEndDate.Text = "" Then
            MsgBox("Please enter the end date", MsgBoxStyle.Information)
        ElseIf Val(txtDays.Text) <= 0 Then
            MsgBox("Please note that the days taken should be greater than 0", MsgBoxStyle.Information)
        ElseIf Val(txtDays.Text) > Val(txtDaysDue.Text) Then
            MsgBox("Please note that the days taken are greater than the days due", MsgBoxStyle.Information)
        ElseIf CDate(txtEndDate.Text) < CDate(txtStartDate.Text) Then
            MsgBox("Please enter a valid end of date that is greater than the start date", MsgBoxStyle.Information)
            txtEndDate.Focus()
        Else
            ' Fetches the person's most recent transaction of any type, but returns it only if
            ' that row is of the selected type. If the latest row is another type, nothing comes
            ' back and the overlap check is skipped.
            StrTran = "SELECT * FROM LeaveTran where PersonID =" & PersonID & " AND LeaveTranID =(SELECT max(LeaveTranID) FROM LeaveTran WHere PersonID = " & PersonID & ") AND Leavetype = " & Val(cboLeaveTypes.BoundText) & ""
            RsTran = getRS(StrTran, False)
            If RsTran.RecordCount <> 0 Then
                ' The new start date must fall after the end date of that latest same-type entry.
                If txtStartDate.Text <= RsTran("DateEnded").Value Then
                    MsgBox("Please note that the start date selected has already been selected" & vbCrLf & " Hint:Please choose a later date than the previous end date", MsgBoxStyle.Information)
                Else
                    Validate_Renamed = True
                End If
            Else
                Validate_Renamed = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Rebuilds the grid with the newest end date first. The inner join leaves out transactions
    ''' whose leave type has no LeaveTypes row.
    ''' </summary>
    Private Sub LoadLeaveTran()
        lvwLeavemenagement.Rows.Clear()
        Dim rslvw As New ADODB.Recordset
        Dim StrLvw As String
        StrLvw = "SELECT LeaveTran.LeaveTranID, LeaveTran.PersonID, LeaveTran.WagePeriodNumber, LeaveTypes.LeaveType, LeaveTran.Days, LeaveTran.DateStarted, LeaveTran.DateEnded, LeaveTran.Processed  FROM LeaveTypes INNER JOIN LeaveTran ON LeaveTypes.LeaveTypeID = LeaveTran.LeaveType WHERE LeaveTran.PersonID = " & PersonID & " Order By LeaveTran.DateEnded Desc"
        rslvw = getRS(StrLvw, False)
        If rslvw.RecordCount > 0 Then
            rslvw.MoveFirst()
            While Not rslvw.EOF
                ' Column order is ID, leave type name, days, start, end, Processed, wage period,
                ' and cmdDelete_Click reads columns 0 and 5 by position.
                lvwLeavemenagement.Rows.Add(rslvw.Fields(0).Value, rslvw.Fields("LeaveType").Value, rslvw.Fields("Days").Value, CDate(rslvw.Fields("DateStarted").Value).Date, CDate(rslvw.Fields("DateEnded").Value).Date, rslvw.Fields("Processed").Value, rslvw.Fields("WagePeriodNumber").Value)
                rslvw.MoveNext()
            End While
        End If
    End Sub
	
	''' <summary>
	''' Resets the entry controls after a successful save.
	''' </summary>
	Private Sub ClearControls()
		cboLeaveTypes.defText = Nothing
		txtStartDate.Text = Nothing
		txtEndDate.Text = Nothing
		txtDaysDue.Text = Nothing
		txtDays.Text = Nothing
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		' When validation fails, control jumps past Dispose so the user can correct the form.
		' After cmdSave_Click returns, the form is disposed even if the save reported an error.
		If Validate_Renamed = True Then
			cmdSave_Click(cmdSave, New System.EventArgs())
		Else
			GoTo L0
		End If
		Me.Dispose()
L0: 
	End Sub
	
	Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
		Me.Dispose()
	End Sub
	
	''' <summary>
	''' Setting txtStartDate also raises txtStartDate_TextChanged, which recounts when an end date
	''' exists, so the count runs twice with the same result. Errors are ignored.
	''' </summary>
	Private Sub DTPicker1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.Change
        On Error Resume Next
        txtStartDate.Text = DTPicker1.Value
        If txtEndDate.Text <> "" Then
            Call CheckWeekend()
        End If
    End Sub
	
	''' <summary>
	''' Puts the picker's current date into the text box as soon as the picker gets focus.
	''' </summary>
	Private Sub DTPicker1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.Enter
        txtStartDate.Text = DTPicker1.Value
    End Sub
	
	Private Sub DTPicker2_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker2.Change
        On Error Resume Next
        txtEndDate.Text = DTPicker2.Value
        Call CheckWeekend()
    End Sub
	
	Private Sub DTPicker2_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker2.ClickEvent
        On Error Resume Next
        txtEndDate.Text = DTPicker2.Value
    End Sub
	
	Private Sub DTPicker2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker2.Enter
        txtEndDate.Text = DTPicker2.Value
    End Sub
	
	''' <summary>
	''' Both pickers start at today. The working-day flags load last, and CheckWeekend depends on
	''' them.
	''' </summary>
	Private Sub frmLeavemanagement_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        DTPicker1.Value = VB.Today
        DTPicker2.Value = VB.Today
        Call LoadCombo()
        Call LoadLeaveTran()
        Call CalaculateLeaveDaysEarned()
        Call LoadWorkingDays()
    End Sub
	''' <summary>
	''' Leave types are sorted by their second column. BoundText of the combo is later used as the
	''' leave type ID in LeaveTran and PersonAllowedLeave.
	''' </summary>
	Private Sub LoadCombo()
		Dim RsCombo As New ADODB.Recordset
		RsCombo = getRS("Select * from LeaveTypes Order By 2", False)
		cboLeaveTypes.RowSource = RsCombo
	End Sub
	
	''' <summary>
	''' After more than 12 months the full annual Duration is earned. Otherwise it is pro-rated, so
	''' a Duration of 21 over 6 months gives 21 / 12 * 6 = 10.5. A balance from PersonData is
	''' carried over only past 12 months and when blnCarryOver is set.
	''' </summary>
	Private Sub CalaculateLeaveDaysEarned()
		Dim DaysTaken As Integer
		On Error GoTo L1
		Dim RsTran As New ADODB.Recordset
		Dim RsPerson As New ADODB.Recordset
		Dim StrTran As String
		Dim StrDays As String
		'Get leave days taken
		StrDays = " SELECT sum(Days) as DaysTaken from LeaveTran where PersonID  = " & PersonID & " AND LeaveType = 1 "
		RsTran = getRS(StrDays, False)
		If RsTran.RecordCount <> 0 Then DaysTaken = (IIf(IsDBNull(RsTran("DaysTaken").Value), 0, RsTran("DaysTaken").Value))
		' If the person has no type-1 allowance row, reading Duration raises an error. The handler
		' shows it and the remaining boxes are left unfilled.
		RsTran = getRS("select Duration from PersonAllowedLeave where LeavetypeID =1 AND PersonID = " & PersonID & "", False)
        ' Abs keeps the month count positive even if DateEmployed is after today.
        Months = Math.Abs(VB.DateDiff(DateInterval.Month, DateEmployed, Today))
		If Months > 12 Then
            If blnCarryOver Then 'If carry Over is allowed then check for days carried over from previous years
                txtLeaveDaysEarned.Text = RsTran.Fields("Duration").Value 'Leave days earned.
                RsPerson = getRS("Select PersonData_LeaveBalance FROM PersonData Where PersonData_PersonID = " & PersonID & "", False)
                ' A NULL stored balance is shown as 0.
                txtDaysCarriedOver.Text = (IIf(IsDBNull(RsPerson.Fields("PersonData_LeaveBalance").Value), "0", RsPerson.Fields("PersonData_LeaveBalance").Value))
            Else
                txtLeaveDaysEarned.Text = RsTran.Fields("Duration").Value 'Leave days earned.
                txtDaysCarriedOver.Text = 0
            End If
		Else
            txtLeaveDaysEarned.Text = (RsTran.Fields("Duration").Value / 12) * Months 'Leave days earned.
            txtDaysCarriedOver.Text = 0
        End If
        

        txtLeaveDaysTaken.Text = DaysTaken
        'get date of last leave taken
        StrTran = "SELECT * FROM LeaveTran where PersonID =" & PersonID & " AND LeaveTranID =(SELECT max(LeaveTranID) FROM LeaveTran WHere PersonID = " & PersonID & ")"
        RsTran = getRS(StrTran, False)
        If RsTran.RecordCount <> 0 Then
            txtLastDateLeaveTaken.Text = CDate(RsTran("DateEnded").Value).Date 'last date leave was taken
        Else
            txtLastDateLeaveTaken.Text = "N/A"   'last date leave was taken
        End If
L0:
		Exit Sub
L1: 

        MsgBox(Err.Description)
        Resume L0
    End Sub
	
	Private Sub frmLeavemanagement_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
	End Sub
	
	''' <summary>
	''' Stored flags below 0 are set to 1 because CheckWeekend counts a day only when its flag
	''' equals 1. If the person has no row, the company-wide day flags are copied and inserted, so
	''' later loads find a stored row.
	''' </summary>
	Private Sub LoadWorkingDays()
		Dim rs As New ADODB.Recordset
		Dim strSELECT As String
		strSELECT = "SELECT * FROM Person_WorkingDays WHERE PersonID = " & PersonID
		rs = getRS(strSELECT, False)
        If rs.RecordCount <> 0 Then
            blnPersMon = rs.Fields("Mon").Value
            blnPersTues = rs.Fields("Tue").Value
            blnPersWed = rs.Fields("Wed").Value
            blnPersThur = rs.Fields("Thur").Value
            blnPersFrid = rs.Fields("Fri").Value
            blnPersSat = rs.Fields("Sat").Value
            blnPersSun = rs.Fields("Sun").Value
            If blnPersMon < 0 Then blnPersMon = 1
            If blnPersTues < 0 Then blnPersTues = 1
            If blnPersWed < 0 Then blnPersWed = 1
            If blnPersThur < 0 Then blnPersThur = 1
            If blnPersFrid < 0 Then blnPersFrid = 1
            If blnPersSat < 0 Then blnPersSat = 1
            If blnPersSun < 0 Then blnPersSun = 1

        Else
            blnPersMon = blnMonday
            blnPersTues = blnTuesday
            blnPersWed = blnWednesday
            blnPersThur = blnThursday
            blnPersFrid = blnFriday
            blnPersSat = blnSaturday
            blnPersSun = blnSunday

            strSELECT = "  INSERT INTO Person_WorkingDays(Mon,Tue,Wed ,Thur,Fri,Sat,Sun,PersonID) " & _
            " VALUES(" & CInt(blnPersMon) & "," & CInt(blnPersTues) & "," & CInt(blnPersWed) & "," & CInt(blnPersThur) & "," & CInt(blnPersFrid) & "," & CInt(blnPersSat) & "," & CInt(blnPersSun) & ", " & PersonID & " )"
            getRS(strSELECT, False)
        End If

    End Sub

    Private Sub txtDays_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDays.TextChanged
    End Sub
    Private Sub txtDays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDays.Leave

    End Sub
    ''' <summary>
    ''' Walks every whole day from DateFrom to DateTo inclusive by stepping through OLE Automation
    ''' date numbers. A day counts only when its weekday flag is 1 and CheckHolidays returns True
    ''' for it. With Monday to Friday flagged, Friday to the next Monday gives 2, provided both pass
    ''' CheckHolidays. An end before the start skips the loop and gives 0.
    ''' </summary>
    Public Sub CheckWeekend()
        Dim i As Object
        Dim DateFrom As Date
        Dim DateTo As Date
        Dim NoOfWorkDays As Short
        Dim daytype As Object
        DateFrom = DTPicker1.Value
        DateTo = DTPicker2.Value
        NoOfWorkDays = 0
        For i = DateFrom.ToOADate() To DateTo.ToOADate() Step 1
            daytype = Date.FromOADate(CDbl(i))
            ' With vbSunday as the first day, Weekday returns 1 for Sunday through 7 for Saturday.
            If Weekday(CDate(daytype), vbSunday) = 1 Then
                If blnPersSun = 1 Then
                    If CheckHolidays(CDate(daytype)) = True Then
                        NoOfWorkDays = NoOfWorkDays + 1
                    End If
                End If
            ElseIf Weekday(CDate(daytype), vbSunday) = 2 Then
                If blnPersMon = 1 Then
                    If CheckHolidays(CDate(daytype)) = True Then
                        NoOfWorkDays = NoOfWorkDays + 1
                    End If
                End If
            ElseIf Weekday(CDate(daytype), vbSunday) = 3 Then
                If blnPersTues = 1 Then
                    If CheckHolidays(CDate(daytype)) = True Then
                        NoOfWorkDays = NoOfWorkDays + 1
                    End If
                End If
            ElseIf Weekday(CDate(daytype), vbSunday) = 4 Then
                If blnPersWed = 1 Then
                    If CheckHolidays(CDate(daytype)) = True Then
                        NoOfWorkDays = NoOfWorkDays + 1
                    End If
                End If
            ElseIf Weekday(CDate(daytype), vbSunday) = 5 Then
                If blnPersThur = 1 Then
                    If CheckHolidays(CDate(daytype)) = True Then
                        NoOfWorkDays = NoOfWorkDays + 1
                    End If
                End If
            ElseIf (Weekday(CDate(daytype), vbSunday) = 6) Then
                If blnPersFrid = 1 Then
                    If CheckHolidays(CDate(daytype)) = True Then
                        NoOfWorkDays = NoOfWorkDays + 1
                    End If
                End If
            ElseIf (Weekday(CDate(daytype), vbSunday) = 7) Then
                If blnPersSat = 1 Then
                    If CheckHolidays(CDate(daytype)) = True Then
                        NoOfWorkDays = NoOfWorkDays + 1
                    End If
                End If
            End If
        Next
        ' This count becomes the days taken that Validate_Renamed compares with days due.
        txtDays.Text = NoOfWorkDays

    End Sub
	''' <summary>
	''' Recounts only once both dates are present.
	''' </summary>
	Private Sub txtEndDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEndDate.TextChanged
        If txtStartDate.Text <> "" Then
            Call CheckWeekend()
        End If
    End Sub
	
	''' <summary>
	''' Recounts only once both dates are present.
	''' </summary>
	Private Sub txtStartDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStartDate.TextChanged
        If txtEndDate.Text <> "" Then
            Call CheckWeekend()
        End If
    End Sub
	
	''' <summary>
	''' Returns its result as a Boolean boxed in Object, decided separately for each weekday case
	''' under Sunday-first numbering.
	''' </summary>
	Public Function IsWeekday(ByRef SomeDate As Object) As Object
		'This function will tell if the date is a weekday
		Select Case Weekday(SomeDate, vbSunday)
			Case vbSunday
				IsWeekday = False
			Case vbMonday
				IsWeekday = True
			Case vbTuesday
				IsWeekday = True
			Case vbWednesday
				IsWeekday = True
			Case vbThursday
				IsWeekday = True
			Case vbFriday
				IsWeekday = False
			Case vbSaturday
				IsWeekday = False
		End Select
	End Function
End Class
