' Recalculates one employee's pay for the current period and stores it in the Wages row for that
' person, period and interval, together with its AllAdd/AllSub detail lines, loan transactions and
' a note-and-coin breakdown of the cash part. Run_Update drives the whole path. It reads
' PersonData and finds or creates the Wages row. CalculateNewHours prices the hours, and the four
' Load_ routines rebuild additions and deductions. CalculateTaxAndUIF returns tax and UIF, and
' GetCashBankRatio splits net pay into cash and bank. The steps share module fields (WageID,
' gWageID, ToTAdd, ToTSub, NetPay, the Hrs values, Paymentmethod, TransferPercAmountID), so they
' must run in this order.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module modCalculations
    Public rsMaster As New ADODB.Recordset
    Private rsUIFPerc As New ADODB.Recordset
    Private rsPData As New ADODB.Recordset
    ''' <summary>
    ''' Set from the PersonData row in Run_Update; CalculateNewHours and GetCashBankRatio key their
    ''' queries on it rather than on a parameter.
    ''' </summary>
    Public PersonID As Integer
    Dim strSQL As String
    Dim PersonData_CustomerID As Integer
    Dim NetPay As Double
    ''' <summary>
    ''' Period base salary from PersonData_Salary, 0 when null; it sets the hourly rate and decides
    ''' whether any pay is calculated at all.
    ''' </summary>
    Dim pay_Renamed As Decimal
    Dim ToTAddC As Decimal
    Dim ToTSubC As Decimal
    Dim UIFTAXc As Decimal
    Dim QuickID As String
    Dim PayChange01 As Decimal
    Dim PayChange02 As Decimal
    Dim tmpLBLaddition As String
    Dim tmpLBLdeduction As String
    Dim DateOfBirth As Date
    Dim TotalContributions As Double
    Dim NonTaxAbles As Double
    Dim TaxableAmt As Double
    Dim PersonIDNo As String
    Dim ca As Short
    ''' <summary>
    ''' Period number written to Wages and coin rows: the weekly counter for weekly staff, the
    ''' company period for everyone else.
    ''' </summary>
    Dim PayPeriodNumber As Short
    Dim PayPeriod As String
    Dim MonthName_Renamed As String
    Dim rs As ADODB.Recordset
    Dim rsw As ADODB.Recordset

    ''' <summary>
    ''' Entry point per employee. Without a PersonData row, or with a salary of 0 or less, nothing
    ''' is written. Otherwise it leaves the Wages row holding hours, amounts, dates, gross, tax,
    ''' UIF, deductions, net pay and the cash/bank split, and it rebuilds AllAdd/AllSub for that
    ''' row.
    ''' </summary>
    Public Sub Run_Update(ByRef lPersonID As Integer, Optional ByRef blnLoadHrs As Boolean = True)
        ' Any failing statement, such as a null field or failed query, is skipped, and the routine
        ' carries on with whatever the variables already hold.
        On Error Resume Next

        Dim UFIEmpCumm As Double
        Dim lngCompanyPeriod As Integer
        Dim ll_temp As Integer

        Dim intInterval As Integer
        Dim mrsPData As New ADODB.Recordset 'To get the intervals
        Dim mrsWProfile As New ADODB.Recordset 'To get the start and end dates
        ' This local rsw hides the module-level rsw, so the module field is not touched by this
        ' routine.
        Dim rsw As New ADODB.Recordset
        Dim rsW7 As New ADODB.Recordset
        Dim mrsWLoan As New ADODB.Recordset 'loan transactions
        Dim mrsWLoan2 As New ADODB.Recordset
        Dim mrsWLoanTran As New ADODB.Recordset
        ' Local copy that hides the module field of the same name; the total of deductions
        ' computed below lives only here and in the Wages row.
        Dim ToTSubC As Decimal
        Dim Gross As Decimal

        mblnLoading = True
        ' Both totals must start at 0 for each employee because the Load_ routines only add to
        ' them; CalculateNewHours runs before those routines, so it sees both as 0.
        ToTAdd = 0
        ToTSub = 0

        rsUIFPerc = getRS("Select EmployeeUIFRate from CompanyContributions Where CompanyId=" & CompanyID & "", False)

        MonthName_Renamed = VB6.Format(Now, "MMMM")

        lngCompanyPeriod = gintCompanyPeriod
        PayPeriodNumber = lngCompanyPeriod

        ' Company interval codes: 3 for monthly, 2 for fortnightly, 1 for anything else; the same
        ' codes are stored in the Wages Interval column and used as frequencyID for TaxTables.
        If gstrCompanyInterval = "Monthly" Then
            PayPeriod = MonthName(gintCompanyPeriod)
            intInterval = 3
        ElseIf gstrCompanyInterval = "Fortnightly" Then
            PayPeriod = "Week " & PayPeriodNumber
            intInterval = 2
        Else
            PayPeriod = "Week " & PayPeriodNumber
            intInterval = 1
        End If


        Dim ll As Integer
        ll = lPersonID
        QuickID = ll

        Dim UIFEmp As Double
        Dim totUIF As Decimal
        Dim totTAX As Decimal

        Dim Sql As String
        Sql = "select * FROM PERSON WHERE PERSONID = " & lPersonID
        rsw = getRS(Sql, False)

        Sql = " SELECT Person.PersonID, Person.Person_FirstName, Person.Person_LastName,Person.Person_IDNo, Person.Person_QuickAccess, " &
                " PersonData.PersonData_Salary, PersonData.PersonData_Interval, PersonData.PersonData_Loan,PersonData.PersonData_CustomerID, " &
                " Person_PayMethod,TransferPercAmountID,TransferValue, PersonData.EmployeeNo,PersonData.PersonHours,PersonData_DOB,PersonData.Calctax, PersonData.CalcUIF" &
                " FROM PersonData " &
                " INNER JOIN Person ON PersonData.PersonData_PersonID = Person.PersonID" &
                " WHERE PersonData_PersonID = " & lPersonID
        mrsPData = getRS(Sql, False)

        ' No PersonData row for this person: leave without writing anything.
        If mrsPData.RecordCount = 0 Then Exit Sub

        PersonID = mrsPData.Fields("PersonID").Value
        pay_Renamed = IIf(IsDBNull(mrsPData.Fields("PersonData_Salary").Value), 0, mrsPData.Fields("PersonData_Salary").Value)
        DateOfBirth = IIf(IsDBNull(mrsPData.Fields("PersonData_DOB").Value), "", mrsPData.Fields("PersonData_DOB").Value)
        ' The person's own interval overrides the company interval when it is filled in.
        gstrPersonInterval = IIf(IsDBNull(mrsPData.Fields("PersonData_Interval").Value), gstrCompanyInterval, mrsPData.Fields("PersonData_Interval").Value)

        ' Normal hours per period decide the hourly rate. Monthly and weekly staff use their own
        ' PersonHours only when blnUsePersonHours is on and the value is non-zero, else the
        ' company or weekly figure. Fortnightly staff always get twice the weekly hours, e.g. 45
        ' weekly hours gives 90.
        If gstrPersonInterval = "Monthly" Then
            PayPeriod = MonthName(gintCompanyPeriod)
            lngPersonInterval = 3
            If blnUsePersonHours Then
                glngPersonalNormalHours = IIf(Val(mrsPData.Fields("PersonHours").Value) = 0, glngCompanyNormalHours, mrsPData.Fields("PersonHours").Value)
            Else
                glngPersonalNormalHours = glngCompanyNormalHours
            End If
        ElseIf gstrPersonInterval = "Fortnightly" Then
            PayPeriod = "Week " & PayPeriodNumber
            glngPersonalNormalHours = gintWeeklyHours * 2
            lngPersonInterval = 2
        Else
            ' Weekly staff take the weekly period counter, so their Wages row and label use a
            ' different period number from monthly staff.
            ll_temp = gintWeeklyPeriod
            PayPeriodNumber = ll_temp
            PayPeriod = "Week " & CStr(ll_temp)
            If blnUsePersonHours Then
                glngPersonalNormalHours = IIf(Val(mrsPData.Fields("PersonHours").Value) = 0, gintWeeklyHours, mrsPData.Fields("PersonHours").Value)
            Else
                glngPersonalNormalHours = gintWeeklyHours
            End If
            lngPersonInterval = 1
        End If

        ''Get the Payment Method
        Dim Paymentmethod As String
        Dim TransferPercAmountID As Integer
        ' These locals hide the module fields of the same names; GetCashBankRatio reads the module
        ' fields, which CalculateNewHours fills from the same PersonData row.
        Paymentmethod = mrsPData.Fields("Person_PayMethod").Value
        TransferPercAmountID = mrsPData.Fields("TransferPercAmountID").Value
        PersonIDNo = IIf(IsDBNull(mrsPData.Fields("Person_IDNo").Value), "", mrsPData.Fields("Person_IDNo").Value)

        ''Get Calc Tax Details
        Dim CalcTax As Boolean
        Dim CalcUIF As Boolean
        ' Per-person switches handed to CalculateTaxAndUIF; CalcTax only matters when the global
        ' CalculateTax flag is also on.
        CalcTax = mrsPData.Fields("CalcTax").Value
        CalcUIF = mrsPData.Fields("CalcUIF").Value

        ' Only a positive salary leads to any Wages, AllAdd, AllSub, LoanTran or coin writes.
        If pay_Renamed > 0 Then

            'deleting the currperiod leftover wages rec
            If lngPersonInterval = 1 Then
                ' The year filter compares the first four characters of either date with the
                ' company year, so a period crossing the year end matches on either side; dates
                ' are stored as yyyy/MM/dd further down.
                Sql = "Select * from Wages where Wage_PersonID = " & PersonID & _
                             "  AND Wage_PayPeriodNumber  = " & lngCompanyPeriod & " AND Interval = 3 " & _
                             " and (left(Start_Date,4) = " & glngCompanyYear & " or left(End_date,4) = " & glngCompanyYear & ") "
                rsw = getRS(Sql, False)
                If rsw.RecordCount Then
                    getRS("Delete From Wages Where Wage_PersonID = " & PersonID & " AND Wage_PayPeriodNumber = " & lngCompanyPeriod & " AND Interval = 3 and (left(Start_Date,4) = " & glngCompanyYear & " or left(End_date,4) = " & glngCompanyYear & ")", False)
                End If
            ElseIf lngPersonInterval = 3 Then
                Sql = "Select * from Wages where Wage_PersonID = " & PersonID & _
                             "  AND Wage_PayPeriodNumber  = " & gintWeeklyPeriod & " AND Interval = 1 " & _
                             " and (left(Start_Date,4) = " & glngCompanyYear & " or left(End_date,4) = " & glngCompanyYear & ") "
                rsw = getRS(Sql, False)
                If rsw.RecordCount Then
                    getRS("Delete From Wages Where Wage_PersonID = " & PersonID & " AND Wage_PayPeriodNumber = " & gintWeeklyPeriod & " AND Interval = 1 and (left(Start_Date,4) = " & glngCompanyYear & " or left(End_date,4) = " & glngCompanyYear & ")", False)
                End If
            End If

            'to check if the wage rec in question for this pay period has a record,no record = create one
            Sql = "Select * from Wages where Wage_PersonID = " & PersonID & _
                         "  AND Wage_PayPeriodNumber  = " & PayPeriodNumber & " AND Interval = " & lngPersonInterval & _
                         " and (left(Start_Date,4) = " & glngCompanyYear & " or left(End_date,4) = " & glngCompanyYear & ") "
            ' Finds this period's row for the person's interval and year; when none exists, one is
            ' created.
            rsw = getRS(Sql, False)
            If rsw.RecordCount = 0 Then
                ' A new row has no dates yet and would not pass the year filter, so it is re-read
                ' as the highest WageID for this person, period and interval.
                rsw = getRS("Insert into Wages (Wage_PersonID, Wage_PayPeriodNumber,Interval,username) VALUES (" & lPersonID & _
                            ", " & PayPeriodNumber & ", " & lngPersonInterval & ",'" & SqlEsc(modRecordSet.Myname) & "')", False)
                rsw = getRS("Select * from Wages where WageID = (Select Max(WageID) from Wages where Wage_PersonID = " & lPersonID & " and Wage_PayPeriodNumber = " & PayPeriodNumber & " and Interval = " & lngPersonInterval & ")", False)
            End If

            'read the values in wages table into variables
            Hrs1 = IIf(IsDBNull(rsw.Fields("RegHRS").Value), 0, rsw.Fields("RegHRS").Value)
            Hrs13 = IIf(IsDBNull(rsw.Fields("Hrs13").Value), 0, rsw.Fields("Hrs13").Value)
            Hrs15 = IIf(IsDBNull(rsw.Fields("Hrs15").Value), 0, rsw.Fields("Hrs15").Value)
            Hrs20 = IIf(IsDBNull(rsw.Fields("Hrs20").Value), 0, rsw.Fields("Hrs20").Value)
            HrsNS = IIf(IsDBNull(rsw.Fields("NSHRS").Value), 0, rsw.Fields("NSHRS").Value)
            WageID = rsw.Fields("WageID").Value

            ' gWageID is the copy the Load_ routines and CalculateNewHours use to key Wages,
            ' AllAdd and AllSub.
            gWageID = WageID

            ' CalculateNewHours writes the new hour amounts into Wages, which is why the row is
            ' re-read afterwards.
            CalculateNewHours()
            Dim sd As Date
            Dim ed As Date
            CalculateDates(sd, ed, gstrPersonInterval)

            ' Re-read so the amount columns used below reflect the pricing just written.
            rsw = getRS("Select * from Wages where WageID = " & gWageID, False)

            ' Stamps the period dates from CalculateDates, the base hours (weekly hours for weekly
            ' staff, company normal hours otherwise) and the base salary on the row.
            getRS("update wages set Start_date ='" & VB6.Format(sd, "yyyy/MM/dd") & "', End_Date = '" & VB6.Format(ed, "yyyy/MM/dd") & "', " &
                  "Wage_PersonBHours= " & IIf(lngPersonInterval = 1, gintWeeklyHours, glngCompanyNormalHours) & ", Wage_PersonBSalary=" & pay_Renamed & " where wageid = " & WageID, False)

            ' Display values are refreshed only when the caller asks; TotHRPay is the sum of the
            ' four hour amounts.
            If blnLoadHrs Then
                HrsIncome = FormatCurrency(rsw.Fields("HRSamount").Value, 3)
                Hrs13Income = FormatCurrency(rsw.Fields("hrs13amount").Value, 3)
                Hrs15Income = FormatCurrency(rsw.Fields("hrs15amount").Value, 3)
                Hrs20Income = FormatCurrency(rsw.Fields("hrs20amount").Value, 3)
                Dim xx As Decimal
                xx = rsw.Fields("HRSamount").Value + rsw.Fields("hrs13amount").Value + rsw.Fields("hrs15amount").Value + rsw.Fields("hrs20amount").Value
                TotHRPay = FormatCurrency(xx, 3)
            End If

            ' Clearing this wage's detail lines lets the Load_ routines rebuild them from scratch.
            ' Their duplicate checks then only stop identical code, name and amount lines repeated
            ' within this run.
            rsW7 = getRS("Delete  from AllAdd where Add_WageID = " & WageID, False)
            rsW7 = getRS("Delete  from AllSub where Sub_WageID = " & WageID, False)

            PayChange01 = pay_Renamed
            ' Load_CurrSubGrid resets ToTSub to 0 before adding, so it must run before
            ' Load_Subtraction or the one-off deductions would be lost; both addition routines add
            ' into ToTAdd.
            Load_CurrAdditions(lPersonID)
            Load_CurrSubGrid(lPersonID)
            Load_Additions(lPersonID)
            Load_Subtraction(lPersonID)

            ' The loan balance is the sum of all LoanTran amounts for the person; repayments are
            ' stored as negative amounts by Load_Subtraction.
            mrsWLoan = getRS("select Sum(tranAmt) as Loan_Owed from LoanTran where PersonID = " & PersonID, False)
            Dim Loan As Double
            If mrsWLoan.RecordCount Then
                Loan = FormatCurrency(mrsWLoan.Fields("Loan_Owed").Value, 3)
            Else
                Loan = FormatCurrency(0, 3)
            End If

            ' These two totals are taken off the taxable amount below but not off gross pay.
            TotalContributions = GetAllContributions(lPersonID, WageID)
            NonTaxAbles = NonTaxableEarnings(PersonID, WageID)

            mblnLoading = True

            Hrs1 = rsw.Fields("RegHRS").Value
            Hrs13 = rsw.Fields("hrs13").Value
            Hrs15 = rsw.Fields("hrs15").Value
            Hrs20 = rsw.Fields("hrs20").Value
            HrsNS = rsw.Fields("NSHRS").Value
            GPay = FormatCurrency(pay_Renamed, 3)

            ToTalAdd = FormatCurrency(ToTAdd, 3)

            'and deduct the sub because the UIF need to be a deduction 
            ' and show on the payslip.
            Gross = rsw.Fields("HRSamount").Value + rsw.Fields("hrs13amount").Value + _
                             rsw.Fields("hrs15amount").Value + rsw.Fields("hrs20amount").Value + ToTAdd
            TaxableAmt = (rsw.Fields("HRSamount").Value + rsw.Fields("hrs13amount").Value + _
                             rsw.Fields("hrs15amount").Value + rsw.Fields("hrs20amount").Value + _
                             ToTAdd) - TotalContributions - NonTaxAbles

            ' By argument position UIFEmp receives the tax and UFIEmpCumm the UIF, which is why
            ' they go to the Tax and UIF columns below.
            CalculateTaxAndUIF(UIFEmp, UFIEmpCumm, lngPersonInterval, TaxableAmt, CalcTax, CalcUIF)
            totUIF = UFIEmpCumm
            totTAX = UIFEmp
            UIFTAXc = totUIF + totTAX
            ' TOTSUB
            ToTSubC = ToTSub + UIFTAXc
            ' This module-level NetPay is the figure GetCashBankRatio splits into cash and bank.
            NetPay = Gross - ToTSubC

            ' TransferValue is a percentage or a fixed amount for the bank, depending on
            ' TransferPercAmountID.
            GetCashBankRatio(mrsPData.Fields("TransferValue").Value, CashBalance, BankBalance)

            'sql to gainst entering record into wages table
            Sql = "Update Wages set CashPaid= " & CashBalance & ",BankTransfer= " & BankBalance & ",TotGPay = " & Gross & _
                  ", UIF= " & UFIEmpCumm & ",Tax= " & UIFEmp & " ,TotSub =" & ToTSubC & " , TotAdd=" & ToTalAdd & _
                  ", TotNetPay = " & NetPay & ",UserName = '" & SqlEsc(modRecordSet.Myname) & "'  WHERE WageID = " & gWageID
            getRS(Sql, False)

            ' Clearing the loading flag marks the recalculation as finished for callers that check
            ' it.
            mblnLoading = False
            AskWLoad = False
        End If

    End Sub
    ''' <summary>
    ''' Prices the hours at the rate salary / normal hours and writes the hours, their amounts and a
    ''' provisional net pay to the current Wages row. It also loads the payment method fields
    ''' GetCashBankRatio needs.
    ''' </summary>
    Private Sub CalculateNewHours()

        'subs to reload the current rec with the hrs rates
        Dim AmountPerHour As Double
        Dim TotAmount As Double
        Dim TaxPerm As Double
        Dim UIFAmount As Double
        On Error Resume Next
        Dim rsAddSubs As New ADODB.Recordset

        ' Example: salary 8000 over 160 normal hours gives 50 per hour, so 10 regular hours give
        ' 500. Two hours in the Hrs15 column give 2 × 50 × 1.5 = 150.
        AmountPerHour = (pay_Renamed / glngPersonalNormalHours)
        HrsIncome = VB6.Format((Val(Hrs1)) * AmountPerHour, "0.000")

        Dim dblHrsIncome As Double
        dblHrsIncome = HrsIncome
        ' The Hrs13, Hrs15 and Hrs20 columns are paid at 1.3, 1.5 and 2 times the hourly rate.
        ' Each amount is formatted to three decimals and read back, so the stored amounts are
        ' rounded to three places.
        Hrs13Income = VB6.Format((Val(Hrs13)) * AmountPerHour * 1.3, "0.000")

        Dim dblHrs13Income As Double
        dblHrs13Income = Hrs13Income

        Hrs15Income = VB6.Format((Val(Hrs15)) * AmountPerHour * 1.5, "0.000")
        Dim dblHrs15Income As Double
        dblHrs15Income = Hrs15Income

        Hrs20Income = VB6.Format((Val(Hrs20)) * AmountPerHour * 2, "0.000")
        Dim dblHrs20Income As Double
        dblHrs20Income = Hrs20Income

        TotAmount = (dblHrsIncome + dblHrs13Income + dblHrs15Income + dblHrs20Income)

        TotalContributions = GetAllContributions(PersonID, gWageID)
        NonTaxAbles = NonTaxableEarnings(PersonID, gWageID)

        Dim dblTaxable As Double
        dblTaxable = dblHrsIncome + dblHrs13Income + dblHrs15Income + dblHrs20Income + ToTAdd - TotalContributions - NonTaxAbles

        ' This is where the module-level Paymentmethod and TransferPercAmountID are filled;
        ' GetCashBankRatio depends on them, so this routine must run first.
        rsAddSubs = getRS("SELECT TransferValue,TransferPercAmountID,Person_PayMethod FROM PERSONDATA" & _
                          " WHERE Persondata_PersonID = " & PersonID, False)
        Paymentmethod = rsAddSubs.Fields("Person_PayMethod").Value
        TransferPercAmountID = rsAddSubs.Fields("TransferPercAmountID").Value

        ' TaxPerm and UIFAmount are not assigned in this routine, so they are 0 here; the real tax
        ' and UIF are written later by Run_Update.
        UIFTAXc = TaxPerm + UIFAmount

        ' Provisional only: Run_Update computes the final net pay after tax and UIF and overwrites
        ' this value.
        NetPay = (TotAmount - ToTSub) + ToTAdd - UIFTAXc

        Dim lngGross As Double

        lngGross = TotAmount + ToTAdd

        ' NSHRS is stored but gets no amount; only the regular, 1.3, 1.5 and 2 times columns are
        ' priced.
        strSQL = "UPDATE Wages SET TotNetPay = " & NetPay & ",TotHPay = " & TotAmount & ",RegHRS = " & Val(Hrs1) & _
                 ",HRS13= " & Val(Hrs13) & ", HRS15 = " & Val(Hrs15) & ",HRS20 =" & Val(Hrs20) & ",NSHRS = " & Val(HrsNS) & _
                    ", HRSamount = " & dblHrsIncome & ", hrs13amount = " & dblHrs13Income & ", hrs15amount = " & _
                    dblHrs15Income & ", hrs20amount = " & dblHrs20Income & ", Tax = " & TaxPerm & ", UIF = " & UIFAmount & _
                 " WHERE WageID = " & gWageID

        getRS(strSQL, False)

CalculateNewHours_Exit:
        Exit Sub

CalculateNewHours_Error:

        If Err.Number = 11 Then Resume Next

        MsgBox("Error " & Err.Number & ": " & vbCrLf & Err.Source & _
               "-" & Err.Description, MsgBoxStyle.Information)
        Resume CalculateNewHours_Exit

    End Sub
    ''' <summary>
    ''' Returns its results through the two ByRef arguments, tax first and UIF second. Both are
    ''' cleared first, so any skipped branch leaves 0.
    ''' </summary>
    Public Function CalculateTaxAndUIF(ByRef dblTaxAmount As Double, ByRef dblUIF As Double, ByVal gintInterval As Integer, _
                                       ByVal dblTaxableAmt As Double, ByVal blnCalcTax As Boolean, ByVal blnCalcUIF As Boolean)
        On Error Resume Next

        Dim bytPayWho As Short
        Dim dblAv As Double
        Dim strTaxSQL As String
        Dim rs As New ADODB.Recordset
        Dim dblUIFCeiling As Double

        dblTaxAmount = 0
        dblUIF = 0

        ' The global CalculateTax switch gates all tax work; when it is off, tax stays 0 whatever
        ' blnCalcTax says.
        If CalculateTax Then

            ' The bracket is matched on the taxable amount rounded to whole units, e.g. 1234.6 is
            ' looked up as 1235 between Min and Max, for this frequency and company.
            strTaxSQL = "SELECT * FROM TaxTables WHERE (((Min)<=" & Math.Round(dblTaxableAmt, 0) & ")" &
                " AND ((Max)>=" & Math.Round(dblTaxableAmt, 0) & ")) AND frequencyID= " & " " & gintInterval & _
                " And CompanyId=" & CompanyID

            rs = getRS(strTaxSQL, False)


            If blnCalcTax Then

                ' When no bracket contains the amount, the highest TaxID row for the frequency is
                ' used. The tax is then 0.4 × taxable plus that row's age column minus the
                ' midpoint of its Min and Max.
                If rs.EOF And rs.BOF Then
                    strTaxSQL = "SELECT  (Min+Max)/2 as Av,U65,O65,O75 from Taxtables Where frequencyID= " & " " & gintInterval & _
                        " AND TaxID = (SELECT max(taxID) From taxTables WHere frequencyID= " & gintInterval & " And CompanyId=" & CompanyID & ") And CompanyId=" & CompanyID & " "

                    rs = getRS(strTaxSQL, False)

                    If rs.RecordCount Then
                        dblAv = rs.Fields("av").Value
                        ' bytPayWho is only set in the other branch, so on this path it is still 0
                        ' and the U65 column applies.
                        If bytPayWho < 65 Then
                            dblTaxAmount = (0.4 * dblTaxableAmt) + rs.Fields("U65").Value - dblAv

                        ElseIf bytPayWho >= 65 And bytPayWho <= 74 Then
                            dblTaxAmount = (0.4 * dblTaxableAmt) + rs.Fields("O65").Value - dblAv

                        Else
                            dblTaxAmount = (0.4 * dblTaxableAmt) + rs.Fields("O75").Value - dblAv
                        End If
                        dblTaxAmount = FormatCurrency(dblTaxAmount, 3)
                    Else
                        dblTaxAmount = FormatCurrency(0, 3)
                    End If

                Else
                    ' DateDiff by year counts calendar years between birth date and today, not
                    ' completed birthdays. Without a birth date the age is taken as 30, which
                    ' falls in the under-65 band.
                    If Not IsDBNull(DateOfBirth) Then
                        bytPayWho = Math.Abs(DateDiff(DateInterval.Year, DateOfBirth, Today))
                    Else
                        bytPayWho = 30
                    End If
                    ' Age bands: under 65 uses U65, 65 to 74 uses O65, 75 and over uses O75. The
                    ' bracket row's column value is taken directly as the tax.
                    If bytPayWho < 65 Then
                        dblTaxAmount = FormatCurrency(rs.Fields("U65").Value, 3)
                    ElseIf bytPayWho >= 65 And bytPayWho <= 74 Then
                        dblTaxAmount = FormatCurrency(rs.Fields("O65").Value, 3)
                    Else
                        dblTaxAmount = FormatCurrency(rs.Fields("O75").Value, 3)
                    End If
                End If

            End If

        End If

        'UIF
        rsUIFPerc = getRS("Select EmployeeUIFRate from CompanyContributions Where CompanyId=" & CompanyID & "", False)

        dblUIFCeiling = gdblCompanyUIFCeiling

        ' The UIF base is capped at the company ceiling, e.g. taxable 20000 with a ceiling of
        ' 15000 uses 15000.
        If dblTaxableAmt < dblUIFCeiling Then
            dblUIFAmnt = dblTaxableAmt
        Else
            dblUIFAmnt = dblUIFCeiling
        End If


        ' The stored rate is a percentage. A rate of 0 or less, or a person with CalcUIF off,
        ' gives a UIF of 0.
        If (rsUIFPerc.Fields("EmployeeUIFRate").Value) > 0 Then
            If blnCalcUIF Then
                UIFPerc = rsUIFPerc.Fields("EmployeeUIFRate").Value / 100
            Else
                UIFPerc = 0
            End If
        Else
            UIFPerc = 0
        End If


        ' Example: base 15000 at a rate of 1 gives 15000 × 0.01 = 150, rounded to three decimals.
        dblUIF = FormatCurrency((dblUIFAmnt * UIFPerc), 3)


    End Function
    ''' <summary>
    ''' Splits NetPay into cash and bank parts, returned through the ByRef arguments. It then breaks
    ''' the cash part into counts of each note and coin and saves them in the coin row for the
    ''' current WageID.
    ''' </summary>
    Private Sub GetCashBankRatio(ByRef TranValue As Double, ByRef CashBal As Double, ByRef BankBal As Double)

        On Error Resume Next
        Dim CshAmt As Double
        Dim BnkAmt As Double

        ' For bank payment with TransferPercAmountID 1, TranValue is the percentage sent to the
        ' bank: net 1000 at 30 gives bank 300 and cash 700. Otherwise TranValue is a fixed bank
        ' amount and the rest is cash. Any other method pays everything in cash.
        If Paymentmethod = "Bank" Then
            If TransferPercAmountID = 1 Then
                'Percentage
                CshAmt = ((NetPay * (100 - TranValue)) / 100)
                BnkAmt = (NetPay - CshAmt)
            Else
                'Amount
                BnkAmt = TranValue
                CshAmt = (NetPay - TranValue)
            End If
        Else
            CshAmt = NetPay
            BnkAmt = 0
        End If


        ' A bank amount above net pay is dropped: a fixed transfer of 1200 on net pay 1000 pays
        ' all 1000 in cash.
        If BnkAmt > NetPay Then
            CshAmt = NetPay
            BnkAmt = 0
        End If


        CashBal = CshAmt
        BankBal = BnkAmt

        'Cash Values Load up
        Dim strb As String

        ' cTotal is the remainder still to be broken down; cTotalCheck keeps the original cash
        ' amount for the comparison after the breakdown.
        cTotal = CshAmt
        cTotalCheck = CshAmt

        'Start Counters/totals on Zero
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
        'color codes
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

        'Main Loop
        If (cTotal) > (199.994) Then
            ' Example: 350 / 200 = 1.75 rounds to 2, but 2 × 200 exceeds 350, so the count drops
            ' to 1, leaving 150.
            CM20000 = Math.Round((cTotal / (200)), 0)
            c20000 = CM20000
            If 200 * c20000 > cTotal Then c20000 = c20000 - 1    'Fix the rounding
            cTotal = cTotal - (200 * c20000)
        End If

        If (cTotal) > (99.994) And (cTotal) < (199.995) Then
            ' Assigning the quotient to an Integer counter rounds to nearest, with halves going to
            ' even. 150 / 100 = 1.5 becomes 2, 200 exceeds 150, so the count drops to 1, leaving
            ' 50.
            CM10000 = (cTotal / (100))
            c10000 = CM10000
            If 100 * c10000 > cTotal Then c10000 = c10000 - 1    'Fix the rounding
            cTotal = cTotal - (100 * c10000)
        End If

        If (cTotal) > (49.994) And (cTotal) < (99.995) Then
            CM05000 = (cTotal / (50))
            c05000 = CM05000
            If 50 * c05000 > cTotal Then c05000 = c05000 - 1    'Fix the rounding
            cTotal = cTotal - (50 * c05000)
        End If

        If (cTotal) > (19.994) And (cTotal) < (49.995) Then
            CM02000 = (cTotal / (20))
            c02000 = CM02000
            If 20 * c02000 > cTotal Then c02000 = c02000 - 1    'Fix the rounding
            cTotal = cTotal - (20 * c02000)
        End If

        If (cTotal) > (9.994) And (cTotal) < (19.995) Then
            CM01000 = (cTotal / (10))
            c01000 = CM01000
            If 10 * c01000 > cTotal Then c01000 = c01000 - 1    'Fix the rounding
            cTotal = cTotal - (10 * c01000)
        End If

        If (cTotal) > (4.994) And (cTotal) < (9.995) Then
            CM00500 = (cTotal / (5))
            c00500 = CM00500
            If 5 * c00500 > cTotal Then c00500 = c00500 - 1    'Fix the rounding
            cTotal = cTotal - (5 * c00500)
        End If

        If (cTotal) > (1.994) And (cTotal) < (4.995) Then
            CM00200 = (cTotal / (2))
            c00200 = CM00200
            If 2 * c00200 > cTotal Then c00200 = c00200 - 1    'Fix the rounding
            cTotal = cTotal - (2 * c00200)
        End If

        If (cTotal) > (0.994) And (cTotal) < (1.995) Then
            CM00100 = (cTotal / (1))
            c00100 = CM00100
            If 1 * c00100 > cTotal Then c00100 = c00100 - 1    'Fix the rounding
            cTotal = cTotal - (1 * c00100)
        End If

        '.. 50 SENTE COINS
        If cTotal > (0.494) And cTotal < (0.995) Then
            CM00050 = (cTotal / (0.5))
            c00050 = CM00050
            If 0.5 * c00050 > cTotal Then c00050 = c00050 - 1    'Fix the rounding
            cTotal = cTotal - (0.5 * c00050)
        End If

        '.. 20 SENTE COINS
        If cTotal > (0.194) And cTotal < (0.495) Then
            CM00020 = (cTotal / (0.2))
            c00020 = CM00020
            If 0.2 * c00020 > cTotal Then c00020 = c00020 - 1    'Fix the rounding
            cTotal = cTotal - (0.2 * c00020)
        End If

        '.. 10 SENTE COINS
        If cTotal > (0.094) And cTotal < (0.195) Then
            CM00010 = (cTotal / (0.1))
            c00010 = CM00010
            ' Only this band adds half a cent of tolerance before reducing the count, so a
            ' remainder of 0.0999 still counts as one 0.10 coin.
            If 0.1 * c00010 > cTotal + 0.005 Then c00010 = c00010 - 1    'Fix the rounding
            cTotal = cTotal - (0.1 * c00010)
        End If

        '.. 5 SENTE COINS
        If cTotal > (0.044) And cTotal < (0.095) Then
            CM00005 = (cTotal / (0.05))
            c00005 = CM00005
            If 0.05 * c00005 > cTotal Then c00005 = c00005 - 1    'Fix the rounding
            cTotal = cTotal - (0.05 * c00005)
        End If

        '.. 2 SENTE COINS
        If cTotal > (0.014) And cTotal < (0.045) Then
            CM00002 = (cTotal / (0.02))
            c00002 = CM00002
            If 0.02 * c00002 > cTotal Then c00002 = c00002 - 1    'Fix the rounding
            cTotal = cTotal - (0.02 * c00002)
        End If

        '.. 1 SENTE COINS
        If (cTotal < (0.015) And cTotal > (0)) Then
            CM00001 = (cTotal / (0.01))
            c00001 = CM00001
            cTotal = cTotal - (0.01 * c00001)
        End If

        CMca = CMca + 1

        ' Rebuilds the cash total from the counts so it can be checked against the amount that was
        ' meant to be paid in cash.
        cTotal = 200 * c20000 + 100 * c10000 + 50 * c05000 + 20 * c02000 + 10 * _
                 c01000 + 5 * c00500 + 2 * c00200 + 1 * _
                 c00100 + 0.5 * c00050 + 0.2 * c00020 + 0.1 * c00010 + _
                 0.05 * c00005 + 0.02 * c00002 + 0.01 * c00001

        ' The comparison is made after rounding both totals to whole units. When they agree, the
        ' coin row for this wage is created if missing and then filled with the counts, one column
        ' per denomination.
        If FormatNumber(cTotal, 0) = FormatNumber(cTotalCheck, 0) Then
            'If there are cash payments then get or create a record
            rs = getRS("Select * from coin where WageID = " & WageID, False)

            If rs.EOF And rs.BOF Then
                rs = getRS("Insert into coin (WageID,WagePeriod_Number,PersonID) VALUES (" & WageID & "," & PayPeriodNumber & "," & PersonID & ")", False)
                rs = getRS("Select * from Wages where Wage_PersonID = " & PersonID, False)
            End If

            ''Update the record with the amounts and coin values for the cash amount paid
            strb = "Update coin Set WagePeriod_Number = " & PayPeriodNumber & ",PersonID = " & PersonID & ", CoinTotal = " & cTotal & _
                   ", [200] = " & c20000 & ", [100] = " & c10000 & ", [50] = " & c05000 & ", [20] = " & c02000 & _
                   ", [10] = " & c01000 & ", [5] = " & c00500 & ", [2] = " & c00200 & ", [1] = " & c00100 & ", [050] = " & c00050 & _
                   ", [020] = " & c00020 & ", [010] = " & c00010 & ", [005] = " & c00005 & ", [002] = " & c00002 & ", [001] = " & c00001 & _
                   " where WageID = " & WageID
            rs = getRS(strb, False)

        ElseIf cTotalCheck < 0 Then
            getRS("delete  from coin where WageID = " & WageID, False)
        ElseIf cTotalCheck > 0 Then
        End If

    End Sub


    ''' <summary>
    ''' Set while a load or recalculation is running; Run_Update clears it at the end.
    ''' </summary>
    Dim mblnLoading As Boolean
    Public AskWLoad As Boolean
    ''' <summary>
    ''' Running totals for the current employee: ToTSub is reset by Run_Update and Load_CurrSubGrid,
    ''' ToTAdd only by Run_Update.
    ''' </summary>
    Dim ToTSub As Decimal
    Dim ToTAdd As Decimal
    ''' <summary>
    ''' Current Wages row, set in Run_Update; it keys WageAdd, WageSub, LoanTran and coin lookups in
    ''' the other routines.
    ''' </summary>
    Dim WageID As Integer
    Dim LoanBalance As Decimal
    Dim UIFPerc As Double
    Dim Hrs1 As Double 'Regular Hours
    Dim Hrs13 As Double
    Dim Hrs15 As Double
    Dim Hrs20 As Double
    Dim HrsNS As Double
    Dim HrsIncome As Double 'Regular Hours * AmountPerHour
    Dim Hrs13Income As Double
    Dim Hrs15Income As Double
    Dim Hrs20Income As Double
    Dim HrsNSIncome As Double
    Dim TotHRPay As Double
    Dim GPay As Double 'Guaranteed Pay
    Dim ToTalAdd As Double 'Tot Additions
    Dim TotalDed As Double
    Dim lngPersonInterval As Integer
    ''' <summary>
    ''' Declared as Integer, so fractional normal hours are rounded when assigned.
    ''' </summary>
    Dim glngPersonalNormalHours As Integer
    Dim CashBalance As Double
    Dim BankBalance As Double

    Dim Paymentmethod As String
    Dim TransferPercAmountID As Integer

    'color codes
    Dim CM20000 As Double
    Dim CM10000 As Double
    Dim CM05000 As Double
    Dim CM02000 As Double
    Dim CM01000 As Double
    Dim CM00500 As Double
    Dim CM00200 As Double
    Dim CM00100 As Double
    Dim CM00050 As Double
    Dim CM00020 As Double
    Dim CM00010 As Double
    Dim CM00005 As Double
    Dim CM00002 As Double
    Dim CM00001 As Double
    Dim CMca As Double
    'counters
    Dim c20000 As Integer
    Dim c10000 As Integer
    Dim c05000 As Integer
    Dim c02000 As Integer
    Dim c01000 As Integer
    Dim c00500 As Integer
    Dim c00200 As Integer
    Dim c00100 As Integer
    Dim c00050 As Integer
    Dim c00020 As Integer
    Dim c00010 As Integer
    Dim c00005 As Integer
    Dim c00002 As Integer
    Dim c00001 As Integer
    Dim cTotal As Decimal
    Dim cTotalCheck As Decimal

    Dim totUIF As Decimal
    Dim totTAX As Decimal
    Dim dblUIFAmnt As Double

    ''' <summary>
    ''' Adds this wage's one-off deductions from WageSub into ToTSub. Each distinct line is copied
    ''' into AllSub, and a code "900" line is also recorded as a loan repayment. It must run after
    ''' Load_CurrSubGrid, which resets ToTSub.
    ''' </summary>
    Public Sub Load_Subtraction(ByRef PersonID As Integer)

        '.....................................................
        'Derives the Subtract values for the current wage record
        '.....................................................
        Dim i As Short
        Dim sd As Date
        Dim ed As Date
        Dim intpayperiod As Short
        Dim rso As New ADODB.Recordset
        Dim rsp As New ADODB.Recordset
        Dim rsDeb As ADODB.Recordset
        Dim rsd As New ADODB.Recordset

        rsDeb = New ADODB.Recordset

        mblnLoading = True

        ' Rows are keyed on the module WageID, so Run_Update must set it before calling.
        rso = getRS("Select * from WageSub where WageSub_WageID = " & WageID, False)

        i = 1

        CalculateDates(ed, sd, gstrPersonInterval)


        While Not rso.EOF


            ' Every row counts towards ToTSub, including code "900" rows.
            ToTSub = ToTSub + rso.Fields("WageSub_Amount").Value

            'Debt Tracking  Code Addition
            If rso.Fields("WageSub_SubtractionCode").Value = "900" Then
                'update any loans due to this wage record
                'update the transactions
                rsDeb = getRS("SELECT * FROM LOANTRAN WHERE PersonID=" & PersonID & " AND WageID = " & WageID & " AND TranTypeID = 2 ", False)

                ' Only one repayment per person and wage: a TranTypeID 2 row already present
                ' blocks a second. Otherwise the amount is stored negated (500 becomes -500) and
                ' also added to PersonData_Loan.
                If rsDeb.RecordCount = 0 Then
                    getRS("Insert into LoanTran(PersonID,TranTypeID,TranAmt,Trandate,WagePeriodNumber,WageID) " & _
                          "Values(" & PersonID & ",2," & rso.Fields("WageSub_Amount").Value * -1 & ",'" & VB6.Format(sd, "yyyy/MM/dd") & "', " & gintCompanyPeriod & "," & WageID & ")", False)
                    'updating loan in personData table.
                    getRS("UPDATE PERSONDATA set PersonData_Loan = PersonData_Loan + " & rso.Fields("WageSub_Amount").Value & " WHERE PersonData_PersonID  = " & PersonID, False)
                End If
            End If


            'to prevent duplicate loading to allsub.
            rsd = getRS("select SubID from allsub where Sub_WageID = " & gWageID & " and Sub_SubCode = '" & SqlEsc(rso.Fields("WageSub_SubtractionCode").Value) _
                        & "' and Sub_SubName = '" & SqlEsc(rso.Fields("WageSub_SubtractionName").Value) & "' and Sub_SubAmount = " & rso.Fields("WageSub_Amount").Value, False)


            ' A line is skipped when AllSub already holds one with the same code, name and amount
            ' for this wage.
            If rsd.RecordCount = 0 Then
                'to know the intervals
                rsp = getRS("select PersonData_Interval From PersonData Where PersonData_PersonID = " & PersonID, False)
                ' Weekly staff get the weekly period and monthly staff the company period. For any
                ' other interval intpayperiod keeps its earlier value, 0 on the first row.
                If rsp.Fields("PersonData_Interval").Value = "Weekly" Then
                    intpayperiod = gintWeeklyPeriod
                ElseIf rsp.Fields("PersonData_Interval").Value = "Monthly" Then
                    intpayperiod = gintCompanyPeriod
                End If

                rsd = getRS("Insert INTO AllSub (Sub_WageID, Sub_SubCode, Sub_SubName, Sub_SubAmount,Wage_periodNumber) " & _
                        "VALUES (" & gWageID & ", '" & SqlEsc(rso.Fields("WageSub_SubtractionCode").Value) & "', '" & _
                        SqlEsc(rso.Fields("WageSub_SubtractionName").Value) & "', " & rso.Fields("WageSub_Amount").Value & "," & intpayperiod & ")", False)
            End If

            i = i + 1
            rso.MoveNext()


        End While
        mblnLoading = False

    End Sub
    ''' <summary>
    ''' Adds this wage's one-off additions from WageAdd into ToTAdd and copies each distinct line
    ''' into AllAdd. Code "900" rows are instead recorded as a loan advance and are not counted in
    ''' ToTAdd.
    ''' </summary>
    Public Sub Load_Additions(ByRef PersonID As Integer)

        '........................................................................
        'UTILITY- derives the additions for the current wage record
        '........................................................................

        Dim i As Short
        Dim sd As Date
        Dim ed As Date
        Dim intpayperiod As Short
        Dim mrso As New ADODB.Recordset
        Dim rso As ADODB.Recordset
        Dim rsp As New ADODB.Recordset

        rso = New ADODB.Recordset
        Dim rsAdd As New ADODB.Recordset

        mblnLoading = True

        mrso = getRS("Select * from WageAdd where WageAdd_WageID = " & WageID, False)


        i = 1

        CalculateDates(ed, sd, gstrPersonInterval)

        While Not mrso.EOF

            'Debt Tracking  Code Addition
            If mrso.Fields("WageAdd_AdditionCode").Value = "900" Then
                'update any loans due to this wage record
                'update the transactions
                rsAdd = getRS("SELECT * FROM LOANTRAN WHERE PersonID=" & PersonID & " AND WageID = " & WageID & " AND TranTypeID = 1 ", False)

                ' One advance per person and wage: it is stored as TranTypeID 1 with a positive
                ' amount and a Balance equal to it, and the amount is also added to
                ' PersonData_Loan.
                If rsAdd.RecordCount = 0 Then
                    getRS("Insert into LoanTran(PersonID,TranTypeID,TranAmt,Trandate,Balance,WagePeriodNumber,WageID) " & _
                          "Values(" & PersonID & ",1," & mrso.Fields("WageAdd_Amount").Value & ",'" & VB6.Format(sd, "yyyy/MM/dd") & "', " & mrso.Fields("WageAdd_Amount").Value & ", " & gintCompanyPeriod & "," & WageID & ")", False)

                    'updating loan in personData table.
                    getRS("UPDATE PERSONDATA set PersonData_Loan = PersonData_Loan + " & mrso.Fields("WageAdd_Amount").Value & " WHERE PersonData_PersonID  = " & PersonID, False)

                End If
            Else
                ToTAdd = ToTAdd + mrso.Fields("WageAdd_Amount").Value

                'to prevent duplicate loading of alladd.
                rso = getRS("Select * from alladd where Add_WageID = " & gWageID & " and Add_AddCode = '" & SqlEsc(mrso.Fields("WageAdd_AdditionCode").Value) _
                            & "' and Add_AddName = '" & SqlEsc(mrso.Fields("WageAdd_AdditionName").Value) & "' and Add_AddAmount = " & mrso.Fields("WageAdd_Amount").Value, False)

                ' Skips the insert when an identical code, name and amount line already exists for
                ' this wage; ToTAdd above was already increased regardless.
                If rso.RecordCount = 0 Then
                    'to know the intervals
                    rsp = getRS("select PersonData_Interval From PersonData Where PersonData_PersonID = " & PersonID, False)
                    If rsp.Fields("PersonData_Interval").Value = "Weekly" Then
                        intpayperiod = gintWeeklyPeriod
                    ElseIf rsp.Fields("PersonData_Interval").Value = "Monthly" Then
                        intpayperiod = gintCompanyPeriod
                    End If

                    rso = getRS("Insert INTO AllAdd (Add_WageID, Add_AddCode, Add_AddName, Add_AddAmount,Wage_PeriodNumber) " & _
                                 "VALUES (" & gWageID & ", '" & SqlEsc(mrso.Fields("WageAdd_AdditionCode").Value) _
                                 & "', '" & SqlEsc(mrso.Fields("WageAdd_AdditionName").Value) & "', " & mrso.Fields("WageAdd_Amount").Value & ", " & intpayperiod & ")", False)
                End If


            End If
            i = i + 1

            mrso.MoveNext()


        End While

        mblnLoading = False

    End Sub
    ''' <summary>
    ''' Adds the person's standing additions from PersonAdd into ToTAdd and copies each distinct
    ''' line into AllAdd. The join brings the person's interval onto every row, and code "900" rows
    ''' become a loan advance dated today rather than in the pay period.
    ''' </summary>
    Public Sub Load_CurrAdditions(ByRef PersonID As Integer)

        Dim i As Short
        Dim intpayperiod As Short
        Dim rs As New ADODB.Recordset
        Dim rsd As New ADODB.Recordset
        Dim rsAdd As New ADODB.Recordset
        mblnLoading = True

        rs = getRS("Select * from PersonAdd INNER JOIN PersonData ON PersonAdd.PersonAdd_PersonID = PersonData.PersonData_PersonID where PersonAdd_PersonID = " & PersonID & "", False)

        Dim Salpayments As Double

        '''Filter the salary here and only feed a custom value Salpayments 
        Salpayments = 0

        i = 1


        While Not rs.EOF

            If rs.Fields("PersonAdd_AdditionCode").Value = "900" Then
                'update any loans due to this wage record
                'update the transactions
                rsAdd = getRS("SELECT * FROM LOANTRAN WHERE PersonID=" & PersonID & " AND WageID = " & WageID & " AND TranTypeID = 1 ", False)

                If rsAdd.RecordCount = 0 Then
                    getRS("Insert into LoanTran(PersonID,TranTypeID,TranAmt,Trandate,Balance,WagePeriodNumber,WageID) " & _
                          "Values(" & PersonID & ",1," & rs.Fields("PersonAdd_Amount").Value & ",'" & VB6.Format(Now, "yyyy/MM/dd") & "', " & rs.Fields("PersonAdd_Amount").Value & ", " & gintCompanyPeriod & "," & WageID & ")", False)

                    'updating loan in personData table.
                    getRS("UPDATE PERSONDATA set PersonData_Loan = PersonData_Loan + " & rs.Fields("PersonAdd_Amount").Value & "  WHERE PersonData_PersonID  = " & PersonID, False)

                End If
            Else


                rsd = getRS("Select * from alladd where Add_WageID = " & gWageID & " AND Add_AddCode = '" & SqlEsc(rs.Fields("PersonAdd_AdditionCode").Value) _
                            & "' and Add_AddName = '" & SqlEsc(rs.Fields("PersonAdd_AdditionName").Value) & "' and Add_AddAmount = " & rs.Fields("PersonAdd_Amount").Value, False)

                ' Counted towards ToTAdd even when the duplicate check finds an existing AllAdd
                ' line, so only the detail row is deduplicated, not the total.
                ToTAdd = ToTAdd + rs.Fields("PersonAdd_Amount").Value
                Salpayments = Salpayments + rs.Fields("PersonAdd_Amount").Value

                If rsd.RecordCount = 0 Then
                    'to know the intervals
                    If rs.Fields("PersonData_Interval").Value = "Weekly" Then
                        intpayperiod = gintWeeklyPeriod
                    ElseIf rs.Fields("PersonData_Interval").Value = "Monthly" Then
                        intpayperiod = gintCompanyPeriod
                    End If

                    rsd = getRS("Insert INTO AllAdd (Add_WageID, Add_AddCode, Add_AddName, Add_AddAmount,Wage_PeriodNumber) " & _
                            "VALUES (" & gWageID & ", '" & SqlEsc(rs.Fields("PersonAdd_AdditionCode").Value) _
                            & "', '" & SqlEsc(rs.Fields("PersonAdd_AdditionName").Value) & "', " & rs.Fields("PersonAdd_Amount").Value & "," & intpayperiod & ")", False)
                End If

            End If

            i = i + 1

            rs.MoveNext()

        End While

    End Sub
    ''' <summary>
    ''' Rebuilds ToTSub from the person's standing deductions in PersonSub and copies each distinct
    ''' line into AllSub. It must run before Load_Subtraction because it starts ToTSub again from 0.
    ''' </summary>
    Public Sub Load_CurrSubGrid(ByRef PersonID As Integer)

        Dim i As Short
        Dim sd As Date
        Dim ed As Date
        Dim dblSubTotal As Double
        Dim intpayperiod As Short

        Dim rso As New ADODB.Recordset
        Dim rs2k As ADODB.Recordset
        Dim rsd As New ADODB.Recordset
        rs2k = New ADODB.Recordset

        mblnLoading = True
        'Update the Wage with wage sub record with a persnr
        rso = getRS("Select * from PersonSub INNER JOIN PersonData ON PersonSub.PersonSub_PersonID = PersonData.PersonData_PersonID where PersonSub_PersonID = " & PersonID, False)
        dblSubTotal = 0
        i = 1
        ' Resetting here discards any deductions counted earlier in the run, which is why
        ' Run_Update calls this before Load_Subtraction.
        ToTSub = 0
        While Not rso.EOF


            'calculate date function for this wage record to determine the new end/start dates
            CalculateDates(ed, sd, gstrPersonInterval)

            ToTSub = ToTSub + rso.Fields("PersonSub_Amount").Value

            'Debt Tracking  Code Addition
            If rso.Fields("PersonSub_SubtractionCode").Value = "900" Then
                'update any loans due to this wage record
                'update the transactions


                getRS("UPDATE LOANTRAN SET balance = WageID = " & WageID & ",TranDate = '" & VB6.Format(sd, "yyyy/MM/dd") & "' Where PersonID = " & PersonID & " AND WageID = 0 ", False)
            End If

            'to prevent duplicate loading of allsub.
            rsd = getRS("select SubID from allsub where Sub_WageID = " & gWageID & " and Sub_SubCode = '" & SqlEsc(rso.Fields("PersonSub_SubtractionCode").Value) _
                        & "' and Sub_SubName = '" & SqlEsc(rso.Fields("PersonSub_SubtractionName").Value) & "' and Sub_SubAmount = " & rso.Fields("PersonSub_Amount").Value, False)

            ' Only lines not already in AllSub for this wage, by code, name and amount, are
            ' inserted; ToTSub has already counted the amount either way.
            If rsd.RecordCount = 0 Then

                'For processing weeklies consistently in wk1,2,3,4 format
                'Added this section to catch weeklies for other tables

                If rso.Fields("PersonData_Interval").Value = "Weekly" Then
                    intpayperiod = gintWeeklyPeriod
                ElseIf rso.Fields("PersonData_Interval").Value = "Monthly" Then
                    intpayperiod = gintCompanyPeriod
                End If

                rsd = getRS("Insert INTO AllSub (Sub_WageID, Sub_SubCode, Sub_SubName, Sub_SubAmount,Wage_PeriodNumber) " & _
                        "VALUES (" & gWageID & ", '" & SqlEsc(rso.Fields("PersonSub_SubtractionCode").Value) & "', '" & _
                        SqlEsc(rso.Fields("PersonSub_SubtractionName").Value) & "', " & rso.Fields("PersonSub_Amount").Value & "," & intpayperiod & ")", False)
            End If

            dblSubTotal = dblSubTotal + rso.Fields("PersonSub_Amount").Value
            i = i + 1

            rso.MoveNext()


        End While

        mblnLoading = False

    End Sub

    ''' <summary>
    ''' Example: it's becomes it''s. Nothing or a database null returns an empty string.
    ''' </summary>
    Private Function SqlEsc(ByVal value As Object) As String
        'Doubles single quotes so that text can be placed inside a SQL string literal
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function
End Module
