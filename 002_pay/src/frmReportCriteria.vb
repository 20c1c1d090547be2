' Collects report criteria (frequency, detailed or summary layout, an optional pay-period range,
' or a single employee) and hands them to frmdetail, which builds the report. On load the form
' fills the employee combo, copies the current weekly and monthly period numbers from globals, and
' selects Monthly. The checkbox and option handlers keep the controls consistent, and LoadPeriods
' rebinds both period combos whenever a range is wanted. cmdPreview_Click turns CallInt and the
' current control state into one frmdetail call with numeric codes. Closing the form may swap the
' database registration back to the other file and then returns focus to frmLogin1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmReportCriteria
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Chosen by the caller before showing the form; selects which report cmdPreview_Click
	''' dispatches to (1 to 10). Any other value makes a multi-employee preview do nothing.
	''' </summary>
	Public CallInt As Integer
    ''' <summary>
    ''' Set from gintWeeklyPeriod on load. Passed to frmdetail, used as the weekly period for a
    ''' single payslip, and used as a 1-based position when preselecting the weekly period combos.
    ''' </summary>
    Public WeeklyPeriod As Integer
    ''' <summary>
    ''' Set from gintCompanyPeriod on load. Passed to frmdetail and used to preselect the monthly
    ''' period combos, where period N becomes list index N - 1.
    ''' </summary>
    Public MonthlyPeriod As Integer
    ''' <summary>
    ''' Passed unchanged to frmdetail.gInt at the start of every preview.
    ''' </summary>
    Public gFrmInt As Integer

    ''' <summary>
    ''' Starts True so that CheckedChanged events raised while the designer sets up the option
    ''' buttons are ignored by the Monthly and Weekly handlers. The Load handler clears it first, so
    ''' its own optMonthly assignment does run the handler.
    ''' </summary>
    Public loading As Boolean = True

	''' <summary>
	''' Picking an individual and picking a period range exclude each other: each state disables the
	''' other control. Unticking also clears the employee selection, so a later preview sees Val 0
	''' and asks for an employee.
	''' </summary>
	Private Sub chkIndividual_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIndividual.CheckStateChanged
		If chkIndividual.CheckState Then
			cboEmployee.Enabled = True
			chkPayPeriod.Enabled = False
		Else
			cboEmployee.Text = ""
			cboEmployee.SelectedIndex = -1
			cboEmployee.Enabled = False
			chkPayPeriod.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Ticking loads the period lists for the current frequency: type 1 when Monthly is selected,
	''' otherwise type 2. Unticking only disables the frame and blanks the combo text; the bound
	''' lists remain.
	''' </summary>
	Private Sub chkPayPeriod_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPayPeriod.CheckStateChanged
		If chkPayPeriod.CheckState Then
			Frame1.Enabled = True
            If optMonthly.Checked Then
                Call LoadPeriods(1, 0)
            Else
                Call LoadPeriods(2, 0)
            End If
		Else
			Frame1.Enabled = False
			cboFromPeriod.Text = ""
			cboToPeriod.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Binds both period combos to the PERIODS rows whose TYPEID equals Loadint, then preselects
    ''' the current period in each. gInt is not read. Both combos are unbound first so that setting
    ''' ValueMember and DisplayMember does not act on the old source.
    ''' </summary>
    Private Sub LoadPeriods(ByRef Loadint As Short, ByRef gInt As Integer)
        Dim rstPeriods As New ADODB.Recordset

        Dim DS1 As DataSet
        Dim DS2 As DataSet
        cboFromPeriod.DataSource = Nothing
        cboToPeriod.DataSource = Nothing

        Dim strSQL As String
        ' Loadint is a Short, so the concatenation yields a plain numeric literal such as
        ' "...WHERE TYPEID =2".
        strSQL = "SELECT PeriodID,Description FROM PERIODS WHERE TYPEID =" & Loadint
        rstPeriods = getRS(strSQL, False)

        cboFromPeriod.ValueMember = "PeriodID"
        cboToPeriod.ValueMember = "PeriodID"
        cboFromPeriod.DisplayMember = "Description"
        cboToPeriod.DisplayMember = "Description"

        DS1 = New DataSet
        DS1 = RsToDataSet(rstPeriods)

        ' The To combo gets its own copy of the table. Two combos bound to the same DataTable
        ' share one binding position on the form, so choosing a From period would also move the To
        ' combo.
        DS2 = New DataSet
        DS2 = DS1.Copy
        cboFromPeriod.DataSource = DS1.Tables(0)
        cboToPeriod.DataSource = DS2.Tables(0)

        ' Period N maps to index N - 1 in the recordset's row order. For example, MonthlyPeriod 4
        ' selects the fourth returned row. A period of 0, or one past the row count, throws
        ' ArgumentOutOfRangeException, and the empty Catch leaves the combos at their default
        ' selection.
        Try
            If Loadint = 1 Then
                cboFromPeriod.SelectedIndex = MonthlyPeriod - 1
                cboToPeriod.SelectedIndex = MonthlyPeriod - 1
            ElseIf Loadint = 2 Then
                cboFromPeriod.SelectedIndex = WeeklyPeriod - 1
                cboToPeriod.SelectedIndex = WeeklyPeriod - 1
            End If
        Catch ex As Exception

        End Try

    End Sub
	
	''' <summary>
	''' Opens frmPersonList to choose an employee and selects that ID in cboEmployee. A zero result
	''' sets the value "0", which cmdPreview_Click treats as no employee selected.
	''' </summary>
	Private Sub cmdName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdName.Click
		Dim PerID As Integer
        PerID = frmPersonList.getItem("Select Employee....")
        If PerID Then
            cboEmployee.SelectedValue = CStr(PerID)
        Else
            cboEmployee.SelectedValue = CStr(0)
        End If
    End Sub

	''' <summary>
	''' Copies the period numbers and gFrmInt into frmdetail before any branch runs, so every report
	''' below sees the same values. Then either prints one employee's payslip or dispatches on
	''' CallInt.
	''' </summary>
	Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click
        frmdetail.MonthlyPeriod = MonthlyPeriod
        frmdetail.WeeklyPeriod = WeeklyPeriod
        frmdetail.gInt = gFrmInt
        Dim rstWage As New ADODB.Recordset

        ' Individual mode ignores CallInt and the layout options. It always prints a payslip
        ' through MyWPe, with code 1 and the employee ID as the last argument.
        If chkIndividual.CheckState Then 'Print 1 employee
            ' Val of an unselected combo's value gives 0, which falls through to the prompt below.
            If Val(cboEmployee.SelectedValue) Then
                ' The monthly lookup uses the global gintCompanyPeriod, and the weekly lookup uses
                ' the form's WeeklyPeriod. Both hold the global values copied at load.
                If optMonthly.Checked = True Then
                    rstWage = getRS("SELECT WageID FROM Wages WHERE  Wage_PersonID = " & Val(cboEmployee.SelectedValue) & " AND Wage_PayPeriodNumber = " & CStr(gintCompanyPeriod), False)
                Else
                    rstWage = getRS("SELECT WageID FROM Wages WHERE  Wage_PersonID = " & Val(cboEmployee.SelectedValue) & " AND Wage_PayPeriodNumber = " & CStr(WeeklyPeriod), False)
                End If
                ' gWageID must be set before MyWPe runs. It is the only link between the wage row
                ' found here and the payslip. No row found shows a message and sets nothing.
                If rstWage.RecordCount Then
                    gWageID = rstWage.Fields("WageID").Value
                    frmdetail.MyWPe(False, 1, False, 0, 0, CInt(Val(cboEmployee.SelectedValue)))
                Else
                    MsgBox(" Pay slip not found for the current period", MsgBoxStyle.Information)
                End If
            Else
                MsgBox("Please select the employee you wish to print the payslip for", MsgBoxStyle.Information)
            End If
        Else
            ' Each report uses its own interval codes. MyWPe takes 3 monthly, 2 weekly and 1 all.
            ' WeeklyUIF takes 0, 2 and 3, WeeklyTax 0 monthly, 2 weekly and 1 all as the second
            ' argument, after 0 detailed or 1 summary. AdditionsDeductionsReport takes 1, 2 and 3 as the second argument. Keep
            ' each call's codes when editing a branch. The range goes out only when chkPayPeriod
            ' is ticked; otherwise the flag is False and both bounds are 0. An empty period combo
            ' gives Val 0.
            If CallInt = 1 Then 'PayRegister
                ' For the pay register, the only inputs are the frequency and the optional range.
                ' optDetailed is not read.
                If optMonthly.Checked = True Then 'screen to print Monthly
                    If chkPayPeriod.CheckState Then
                        Call frmdetail.MyWPe(False, 3, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)), 0)
                    Else
                        Call frmdetail.MyWPe(False, 3, False, 0, 0, 0)
                    End If
                ElseIf optWeekly.Checked = True Then 'screen to print Weekly
                    If chkPayPeriod.CheckState Then
                        Call frmdetail.MyWPe(False, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)), 0)
                    Else
                        Call frmdetail.MyWPe(False, 2, False, 0, 0, 0)
                    End If
                Else 'screen to print All
                    If chkPayPeriod.CheckState Then
                        Call frmdetail.MyWPe(False, 1, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)), 0)
                    Else
                        Call frmdetail.MyWPe(False, 1, False, 0, 0, 0)
                    End If
                End If
            ElseIf CallInt = 2 Then 'Weekly UIF
                If optMonthly.Checked Then 'screen to print Monthly
                    If optDetailed.Checked Then 'Detailed Monthly UIF
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.WeeklyUIF(0, 0, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.WeeklyUIF(0, 0, False, 0, 0)
                        End If
                    Else 'Summary Monthly UIF
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.WeeklyUIF(1, 0, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.WeeklyUIF(1, 0, False, 0, 0)
                        End If
                    End If
                ElseIf optWeekly.Checked Then 'Weekly UIF
                    If optDetailed.Checked Then 'Detailed Weekly UIF
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.WeeklyUIF(0, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.WeeklyUIF(0, 2, False, 0, 0)
                        End If
                    Else 'Summary Weekly UIF
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.WeeklyUIF(1, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.WeeklyUIF(1, 2, False, 0, 0)
                        End If
                    End If
                Else 'screen to print All
                    ' For All frequencies, UIF always uses detailed code 0 with no range, whatever
                    ' the layout option and checkbox say.
                    Call frmdetail.WeeklyUIF(0, 3, False, 0, 0)
                End If
            ElseIf CallInt = 3 Then 'Weekly tax
                ' optAll is tested before optDetailed, so Weekly is the branch left over at the
                ' end. The All branch never passes a range, which matches optAll disabling
                ' chkPayPeriod.
                If optMonthly.Checked = True Then 'Monthly Tax
                    If optDetailed.Checked Then 'Detailed Monthly Tax
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.WeeklyTax(0, 0, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.WeeklyTax(0, 0, False, 0, 0)
                        End If
                    Else 'Summary Monthly Tax
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.WeeklyTax(1, 0, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.WeeklyTax(1, 0, False, 0, 0)
                        End If
                    End If
                ElseIf optAll.Checked Then 'All Tax
                    If optDetailed.Checked Then
                        Call frmdetail.WeeklyTax(0, 1, False, 0, 0)
                    Else
                        Call frmdetail.WeeklyTax(1, 1, False, 0, 0)
                    End If
                ElseIf optDetailed.Checked Then 'Detailed Weekly Tax
                    If chkPayPeriod.CheckState Then
                        Call frmdetail.WeeklyTax(0, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                    Else
                        Call frmdetail.WeeklyTax(0, 2, False, 0, 0)
                    End If
                Else 'Summary Weekly Tax
                    If chkPayPeriod.CheckState Then
                        Call frmdetail.WeeklyTax(1, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                    Else
                        Call frmdetail.WeeklyTax(1, 2, False, 0, 0)
                    End If
                End If
            ElseIf CallInt = 4 Then 'History
                If optMonthly.Checked = True Then 'Monthly History
                    If optDetailed.Checked Then 'Detailed Monthly History
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.YearlyTotals(1, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.YearlyTotals(1, False, 0, 0)
                        End If
                    Else 'Summary Monthly History
                        ' Summary monthly history passes the current company period instead of a
                        ' layout code, and sends no range whether or not chkPayPeriod is ticked.
                        ' Both arms make the same call.
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.YearlyTotals(gintCompanyPeriod, False, 0, 0)
                        Else
                            Call frmdetail.YearlyTotals(gintCompanyPeriod, False, 0, 0)
                        End If
                    End If
                ElseIf optWeekly.Checked = True Then 'Weekly History
                    ' For weekly history, detailed and summary make the same calls, so only the
                    ' range checkbox changes the result.
                    If optDetailed.Checked Then 'Detailed Weekly History
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.YearlyTotals(0, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.YearlyTotals(0, False, 0, 0)
                        End If
                    Else 'Summary Weekly History
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.YearlyTotals(0, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.YearlyTotals(0, False, 0, 0)
                        End If
                    End If
                Else
                    Call frmdetail.YearlyTotals(2, False, 0, 0)
                End If
            ElseIf CallInt = 5 Then 'AdditionsDeductionsReport
                'Monthly
                If optMonthly.Checked = True Then
                    'Detailed
                    If optDetailed.Checked Then
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(1, 1, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(1, 1, False, 0, 0)
                        End If
                        'Summary
                    Else
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(2, 1, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(2, 1, False, 0, 0)
                        End If
                    End If

                    'Weekly
                ElseIf optWeekly.Checked = True Then
                    'Detailed
                    If optDetailed.Checked Then
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(1, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(1, 2, False, 0, 0)
                        End If
                        'Summary
                    Else
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(2, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(2, 2, False, 0, 0)
                        End If
                    End If

                Else
                    If optDetailed.Checked Then
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(1, 3, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(1, 3, False, 0, 0)
                        End If
                    Else
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(2, 3, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(2, 3, False, 0, 0)
                        End If
                    End If
                End If

            ElseIf CallInt = 6 Then 'AdditionsDeductionsReportNonStandard
                'Monthly
                If optMonthly.Checked = True Then
                    'Detailed
                    If optDetailed.Checked Then
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(3, 1, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(3, 1, False, 0, 0)
                        End If
                        'Summary
                    Else
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(4, 1, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(4, 1, False, 0, 0)
                        End If
                    End If

                    'Weekly
                ElseIf optWeekly.Checked = True Then
                    'Detailed
                    If optDetailed.Checked Then
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(3, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(3, 2, False, 0, 0)
                        End If
                        'Summary
                    Else
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(4, 2, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(4, 2, False, 0, 0)
                        End If
                    End If

                Else
                    If optDetailed.Checked Then
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(3, 3, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(3, 3, False, 0, 0)
                        End If
                    Else
                        If chkPayPeriod.CheckState Then
                            Call frmdetail.AdditionsDeductionsReport(4, 3, True, CInt(Val(cboFromPeriod.SelectedValue)), CInt(Val(cboToPeriod.SelectedValue)))
                        Else
                            Call frmdetail.AdditionsDeductionsReport(4, 3, False, 0, 0)
                        End If
                    End If
                End If
                'WorkersCompensation
            ElseIf CallInt = 7 Then
                ' Frequency only: 1 monthly, 2 weekly, 3 all. With no option button checked, no
                ' report is produced.
                If optMonthly.Checked Then
                    Call frmdetail.WC(1)
                ElseIf optWeekly.Checked Then
                    Call frmdetail.WC(2)
                ElseIf optAll.Checked Then
                    Call frmdetail.WC(3)
                End If
                'WageBanks
            ElseIf CallInt = 8 Then
                ' Zero-based frequency codes: 0 monthly, 1 weekly, and 2 for anything else.
                ' WeeklyHours below uses the same mapping.
                If optMonthly.Checked Then
                    Call frmdetail.WageBanks(0)
                ElseIf optWeekly.Checked Then
                    Call frmdetail.WageBanks(1)
                Else
                    Call frmdetail.WageBanks(2)
                End If
                'WeeklyHours
            ElseIf CallInt = 9 Then
                If optMonthly.Checked Then
                    Call frmdetail.WeeklyHours(0)
                ElseIf optWeekly.Checked Then
                    Call frmdetail.WeeklyHours(1)
                Else
                    Call frmdetail.WeeklyHours(2)
                End If
                'Contributions
            ElseIf CallInt = 10 Then
                ' The first argument is the frequency (1, 2, 3). The second is the layout, with 2
                ' for detailed and 1 for summary, the reverse of AdditionsDeductionsReport's
                ' order.
                If optMonthly.Checked Then
                    If optDetailed.Checked Then
                        Call frmdetail.ContributionsReport(1, 2)
                    Else
                        Call frmdetail.ContributionsReport(1, 1)
                    End If
                ElseIf optWeekly.Checked Then
                    If optDetailed.Checked Then
                        Call frmdetail.ContributionsReport(2, 2)
                    Else
                        Call frmdetail.ContributionsReport(2, 1)
                    End If
                Else
                    If optDetailed.Checked Then
                        Call frmdetail.ContributionsReport(3, 2)
                    Else
                        Call frmdetail.ContributionsReport(3, 1)
                    End If
                End If
            End If
        End If

    End Sub

	''' <summary>
	''' Clears loading before anything else so that setting optMonthly at the end runs its handler
	''' and puts the checkboxes and frames in their Monthly state. The period fields must be copied
	''' before any LoadPeriods call, because LoadPeriods preselects from them.
	''' </summary>
	Private Sub frmReportCriteria_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        loading = False

        WeeklyPeriod = gintWeeklyPeriod
        MonthlyPeriod = gintCompanyPeriod
        Call LoadDataControl()
		' Starts with no employee selected, even though binding the DataSource selects the first
		' row.
		cboEmployee.SelectedIndex = -1
		cboEmployee.Text = ""
		
		' The two other buttons are cleared first, and Monthly is set last. Their handlers act
		' only when a button becomes checked, so only the Monthly handler does any work here.
		optWeekly.Checked = False
		optAll.Checked = False
		optMonthly.Checked = True
		
	End Sub

    ''' <summary>
    ''' If the active database path ends, case-insensitively, with the 11-character file name tested
    ''' below, the connection is closed and the registration is switched to the other file in the
    ''' same folder. The connection is then reopened.
    ''' </summary>
    Private Sub frmReportCriteria_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        Call GetServerPath()
        If LCase(Microsoft.VisualBasic.Right(serverPath, 11)) = "4clock2.mdb" Then
            ' Keeps the directory part: the lowercased path is split on the file name and the
            ' first piece is uppercased. A path such as "c:\data\" followed by that name becomes
            ' "C:\DATA\".
            serverPath = UCase(Split(LCase(serverPath), "4clock2.mdb")(0))
            closeConnection()

            ' The replacement registration is added only when the removal call returns True. The
            ' connection is reopened in either case.
            If RemoveDSN("4CLOCK", "4PAY database File", serverPath & "4Clock2.mdb", True) Then
                AddDSN("4CLOCK", "4PAY database File", serverPath & "4Clock.mdb", False)
            End If

            OpenConnection()
        End If
    End Sub
	
	''' <summary>
	''' Binds cboEmployee to the enabled people of the current CompanyID, ordered by the
	''' concatenated name (ORDER BY 2). Any failure is swallowed, leaving the combo unbound and
	''' empty.
	''' </summary>
	Private Sub LoadDataControl()
        Dim rsPerson As New ADODB.Recordset
        Dim DS As DataSet
        DS = New DataSet
        Try
            cboEmployee.DataSource = Nothing
            rsPerson = getRS("Select PersonID,Person_FirstName+' '+Person_LastName as EmployeeName FROM Person WHere Person_Disabled= 0 And Person.CompanyId=" & CompanyID & "  ORDER BY 2 ", False)
            cboEmployee.ValueMember = "PersonID"
            cboEmployee.DisplayMember = "EmployeeName"
            DS = RsToDataSet(rsPerson)
            cboEmployee.DataSource = DS.Tables(0)

        Catch ex As Exception

        End Try
    End Sub

	''' <summary>
	''' Reports for all frequencies take neither a period range nor an individual, so both choices
	''' are cleared and their frames disabled. Unlike the Monthly and Weekly handlers, this one does
	''' not check loading.
	''' </summary>
	Private Sub optAll_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAll.CheckedChanged
		If eventSender.Checked Then
			chkPayPeriod.CheckState = System.Windows.Forms.CheckState.Unchecked
			chkPayPeriod.Enabled = False
			Frame1.Enabled = False
			chkIndividual.CheckState = System.Windows.Forms.CheckState.Unchecked
			Frame4.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Switching to Monthly resets the range and individual choices and re-enables their frames.
	''' The period lists are rebuilt for the new frequency only when the user ticks chkPayPeriod
	''' again, through its handler.
	''' </summary>
	Private Sub optMonthly_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optMonthly.CheckedChanged
		If loading Then Exit Sub
		If optMonthly.Checked Then
			' Unticking first runs chkPayPeriod's handler, which disables Frame1 if the box was
			' ticked. The line after re-enabling it must stay below this one.
			chkPayPeriod.CheckState = System.Windows.Forms.CheckState.Unchecked
			chkPayPeriod.Enabled = True
			Frame1.Enabled = True
			chkIndividual.CheckState = System.Windows.Forms.CheckState.Unchecked
			Frame4.Enabled = True
			If chkPayPeriod.CheckState Then
                cboFromPeriod.Text = vbNullString
				cboToPeriod.Text = vbNullString
                Call LoadPeriods(1, 0)
            End If
		End If
	End Sub
    ''' <summary>
    ''' Mirrors the Monthly handler, but for weekly periods (type 2). The range and individual
    ''' choices are reset, and the frames they disable are re-enabled.
    ''' </summary>
    Private Sub optWeekly_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optWeekly.CheckedChanged
        If loading Then Exit Sub
        If optWeekly.Checked Then
            chkPayPeriod.CheckState = System.Windows.Forms.CheckState.Unchecked
            chkPayPeriod.Enabled = True
            Frame1.Enabled = True
            chkIndividual.CheckState = System.Windows.Forms.CheckState.Unchecked
            Frame4.Enabled = True
            If chkPayPeriod.CheckState Then
                cboFromPeriod.Text = vbNullString
                cboToPeriod.Text = vbNullString
                Call LoadPeriods(2, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the user to frmLogin1 and disposes this form, so every opening needs a new instance.
    ''' </summary>
    Private Sub frmReportCriteria_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub
End Class
