' Logout dialog that records why a user is leaving and closes their open clock entry. On load it
' fills the reason list from the LogoutReason table and appends an Other entry that reveals a
' free-text box. Unless LoID is 3, it then runs the logout at once with the first reason. The
' logout handler branches on the shared LoID value: 2 validates and clocks the person out through
' frmmainA, and 3 runs LogoutForManager, which closes each open Clock1 row and adds the worked
' time to ClockSum. Both paths end in cmdback_Click, which resets TXAccess and LoID and disposes
' the form; this is the only way out, since Closing always cancels.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.ComponentModel
Friend Class frmlogout
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Backing store for DefInstance, set either by the getter or by the constructor when this form
    ''' is the application's entry form.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmlogout
    ''' <summary>
    ''' True only while DefInstance is building a new form, so the constructor knows to register
    ''' itself as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' When True, the LoID 2 path validates the clock-out and stops on failure; when False,
    ''' validation is skipped and the logout is treated as valid.
    ''' </summary>
    Public mblnDisplayMessage As Boolean
    ''' <summary>
    ''' Logout time used by both clock-out paths; Form_Initialize_Renamed sets it to the
    ''' construction time, so a caller must assign it to use any other time.
    ''' </summary>
    Public mdtLogoutDate As Date
    Public mblnOverride As Boolean
    ''' <summary>
    ''' True from the end of Load until Closed.
    ''' </summary>
    Public mblnisLoaded As Boolean

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' EntryPoint is Nothing when the assembly has no entry point; the resulting
                    ' exception is caught, and the form is then simply not registered.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
        Form_Initialize_Renamed()
    End Sub

    Public Shared Property DefInstance() As frmlogout
        Get
            ' A disposed instance is replaced, so after cmdback_Click disposes the form, the next
            ' access builds a fresh one with a new mdtLogoutDate.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmlogout()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmlogout)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmblogout_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmblogout.TextChanged

    End Sub
    Private Sub cmblogout_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmblogout.SelectedIndexChanged
        On Error Resume Next

        Dim rstlogoutreson As New ADODB.Recordset

        ' Other shows the free-text box and its label, and any other reason hides them;
        ' cmdlogout_Click and LogoutForManager use the box's visibility to choose which text is
        ' the reason.
        If cmblogout.Text = "Other" Then
            txtother.Visible = True
            lblother.Visible = True
            txtother.Focus()
        ElseIf cmblogout.Text <> "Other" Then
            txtother.Visible = False
            lblother.Visible = False
        End If
    End Sub
    Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdback.Click
        ' Every logout path ends here, so these shared values are cleared before the form goes
        ' away and must be set again for the next logout.
        TXAccess = 0
        LoID = 0

        Me.Dispose()
    End Sub

    Private Sub cmdlogout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdlogout.Click
        On Error Resume Next
        Dim mblnValidatedLogin As Boolean
        Dim ldtLogout As String
        Dim lstrDescription As String
        Dim lintMyID As Integer
        Dim strFirstname As String
        Dim strLastname As String
        Dim strLR As String

        ldtLogout = Now()
        lstrDescription = Now

        ' With Other chosen, the text box must be filled; otherwise the combo must have a value.
        ' The accepted text is copied into OtherREs.
        If txtother.Visible = True And txtother.Text = "" Then
            MsgBox("Please enter logout reason in the 'Other' Text Box", MsgBoxStyle.Information)
            txtother.Focus()
            Exit Sub
        ElseIf txtother.Visible = False And cmblogout.Text = "" Then
            MsgBox("Please select logout reason from drop down menu.", MsgBoxStyle.Information)
            Exit Sub
        Else
            If txtother.Visible = True And txtother.Text <> "" Then
                OtherREs = txtother.Text
            ElseIf txtother.Visible = False And cmblogout.Text <> "" Then
                OtherREs = cmblogout.Text
            End If
        End If


        Dim rstuser As ADODB.Recordset
        ' The person is found by quick-access code, with single quotes doubled for the SQL
        ' literal.
        rstuser = getRS("SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(TXAccess, "'", "''") & "' ", False)
        strFirstname = rstuser.Fields("Person_Firstname").Value
        strLastname = rstuser.Fields("Person_LastName").Value
        lintMyID = GetFieldValueDouble(rstuser, "PersonID")

        If LoID = 2 Then

            If mblnDisplayMessage = True Then
                ' Validation is checked against mdtLogoutDate; strLR is the text shown if it
                ' fails.
                mblnValidatedLogin = ValidateClockin(False, lintMyID, mblnDisplayMessage, strLR, mdtLogoutDate, False)
            Else
                mblnValidatedLogin = True
            End If

            If Not mblnValidatedLogin And mblnDisplayMessage Then
                frmmainA.SetInfo(strLR)
                SleepFor(glngDelay)
                Exit Sub
            End If


            If txtother.Visible = True Then
                frmmainA.ClockOut(lintMyID, mdtLogoutDate, (txtother.Text))
            Else
                frmmainA.ClockOut(lintMyID, mdtLogoutDate, (cmblogout.Text))
            End If

            ' The full name is cut to 18 characters: a 25-character name shows only its first 18,
            ' while a 7-character name is shown whole.
            frmmainA.SetInfo(VB.Left(strFirstname & " " & strLastname, 18) & ", you have logged OUT")
            SleepFor(glngDelay)



            ' The message stays for glngDelay before the info line is cleared and the form closes.
            frmmainA.SetInfo("")
            cmdback_Click(cmdback, New System.EventArgs())

        ElseIf LoID = 3 Then

            ' LogoutForManager looks the person up again from lIDc rather than using the TXAccess
            ' lookup above.
            Call LogoutForManager()

            cmdback_Click(cmdback, New System.EventArgs())

        End If

    End Sub
    Private Sub cmdNew_Click()

    End Sub

    Private Sub cmdmaintain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdmaintain.Click

        focusMdi()
        ' The maintenance dialog is modal, so this handler waits until it closes.
        frmmaintainLreason.ShowDialog()
        focusMdi()
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        cmdback_Click(cmdback, New System.EventArgs())
    End Sub
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
        cmdlogout_Click(cmdlogout, New System.EventArgs())
    End Sub
    Private Sub Form_Initialize_Renamed()

        ' Captured once per instance, so the logout time is when the form was built, not when the
        ' button is pressed.
        mdtLogoutDate = Now
        mblnisLoaded = False

    End Sub
    Private Sub frmlogout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter (13) runs the logout and Escape (27) leaves through cmdback_Click.
        If KeyAscii = 13 Then
            cmdlogout_Click(cmdlogout, New System.EventArgs())
        ElseIf KeyAscii = 27 Then
            cmdback_Click(cmdback, New System.EventArgs())
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub frmlogout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Dim rstlogoutreson As New ADODB.Recordset

        ' ManaLres 2 enables reason maintenance and 0 disables it; any other value leaves the
        ' button as it was.
        If ManaLres = 2 Then
            cmdmaintain.Enabled = True
        ElseIf ManaLres = 0 Then
            cmdmaintain.Enabled = False
        End If
        ' The greeting uses Myname before it is proper-cased, so an input of ANN shows Hi ANN
        ' while the global becomes Ann.
        lblname.Text = "Hi " & Myname
        Myname = StrConv(Myname, vbProperCase)
        rstlogoutreson = getRS("SELECT * FROM LogoutReason", False)

        If rstlogoutreson.RecordCount > 0 Then

            rstlogoutreson.MoveFirst()
            Dim lngRecord As Short
            ' Each SelectedIndex assignment raises SelectedIndexChanged, so the Other box is
            ' re-hidden as rows are added.
            Do While Not rstlogoutreson.EOF
                cmblogout.Items.Add(rstlogoutreson.Fields("LogoutReason").Value)
                cmblogout.SelectedIndex = lngRecord
                lngRecord = lngRecord + 1
                rstlogoutreson.MoveNext()
            Loop
            cmblogout.Items.Add("Other")
            ' Example: rows Break and Lunch give Break, Lunch, Other with Break selected, so the
            ' text box stays hidden and Break becomes the reason.
            cmblogout.SelectedIndex = 0


            ' For any LoID but 3, the logout runs at once without user input; the manager path
            ' waits for a button or Enter. With an empty table, no reasons load and no automatic
            ' logout happens.
            If LoID <> 3 Then
                cmdlogout_Click(cmdlogout, New System.EventArgs())
            End If

        End If
        mblnisLoaded = True

    End Sub
    Public Function LogoutForManager()
        Dim mblnValidatedLogin As Boolean
        Dim ldtMyOtherDate As Date
        Dim lngHoursWorked1 As Integer
        Dim lngMinutesWorked1 As Integer
        Dim lngHoursWorked As Integer
        Dim lngMinutesWorked As Integer
        Dim llngCR As Integer
        Dim ldtOriginalDate As Date
        Dim lstrHoursWorked As String
        Dim lngSeconds As Integer
        Dim loginDate, LogoutReason As String
        Dim rstperson As ADODB.Recordset

        ' Unlike cmdlogout_Click, the person is looked up by lIDc.
        rstperson = getRS("Select * from Person where Person_QuickAccess = '" & Replace(lIDc, "'", "''") & "'", False)
        ldtMyOtherDate = mdtLogoutDate

        If TestRs(rstperson) Then
            Dim rstClockLogin As ADODB.Recordset
            Dim myPersonID As Integer
            myPersonID = GetFieldValueDouble(rstperson, "PersonID")

            ' Open entries are rows whose logout date is null or empty; each is closed in turn.
            rstClockLogin = getRS("Select * from Clock1 where PersonID = " & myPersonID & " and (Tina_LogoutDate1 is null or Tina_LogoutDate1 = '')", False)

            If TestRs(rstClockLogin) Then
                Do Until rstClockLogin.EOF

                    loginDate = GetFieldValueString(rstClockLogin, "Tina_LoginDate1")
                    ' Rows whose login date does not parse are left open.
                    If VB.IsDate(loginDate) Then
                        ldtOriginalDate = CDate(loginDate)

                        mblnValidatedLogin = ValidateClockin(False, myPersonID, True, "", ldtMyOtherDate, False)

                        If mblnValidatedLogin Then

                            ' Elapsed seconds from login to logout: a login at 08:00:00 and a
                            ' logout at 16:30:00 give 30600.
                            llngCR = DateDiff(DateInterval.Second, ldtOriginalDate, ldtMyOtherDate, gdowDayofWeek, FirstWeekOfYear.System)
                            lstrHoursWorked = GetHoursFormat(lngHoursWorked1, lngMinutesWorked1, llngCR, False)

                            If txtother.Visible = True Then
                                LogoutReason = txtother.Text
                            Else
                                LogoutReason = cmblogout.Text
                            End If


                            ' The row is matched on the login date text as read, plus the person
                            ' and an empty logout date; the reason has its single quotes doubled.
                            getRS("update Clock1 set Tina_LogoutDate1 = '" & ldtMyOtherDate & "' ,Tina_HrsWorked1 = '" & lstrHoursWorked & "', Tina_Reason1='" & Replace(LogoutReason, "'", "''") & "' where (Tina_LogoutDate1 is null or Tina_LogoutDate1 = '') and Tina_LoginDate1 = '" & loginDate & "' and personID = " & myPersonID, False)

                            Dim clock1DalretoID As Integer
                            ' Tina1_TinaID links this entry to its ClockSum total.
                            clock1DalretoID = GetFieldValueString(rstClockLogin, "Tina1_TinaID")

                            Dim rstClockSum As ADODB.Recordset
                            rstClockSum = getRS("select * from ClockSum where TinaSum_TinaID = " & clock1DalretoID, False)

                            If TestRs(rstClockSum) Then
                                ' The stored total is split into hours, minutes and seconds before
                                ' this entry's time is added to it.
                                Call SplitTime(GetFieldValueString(rstClockSum, "Tina_TotalHrsWorkeds"), lngHoursWorked, lngMinutesWorked, lngSeconds)
                            End If

                            ' The full elapsed seconds go into the seconds term, and the hour and
                            ' minute variables passed to GetHoursFormat are added to the other two
                            ' terms before the combined parts are formatted back into ClockSum.
                            lngHoursWorked = lngHoursWorked + lngHoursWorked1
                            lngMinutesWorked = lngMinutesWorked + lngMinutesWorked1
                            lngSeconds = lngSeconds + llngCR

                            getRS("update ClockSum set Tina_TotalHrsWorkeds = '" & GetHoursFormat(lngHoursWorked, lngMinutesWorked, lngSeconds, False) & "' where TinaSum_TinaID = " & clock1DalretoID, False)

                        End If
                    End If

                    rstClockLogin.MoveNext()
                Loop
            End If
        End If

    End Function
    ''' <summary>
    ''' Reloads the reason list as Load does, but clears it first and never starts a logout, so it
    ''' can be called on a form that is already loaded.
    ''' </summary>
    Public Function Reason() As Object

        On Error Resume Next
        Dim rstlogoutreson As New ADODB.Recordset


        lblname.Text = "Hi " & Myname
        Myname = StrConv(Myname, vbProperCase)

        cmblogout.Items.Clear()

        rstlogoutreson = getRS("SELECT * FROM LogoutReason", False)

        If rstlogoutreson.RecordCount > 0 Then
            rstlogoutreson.MoveFirst()
            Dim lngRecord As Short
            Do While Not rstlogoutreson.EOF
                cmblogout.Items.Add(rstlogoutreson.Fields("Logoutreason").Value)
                cmblogout.SelectedIndex = lngRecord
                lngRecord = lngRecord + 1
                rstlogoutreson.MoveNext()
            Loop

            cmblogout.Items.Add("Other")
            cmblogout.SelectedIndex = 0

        End If
    End Function

    Private Sub frmlogout_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing


        ' Every close request is cancelled with a message, so the form can only go away through
        ' Dispose in cmdback_Click.
        Dim Cancel As Short = eventArgs.Cancel
        MsgBox("Manual entry must be loged out.", MsgBoxStyle.Information)

        Cancel = 1

        eventArgs.Cancel = Cancel

    End Sub
    Private Sub frmlogout_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Marks the form as no longer loaded, the counterpart of the flag set at the end of Load.
        mblnisLoaded = False

    End Sub
End Class
