' Loads one employee's pay for the current period into the wages form. It finds or creates the
' matching Wages row and works out gross pay, tax, UIF, net pay, the split between bank transfer
' and cash, and a note-and-coin breakdown of the cash. Data runs from the PERSON and PersonData
' tables through the Wages row; its hour amounts, plus the additions, deductions, contributions
' and non-taxable earnings from helper methods, feed the tax calculation and the net figure.
' Form-level totals (ToTAdd, ToTSub, WageID, the denomination counters) are reset and filled in a
' fixed order. The breakdown is saved to the coin table keyed by WageID.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmWages
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' lPersonID picks the PERSON and PersonData rows, and blnLoadHrs decides whether the hour
	''' income boxes are filled. The paid path (a PersonData row and a salary above zero) ends in
	''' Exit Sub after the coin save. Only the other cases, no PersonData row or a zero or NULL
	''' salary, reach the grid column header setup at the end.
	''' </summary>
	Public Sub Load_WDetails(ByRef lPersonID As Integer, Optional ByRef blnLoadHrs As Boolean = True)
		
		' Every failing statement is skipped silently. A failed query, a missing field or a NULL
		' put into a text box leaves that control or variable as it was, and the load carries on.
		On Error Resume Next
		
		'pay is the total pay due to be emplyee
		
		Dim rsTemp, rsPerson, rsPersonals, rsAllTrans1, rsWage, rsLoanall, rsQ, rsCoins As ADODB.Recordset
		Dim sSQLt As String
		Dim sSQLPersonals As String
		Dim strTrade_Name As String
		Dim lCapacity As Double
		Dim UIF As Double
		Dim tax As Double
		Dim banktransfer As Double
		Dim dtmStartDate, dtmEndDate As Date
		Dim d, a As Integer
		Dim TaxPayer, UIFPayer As Boolean
		Dim BankAcc As String
		Dim m As Integer
		Dim gw As Integer
		Dim lngInterval As Integer
		Dim curTotSub As Decimal
		
		'********************************
		'-------Iinitialise recordsets------
		rsWage = New ADODB.Recordset
		rsCoins = New ADODB.Recordset
		rsLoanall = New ADODB.Recordset
		rsQ = New ADODB.Recordset
		rsAllTrans1 = New ADODB.Recordset
		rsPersonals = New ADODB.Recordset
		' Marks the form as loading while controls are filled; it is set again after the helper
		' calls and cleared only just before the paid path exits.
		mblnLoading = True
		' The additions and deductions totals start at zero here and are next read after the
		' current grids are loaded; no other statement in this method assigns them.
		ToTAdd = 0
		ToTSub = 0
		' Fetches the company's employee UIF rate into the form-level recordset for the current
		' CompanyID.
		rsUIFPerc = getRS("Select EmployeeUIFRate from CompanyContributions Where CompanyId=" & CompanyID & "", False)
		' Takes the month name from the system clock, not from the company pay period.
		MonthName_Renamed = VB6.Format(Now, "MMMM")
		
		'************************************************************************************
		'---Assign values from Years table------GET PAY PERIOD/interval------------------
		m = gintCompanyPeriod
		' m keeps the company period number for the monthly-row lookup further down, even after
		' weekly employees get PayPeriodNumber replaced by the weekly period.
		PayPeriodNumber = m
		
        ' Interval codes used in every Wages query: 3 for monthly, 2 for fortnightly, and 1 for
        ' anything else. The PayPeriod label set here is provisional and is set again from the
        ' person's own interval.
        If gstrCompanyInterval = "Monthly" Then
            PayPeriod = MonthName(gintCompanyPeriod, False)
            lngInterval = 3
        ElseIf gstrCompanyInterval = "Fortnightly" Then
            PayPeriod = "Week " & PayPeriodNumber
            lngInterval = 2
        Else
            PayPeriod = "Week " & PayPeriodNumber
            lngInterval = 1
        End If
		
		d = lPersonID
		QuickID = CStr(d)
		
		'Get the name of the contractor/personal servant
		sSQLPersonals = "select * FROM PERSON WHERE PERSONID = " & lPersonID & ""
		' The names come from PERSON alone, so they appear even when no PersonData row exists and
		' the rest of the load is skipped.
		rsPersonals = getRS(sSQLPersonals, False)
		strTrade_Name = rsPersonals.Fields("Person_FirstName").Value & " " & rsPersonals.Fields("Person_LastName").Value
		txtFirstName.Text = rsPersonals.Fields("Person_FirstName").Value
		txtLastName.Text = rsPersonals.Fields("Person_LastName").Value
		txtPersonID.Text = rsPersonals.Fields("PersonID").Value
        ' Joins PersonData to Person to get salary, interval, pay method, transfer settings, tax
        ' and UIF flags and personal hours in one row.
        sSQLt = " SELECT Person.PersonID, Person.Person_FirstName, Person.Person_LastName,Person.Person_IDNo, Person.Person_QuickAccess, " _
                & " PersonData.PersonData_Salary, PersonData.PersonData_Interval, PersonData.PersonData_Loan," _
                & "PersonData.PersonData_CustomerID, " _
                & " Person_PayMethod,TransferPercAmountID,TransferValue, PersonData.EmployeeNo,PersonData_DOB," _
                & "PersonData.CalcTax,PersonData.CalcUIF,PersonHours" _
                & " FROM PersonData " _
                & " INNER JOIN Person ON PersonData.PersonData_PersonID = Person.PersonID" _
                & " WHERE PersonData_PersonID = " & lPersonID & ""

        rsPerson = getRS(sSQLt, False)

        'If there are no rows in rsPerson then get out!!
		If rsPerson.RecordCount = 0 Then
		Else
			txtEmployeeNo.Text = rsPerson.Fields("EmployeeNo").Value
			PersonID = rsPerson.Fields("PersonID").Value
			' A NULL salary becomes 0, and a salary of 0 skips the whole pay block below.
			pay_Renamed = IIf(IsDBNull(rsPerson.Fields("PersonData_Salary").Value), 0, rsPerson.Fields("PersonData_Salary").Value)
			DateOfBirth = IIf(IsDBNull(rsPerson.Fields("PersonData_DOB").Value), "", rsPerson.Fields("PersonData_DOB").Value)
			' These two flags are passed to CalculateTaxAndUIF and decide whether tax and UIF are
			' charged at all.
			TaxPayer = rsPerson.Fields("CalcTax").Value
			UIFPayer = rsPerson.Fields("CalcUIF").Value
			' With no personal interval, the company interval applies.
			gstrPersonInterval = IIf(IsDBNull(rsPerson.Fields("PersonData_Interval").Value), gstrCompanyInterval, rsPerson.Fields("PersonData_Interval").Value)
			
			
			'**************************************************************************************
			
			'-------Get PAY PERIOD BASED ON PERSONAL/COMPANY INTERVAL------------------
            If gstrPersonInterval = "Monthly" Then

                ' Monthly employees share the company period number, so the label is the month
                ' name for gintCompanyPeriod.
                PayPeriod = MonthName(gintCompanyPeriod, False)
                lngPersonInterval = 3
                If blnUsePersonHours Then
                    ' PersonHours is used only when the option is on and the value is not zero; a
                    ' zero falls back to the company monthly hours.
                    glngPersonalNormalHours = IIf(Val(rsPerson.Fields("PersonHours").Value) = 0, glngCompanyNormalHours, rsPerson.Fields("PersonHours").Value) 'get personal monthly hrs
                Else
                    'If there are no hours entered in personal screen for hours per month use hours in years table
                    glngPersonalNormalHours = glngCompanyNormalHours
                End If

            ElseIf gstrPersonInterval = "Fortnightly" Then

                PayPeriod = "Week " & PayPeriodNumber
                ' Fortnightly hours are always twice the weekly hours (40 weekly gives 80), and
                ' PersonHours is not consulted.
                glngPersonalNormalHours = gintWeeklyHours * 2
                lngPersonInterval = 2

            Else

                ' Weekly employees are numbered by the weekly period, which replaces
                ' PayPeriodNumber in the lookup and insert below.
                gw = gintWeeklyPeriod
                PayPeriodNumber = gw
                PayPeriod = "Week " & gw
                If blnUsePersonHours Then
                    glngPersonalNormalHours = IIf(Val(rsPerson.Fields("PersonHours").Value) = 0, gintWeeklyHours, rsPerson.Fields("PersonHours").Value) 'get personal weekly hrs
                Else
                    'If there are no hours entered in personal screen for hours per week use hours in years table
                    glngPersonalNormalHours = gintWeeklyHours
                End If
                lngPersonInterval = 1

            End If

            '----------------------------------------------------------------------------------------
			
			BankAcc = rsPerson.Fields("Person_PayMethod").Value
            ' A value of 1 is treated as a percentage in the bank split below; any other value is
            ' treated as a fixed amount.
            a = rsPerson.Fields("TransferPercAmountID").Value
			PersonIDNo = IIf(IsDBNull(rsPerson.Fields("Person_IDNo").Value), "", rsPerson.Fields("Person_IDNo").Value)

            ' A salary of zero or less skips everything through the coin save.
            If pay_Renamed > 0 Then
                'Equals a If no Record, puts one else if record deletes..
                If lngPersonInterval = 1 Then
                    ' For a weekly employee, any monthly (Interval 3) row for company period m is
                    ' deleted; for a monthly employee, any weekly row for the current weekly
                    ' period. Fortnightly employees skip both. The year is matched on the first
                    ' four characters of either date, which works because dates are written as
                    ' yyyy/MM/dd further down. A row whose dates are still NULL does not match.
                    sSQLt = "Select * from Wages where Wage_PersonID = " & PersonID _
                            & "  " _
                            & "AND Wage_PayPeriodNumber  = " & m _
                            & " AND Interval = 3 " _
                            & " and (left(Start_Date,4) = " & glngCompanyYear _
                            & " or left(End_date,4) = " & glngCompanyYear & ") "

                    rsWage = getRS(sSQLt, False)
                    If rsWage.RecordCount Then
                        sSQLt = "Delete From Wages Where Wage_PersonID = " & PersonID _
                                & " AND Wage_PayPeriodNumber = " & m _
                                & " AND Interval = 3" _
                                & " and (left(Start_Date,4) = " & glngCompanyYear _
                                & " or left(End_date,4) = " & glngCompanyYear & ") "
                        getRS(sSQLt, False)
                    End If
                ElseIf lngPersonInterval = 3 Then
                    ' Same check the other way round: a monthly employee loses the weekly
                    ' (Interval 1) row for the current weekly period.
                    sSQLt = "Select * from Wages where Wage_PersonID = " & PersonID _
                            & "  " _
                            & "AND Wage_PayPeriodNumber  = " & gintWeeklyPeriod _
                            & " AND Interval = 1 " _
                            & " and (left(Start_Date,4) = " & glngCompanyYear _
                            & " or left(End_date,4) = " & glngCompanyYear & ") "

                    rsWage = getRS(sSQLt, False)
                    If rsWage.RecordCount Then
                        sSQLt = "Delete From Wages Where Wage_PersonID = " & PersonID _
                                & " AND Wage_PayPeriodNumber = " & gintWeeklyPeriod _
                                & " AND Interval = 1" _
                                & " and (left(Start_Date,4) = " & glngCompanyYear _
                                & " or left(End_date,4) = " & glngCompanyYear & ") "
                        getRS(sSQLt, False)
                    End If
                End If

                ' Looks for the row for this person, period number and own interval within the
                ' company year.
                sSQLt = "Select * from Wages where Wage_PersonID = " & PersonID _
                        & "  " _
                        & "AND Wage_PayPeriodNumber  = " & PayPeriodNumber _
                        & " AND Interval = " & lngPersonInterval _
                        & " and (left(Start_Date,4) = " & glngCompanyYear _
                        & " or left(End_date,4) = " & glngCompanyYear & ") "

                rsWage = getRS(sSQLt, False)
                If rsWage.RecordCount = 0 Then
                    ' Only the key fields and the user name are inserted, with single quotes in
                    ' Myname doubled so the SQL literal stays intact. Start and end dates are
                    ' filled in after CalculateDates.
                    sSQLt = "Insert into Wages (Wage_PersonID, Wage_PayPeriodNumber,Interval,username) VALUES (" _
                            & lPersonID & ", " _
                            & PayPeriodNumber & ", " _
                            & lngPersonInterval & _
                            ",'" & Replace(Myname, "'", "''") & "')"

                    rsWage = getRS(sSQLt, False)
                    ' Reads the new row back as the highest WageID for this person, period and
                    ' interval. There is no year filter here because the new row has no dates yet.
                    rsWage = getRS("Select * from Wages where WageID = (Select Max(WageID) from Wages where Wage_PersonID = " & lPersonID & " and Wage_PayPeriodNumber = " & PayPeriodNumber & " and Interval = " & lngPersonInterval & ")", False)
                End If

                '------------Get Hrs ----------------------------
                txtHrs.Text = IIf(IsDBNull(rsWage.Fields("RegHRS").Value), 0, rsWage.Fields("RegHRS").Value)
                ' NULL hour fields are shown as 0.
                txtHrs13.Text = IIf(IsDBNull(rsWage.Fields("Hrs13").Value), 0, rsWage.Fields("Hrs13").Value)
                txtHrs15.Text = IIf(IsDBNull(rsWage.Fields("Hrs15").Value), 0, rsWage.Fields("Hrs15").Value)
                txtHrs20.Text = IIf(IsDBNull(rsWage.Fields("Hrs20").Value), 0, rsWage.Fields("Hrs20").Value)
                txtHrsNS.Text = IIf(IsDBNull(rsWage.Fields("NSHRS").Value), 0, rsWage.Fields("NSHRS").Value)
                WageID = rsWage.Fields("WageID").Value
                gWageID = WageID
                '--------start change 2009/10----------
                CalculateNewHours() 'this proc set lblearnings
                Call CalculateDates(dtmStartDate, dtmEndDate, gstrPersonInterval)

                '--------end change 2009/10-------------
                'Initialise
                rsWage = getRS("Select * from Wages where WageID = " & gWageID, False)
                ' The row was fetched again just before this, so the amounts read below reflect
                ' any change made to it since the first fetch. Dates are written as yyyy/MM/dd so
                ' the left(…,4) year filters in later loads find this row.
                sSQLt = "update wages set " _
                        & "Start_date ='" & VB6.Format(dtmStartDate, "yyyy/MM/dd") _
                        & "', End_Date = '" & VB6.Format(dtmEndDate, "yyyy/MM/dd") & "' where wageid = " & WageID
                getRS(sSQLt, False)

                'Load Current Additions and Deductions (thang 3 2551) BEFORE CALCULATING HOURS AND EARNINGS
                '-------------------------------------------SHOW COMMISSION1 ON FORM-------------------------------
                If blnLoadHrs Then
                    ' FormatCurrency with 3 decimals, a leading zero, parentheses for negatives
                    ' and digit grouping is the display format used for every amount on the form.
                    txtHrsIncome.Text = FormatCurrency(rsWage.Fields("HRSamount").Value, 3, TriState.True, TriState.True, TriState.True)
                    txt13HrsIncpme.Text = FormatCurrency(rsWage.Fields("hrs13amount").Value, 3, TriState.True, TriState.True, TriState.True)
                    txt15HrsIncome.Text = FormatCurrency(rsWage.Fields("hrs15amount").Value, 3, TriState.True, TriState.True, TriState.True)
                    txt20HrsIncome.Text = FormatCurrency(rsWage.Fields("hrs20amount").Value, 3, TriState.True, TriState.True, TriState.True)
                    Dim c1 As Decimal
                    ' Hourly income is the sum of the normal, 1.3, 1.5 and 2.0 rate amounts.
                    c1 = rsWage.Fields("HRSamount").Value + rsWage.Fields("hrs13amount").Value + rsWage.Fields("hrs15amount").Value + rsWage.Fields("hrs20amount").Value
                    txtTotHRPay.Text = FormatCurrency(c1, 3, TriState.True, TriState.True, TriState.True)
                End If


                '----------------------------------------------------------------------------------------------
                rsTemp = getRS("Delete from AllAdd where Add_WageID = " & WageID, False)
                ' Together with the AllAdd delete, this clears this wage's addition and deduction
                ' rows before the grid loaders run.
                rsTemp = getRS("Delete from AllSub where Sub_WageID = " & WageID, False)
                PayChange01 = pay_Renamed

                'Load Current Additions and Deductions (thang 3 2551) AFTER CALCULATING HOURS AND EARNINGS------
                Call Load_CurrAddGrid((lPersonID))
                ' The extra parentheses pass a copy of lPersonID, so the loaders cannot change the
                ' caller's variable even if they take it ByRef.
                Call Load_CurrSubGrid((lPersonID))
                lblCurrAdd.Text = "Additions: " & FormatCurrency(ToTAdd, 3, TriState.True, TriState.True, TriState.True)
                lblCurrSub.Text = "Deductions: " & FormatCurrency(ToTSub, 3, TriState.True, TriState.True, TriState.True)

                'Load Additions and Deductions
                Call Load_AddGrid((lPersonID))
                Call Load_SubGrid((lPersonID))

                'set up loanrecordset
                rsLoanall = getRS("select Sum(tranAmt) as Loan_Owed from LoanTran where PersonID = " & PersonID, False)
                ' The loan balance is the sum of all of the person's loan transactions, not just
                ' this period's.
                If rsLoanall.RecordCount Then
                    txtLoan.Text = FormatCurrency(rsLoanall.Fields("Loan_Owed").Value, 3, TriState.True, TriState.True, TriState.True)
                Else
                    txtLoan.Text = FormatCurrency(0, 3, TriState.True, TriState.True, TriState.True)
                End If

                ' Contributions and non-taxable earnings are both subtracted from the taxable
                ' amount below.
                TotalContributions = GetAllContributions(CInt(lPersonID), CInt(WageID))
                NonTaxAbles = NonTaxableEarnings(CInt(PersonID), CInt(WageID))
                mblnLoading = True
				
				' These assignments have no NULL guard. A NULL fails and is skipped under On
				' Error, leaving the 0 set earlier.
				txtHrs.Text = rsWage.Fields("RegHRS").Value
				txtHrs13.Text = rsWage.Fields("hrs13").Value
				txtHrs15.Text = rsWage.Fields("hrs15").Value
				txtHrs20.Text = rsWage.Fields("hrs20").Value
				txtHrsNS.Text = rsWage.Fields("NSHRS").Value
                txtPayPeriod.Text = PayPeriod
                txtGPay.Text = FormatCurrency(pay_Renamed, 3, TriState.True, TriState.True, TriState.True)
                ' Copies the totals shown on frmEmployDet into the form-level ToTAddC and ToTSubC.
                ToTAddC = frmEmployDet.txtToTAdd.Text
                ToTSubC = frmEmployDet.txtToTSub.Text
                txtToTAdd.Text = FormatCurrency(ToTAdd, 3, TriState.True, TriState.True, TriState.True)

                '------UPDATES GROSS INCOME 19 NOV 2002--------
                Dim c As Decimal

                ' Gross income is the hour amounts plus additions; for example, 5000 of hour pay
                ' and 300 of additions give 5300.
                c = rsWage.Fields("HRSamount").Value + rsWage.Fields("hrs13amount").Value + rsWage.Fields("hrs15amount").Value + rsWage.Fields("hrs20amount").Value + ToTAdd
                txtTotGIncome.Text = FormatCurrency(c, 3, TriState.True, TriState.True, TriState.True)
                '-----------------------------------------------

                '--------END Updates gross income--------------

                '-------RECALC TAX/UIF--------------------
                'The tax must be recalculated if additions or deductions change
                TaxableAmt = rsWage.Fields("HRSamount").Value _
                             + rsWage.Fields("hrs13amount").Value _
                             + rsWage.Fields("hrs15amount").Value _
                             + rsWage.Fields("hrs20amount").Value _
                             + ToTAdd _
                             - TotalContributions _
                             - NonTaxAbles

                ' Example: 5000 + 300 − 200 contributions − 100 non-taxable = 5000, which is
                ' passed on for tax and UIF. A negative taxable amount skips the call, so tax and
                ' UIF stay at their initial 0.
                If TaxableAmt >= 0 Then
                    'Reset Tax and UIF Values and recalculate
                    CalculateTaxAndUIF(tax, UIF, lngPersonInterval, TaxableAmt, TaxPayer, UIFPayer)
                End If

                totUIF = CDec(UIF)
                txtUIF.Text = FormatCurrency(UIF, 3, TriState.True, TriState.True, TriState.UseDefault)
                txtTax.Text = FormatCurrency(tax, 3, TriState.True, TriState.True, TriState.UseDefault)
                totTAX = CDec(tax)
                UIFTAXc = totUIF + totTAX
                txtUIFTAX.Text = FormatCurrency(UIFTAXc, 3, TriState.True, _
                TriState.True, TriState.True)
                ' Total deductions are ordinary deductions plus UIF and tax. With 150 + 50 + 400 =
                ' 600, net pay is 5300 − 600 = 4700.
                curTotSub = ToTSub + UIFTAXc
                txtToTSub.Text = FormatCurrency(curTotSub, 3, TriState.True, TriState.True, TriState.True)
                NetPay = c - curTotSub
                txtNetPay.Text = FormatCurrency(NetPay, 3, TriState.True, TriState.True, TriState.True)

                '-----------------------------------

                'calculate money transfered to bank if relevant 1/April/04 (Account or branch)
                'Basic functionality is to calculate the amount to be paid in the bank then deduct this from net pay.  Counting is then done on the remainder.
                'when printing the payslip the banking detail needs to be enclosed in parenthesis, as done with other add/subs

                'STEP 1 - determine value of funds to be transferred to bank
                If BankAcc = "Bank" Then
                    ' Percentage transfer: with net 4700 and TransferValue 30, cash is 4700 × 70 /
                    ' 100 = 3290 and the bank gets 1410.
                    If a = 1 Then
                        'transfer value is a percentage
                        lCapacity = (NetPay * (100 - rsPerson.Fields("TransferValue").Value)) / 100
                        banktransfer = NetPay - lCapacity 'cash this pay

                    Else 'its an amount
                        ' Fixed transfer: with TransferValue 1000, the bank gets 1000 and cash is
                        ' 3700.
                        banktransfer = rsPerson.Fields("TransferValue").Value
                        lCapacity = NetPay - rsPerson.Fields("TransferValue").Value
                    End If
                Else
                    ' Any pay method other than "Bank" pays the whole net amount in cash.
                    lCapacity = NetPay
                    banktransfer = 0
                End If

                ' A transfer larger than net pay (say 5000 against 4700) is dropped, and
                ' everything is paid in cash.
                If banktransfer > NetPay Then
                    lCapacity = NetPay
                    banktransfer = 0
                End If

                txtCash.Text = FormatCurrency(lCapacity, 3, TriState.True, TriState.True, TriState.UseDefault)
                txtBankTransfer.Text = FormatCurrency(banktransfer, 3, TriState.True, TriState.True, TriState.UseDefault)

                'Set up currencies for note and coin calculation
                cTotal = CDec(lCapacity)
                cTotalCheck = CDec(lCapacity)
                c20000 = 0
                c10000 = 0
                c05000 = 0
                c02000 = 0
                c01000 = 0
                c00500 = 0
                c00200 = 0
                c00100 = 0
                c00050 = 0
                c00020 = 0
                c00010 = 0
                c00005 = 0
                c00002 = 0
                c00001 = 0
                CMca = 1
                CM20000 = 0
                CM10000 = 0
                CM05000 = 0
                CM02000 = 0
                CM01000 = 0
                CM00500 = 0
                CM00200 = 0
                CM00100 = 0
                CM00050 = 0
                CM00020 = 0
                CM00010 = 0
                CM00005 = 0
                CM00002 = 0
                CM00001 = 0

                ' Each stage splits the remainder left by the larger stages. Its lower bound sits
                ' a fraction of a cent under the face value, so a remainder short only by rounding
                ' error still counts. Example: 3290 / 200 = 16.45 rounds to 16 notes, 3200,
                ' leaving 90.
                If CDbl(cTotal) > 199.994 Then
                    CM20000 = Math.Round(cTotal / 200, 0)
                    c20000 = CM20000
                    ' If rounding went up, one note is taken off. For example, 3350 / 200 = 16.75
                    ' rounds to 17, and 3400 is more than 3350, so the count becomes 16 and 150 is
                    ' left.
                    If 200 * c20000 > cTotal Then
                        c20000 = c20000 - 1
                    End If
                    cTotal = cTotal - 200 * c20000
                End If

                ' The upper bound means a stage runs only when the remainder is below the next
                ' larger face value. A remainder of 90 skips this stage and goes on to the 50
                ' stage.
                If CDbl(cTotal) > 99.994 And CDbl(cTotal) < 199.995 Then
                    CM10000 = cTotal / 100
                    c10000 = CM10000
                    If 100 * c10000 > cTotal Then
                        c10000 = c10000 - 1
                    End If
                    cTotal = cTotal - 100 * c10000
                End If

                If CDbl(cTotal) > 49.994 And CDbl(cTotal) < 99.995 Then
                    CM05000 = cTotal / 50
                    c05000 = CM05000
                    If 50 * c05000 > cTotal Then
                        c05000 = c05000 - 1
                    End If
                    cTotal = cTotal - 50 * c05000
                End If

                If CDbl(cTotal) > 19.994 And CDbl(cTotal) < 49.995 Then
                    CM02000 = cTotal / 20
                    c02000 = CM02000
                    If 20 * c02000 > cTotal Then
                        c02000 = c02000 - 1
                    End If
                    cTotal = cTotal - 20 * c02000
                End If


                If CDbl(cTotal) > 9.994 And CDbl(cTotal) < 19.995 Then
                    CM01000 = cTotal / 10
                    c01000 = CM01000
                    If 10 * c01000 > cTotal Then
                        c01000 = c01000 - 1
                    End If
                    cTotal = cTotal - 10 * c01000
                End If

                If CDbl(cTotal) > 4.994 And CDbl(cTotal) < 9.995 Then

                    CM00500 = cTotal / 5
                    c00500 = CM00500
                    If 5 * c00500 > cTotal Then
                        c00500 = c00500 - 1
                    End If
                    cTotal = cTotal - 5 * c00500
                End If

                If CDbl(cTotal) > 1.994 And CDbl(cTotal) < 4.995 Then
                    CM00200 = cTotal / 2
                    c00200 = CM00200
                    If 2 * c00200 > cTotal Then
                        c00200 = c00200 - 1
                    End If
                    cTotal = cTotal - 2 * c00200
                End If


                If CDbl(cTotal) > 0.994 And CDbl(cTotal) < 1.995 Then
                    CM00100 = cTotal / 1
                    c00100 = CM00100
                    If 1 * c00100 > cTotal Then
                        c00100 = c00100 - 1
                    End If
                    cTotal = cTotal - 1 * c00100
                End If

                If CDbl(cTotal) > 0.494 And CDbl(cTotal) < 0.995 Then
                    CM00050 = cTotal / 0.5
                    c00050 = CM00050
                    If 0.5 * c00050 > cTotal Then
                        c00050 = c00050 - 1
                    End If
                    cTotal = cTotal - 0.5 * c00050
                End If

                If CDbl(cTotal) > 0.194 And CDbl(cTotal) < 0.495 Then
                    CM00020 = cTotal / 0.2
                    c00020 = CM00020
                    If 0.2 * c00020 > cTotal Then
                        c00020 = c00020 - 1
                    End If
                    cTotal = cTotal - 0.2 * c00020
                End If

                If CDbl(cTotal) > 0.094 And CDbl(cTotal) < 0.195 Then
                    CM00010 = cTotal / 0.1
                    c00010 = CM00010
                    ' Unlike the other stages, the 10c overshoot test allows half a cent over
                    ' before reducing the count.
                    If 0.1 * c00010 > cTotal + 0.005 Then
                        c00010 = c00010 - 1
                    End If
                    cTotal = cTotal - 0.1 * c00010
                End If

                If CDbl(cTotal) > 0.044 And CDbl(cTotal) < 0.095 Then
                    CM00005 = cTotal / 0.05
                    c00005 = CM00005
                    If 0.05 * c00005 > cTotal Then
                        c00005 = c00005 - 1
                    End If
                    cTotal = cTotal - 0.05 * c00005
                End If

                If CDbl(cTotal) > 0.014 And CDbl(cTotal) < 0.045 Then
                    CM00002 = cTotal / 0.02
                    c00002 = CM00002
                    If 0.02 * c00002 > cTotal Then
                        c00002 = c00002 - 1
                    End If
                    cTotal = cTotal - 0.02 * c00002
                End If

                ' The last stage turns whatever is left under 1.5c into 1c coins, with no
                ' overshoot check.
                If CDbl(cTotal) < 0.015 And cTotal > 0 Then
                    CM00001 = cTotal / 0.01
                    c00001 = CM00001
                    cTotal = cTotal - 0.01 * c00001

                End If
				
				CMca = CMca + 1
				
                ' Rebuilds the cash total from the counts, so the check below compares what the
                ' notes and coins add up to.
                cTotal = 200 * c20000 + 100 * c10000 + 50 * c05000 + 20 * c02000 + 10 * c01000 + 5 * c00500 + 2 * c00200 + 1 * c00100 + 0.5 * c00050 + 0.2 * c00020 + 0.1 * c00010 + 0.05 * c00005 + 0.02 * c00002 + 0.01 * c00001
				
				' Both values are rounded to whole units before comparing, so a difference of
				' cents alone still passes (3290.00 and 3290.004 both give "3,290"). A larger
				' mismatch leaves the coin table untouched.
				If FormatNumber(cTotal, 0) = FormatNumber(cTotalCheck, 0) Then 'Sets up the record on coin to store pay in coin database
                    rsCoins = getRS("Select * from coin where WageID = " & WageID, False)
                    ' EOF and BOF both true means no coin row exists for this wage. One is
                    ' inserted so the update below has a row to change.
                    If rsCoins.EOF And rsCoins.BOF Then
                        rsCoins = getRS("Insert into coin (WageID) VALUES (" & WageID & ")", False)
                        rsCoins = getRS("Select * from Wages where Wage_PersonID = " & PersonID, False)
                    End If
                    ' The coin columns are named by face value, and the square brackets are needed
                    ' because the names start with digits.
                    sSQLt = "Update coin " _
                            & "Set CoinTotal = " & cTotal _
                            & ", [200] = " & c20000 _
                            & ", [100] = " & c10000 _
                            & ", [50] = " & c05000 _
                            & ", [20]= " & c02000 _
                            & ", [10] = " & c01000 _
                            & ", [5] = " & c00500 _
                            & ", [2] = " & c00200 _
                            & ", [1] = " & c00100 _
                            & ", [050] = " & c00050 _
                            & ", [020] = " _
                            & c00020 _
                            & ", [010] = " _
                            & c00010 _
                            & ", [005] = " _
                            & c00005 _
                            & ", [002] = " _
                            & c00002 _
                            & ", [001] = " _
                            & c00001 _
                            & " where WageID = " _
                            & WageID
                    rsCoins = getRS(sSQLt, False)
                ElseIf cTotalCheck < 0 Then
                    ' A negative cash amount (deductions above gross) removes the wage's coin row.
                    ' A positive amount that fails the check leaves any existing row as it was.
                    rsCoins = getRS("delete from coin where WageID = " & WageID, False)
                ElseIf cTotalCheck > 0 Then
                End If
				' Clears the loading flags and leaves here, so the header setup below runs only on
				' the paths that skip the pay block.
				mblnLoading = False
				AskWLoad = False
				Exit Sub
			End If
		End If
		
		' Builds the column headers for the four addition and deduction grids when no pay was
		' loaded.
		MakeColumnHeadersForCurrAddGrid()
		MakeColumHeadersForAddGrid()
		MakeColumnHeadersForCurrSubGrid()
		MakeColumnHeadersForSubGrid()
		
	End Sub
	
End Class
