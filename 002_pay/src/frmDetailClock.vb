' Lets a user review and adjust each person's clocked hours for the current pay period, then turns
' them into Wages rows. On load, and whenever the all-persons box or an interval option changes,
' RefreshGrid rebuilds the grid with one row per person: id, first name, normal hours from the
' clock summary, and zeroed 1.5x and 2x columns. CellEndEdit rewrites typed entries as h:mm text.
' cmdUpdate_Click first deletes the period's coins, then reads every grid row. For each row it
' prices the three hour columns at the person's hourly rate, looks up tax, works out UIF, and
' inserts or updates that person's unprocessed Wages row. The figures depend on shared company
' settings such as gintCompanyPeriod, gstrCompanyInterval and the UIF ceiling.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmDetailClock
	Inherits System.Windows.Forms.Form

	Private mblnSuppressKeyEvents As Boolean
	Private mblnHidetextbox As Boolean

	''' <summary>
	''' Employee UIF rate as a fraction, reloaded at the start of each update from rsUIFPerc.
	''' </summary>
	Private UIFPerc As Double
	Dim rsUIFPerc As Recordset = New Recordset
	''' <summary>
	''' Set to Monthly or Weekly by the option buttons; neither RefreshGrid nor cmdUpdate_Click
	''' reads it, since each person's wage interval comes from PersonData_Interval.
	''' </summary>
	Public strPeriodInterval As String
	''' <summary>
	''' True only while the Load handler runs, so that checking optMonthly there does not rebuild
	''' the grid a second time.
	''' </summary>
	Private loding As Boolean = False

    ''' <summary>
    ''' Deletes every Coin row tied to a Wages row whose pay period number is gintCompanyPeriod. The
    ''' match is on period number and start year of unprocessed wage rows, across all people. It does nothing when none match, and
    ''' issues one delete per coin.
    ''' </summary>
    Private Sub DeleteCoins()

        Dim strsql As String
        Dim mrs As Recordset
        Dim dtpEndDate As Date
        Dim dtpStartdate As Date
        ' Only the year of the computed start date is used, to limit the match to wage rows
        ' starting in that year.
        CalculateDates(dtpStartdate, dtpEndDate, gstrCompanyInterval)
        strsql = "SELECT Coin.CoinID FROM Wages INNER JOIN Coin ON Wages.WageID = Coin.WageId WHERE (((Wages.Wage_PayPeriodNumber)=" & gintCompanyPeriod & ") AND ((Wages.Processed)=0) AND ((year(Wages.Start_date))=" & Year(dtpStartdate) & "));"


        mrs = getRS(strsql, False)
        If mrs.RecordCount = 0 Then Exit Sub

        While mrs.EOF = False
            ' Each coin is deleted by its own statement while the select recordset is still being
            ' walked.
            getRS("delete from coin where coinid = " & mrs.Fields("coinid").Value, False)
            mrs.MoveNext()
        End While
    End Sub

    ''' <summary>
    ''' Adds the Tina_TotalHrsWorkeds values of every VClockSum row for the given person to the
    ''' three ByRef totals. Hours, minutes and seconds are summed as separate counters, so minutes
    ''' and seconds can pass 59. For example, two rows split into 7 h 45 min and 8 h 30 min leave 15
    ''' hours and 75 minutes. The counters are added to rather than set, so callers must zero them
    ''' first, as RefreshGrid does.
    ''' </summary>
    Private Sub GetTotalPeriodHrs(ByVal intpid As Short, ByRef lnghours As Integer, ByRef lngmin As Integer, ByRef lngseconds As Integer, Optional ByRef blnSynday As Boolean = False)
        Dim strDay As String
        Dim dtpLastInDatecDate As Date
        Dim dtpEndDate As Date
        Dim dtpStartdate As Date
        CalculateDates(dtpStartdate, dtpEndDate, gstrCompanyInterval)

        dtpEndDate = DateAdd(DateInterval.Day, 1, dtpEndDate)

        Dim RS As Recordset
        Dim lngHours1 As Integer
        Dim lnghHours2 As Integer
        Dim lnghSeconds As Integer
        Dim strHours As String
        Dim strSQLDetail As String

        strSQLDetail = "Select * from VClockSum where personId=" & intpid & ""
        RS = getRS1(strSQLDetail)
        If RS.RecordCount <> 0 Then
            Do While RS.EOF = False
                SplitTime(GetFieldValueString(RS, "Tina_TotalHrsWorkeds"), lngHours1, lnghHours2, lnghSeconds)
                lnghours = lnghours + lngHours1
                lngmin = lngmin + lnghHours2
                lngseconds = lngseconds + lnghSeconds
                RS.MoveNext()
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Adds the Tina_HrsWorked15 values from clock1 for one person and the company year to the
    ''' ByRef totals, which the caller must zero. Without blnSynday it reads days of week 2 to 7;
    ''' with it, only day 1. Monthly periods filter on Tina_MonthOfYear plus a logout-date range.
    ''' Other intervals filter on Tina_WeekOfYear, or on the logout-date range alone when blnSynday
    ''' is set.
    ''' </summary>
    Private Sub GetTotalPeriodHrs15(ByRef intpid As Short, ByRef lnghours15 As Integer, ByRef lngmin15 As Integer, ByRef lngseconds15 As Integer, Optional ByRef blnSynday As Boolean = False)
        Dim dtpLastInDatecDate As Date
        Dim dtpEndDate As Date
        Dim dtpStartdate As Date
        CalculateDates(dtpStartdate, dtpEndDate, gstrCompanyInterval)
        ' Moves the upper bound one day later, so that logouts with a time of day on the last
        ' period day still satisfy the <= test against the date literal.
        dtpEndDate = DateAdd(DateInterval.Day, 1, dtpEndDate)

        Dim RS As Recordset
        Dim lngHours1 As Integer
        Dim lnghHours2 As Integer
        Dim lnghSeconds As Integer
        Dim strHours As String

        Dim str2 As String
        If blnSynday = False Then
            Select Case gstrCompanyInterval
                Case "Monthly"
                    str2 = "SELECT Tina_HrsWorked1,Tina_HrsWorked15,Tina_HrsWorked20 from clock1 where PersonID = " & intpid & " and Tina_MonthOfYear = " & gintCompanyPeriod & " and Tina_DayOfWeek >1 and Tina_DayOfWeek <= 7 and Tina_LogoutDate1<>''  and Tina_LogoutDate1 >= #" & VB6.Format(dtpStartdate, "yyyy/mm/dd") & "# and Tina_LogoutDate1 <= #" & VB6.Format(dtpEndDate, "yyyy/mm/dd") & "# and Tina_Year = " & glngCompanyYear
                    RS = getRS(str2, False)

                Case Else
                    str2 = "SELECT Tina_HrsWorked1,Tina_HrsWorked15,Tina_HrsWorked20 from clock1 where PersonID = " & intpid & " and Tina_DayOfWeek >1 and Tina_DayOfWeek <= 7 and Tina_WeekOfYear = " & gintCompanyPeriod & "  and Tina_Year = " & glngCompanyYear
                    RS = getRS(str2, False)
            End Select
        Else
            Select Case gstrCompanyInterval
                Case "Monthly"
                    str2 = "SELECT Tina_HrsWorked1,Tina_HrsWorked15,Tina_HrsWorked20 from clock1 where PersonID = " & intpid & " and Tina_MonthOfYear = " & gintCompanyPeriod & " and Tina_DayOfWeek = 1 and Tina_LogoutDate1<>''  and Tina_LogoutDate1>= #" & VB6.Format(dtpStartdate, "yyyy/mm/dd") & "# and Tina_LogoutDate1 <= #" & VB6.Format(dtpEndDate, "yyyy/mm/dd") & "#   and Tina_Year = " & glngCompanyYear
                    RS = getRS(str2, False)
                Case Else
                    str2 = "SELECT Tina_HrsWorked1,Tina_HrsWorked15,Tina_HrsWorked20 from clock1 where PersonID = " & intpid & " and Tina_DayOfWeek =1  and Tina_LogoutDate1<>''  and Tina_LogoutDate1 >= #" & VB6.Format(dtpStartdate, "yyyy/mm/dd") & "# and Tina_LogoutDate1 <= #" & VB6.Format(dtpEndDate, "yyyy/mm/dd") & "#  and Tina_Year = " & glngCompanyYear
                    RS = getRS(str2, False)
            End Select
        End If
        ' An empty result leaves the totals as the caller passed them.
        If RS.RecordCount <> 0 Then
            Do While RS.EOF = False
                SplitTime(GetFieldValueString(RS, "Tina_HrsWorked15"), lngHours1, lnghHours2, lnghSeconds)
                lnghours15 = lnghours15 + lngHours1
                lngmin15 = lngmin15 + lnghHours2
                lngseconds15 = lngseconds15 + lnghSeconds
                RS.MoveNext()
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Same selection rules as GetTotalPeriodHrs15, but sums Tina_HrsWorked20; here the date bounds
    ''' are written as quoted strings rather than # literals.
    ''' </summary>
    Private Sub GetTotalPeriodHrs20(ByRef intpid As Short, ByRef lnghours20 As Integer, ByRef lngmin20 As Integer, ByRef lngseconds20 As Integer, Optional ByRef blnSynday As Boolean = False) 'blnsynday -- Show sateday,sunday and public holidays in the cost for period
        Dim dtpLastInDatecDate As Date
        Dim dtpEndDate As Date
        Dim dtpStartdate As Date
        CalculateDates(dtpStartdate, dtpEndDate, gstrCompanyInterval)
        dtpEndDate = DateAdd(DateInterval.Day, 1, dtpEndDate)
        Dim RS As Recordset
        Dim lngHours1 As Integer
        Dim lnghHours2 As Integer
        Dim lnghSeconds As Integer
        Dim strHours As String
        Dim strSql As String

        If blnSynday = False Then
            Select Case gstrCompanyInterval
                Case "Monthly"
                    strSql = "SELECT Tina_HrsWorked1,Tina_HrsWorked15,Tina_HrsWorked20 from clock1 where PersonID = " & intpid & " and Tina_MonthOfYear = " & gintCompanyPeriod & " and Tina_DayOfWeek >1 and Tina_DayOfWeek <= 7 and Tina_LogoutDate1<>''  and Tina_LogoutDate1 >= '" & VB6.Format(dtpStartdate, "yyyy/mm/dd") & "' and Tina_LogoutDate1 <= '" & VB6.Format(dtpEndDate, "yyyy/mm/dd") & "' and Tina_Year = " & glngCompanyYear
                    RS = getRS(strSql, False)

                Case Else
                    strSql = "SELECT Tina_HrsWorked1,Tina_HrsWorked15,Tina_HrsWorked20 from clock1 where PersonID = " & intpid & " and Tina_DayOfWeek >1 and Tina_DayOfWeek <= 7 and Tina_WeekOfYear = " & gintCompanyPeriod & "  and Tina_Year = " & glngCompanyYear
                    RS = getRS(strSql, False)
            End Select
        Else
            Select Case gstrCompanyInterval
                Case "Monthly"
                    strSql = "SELECT Tina_HrsWorked1,Tina_HrsWorked15,Tina_HrsWorked20 from clock1 where PersonID = " & intpid & " and Tina_MonthOfYear = " & gintCompanyPeriod & " and Tina_DayOfWeek = 1 and Tina_LogoutDate1<>''  and Tina_LogoutDate1>= '" & VB6.Format(dtpStartdate, "yyyy/mm/dd") & "' and Tina_LogoutDate1 <= '" & VB6.Format(dtpEndDate, "yyyy/mm/dd") & "'   and Tina_Year = " & glngCompanyYear
                    RS = getRS(strSql, False)
                Case Else
                    strSql = "SELECT Tina_HrsWorked1,Tina_HrsWorked15,Tina_HrsWorked20 from clock1 where PersonID = " & intpid & " and Tina_DayOfWeek =1  and Tina_LogoutDate1<>''  and Tina_LogoutDate1 >= '" & VB6.Format(dtpStartdate, "yyyy/mm/dd") & "' and Tina_LogoutDate1 <= '" & VB6.Format(dtpEndDate, "yyyy/mm/dd") & "'  and Tina_Year = " & glngCompanyYear
                    RS = getRS(strSql, False)
            End Select
        End If
        If RS.RecordCount <> 0 Then
            Do While RS.EOF = False
                SplitTime(GetFieldValueString(RS, "Tina_HrsWorked20"), lngHours1, lnghHours2, lnghSeconds)
                lnghours20 = lnghours20 + lngHours1
                lngmin20 = lngmin20 + lnghHours2
                lngseconds20 = lngseconds20 + lnghSeconds
                RS.MoveNext()
            Loop
        End If

    End Sub

	''' <summary>
	''' Disposing the form closes it without writing any wages.
	''' </summary>
	Private Sub cmdCancel_Click()

		Me.Dispose()


	End Sub

	''' <summary>
	''' Turns an h:mm grid value into decimal hours rounded to two places, using only the first two
	''' colon-separated parts, so any seconds part is ignored. For example, 7:30 gives 7 + 30/60 =
	''' 7.5, 1:20 gives 1.33, and a plain 8 gives 8.
	''' </summary>
	Private Function GetHours(ByRef strhours As String) As Double

        Dim dblhours As Double
        Dim lnghours As Integer
        Dim lngMinutes As Double
        Dim arr As Object
        arr = Split(strhours, ":")

        If IsArray(arr) Then
            If UBound(arr) >= LBound(arr) Then
                ' The text parts are converted to numbers implicitly, which Option Strict Off
                ' allows.
                If UBound(arr) >= 0 Then lnghours = arr(0)
                If UBound(arr) >= 1 Then lngMinutes = arr(1)
            End If
        End If

        dblhours = Math.Round(lnghours + (lngMinutes / 60), 2)
        GetHours = dblhours

    End Function

    ''' <summary>
    ''' Both branches rebuild the grid, since LoadClockDetails only calls RefreshGrid; RefreshGrid
    ''' itself reads CheckAll to decide whether disabled persons are listed. On Error Resume Next
    ''' hides any failure raised here.
    ''' </summary>
    Private Sub CheckAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckAll.CheckStateChanged
        On Error Resume Next
        If (CheckAll.CheckState) Then
            RefreshGrid()
        Else
            LoadClockDetails()
        End If

    End Sub

    ''' <summary>
    ''' Processes grid rows in order. Per row it reads the person's PersonData, derives the interval
    ''' settings, zeroes the unprocessed wage figures, prices the grid hours, works out tax and UIF,
    ''' then inserts or updates one Wages row. A person with no PersonData record is skipped
    ''' entirely.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
        Try
            Dim bolcalctax As Boolean
            Dim bolcalcuif As Boolean
            Dim dblNormalHrs As Double
            Dim dbl15Hrs As Double
            Dim dbl20Hrs As Double
            Dim dblRegHrsAmount As Double
            Dim dblTotalhrsAmount As Double
            Dim dbl15hrsAmount As Double
            Dim dbl20HrsAmount As Double
            Dim dblTax As Double
            Dim dblUif As Double
            Dim dtpLastInDate As DateTime
            Dim DtpFirstInDate As DateTime
            Dim lngperiodHours As Integer
            Dim strinterval As String
            Dim lngInterval As Integer
            Dim intPeriodid As Integer
            Dim mrs As New Recordset
            Dim shrSalaryTaxPercentage As Short
            Dim strsqlnonprocess, strsqlprocess As String
            Dim intNormalHours As Integer
            Dim iFrequencyInterval As Double
            Dim shrperiodnumber As Integer
            Dim shrRow As Short
            Dim shrPid As Short
            Dim rsperiod, rs13, rs20 As Recordset

            Dim dblHourlyRate As Double
            Dim mstrsqlstatement As String
            Dim intPid As Integer
            Dim dblCeiling As Double
            Dim dblTotal As Double
            ' Runs before any row is written, so a later failure leaves this step and the coin
            ' deletion already done.
            DropWageUpdateTable()

            ' A stored rate of 1 becomes 0.01; a missing row or a rate of 0 or less gives 0, so no
            ' UIF is charged.
            rsUIFPerc = getRS("Select EmployeeUIFRate from CompanyContributions Where CompanyId=" & CompanyID & "", False)
            If rsUIFPerc.RecordCount <> 0 Then
                If rsUIFPerc.Fields("EmployeeUIFRate").Value > 0 Then
                    UIFPerc = rsUIFPerc.Fields("EmployeeUIFRate").Value / 100
                Else
                    UIFPerc = 0
                End If
            Else
                UIFPerc = 0
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Coin rows of the period's unprocessed wages are cleared before the wages are
            ' rewritten.
            DeleteCoins()
            dblCeiling = gdblCompanyUIFCeiling
            ' Column 0 holds PersonID, column 2 normal hours, column 3 hours at 1.5x and column 4
            ' hours at 2x, all as h:mm text.
            For shrRow = 0 To grdDetail.Rows.Count - 1
                shrPid = grdDetail.Rows(shrRow).Cells(0).Value
                Dim rsperson As Recordset
                rsperson = getRS("SELECT * FROM PERSON WHERE PERSONID = " & shrPid, False)
                ' If no Person row matches, reading the field at EOF raises an error, and the
                ' catch ends the whole update at this row.
                intPid = rsperson.Fields("PersonID").Value
                Dim strsql As String = "SELECT * FROM PERSONDATA WHERE PersonData_PersonID = " & intPid
                mrs = getRS(strsql, False)
                If mrs.RecordCount <> 0 Then

                    ' A null interval falls back to the company interval, which then picks the
                    ' period dates, period number and normal hours below.
                    strinterval = IIf(IsDBNull(mrs.Fields("PersonData_Interval").Value), gstrCompanyInterval, mrs.Fields("PersonData_Interval").Value)
                    bolcalctax = mrs.Fields("CalcTax").Value
                    bolcalcuif = mrs.Fields("CalcUIF").Value
                    CalculateDates(DtpFirstInDate, dtpLastInDate, strinterval)

                    ' Monthly uses frequency 1, Interval value 3 and the company period. Any other
                    ' interval uses 4.33, Interval value 1 and the weekly period. The frequency
                    ' scales one period's pay up for the UIF ceiling test.
                    Select Case strinterval
                        Case "Monthly"
                            iFrequencyInterval = 1
                            lngInterval = 3
                            shrperiodnumber = gintCompanyPeriod
                            If blnUsePersonHours Then
                                ' With person hours enabled, a PersonHours value that evaluates to
                                ' 0 falls back to the company normal hours.
                                intNormalHours = IIf(Val(mrs.Fields("PersonHours").Value) = 0, glngCompanyNormalHours, mrs.Fields("PersonHours").Value)
                            Else
                                intNormalHours = glngCompanyNormalHours
                            End If
                        Case Else
                            iFrequencyInterval = 4.33
                            lngInterval = 1
                            shrperiodnumber = gintWeeklyPeriod
                            If blnUsePersonHours Then
                                intNormalHours = IIf(Val(mrs.Fields("PersonHours").Value) = 0, gintWeeklyHours, mrs.Fields("PersonHours").Value)
                            Else
                                intNormalHours = gintWeeklyHours
                            End If
                    End Select

                    ' Hours, amounts, tax and UIF of unprocessed rows are cleared before the new figures are written.
                    ' A row whose grid hours are all zero is therefore left zeroed rather than
                    ' removed, because no insert or update follows for it.
                    mstrsqlstatement = "UPDATE Wages SET RegHRS = 0, hrs13 = 0, hrs15 = 0, hrs20 = 0, HRSamount = 0, hrs15amount = 0, hrs13amount = 0, hrs20amount = 0, Tax = 0, UIF = 0 where Wage_PayPeriodNumber = " & shrperiodnumber & " and year(Start_date) = " & Year(DtpFirstInDate) & " AND Wage_PersonID =" & intPid & " and Processed = 0"
                    getRS(mstrsqlstatement, False)

                    ' Grid text becomes decimal hours, so 7:30 in column 2 gives 7.5 normal hours.
                    dblNormalHrs = GetHours(grdDetail.Rows(shrRow).Cells(2).Value)
                    dbl15Hrs = GetHours(grdDetail.Rows(shrRow).Cells(3).Value)
                    dbl20Hrs = GetHours(grdDetail.Rows(shrRow).Cells(4).Value)

                    mstrsqlstatement = "Select * from Wages where Wage_PersonID = " & intPid & " and Wage_PayPeriodNumber = " & shrperiodnumber & " and year(Start_date) = " & Year(DtpFirstInDate) & " AND Interval = " & lngInterval

                    ' Whether this query returns a row decides between insert and update below.
                    rsperiod = getRS(mstrsqlstatement, False)
                    rs13 = getRS("Select * from PersonData where PersonData_PersonID = " & intPid, False)
                    rs20 = getRS("SELECT Person_IDNo FROM Person WHERE PersonID = " & intPid, False)

                    If Not (rs13.BOF Or rs13.EOF) Then
                        ' The hourly rate is PersonData_Salary divided by the normal hours; for
                        ' example, 8000 over 160 hours gives 50.
                        dblHourlyRate = rs13.Fields("PersonData_Salary").Value / intNormalHours
                    Else
                        dblHourlyRate = 0
                        shrSalaryTaxPercentage = 0
                    End If

                    ' shrSalaryTaxPercentage holds the person's age in years, counted by DateDiff
                    ' as year boundaries crossed, and picks the tax column. With no date of birth,
                    ' the age is taken as 30.
                    If Not IsDBNull(rs13.Fields("PersonData_DOB").Value) Then
                        shrSalaryTaxPercentage = Math.Abs(DateDiff(DateInterval.Year, CDate(rs13.Fields("PersonData_DOB").Value), Today))
                    Else
                        shrSalaryTaxPercentage = 30
                    End If

                    ' Each amount is formatted to three decimals and converted back to Double, so
                    ' it is rounded. For example, 2 hours at 1.5x on a rate of 50 gives 150.000.
                    dblRegHrsAmount = VB6.Format((dblNormalHrs * dblHourlyRate), "0.000")
                    dbl15hrsAmount = VB6.Format((dbl15Hrs * dblHourlyRate * 1.5), "0.000")
                    dbl20HrsAmount = VB6.Format((dbl20Hrs * dblHourlyRate * 2), "0.000")
                    dblTotalhrsAmount = dblRegHrsAmount + dbl15hrsAmount + dbl20HrsAmount
                    ' dblTotal and dblTotalhrsAmount hold the same sum; the first is written as
                    ' TotHPay and the second drives tax and UIF.
                    dblTotal = dblRegHrsAmount + dbl15hrsAmount + dbl20HrsAmount

                    ' Called before the tax lookup, which reads modTax.lngInterval as the
                    ' frequency rather than the local lngInterval.
                    Interval(strinterval)

                    dblTax = 0
                    If CalculateTax Then
                        If bolcalctax = True Then
                            ' The bracket test rounds the pay to whole units against Min and to
                            ' cents against Max. If no bracket row matches, tax stays 0.
                            mstrsqlstatement = "SELECT * FROM TAXTABLES WHERE Min <= " & Math.Round(dblTotalhrsAmount, 0) & " AND Max >= " & Math.Round(dblTotalhrsAmount, 2) & " AND FREQUENCYID = " & modTax.lngInterval & " And CompanyId=" & CompanyID
                            mrs = getRS(mstrsqlstatement, False)
                            If Not (mrs.BOF Or mrs.EOF) Then
                                ' An age over 65 and under 75 uses O65, an age of 65 or less uses
                                ' U65, and 75 or more uses O75. For example, age 70 reads O65 and
                                ' age 75 reads O75.
                                If shrSalaryTaxPercentage > 65 And shrSalaryTaxPercentage < 75 Then
                                    dblTax = VB6.Format(mrs.Fields("O65").Value, "0.00")
                                ElseIf shrSalaryTaxPercentage <= 65 Then
                                    dblTax = VB6.Format(mrs.Fields("U65").Value, "0.00")
                                Else
                                    dblTax = VB6.Format(mrs.Fields("O75").Value, "0.00")
                                End If
                            End If
                        End If
                    End If

                    ' Pay scaled by the frequency is compared with the ceiling; above it, UIF is
                    ' the ceiling share scaled back down. For example, with a ceiling of 10000, a
                    ' rate of 0.01 and weekly pay of 3000: 3000 * 4.33 = 12990 exceeds 10000, so
                    ' UIF is 10000 * 0.01 / 4.33 = 23.09 instead of 30.00.
                    If (dblTotalhrsAmount * iFrequencyInterval) > dblCeiling Then
                        If bolcalcuif = True Then
                            dblUif = VB6.Format(((dblCeiling * UIFPerc) / iFrequencyInterval), "0.00")
                        Else
                            dblUif = 0
                        End If
                    ElseIf bolcalcuif = True Then
                        dblUif = VB6.Format(dblTotalhrsAmount * UIFPerc, "0.00")
                    Else
                        dblUif = 0
                    End If

                    ' Stays empty when all three hour figures are zero, so nothing beyond the
                    ' earlier zeroing is written for that person.
                    strsqlnonprocess = ""

                    ' A new wage row is inserted only when no wage row exists for this
                    ' person, period, year and interval, and some hours were entered. Otherwise
                    ' an existing unprocessed row is updated.
                    If rsperiod.RecordCount = 0 And (dblNormalHrs > 0 Or dbl15Hrs > 0 Or dbl20Hrs > 0) Then
                        ' The pay period text is the period description for Monthly, otherwise
                        ' Weekly followed by the weekly period number. The user name has its
                        ' quotes doubled to fit the SQL literal.
                        strsqlnonprocess = "Insert into Wages (Wage_PersonID,Wage_PayPeriod,TotHPay,RegHRS,hrs15,hrs20,HRSamount,hrs15amount,hrs20amount, Tax, UIF, Start_Date, End_Date, Wage_PayPeriodNumber,Interval,Username) " & " VALUES (" & intPid & ",'" & IIf(strinterval = "Monthly", GetPeriodDesc(CShort(shrperiodnumber), False), "Weekly " & gintWeeklyPeriod) & "', " & dblTotal & ", " & dblNormalHrs & ", " & dbl15Hrs & ", " & dbl20Hrs & ", " & dblRegHrsAmount & ", " & dbl15hrsAmount & ", " & dbl20HrsAmount & "," & "" & dblTax & ", " & dblUif & ", '" & DtpFirstInDate & "', '" & dtpLastInDate & "', " & shrperiodnumber & "," & lngInterval & ",'" & Replace(Myname, "'", "''") & "' )"
                    ElseIf dblNormalHrs > 0 Or dbl15Hrs > 0 Or dbl20Hrs > 0 Then
                        strsqlnonprocess = "UPDATE Wages SET TotHPay = " & dblTotal & " ,Wage_PayPeriod = '" & IIf(strinterval = "Monthly", GetPeriodDesc(CShort(shrperiodnumber), False), "Weekly " & gintWeeklyPeriod) & "',RegHRS = " & dblNormalHrs & ", hrs15 = " & dbl15Hrs & ", hrs20 = " & dbl20Hrs & ", HRSamount = " & dblRegHrsAmount & "," & " hrs15amount = " & dbl15hrsAmount & ", hrs20amount = " & dbl20HrsAmount & ", Tax = " & dblTax & ", UIF = " & dblUif & ", Start_Date = '" & DtpFirstInDate & "'," & " End_Date = '" & dtpLastInDate & "',Interval=" & lngInterval & " WHERE Wage_PersonID = " & intPid & " and Wage_PayPeriodNumber = " & shrperiodnumber & " and year(Start_date) = " & Year(DtpFirstInDate) & " and Processed = 0"

                    End If
                    If strsqlnonprocess <> "" Then cnnDB.Execute(strsqlnonprocess)

                End If
            Next

            ' The form closes only after every row is processed. On an error, the catch
            ' restores the cursor, shows the error and the form stays open. Rows written before the failure keep
            ' their changes, since there is no transaction.
            Me.Dispose()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Setting optMonthly after the grid is built would fire its handler; the loding flag makes
    ''' that handler return at once.
    ''' </summary>
    Private Sub frmDetailClock_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        strPeriodInterval = "Monthly"
        loding = True
        LoadClockDetails()
        optMonthly.Checked = True
        loding = False

    End Sub
    ''' <summary>
    ''' Rebuilds the grid; the option and check handlers call it.
    ''' </summary>
    Public Sub LoadClockDetails()
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Clears and refills the grid with one row per Person record, ordered by first and last name,
    ''' and includes disabled persons only when CheckAll is checked. Column 2 gets the clock-summary
    ''' total from GetTotalPeriodHrs, looked up by POSPersonID rather than PersonID. Columns 3 and 4
    ''' start at zero. On any error the message is shown, and the code that re-enables the update
    ''' button is skipped.
    ''' </summary>
    Public Sub RefreshGrid()
        On Error GoTo Err_

        grdDetail.CreateControl()
        grdDetail.Rows.Clear()
        Dim i As Integer
        Dim rs As New ADODB.Recordset
        Dim dg As DataGridView = grdDetail
        If CheckAll.CheckState Then
            rs = getRS("Select * from Person Order By IsNull(Person_FirstName,'') + ' ' + IsNull(Person_LastName,'')", False)
        Else
            rs = getRS("Select * from Person Where Person_Disabled = 0 Order By IsNull(Person_FirstName,'') + ' ' + IsNull(Person_LastName,'')", False)
        End If

        Dim intcount As Short
        Dim Hours As Integer
        Dim minutes As Integer
        Dim seconds As Integer

        If rs.RecordCount <> 0 Then
            i = 0

            Do While Not rs.EOF
                If rs.recordcount Then
                    dg.Rows.Add()
                    ' A null id or first name is shown as 0.
                    dg.Rows(i).Cells(0).Value = IIf(IsDBNull(rs.Fields("PersonID").Value), 0, rs.Fields("PersonID").Value)
                    dg.Rows(i).Cells(1).Value = IIf(IsDBNull(rs.Fields("Person_FirstName").Value), 0, rs.Fields("Person_FirstName").Value)
                    ' Counters are zeroed for each person because GetTotalPeriodHrs adds to them.
                    Hours = 0
                    minutes = 0
                    seconds = 0
                    GetTotalPeriodHrs(IIf(IsDBNull(rs.Fields("POSPersonID").Value), 0, rs.Fields("POSPersonID").Value), Hours, minutes, seconds)
                    dg.Rows(i).Cells(2).Value = GetHoursFormat(Hours, minutes, seconds, True)
                    dg.Rows(i).Cells(3).Value = GetHoursFormat(0, 0, 0, True)

                    Hours = 0
                    minutes = 0
                    seconds = 0
                    dg.Rows(i).Cells(4).Value = GetHoursFormat(Hours, minutes, seconds, True)


                    ' i is the index of the next row, equal to the number of rows added so far.
                    i = i + 1

                End If
                rs.MoveNext()

            Loop
        End If

        cmdUpdate.Enabled = True
        mblnHidetextbox = True
        dg = Nothing
Exit_:
        Exit Sub
Err_:
        MsgBox(Err.Description)
        Resume Exit_
    End Sub
    ''' <summary>
    ''' Rewrites the edited cell as h:mm text. A numeric entry such as 7.5 is treated as decimal
    ''' hours and converted through ConverttoTime. Text of one to three hour digits, a colon and two
    ''' minute digits, such as 7:30 or 120:15, is split and reformatted. Anything else, such as 7:5,
    ''' and an empty cell become 00:00.
    ''' </summary>
    Private Sub grdDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDetail.CellEndEdit

        Dim Hours As Integer
        Dim minutes As Integer
        Dim seconds As Integer

        Dim strValue As String

        If grdDetail.CurrentCell.Value <> "" Then
            If IsNumeric(grdDetail.CurrentCell.Value) Then
                Dim timeInDec As Double
                timeInDec = CDbl(grdDetail.CurrentCell.Value)
                ' seconds stays 0 here because this branch never sets it.
                ConverttoTime(timeInDec, Hours, minutes, 0)
                strValue = GetHoursFormat(Hours, minutes, seconds, True)
            ElseIf grdDetail.CurrentCell.Value Like "#:##" Or grdDetail.CurrentCell.Value Like "##:##" Or grdDetail.CurrentCell.Value Like "###:##" Then
                SplitTime(CStr(grdDetail.CurrentCell.Value), Hours, minutes, seconds)
                strValue = GetHoursFormat(Hours, minutes, seconds, True)
            Else
                grdDetail.CurrentCell.Value = "00:00"
            End If
            With grdDetail
                ' strValue is set only by the first two branches, so the 00:00 written by the
                ' third branch is kept.
                If Len(strValue) > 0 Then grdDetail.CurrentCell.Value = strValue
            End With
        Else
            grdDetail.CurrentCell.Value = "00:00"

        End If

    End Sub
    Private Sub optMonthly_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optMonthly.CheckedChanged
        If (loding) Then Return
        If eventSender.Checked Then


            strPeriodInterval = "Monthly"

            LoadClockDetails()


        End If
    End Sub
    ''' <summary>
    ''' Unlike optMonthly, this handler has no loding check, so it rebuilds the grid whenever it
    ''' becomes checked.
    ''' </summary>
    Private Sub optWeekly_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optWeekly.CheckedChanged
        If eventSender.Checked Then
            strPeriodInterval = "Weekly"

            LoadClockDetails()

        End If
    End Sub


    Private Sub txtHours_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)

    End Sub
    ''' <summary>
    ''' For each record of RS, finds the first grid row with the same PersonID and splits that
    ''' person's clock-summary total at the company normal hours. The excess goes to the 1.5x column
    ''' and the 2x column is zeroed. With 160 normal hours, 170:30 gives 160:00 and 10:30, 160:15
    ''' gives 160:00 and 0:15, and exactly 160:00 stays whole in column 2. When the grid has rows,
    ''' RS is read through to EOF.
    ''' </summary>
    Private Sub UpdateGridWithClockSummary(ByRef RS As Recordset)

        Dim shrMaxList As Integer
        Dim shrList As Integer
        Dim Hours As Integer
        Dim minutes As Integer
        Dim seconds As Integer
        Dim strHours As String
        Dim strsplit() As String
        Dim lngNormalHours As Integer
        Dim lngOverTime As Integer
        Dim lngDoubleOverTime As Integer
        Dim lngUIFHours As Integer
        Dim dttime As Double

        Dim dg As DataGridView = grdDetail
        With dg
            If .Rows.Count > 0 Then
                Do While RS.EOF = False
                    For shrList = 0 To .Rows.Count - 1
                        If RS.Fields("PersonID").Value = .Rows(shrList).Cells(0).Value Then
                            Hours = 0
                            minutes = 0
                            seconds = 0
                            GetTotalPeriodHrs(RS.Fields("PersonID").Value, Hours, minutes, seconds)
                            strHours = GetHoursFormat(Hours, minutes, seconds, True)

                            ' The split uses the whole-hour count, so the extra minutes and
                            ' seconds move with the overflow into column 3.
                            If Hours > glngCompanyNormalHours Then
                                .Rows(shrList).Cells(2).Value = GetHoursFormat(glngCompanyNormalHours, 0, 0, True)
                                .Rows(shrList).Cells(3).Value = GetHoursFormat(Hours - glngCompanyNormalHours, minutes, seconds, True)
                            ElseIf Hours = glngCompanyNormalHours And (minutes > 0 Or seconds > 0) Then
                                .Rows(shrList).Cells(2).Value = GetHoursFormat(glngCompanyNormalHours, 0, 0, True)
                                .Rows(shrList).Cells(3).Value = GetHoursFormat(Hours - glngCompanyNormalHours, minutes, seconds, True)
                            Else
                                .Rows(shrList).Cells(2).Value = GetHoursFormat(Hours, minutes, seconds, True)
                                .Rows(shrList).Cells(3).Value = GetHoursFormat(0, 0, 0, True)

                            End If
                            Hours = 0
                            minutes = 0
                            seconds = 0

                            .Rows(shrList).Cells(4).Value = GetHoursFormat(Hours, minutes, seconds, True)
                            Exit For
                        End If
                    Next
                    RS.MoveNext()
                Loop
            End If
        End With

    End Sub

End Class
