' Runs period-end bookkeeping and the main window's commands. It posts one person's loan movements
' for the period, and it checks whether a period end or a wage update fits the pay periods already
' processed in the company year. The loan routine and both checks read the shared globals
' glngCompanyYear and gintCompanyPeriod, so these must be set before any of them is called. Month
' end exports data, resets every clock row and then runs the period-end menu handler, in that
' order. On load the form shows its header labels and enables each menu item by matching its
' caption against a permission bitmask.
#Region "Imports"
Imports ADODB
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
#End Region

Partial Friend Class frmLogin1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the current period's loan movements for one person to LoanTran. A code-900 deduction
    ''' from AllSub and a code-900 payment from AllAdd each become a new row, with a running Balance
    ''' taken from the person's newest LoanTran row. PersonData_Loan moves by the same amounts.
    ''' Example: last Balance 500, deduction 100 and payment 50 give rows of -100 (Balance 400) and
    ''' 50 (Balance 450). Amounts come from the row each recordset is positioned on after opening.
    ''' </summary>
    Private Sub PeriodEndLoanCalculation(ByVal lngPerson As Integer)
        Dim strSql As String, intCounter As Integer
        Dim rstLoan As ADODB.Recordset
        Dim rstLoanTran As New ADODB.Recordset
        Dim dblLoanBalance As Double
        Dim dblLoanPayment As Double
        Dim dblBalance As Double
        Dim rstAdd As ADODB.Recordset
        Dim rstSub As ADODB.Recordset

        dblLoanPayment = 0
        dblLoanBalance = 0
        dblLoanPayment = 0

        ' PersonData_Loan holds the person's stored loan total, which is adjusted separately from
        ' the ledger Balance.
        rstLoan = getRS("select * from persondata where PersonData_PersonID = " & lngPerson, False)
        ' Code 900 picks out the loan lines, and the join to Wages limits them to this person's
        ' wages in the current company period.
        rstAdd = getRS("SELECT AllAdd.AddID, AllAdd.Add_WageID, AllAdd.Add_AddCode, AllAdd.Add_AddName, AllAdd.ADd_AddAmount, Wages.Wage_PayPeriodNumber FROM AllAdd INNER JOIN Wages ON AllAdd.Add_WageID = Wages.WageID WHERE (((AllAdd.Add_AddCode)=900) AND ((Wages.Wage_PayPeriodNumber)=" & gintCompanyPeriod & ") AND ((Wages.Wage_PersonID)=" & lngPerson & "));", False)
        rstSub = getRS("SELECT AllSub.SubID, AllSub.Sub_WageID, AllSub.Sub_SubCode, AllSub.Sub_SubName, AllSub.Sub_SubAmount, Wages.Wage_PayPeriodNumber FROM AllSub INNER JOIN Wages ON AllSub.Sub_WageID = Wages.WageID WHERE (((AllSub.Sub_SubCode)=900) AND ((Wages.Wage_PayPeriodNumber)=" & gintCompanyPeriod & ") AND ((Wages.Wage_PersonID)=" & lngPerson & "));", False)

        dblLoanBalance = GetFieldValueDouble(rstLoan, "PersonData_Loan")

        ' Selecting by the maximum LoanTranID leaves at most one row, the latest ledger entry, and
        ' AddNew later appends to this same recordset.
        strSql = "SELECT * FROM LOANTRAN WHERE PERSONID = " & lngPerson & " AND LoanTranID = (SELECT Max(LoanTranID) from LoanTran where PersonID =" & lngPerson & ")"
        rstLoanTran = getRS(strSql, False)

        ' With no earlier ledger row the running balance starts at zero, so a first deduction of
        ' 100 gives a Balance of -100.
        dblBalance = 0
        If rstSub.RecordCount <> 0 Then
            If rstLoanTran.RecordCount <> 0 Then
                ' A null Balance on the latest row counts as zero.
                dblBalance = IIf(IsDBNull(rstLoanTran!Balance), 0, rstLoanTran!Balance)
            End If

            With rstLoanTran
                ' A deduction is stored as a negative TranAmt, and the new Balance is reduced by
                ' the same amount.
                .AddNew()
                !PersonID = lngPerson
                !TranTypeID = e_LoanMaintenance.e_Deduct
                !TranAmt = rstSub!Sub_SubAmount * -1
                !TranDate = Today
                !Balance = dblBalance - rstSub!Sub_SubAmount
                !WagePeriodNumber = gintCompanyPeriod
                .Update()

                ' The stored total starts from the value read at the top, not from the ledger
                ' Balance, so the two figures move in step but keep any difference they already
                ' had.
                dblLoanBalance = dblLoanBalance - rstSub!Sub_SubAmount
                strSql = "UPDATE persondata Set PersonData_Loan =" & dblLoanBalance & " WHERE PersonData_PersonID = " & lngPerson & ""
                ' getRS is used here only to run the UPDATE statement; its result is discarded.
                getRS(strSql, False)
            End With
        End If

        ' Requery re-reads the latest row, so the payment step below starts from the Balance the
        ' deduction just wrote rather than the older one.
        rstLoanTran.Requery()

        ' A payment adds to the balance and is stored as a positive TranAmt.
        If rstAdd.RecordCount <> 0 Then
            If rstLoanTran.RecordCount <> 0 Then
                dblBalance = IIf(IsDBNull(rstLoanTran!Balance), 0, rstLoanTran!Balance)
            End If

            With rstLoanTran
                .AddNew()
                !PersonID = lngPerson
                !TranTypeID = e_LoanMaintenance.e_Payment
                !TranAmt = rstAdd!Add_AddAmount
                !TranDate = Today
                !Balance = dblBalance + rstAdd!Add_AddAmount
                !WagePeriodNumber = gintCompanyPeriod

                .Update()
                ' dblLoanBalance already includes any deduction above, so this UPDATE writes the
                ' net of both movements.
                dblLoanBalance = dblLoanBalance + rstAdd!Add_AddAmount
                strSql = "UPDATE persondata Set PersonData_Loan = " & dblLoanBalance & "  WHERE PersonData_PersonID=" & lngPerson & ""
                getRS(strSql, False)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Decides whether a period end may go ahead. If wages for the current year and period are
    ''' already processed, it asks a Yes/No question. If there are no unprocessed wages, it gives a
    ''' plain notice. The flag, text and button style are handed to stdMessageBox, which gives the
    ''' final answer.
    ''' </summary>
    Private Function ValidatePeriodEnd() As Boolean
        Dim rstTemp As ADODB.Recordset
        Dim blnRetVal As Boolean
        Dim ReaSon As String
        Dim iCon As Microsoft.VisualBasic.MsgBoxStyle


        blnRetVal = True
        ' When both checks pass, the flag stays True and the reason stays empty.
        iCon = MsgBoxStyle.Information

        ' The year is matched on the year part of Start_Date, not on a separate year column.
        rstTemp = getRS("Select * from wages where Year([Start_Date])=" & glngCompanyYear & " and Wages.Processed=true and Wage_PayPeriodNumber = " & gintCompanyPeriod, False)
        If TestRs(rstTemp) Then
            ReaSon = "Wages was already processed for Year: " & glngCompanyYear & " Period: " & gintCompanyPeriod & ". Continue to do a period end?"
            iCon = MsgBoxStyle.YesNo Or MsgBoxStyle.Information
            blnRetVal = False
        End If

        ' This check runs second, so when both conditions hold its text and Information style
        ' replace the Yes/No question above.
        rstTemp = getRS("Select * from wages where Year([Start_Date])=" & glngCompanyYear & " and Wages.Processed=false and Wage_PayPeriodNumber = " & gintCompanyPeriod, False)
        If Not TestRs(rstTemp) Then
            ReaSon = "No wages to process. Can't continue to the next period."
            iCon = MsgBoxStyle.Information
            blnRetVal = False
        End If

        ValidatePeriodEnd = stdMessageBox(blnRetVal, ReaSon, iCon, True, False, Date.MinValue)
    End Function

    ''' <summary>
    ''' Checks that the current period can be updated. It needs unprocessed wages, a period and year
    ''' other than 0, and a position that fits the processed periods of the year. Gaps and
    ''' out-of-range periods are asked as Yes/No questions. An unprocessed period inside the
    ''' processed range only gives an Information notice.
    ''' </summary>
    Private Function ValidateWagePeriodUpdate() As Boolean
        Dim rstWage As ADODB.Recordset
        Dim rstChkWage As ADODB.Recordset
        Dim strSql As String
        Dim reasonstr As String
        Dim blnRetVal As Boolean
        Dim iCon As Microsoft.VisualBasic.MsgBoxStyle
        Dim ProcessLoopCount As Integer
        Dim Count1 As Integer
        Dim ChkCnt1 As Integer

        blnRetVal = True
        iCon = MsgBoxStyle.Information
        rstWage = getRS("Select * from wages where Year([Start_Date])=" & glngCompanyYear & " and Wages.Processed=false and Wage_PayPeriodNumber = " & gintCompanyPeriod, False)
        If Not TestRs(rstWage) Then
            reasonstr = "No wages to update."
            blnRetVal = False
        ElseIf gintCompanyPeriod = 0 Then
            reasonstr = "Can't do wages for period 0"
            blnRetVal = False
        ElseIf glngCompanyYear = 0 Then
            reasonstr = "Can't do wages for year 0"
            blnRetVal = False
        Else
            ' Grouping on Processed and keeping only Processed=True gives one row with the lowest
            ' and highest processed period for the company year.
            rstChkWage = getRS("SELECT Year([Start_Date]) AS WageYear, Max(Wages.Wage_PayPeriodNumber) AS MaxWage_PayPeriodNumber, Min(Wages.Wage_PayPeriodNumber) AS MinOfWage_PayPeriodNumber FROM Wages GROUP BY Year([Start_Date]), Wages.Processed HAVING (((Year([Start_Date]))=" & glngCompanyYear & ")  AND ((Wages.Processed)=True));", False)

            If TestRs(rstChkWage) Then
                ' Example: highest processed period 3 and current period 5 gives 3+1=4, which is
                ' less than 5, so the skipped period is queried. Current period 4 passes.
                If CInt(GetFieldValueDouble(rstChkWage, "MaxWage_PayPeriodNumber") + 1) < gintCompanyPeriod Then
                    reasonstr = "The last processed period was " & GetFieldValueString(rstChkWage, "MaxWage_PayPeriodNumber") & " the period now is " & gintCompanyPeriod & ". Continue?"
                    iCon = MsgBoxStyle.YesNo Or MsgBoxStyle.Information
                    blnRetVal = False
                ElseIf CInt(GetFieldValueDouble(rstChkWage, "MinOfWage_PayPeriodNumber")) > gintCompanyPeriod Then
                    reasonstr = "The first period done for " & glngCompanyYear & " is " & GetFieldValueString(rstChkWage, "MinOfWage_PayPeriodNumber") & vbNewLine & "Continue with period " & gintCompanyPeriod & "?"
                    iCon = MsgBoxStyle.YesNo Or MsgBoxStyle.Information
                    blnRetVal = False
                Else
                    ' Walks every period from the lowest to the highest processed one. The loop's
                    ' upper bound is evaluated once before rstChkWage is reused inside the loop.
                    ' If several periods are missing, the message names the last one, and the
                    ' style stays Information.
                    ProcessLoopCount = GetFieldValueDouble(rstChkWage, "MinOfWage_PayPeriodNumber")
                    For ChkCnt1 = ProcessLoopCount To GetFieldValueDouble(rstChkWage, "MaxWage_PayPeriodNumber")
                        strSql = "Select * from wages where Year([Start_Date])=" & glngCompanyYear & " and Wages.Processed=true and Wage_PayPeriodNumber = " & ChkCnt1
                        rstChkWage = getRS(strSql, False)
                        If Not TestRs(rstChkWage) Then
                            reasonstr = "Period " & ChkCnt1 & " is not processed"
                            blnRetVal = False
                        End If
                    Next

                End If
            Else
                ' With no processed periods yet in the year, only period 1 passes without a
                ' question.
                If gintCompanyPeriod <> 1 Then
                    reasonstr = "There are no processed periods for " & glngCompanyYear & " and you are not processing period 1." & vbNewLine & "Continue with period " & gintCompanyPeriod
                    iCon = MsgBoxStyle.YesNo Or MsgBoxStyle.Information
                    blnRetVal = False
                End If
            End If

        End If
        ' The fourth argument passed here is False, while ValidatePeriodEnd passes True.
        ValidateWagePeriodUpdate = stdMessageBox(blnRetVal, reasonstr, iCon, False, False, Date.MinValue)
    End Function

    ''' <summary>
    ''' Marks the login as failed and hides the form rather than closing it.
    ''' </summary>
    Private Sub cmdCancel_Click()
        LoginSucceeded = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Opening this menu runs the same action as clicking it.
    ''' </summary>
    Sub BankTransfers_Popup(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BankTransfers.Popup
        BankTransfers_Click(eventSender, eventArgs)
    End Sub
    Sub BankTransfers_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BankTransfers.Click
        frmdetail.WageBanks(1)
    End Sub
    ''' <summary>
    ''' Opens the employee details for the id held in lIDc.
    ''' </summary>
    Private Sub cmd_EDetails_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
        frmEmployDet.Load_EDetails(lIDc)
    End Sub
    ''' <summary>
    ''' Lets other forms reload the employee details for a given id.
    ''' </summary>
    Public Sub RefreshEmplDetails(ByRef QAID As String)
        frmEmployDet.Load_EDetails(QAID)
    End Sub
    ''' <summary>
    ''' Runs only when CheckSerial passes. The year and week chosen in the selection dialog are
    ''' passed to ForallStaff.
    ''' </summary>
    Private Sub cmdall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdall.Click
        If CheckSerial() Then
            Dim cBrowseUI As New frmReportSelection
            ' focusMdi is called before and after each modal dialog in these handlers.
            focusMdi()
            With cBrowseUI
                If .ShowDialog_Renamed("", -1, Me) Then
                    frmdetail.ForallStaff(.mlngYear, .mlngWeek)
                End If
            End With
            focusMdi()
        End If
    End Sub

    Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Me.Dispose()

    End Sub

    Private Sub cmddetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmddetail.Click
        Dim cBrowseUI As New frmReportSelection
        focusMdi()
        With cBrowseUI
            ' The dialog result is not used here; the dialog does its own work.
            If .ShowDialog_Renamed(lIDc, -1, Me) Then
            End If
        End With
        focusMdi()
    End Sub

    ''' <summary>
    ''' End stops the program at once, so the FormClosing backup prompt and the FormClosed audit
    ''' entry do not run.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        End

    End Sub

    Private Sub cmdexport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexport.Click
        focusMdi()
        frmmaintainLreason.ShowDialog(Me)
        focusMdi()
    End Sub


    ''' <summary>
    ''' Exports data for a chosen date range. The range runs from midnight of the start day up to,
    ''' but not including, midnight after the end day.
    ''' </summary>
    Private Sub cmdExportCSV_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdExportCSV.Click
        Dim frmDateRange As New frmDateRange
        Dim StartDate As Date, EndDate As Date
        VB6.ShowForm(frmDateRange, 1, Me)
        If frmDateRange.DialogResult_Renamed Then

            ' First sort out the correct start and end date, fronm the date picker

            Dim StartRangeDate As Date = frmDateRange.dtpStart.Value
            ' Rebuilding the date through DateSerial drops the picker's time of day.
            StartDate = DateSerial(Year(StartRangeDate), Month(StartRangeDate), DateAndTime.Day(StartRangeDate))    'Start date at midnight
            Dim EndRangeDate As Date = frmDateRange.dtpEnd.Value ' The value has the date for the date report existing; we must make the endDate the day after the report date, to get the data for the whole day.
            ' DateSerial rolls the day over, so an end on day 31 of a 31-day month becomes day 1
            ' of the next month, which takes in the whole final day.
            EndDate = DateSerial(Year(EndRangeDate), Month(EndRangeDate), DateAndTime.Day(EndRangeDate) + 1) ' End date at midnight next day

            ' Set the cursor for wait
            Cursor = Cursors.WaitCursor

            ExportFL(StartDate, EndDate)

            ' revert to default cursor
            Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Runs only on Yes, and No and Cancel do nothing. The export runs first, then every Clock row
    ''' is reset, then the period end runs.
    ''' </summary>
    Private Sub cmdmonthend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdmonthend.Click
        Dim rstRecord As New ADODB.Recordset
        Dim blnResponse As Short

        blnResponse = MsgBox("Are you sure you wish to Run Month End!", MsgBoxStyle.YesNoCancel)

        If blnResponse = MsgBoxResult.Yes Then

            ExportFL(Nothing, Nothing)

            Dim strMonthEnd As String
            ' The UPDATE has no WHERE clause, so every Clock row is marked logged out, with blank
            ' login fields and zero hours.
            strMonthEnd = "UPDATE Clock SET Tina_LoginDate=' ',Tina_LogoutDate =' ',Tina_LoginCheck =0,Tina_LogoutCheck=1,Tina_Reason=' ',Tina_HrsWorked='" & 0 & "',Tina_TotalHrsWorked='" & 0 & "' "
            rstRecord = getRS1(strMonthEnd)

            ' Calls the period-end menu handler directly, as if the user had chosen it.
            mnuRunPeriodEnd_Click(mnuRunPeriodEnd, New System.EventArgs())


        ElseIf blnResponse = MsgBoxResult.No Then

        End If
    End Sub


    Private Sub cmdsel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdsel.Click
        Dim cBrowseUI As New frmReportSelection
        focusMdi()
        With cBrowseUI
            If .ShowDialog_Renamed(lIDc, -1, Me) Then
            End If
        End With
        focusMdi()
    End Sub

    Private Sub cmdshow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        focusMdi()
        frmshow.ShowDialog(Me)
        focusMdi()
    End Sub

    ''' <summary>
    ''' mblnShowDate must be set before the dialog is shown so that the dialog includes date
    ''' selection.
    ''' </summary>
    Private Sub cmdSummaryReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSummaryReport.Click
        Dim cBrowseUI As New frmReportSelection
        focusMdi()
        With cBrowseUI
            .mblnShowDate = True
            If .ShowDialog_Renamed("", -1, Me) Then
            End If
        End With
        focusMdi()


    End Sub

    Private Sub LoadDataList()

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub
    ''' <summary>
    ''' ManaLres and RtBack are reset before the question is asked, so they stay reset even if the
    ''' user answers No.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ManaLres = 0
        RtBack = 2
        If MsgBox("Are you sure you want to exit?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then End
    End Sub
    ''' <summary>
    ''' Offers the maintenance form only when at least one Clock row still has its login flag set.
    ''' Otherwise ManaLres is reset to 0.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim myRecordset As New ADODB.Recordset
        Dim iBlank As Short
        myRecordset = getRS1("SELECT * FROM Clock WHERE Tina_LoginCheck=TRUE")
        If myRecordset.RecordCount > 0 Then
            iBlank = MsgBox("There are employees still logged in. Would you like to log them out?", MsgBoxStyle.YesNo)
            If iBlank = MsgBoxResult.Yes Then
                focusMdi()
                If myRecordset.RecordCount > 0 Then
                    frmformaintenaicenew.ShowDialog(Me)
                ElseIf myRecordset.RecordCount < 1 Then
                End If
                focusMdi()

            ElseIf iBlank = MsgBoxResult.No Then

            End If
        ElseIf myRecordset.RecordCount < 1 Then
            ManaLres = 0
        End If

    End Sub
    ''' <summary>
    ''' Clicking a list entry enables the per-employee buttons and menus. Errors from these
    ''' assignments are ignored.
    ''' </summary>
    Private Sub DataList2_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error Resume Next
        cmddetail.Enabled = True
        cmdmaintaindb.Enabled = True
        mnuSummaryReportforSelectedEmployee.Enabled = True
        mnuDetailReportforSelectedEmployee.Enabled = True
        cmdsel.Enabled = True

    End Sub

    ''' <summary>
    ''' Writes the log-off audit entry and then ends the whole application, not just this form.
    ''' </summary>
    Private Sub frmLogin1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ManaLres = 0
        RtBack = 2

        AuditTrack(" has logged off")
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Only on the server is a backup offered. The default button is No.
    ''' </summary>
    Private Sub frmLogin1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If IsServer() Then
            If (MsgBox("Do you wish to perform Backup?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Backup") = MsgBoxResult.Yes) Then
                TakeBackup()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills in the version, user, connection and company labels and applies menu permissions. It
    ''' stops the program when the company row is missing.
    ''' </summary>
    Private Sub frmLogin1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim rstCompany As Recordset

        Dim strVersion As String

        strVersion = CStr(My.Application.Info.Version.Major) & "." &
                     CStr(My.Application.Info.Version.Minor) & "." &
                     CStr(My.Application.Info.Version.Build)


        lblVersion.Text = "Version: " & strVersion

        setShortDateFormat()

        ' ResizeForm is given the current size in twips, converted from pixels.
        ResizeForm(Me, VB6.PixelsToTwipsX(Me.Width), VB6.PixelsToTwipsY(Me.Height), 0)
        lblname.Text = "Hi " & Myname
        lblConnectedTo.Text = serverPath
        SetPermissions()

        rstCompany = getRS("SELECT Company_Name FROM Company where CompanyID = " & CompanyID & "", False)

        ' An empty result means no row matched CompanyID. The user is told, and End then stops the
        ' program.
        If rstCompany.BOF = True Or rstCompany.EOF = True Then
            MsgBox("No records found in Company Table !" & Environment.NewLine &
                           "4PAY Exiting.")
            End
        End If
        ' A null company name shows as a blank label.
        lblCompany.Text = IIf(IsDBNull(rstCompany!Company_Name), "", rstCompany!Company_Name)
        rstCompany.Close()

    End Sub

    ''' <summary>
    ''' Shows what is being processed. "Monthly" shows the month name, "Weekly" shows the week, and
    ''' any other PayInterval shows both.
    ''' </summary>
    Public Sub SetPayInterval()

        LblMonth.Text = ""

        If PayInterval = "Monthly" Then

            ' MonthName treats gintCompanyPeriod as a month number from 1 to 12.
            LblMonth.Text = "Currently processing: " & MonthName(gintCompanyPeriod)

        ElseIf PayInterval = "Weekly" Then

            LblMonth.Text = "Currently processing: Week " & gintWeeklyPeriod

        Else

            ' The doubled ampersand shows as a single "&" on the label, because a single one would
            ' be taken as a mnemonic marker.
            LblMonth.Text = "Currently processing: " & MonthName(gintCompanyPeriod) & " && Week " & gintWeeklyPeriod

        End If

        ' Refresh forces the new text to paint at once rather than at the next idle paint.
        LblMonth.Refresh()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Applies permissions to each top-level menu and, through SetPer, to all their submenus. On
    ''' Error Resume Next lets the walk go on past a failing item.
    ''' </summary>
    Private Function SetPermissions() As Boolean

        Dim cEmppr As Recordset
        Dim MenuItem1 As System.Windows.Forms.MenuItem

        cEmppr = New ADODB.Recordset

        On Error Resume Next

        For Each MenuItem1 In MainMenu1.MenuItems
            SetPer(MenuItem1)
        Next

    End Function

    ''' <summary>
    ''' Enables a menu item when its Mnu_Bit shares a bit with gBit. Example: Mnu_Bit 4 with gBit 6
    ''' gives 4 And 6 = 4, so it is enabled. With gBit 2 the result is 0, so it is disabled. Items
    ''' with no matching row keep their current state, and child items are then handled recursively.
    ''' </summary>
    Private Sub SetPer(ByRef Menu As System.Windows.Forms.MenuItem)

        Dim stCap As String
        Dim MenuItem1 As System.Windows.Forms.MenuItem

        stCap = Menu.Text
        ' Ampersands are removed so that the caption matches MnuCaption without its access-key
        ' marker.
        stCap = Replace(stCap, "&", "")

        ' Single quotes are doubled for the SQL literal. Rows whose Mnu_Bit is null or zero are
        ' excluded, so such items are left unchanged.
        rstemp = getRS("Select * from Menus Where MnuCaption='" & Replace(stCap, "'", "''") & "' and IsNull(Mnu_Bit,0)<>0", False)

        If rstemp.RecordCount > 0 Then
            If rstemp.Fields.Item("Mnu_Bit").Value And gBit Then
                Menu.Enabled = True
            Else
                Menu.Enabled = False
            End If
        End If

        For Each MenuItem1 In Menu.MenuItems
            SetPer(MenuItem1)
        Next
    End Sub

    Private Sub List1_Click()

    End Sub

    ''' <summary>
    ''' Each resize refreshes the label showing today's date in long form.
    ''' </summary>
    Private Sub frmLogin1_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        If Not Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
        End If

        lblToday.Text = Format(Today, "dddd dd MMM yyyy")
    End Sub
    ''' <summary>
    ''' Opening this menu runs the same action as clicking it.
    ''' </summary>
    Sub mnu4PAYAgreement_Popup(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnu4PAYAgreement.Popup
        mnu4PAYAgreement_Click(eventSender, eventArgs)
    End Sub
    ''' <summary>
    ''' Runs only when CheckSerial passes. It sets the shared filter form's CallInt to 2, its
    ''' caption and the single-employee option, then shows it modally.
    ''' </summary>
    Sub mnu4PAYAgreement_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnu4PAYAgreement.Click
        focusMdi()
        If CheckSerial() Then
            frmFilter.CallInt = 2
            frmFilter.Text = " 4PAY Agreement"
            frmFilter.optSelectEmployee.Checked = True
            frmFilter.ShowDialog(Me)
        End If
        focusMdi()
    End Sub

    ''' <summary>
    ''' Opening this menu runs the same action as clicking it.
    ''' </summary>
    Sub mnu4PAYLeaveform_Popup(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnu4PAYLeaveform.Popup
        mnu4PAYLeaveform_Click(eventSender, eventArgs)
    End Sub
End Class
