''' <summary>
''' A form for manually entering a login and logout time pair for the person whose quick-access code
''' is held in lIDc. On load it fills both boxes with the current time; if that person has an open
''' Clock1 row, it shows that row's login time and disables the clock-in button. OK checks the two
''' dates, then either clocks the person out at the logout time if a row is open, or clocks them in
''' at the login time and opens frmlogout with the logout time. Closing is cancelled while the
''' person is still clocked in.
''' </summary>
Friend Class frmmaintaindb
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmmaintaindb
	Private Shared m_InitializingDefInstance As Boolean
	
	Public Shared Property DefInstance() As frmmaintaindb
		Get
			' A new form is built whenever the old one was disposed, which cmdback_Click and
			' cmdOK_Click both do.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag is true only while the constructor runs.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmmaintaindb()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmmaintaindb)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdback.Click
		Me.Dispose()
	End Sub
	
	Private Sub cmdin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdin.Click
		' Sets the shared MfordtPicker to 2 before the modal picker opens; cmdout_Click sets 3
		' instead.
		MfordtPicker = 2
		frmdatepicker.ShowDialog()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		On Error Resume Next
		Dim absBirthDate, datLogDate As Date
		Dim R1 As ADODB.Recordset
		Dim lngPersonID As Integer
        Dim rclock As New ADODB.Recordset

        ' This runs before the empty-text checks, so two empty boxes get this message rather than
        ' the missing-date one.
        If txtlogin.Text = txtlogout.Text Then
            MsgBox("Please enter the correct 'login date and time' and 'logout date and time'.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            txtlogin.Focus()
            Exit Sub
        End If
		R1 = getRS("SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "'", False)
        lngPersonID = CInt(R1.Fields("PersonID").Value)
        
		If txtlogin.Text = "" Then
			MsgBox("Please enter the login date and time ")
			txtlogin.Focus()
			Exit Sub
		End If
		If txtlogout.Text = "" Then
			MsgBox("Please enter the logout date and time ")
			txtlogout.Focus()
			Exit Sub
		End If
		
		If Not IsDate(txtlogin.Text) Then
			MsgBox("Please enter the login date and time ")
			txtlogin.Focus()
			Exit Sub
		End If
		If Not IsDate(txtlogout.Text) Then
			MsgBox("Please enter the logout date and time ")
			txtlogout.Focus()
			Exit Sub
		End If
		' Despite its name, absBirthDate holds the login time and datLogDate the logout time.
		absBirthDate = txtlogin.Text
		datLogDate = txtlogout.Text
		' The test is strict, so equal times written as different text pass through to the clock
		' logic.
		If absBirthDate > datLogDate Then
			MsgBox("The Login date must be earlier than the Logout date.", MsgBoxStyle.OkCancel)
			txtlogin.Focus()
			Exit Sub
		End If
		Dim strLogoutType As String
		' IT'S more secure to check if the person is really logged in
		rclock = getRS("SELECT * FROM Clock1 WHERE ((PersonID=" & lngPersonID & ") AND (Tina_LogoutDate1 is null or Tina_LogoutDate1 = ''))", False)
		' An open row means the person is clocked in, so only the logout time is used and the
		' record is closed as a Maintenance logout.
		If rclock.RecordCount > 0 Then
            If ValidateClockin(False, lngPersonID, True, "", datLogDate, False) Then
                strLogoutType = "Maintenance"
                Call frmmainA.ClockOut(lngPersonID, datLogDate, strLogoutType)
                Me.Dispose()
                Exit Sub
            End If
        ElseIf rclock.RecordCount < 1 Then
            ' the following must be true
            ' 1 the employee is not clocked in
            ' 2 If the employee is an admin or above then they do not need to worry about anything else
            ' 3 If the employee is not an admin and shift checking is activated
            ' then it needs to verify if all clock-ins are completed
            If ValidateClockin(True, lngPersonID, True, "", absBirthDate, True) Then
                ' The person is clocked in at the login time first, so frmlogout has an open
                ' record to close at datLogDate.
                frmmainA.Clockin(lngPersonID, absBirthDate)
                With frmlogout
                    .mdtLogoutDate = datLogDate
                    .mblnDisplayMessage = True
                    .mblnOverride = False
                    ' LoID and TXAccess are shared values set before the modal dialog opens.
                    LoID = 3
                    .Command1.Enabled = False
                    TXAccess = lIDc
                    .ShowDialog()
                    ' If frmlogout left the person clocked in, the form stays open with clock-in
                    ' disabled, because closing would be cancelled anyway.
                    If IsClockedIn(lngPersonID, rclock) Then
                        cmdin.Enabled = False
                    Else
                        Me.Dispose()
                    End If
                End With
            End If
        End If
		
	End Sub
	
	Private Sub cmdout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdout.Click
		MfordtPicker = 3
		frmdatepicker.ShowDialog()
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' Command1 behaves exactly like the back button.
		Call cmdback_Click(cmdback, New System.EventArgs())
	End Sub
	
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
		Call cmdOK_Click(cmdok, New System.EventArgs())
	End Sub
	
	Private Sub frmmaintaindb_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rs As New ADODB.Recordset
		' Both boxes start at the current date and time, in text form.
		txtlogin.Text = Now
		txtlogout.Text = Now
		
		rs = getRS("SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "'", False)
        Myname = CStr(rs.Fields("Person_FirstName").Value)
        lblname.Text = "You are maintaining " & Myname & "'s record"
        Myname = StrConv(Myname, VbStrConv.ProperCase)
        
		' The PersonID is read from the Person recordset before rs is replaced by the Clock1
		' query.
		rs = getRS("SELECT * FROM Clock1 WHERE Clock1.PersonID=" & rs.Fields("PersonID").Value & "  and (Tina_LogoutDate1 is null or Tina_LogoutDate1 = '')", False)
		
		If TestRs(rs) Then
			' The open row's login time replaces the default, so the user only needs to set the
			' logout time.
			txtlogin.Text = GetFieldValueString(rs, "Tina_LoginDate1")
			cmdin.Enabled = False
			Command1.Enabled = True
		Else
			cmdin.Enabled = True
			Command1.Enabled = False
		End If
	End Sub
	
	Private Sub frmmaintaindb_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' A True Cancel converts to -1. Setting 1 below and assigning it back both give True,
		' because any nonzero Short converts to True.
		Dim Cancel As Short = eventArgs.Cancel
        Dim rs As ADODB.Recordset
		Dim lngPersonID As Integer
		
		rs = getRS("SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "'", False)
		lngPersonID = CInt(GetFieldValueDouble(rs, "PersonID"))
		' If lngPersonID is in the clock1 table with no logout date
		' Don't allow the Unload
        If IsClockedIn(lngPersonID, rs) Then
            MsgBox("For a manual entry the person must be completely logged out.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name)
            Cancel = 1
        End If
        
		eventArgs.Cancel = Cancel
	End Sub
End Class
