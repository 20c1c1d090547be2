' Runs the period wage update for the chosen pay interval and shows its progress. The Run button
' calls ProcessWageUpdate, which first checks through ValidateWagePeriodUpdate that unprocessed
' wages exist for the current period and year. It then marks the company in WageUpdated and walks
' the selected employees. For each one it refreshes the stored loan balance and calls
' modCalculations.Run_Update. Afterwards it tells frmdetail which interval was updated, writes an
' audit entry, hands focus back to frmLogin1 and disposes itself.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Friend Class frmWageUpdateProgress
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Backing field for DefInstance, created lazily on first use.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmWageUpdateProgress
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Set False on load and True only after the employee loop has run with at least one record.
    ''' Timer1_Timer checks it so the update is not run again.
    ''' </summary>
    Dim blnExecute As Boolean

#Region "Upgrade Support "
    ''' <summary>
    ''' Creates a new form whenever none exists or the previous one was disposed. After
    ''' ProcessWageUpdate calls Dispose, the next access gets a fresh instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmWageUpdateProgress
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmWageUpdateProgress()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmWageUpdateProgress)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub cmdRun_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRun.Click
        ProcessWageUpdate()
    End Sub

    Private Sub frmWageUpdateProgress_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F1 opens the help search on the topic "Update".
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            Call modHelpSearch.PerformSearch(1, "Update", True)
        End If
    End Sub

    Private Sub frmWageUpdateProgress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        blnExecute = False
    End Sub
    Public Sub ProcessWageUpdate()
        '----------------------------------------------------------------------
        'called:  cmdRun_Click() event procedure
        '----------------------------------------------------------------------

        On Error Resume Next


        Dim intX As Short
        Dim rsEmpRecords As Recordset
        Dim rsLoanTrans As New Recordset
        Dim strTable As String
        Dim opt As Short
        Dim wagesForm As frmWages

        ' With On Error Resume Next in force, a failing statement is skipped and execution
        ' continues. The cursor is therefore also reset unconditionally near the end.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim rsEmpWgUp2 As New Recordset

        ' opt is 1 for monthly and 2 for weekly. It stays 0 when neither option is checked.
        If (optMonthly.Checked) Then
            opt = 1
        ElseIf optWeekly.Checked Then
            opt = 2
        End If
        ' Nothing is dropped, inserted or updated unless validation passes.
        If ValidateWagePeriodUpdate(opt) Then


            ' Clears the previous wage update table, then records this company in WageUpdated
            ' before any employee is processed.
            DropWageUpdateTable()
            Call OpenConnection()
            cnnDB.Execute("Insert InTo WageUpdated(CompanyId) Values(" & CompanyID & ")")
            If opt = 1 Then 'a monthlyIntervalID 
                ' Monthly wage rows (Interval 3) for gintCompanyPeriod count when either the start
                ' or the end date falls in the company year. A row starting in the prior December
                ' and ending in January is therefore included. Only rows with positive TotHPay for
                ' enabled people of this company are taken, in first-name order.
                strTable = "select Wage_PersonID" & " from wages " & "INNER JOIN Person ON wages.Wage_PersonID = Person.PersonID " & "where Wage_PayPeriodNumber = " & CStr(gintCompanyPeriod) & " And Interval = 3 and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") and TotHPay >0  AND Person_Disabled = 0 And Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_Firstname "

                rsEmpRecords = getRS(strTable, False)
            ElseIf opt = 2 Then
                ' Same selection as monthly, but for weekly rows (Interval 1) and
                ' gintWeeklyPeriod.
                strTable = "select Wage_PersonID" & " from wages " & "INNER JOIN Person ON wages.Wage_PersonID = Person.PersonID " & "where Wage_PayPeriodNumber = " & CStr(gintWeeklyPeriod) & "  And Interval = 1 and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") and TotHPay >0 AND Person_Disabled = 0 And Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_Firstname "
                rsEmpRecords = getRS(strTable, False)
            ElseIf opt = 3 Then
                ' Combines the weekly and monthly selections in one query.
                strTable = "select Wage_PersonID" & " from wages " & "INNER JOIN Person ON wages.Wage_PersonID = Person.PersonID " & "where (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") and (TotHPay >0 AND (Wage_PayPeriodNumber = " & CStr(gintWeeklyPeriod) & "  And Interval = 1)) or (TotHPay >0 AND (Wage_PayPeriodNumber = " & CStr(gintCompanyPeriod) & " And Interval = 3))AND Person_Disabled = 0 And Person.CompanyId=" & CompanyID & "  ORDER BY Person.Person_Firstname "

                rsEmpRecords = getRS(strTable, False)
            End If


            ' The progress bar counts employees. For example, with 25 records the title runs from
            ' "Record 1 of 25" to "Record 25 of 25".
            If rsEmpRecords.RecordCount > 0 Then
                ProgressBar1.Min = 0
                ProgressBar1.Max = rsEmpRecords.RecordCount
                ProgressBar1.Value = 0
                intX = 1


                Do While Not rsEmpRecords.EOF
                    Me.Text = "Wage Update: Record " & intX & " of " & rsEmpRecords.RecordCount
                    ' Sums every loan transaction for the person. A SUM with no matching rows
                    ' still returns one row holding NULL, so the IIf below writes 0 in that case.
                    rsLoanTrans = getRS("SELECT sum(TranAmt) as LoanBal from LoanTran Where PersonID = " & rsEmpRecords.Fields("Wage_PersonID").Value, False)

                    If Not rsLoanTrans.RecordCount = 0 Then

                        strTable = "UPDATE PersonData set PersonData_Loan = " & IIf(IsDBNull(rsLoanTrans.Fields("LoanBal").Value), 0, rsLoanTrans.Fields("LoanBal").Value) & "  WHere PersonData_PersonID  = " & rsEmpRecords.Fields("Wage_PersonID").Value
                        ' getRS is used here to execute the UPDATE; its result is discarded.
                        Call getRS(strTable, False)

                    End If

                    wagesForm.AskWLoad = False
                    ' Recalculates this employee's wages. It runs after the loan balance update so
                    ' the fresh balance is already stored.
                    modCalculations.Run_Update(CInt(rsEmpRecords.Fields("Wage_PersonID").Value), True)
                    ProgressBar1.Value = ProgressBar1.Value + 1
                    intX = intX + 1
                    rsEmpRecords.MoveNext()
                Loop
                Me.Cursor = System.Windows.Forms.Cursors.Default
                blnExecute = True
                ' frmdetail.WPU gets 0 for monthly, 1 for weekly and 2 for anything else.
                If opt = 1 Then
                    frmdetail.WPU(0)
                ElseIf opt = 2 Then
                    frmdetail.WPU(1)
                Else
                    frmdetail.WPU(2)
                End If

            End If
            ' Logged whenever validation passed, even if the employee query returned no rows.
            AuditTrack(" has successfully run a period update")

        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Returns control to the login form before this form disposes itself.
        frmLogin1.Activate()

        frmLogin1.Focus()

        Me.Dispose()


    End Sub


    ''' <summary>
    ''' Builds a query for unprocessed wage rows (Processed = 0) whose start date is in the company
    ''' year. Rows are matched on the person's PersonData_Interval and the matching period number.
    ''' Opt 1 and 2 pick monthly or weekly; any other value accepts either interval with its own
    ''' period.
    ''' </summary>
    Private Function ValidateWagePeriodUpdate(ByRef Opt As Short) As Boolean
        'Validating if period update has been done for the period inquestion
        Dim RSPeriod As Recordset
        Dim strSQL As String
        Dim strMessage As String
        Dim intMessageType As MsgBoxStyle

        If Opt = 1 Then
            strSQL = "Select * from wages INNER JOIN PersonData ON Wages.Wage_PersonID = PersonData.PersonData_PersonID INNER JOIN Person On PersonData.PersonData_PersonID = Person.PersonID where PersonData.PersonData_Interval = 'Monthly' AND Year([Start_Date])=" & glngCompanyYear & " and Wages.Processed=0 and Wage_PayPeriodNumber = " & CStr(gintCompanyPeriod) & " And Person.CompanyId=" & CompanyID

        ElseIf Opt = 2 Then
            strSQL = "Select * from wages INNER JOIN PersonData ON Wages.Wage_PersonID = PersonData.PersonData_PersonID INNER JOIN Person On PersonData.PersonData_PersonID = Person.PersonID where PersonData.PersonData_Interval = 'Weekly' AND Year([Start_Date])=" & glngCompanyYear & " and Wages.Processed=0 and Wage_PayPeriodNumber = " & CStr(gintWeeklyPeriod) & " And Person.CompanyId=" & CompanyID

        Else
            strSQL = "Select * from wages INNER JOIN PersonData ON Wages.Wage_PersonID = PersonData.PersonData_PersonID INNER JOIN Person On PersonData.PersonData_PersonID = Person.PersonID where  Year([Start_Date])=" & glngCompanyYear & "  And Person.CompanyId=" & CompanyID & " and Wages.Processed=0 and ((PersonData.PersonData_Interval = 'Monthly' AND Wage_PayPeriodNumber = " & CStr(gintCompanyPeriod) & " )or (PersonData.PersonData_Interval = 'Weekly' AND Wage_PayPeriodNumber = " & CStr(gintWeeklyPeriod) & "))"

        End If

        ' Starts as True and is cleared by the first failing check below.
        ValidateWagePeriodUpdate = True
        intMessageType = MsgBoxStyle.Information
        RSPeriod = getRS(strSQL, False)
        ' Checks run in order, so an empty result is reported before a zero period or zero year.
        If RSPeriod.RecordCount = 0 Then
            strMessage = "No wages to update."
            ValidateWagePeriodUpdate = False
        ElseIf gintCompanyPeriod = 0 Then
            strMessage = "Can't do wages for period 0"
            ValidateWagePeriodUpdate = False
        ElseIf glngCompanyYear = 0 Then
            strMessage = "Can't do wages for year 0"
            ValidateWagePeriodUpdate = False
        End If

        ' The final result is whatever stdMessageBox returns, given the flag and the message.
        ValidateWagePeriodUpdate = stdMessageBox(ValidateWagePeriodUpdate, strMessage, intMessageType, False, False, Date.MinValue)


    End Function
    Private Sub Timer1_Timer()

        ' Runs the update only if it has not already completed on this form.
        If blnExecute = False Then
            Call ProcessWageUpdate()
        End If
    End Sub
    Private Sub frmWageUpdateProgress_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed

    End Sub

End Class
