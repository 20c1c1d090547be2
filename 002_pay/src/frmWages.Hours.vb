' Part of the wages form: it turns hours into pay at the normal rate and at 1.3, 1.5 and 2 times
' that rate, then derives gross earnings, tax and UIF, shows the amounts on the form and writes
' them to the Wages row for gWageID. CalculateNewHoursOld takes hours from the stored wage row and
' the rate from the person's salary. CalculateNewHours takes hours from the text boxes and the
' rate from pay_Renamed. Both share form-level and global state (normal hours, pay interval,
' contributions and additions), so those must hold the current person's values first.
' GetPreviousLoanrs fetches the loan tied to the person's wage row for the prior period.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmWages
	Inherits System.Windows.Forms.Form

	Private Sub CalculateNewHoursOld()
		Dim Hrs13 As Double
		Dim Hrs15 As Double
		Dim Hrs20 As Double
		Dim HrsAmount As Double
		Dim Tax As Double
		Dim GrossEarnings As Double
		Dim totalincome As Double
		Dim UIF As Double
		Dim MaxUIFEarnings As Double
		Dim UIFDivisor As Double
		Dim PersonAge As Short
		
		On Error GoTo checkerror
		rs = modRecordSet.getRS("Select Person.*,PersonData.* from Person inner join PersonData on person.personid = persondata.PersonData_PersonID where PersonData_PersonID = " & Val(txtPersonID.Text), False)
		
		Dim rsWage As ADODB.Recordset
		rsWage = modRecordSet.getRS("select * from wages where wageid = " & gWageID, False)

        ' Sets normal hours and the frequency code used by the tax-table lookup: Monthly gives 3
        ' with company hours, Fortnightly gives 2 with twice the weekly hours, and anything else
        ' gives 1 with weekly hours.
        If gstrPersonInterval = "Monthly" Then
            glngPersonalNormalHours = glngCompanyNormalHours
            lngPersonInterval = 3
        Else
            If gstrPersonInterval = "Fortnightly" Then
                PayPeriod = "Week " & PayPeriodNumber
                glngPersonalNormalHours = gintWeeklyHours * 2
                lngPersonInterval = 2
            Else
                glngPersonalNormalHours = gintWeeklyHours
                lngPersonInterval = 1
            End If
        End If


        If (Not (rs.BOF Or rs.EOF)) = True Then
            Dim Hr As Double
            Dim IDStr As String
            Dim TempYear As Short
            ' Salary over normal hours gives the hourly rate; for example, salary 8000 over 160
            ' hours is 50, so 2 HRS15 hours come to 2 * 50 * 1.5 = 150.
            Hr = rs.Fields("PersonData_Salary").Value / glngPersonalNormalHours
            If IsNumeric(rsWage.Fields("RegHRS").Value) Then
                ' The formatted string is converted back to Double, so each amount is rounded to
                ' two decimals; non-numeric hour fields leave the amount at 0.
                HrsAmount = VB6.Format(rsWage.Fields("RegHRS").Value * Hr, "0.00")
            End If
            If IsNumeric(rsWage.Fields("HRS13").Value) Then
                Hrs13 = VB6.Format(rsWage.Fields("HRS13").Value * Hr * 1.3, "0.00")
            End If
            If IsNumeric(rsWage.Fields("HRS15").Value) Then
                Hrs15 = VB6.Format(rsWage.Fields("HRS15").Value * Hr * 1.5, "0.00")
            End If
            If IsNumeric(rsWage.Fields("HRS20").Value) Then
                Hrs20 = VB6.Format(rsWage.Fields("HRS20").Value * Hr * 2, "0.00")
            End If

            If (Not (rs.BOF Or rs.EOF)) = True Then
                If rs.Fields("Person_IDNo").Value <> "" And IsNumeric(rs.Fields("Person_IDNo").Value) Then
                    IDStr = rs.Fields("Person_IDNo").Value
                    ' The first two ID digits give the birth year: below the current two-digit
                    ' year reads as 2000s, otherwise (equal included) as 1900s; digits 3-4 and 5-6
                    ' are month and day.
                    TempYear = CShort(VB.Left(IDStr, 2))
                    If VB6.Format(Now, "yy") > TempYear Then
                        TempYear = TempYear + 2000
                    Else
                        TempYear = TempYear + 1900
                    End If
                    ' Age is the company year minus birth year, less one if the birthday's month
                    ' and day fall later than today in the calendar year.
                    PersonAge = glngCompanyYear - TempYear
                    If Month(Now) < CShort(Mid(IDStr, 3, 2)) Then
                        PersonAge = PersonAge - 1
                    ElseIf Month(Now) = CShort(Mid(IDStr, 3, 2)) And DateAndTime.Day(Now) < CShort(Mid(IDStr, 5, 2)) Then
                        PersonAge = PersonAge - 1
                    End If
                End If
            End If

            If CalculateTax = True Then
                TotalContributions = GetAllContributions(txtPersonID.Text, gWageID)
                NonTaxAbles = NonTaxableEarnings(txtPersonID.Text, gWageID)

                ' Taxable gross is hour pay plus period additions minus contributions and
                ' non-taxable earnings; e.g. 1000 + 200 - 50 - 30 = 1120.
                GrossEarnings = (HrsAmount + Hrs13 + Hrs15 + Hrs20) + CDbl(ToTAdd) - TotalContributions - NonTaxAbles
                totalincome = (HrsAmount + Hrs13 + Hrs15 + Hrs20)
                Interval(gstrCompanyInterval)
                Dim rs1 As ADODB.Recordset
                ' Finds the bracket whose Min..Max holds the gross rounded to whole units, for
                ' this pay frequency and company.
                rs1 = modRecordSet.getRS("SELECT * FROM TaxTables WHERE Min <= " & System.Math.Round(GrossEarnings, 0) & " AND Max >= " & System.Math.Round(GrossEarnings, 0) & " AND FrequencyID = " & lngPersonInterval & " And CompanyId=" & CompanyID, False)
                'FrequencyID = 1 WEEKLY
                'FrequencyID = 2 Fort
                'FrequencyID = 3 month

                If (Not (rs1.BOF Or rs1.EOF)) = True Then
                    ' Over 65 reads the O65 column, anyone else U65; with no matching bracket Tax
                    ' stays 0.
                    If PersonAge > 65 Then
                        Tax = VB6.Format(rs1.Fields("O65").Value, "0.00")
                    Else
                        Tax = VB6.Format(rs1.Fields("U65").Value, "0.00")
                    End If

                End If
            Else
                Tax = 0
            End If
            'UIF----------

            If CalculateUIF = True Then
                MaxUIFEarnings = gdblCompanyUIFCeiling
                UIFDivisor = 1

                ' With the divisor at 1, UIF is capped at the ceiling: a ceiling of 15000 at 1%
                ' gives 150 for gross 20000, while gross 10000 gives 100.
                If GrossEarnings * UIFDivisor > MaxUIFEarnings Then
                    UIF = VB6.Format((MaxUIFEarnings * UIFPerc / UIFDivisor), "0.00")
                Else
                    UIF = VB6.Format(GrossEarnings * UIFPerc, "0.00")
                End If
            Else
                UIF = 0
            End If


            ' getRS runs the UPDATE; only the computed amounts are saved, not the hours.
            modRecordSet.getRS("UPDATE Wages SET HRSamount = " & HrsAmount & ", hrs13amount = " & Hrs13 & ", hrs15amount = " & Hrs15 & ", hrs20amount = " & Hrs20 & ", Tax = " & Tax & ", UIF = " & UIF & " WHERE WageID = " & gWageID, False)
            txtHrsIncome.Text = FormatCurrency(HrsAmount, 2, TriState.True, TriState.True, TriState.True)
            txt15HrsIncome.Text = FormatCurrency(Hrs15, 2, TriState.True, TriState.True, TriState.True)
            txt20HrsIncome.Text = FormatCurrency(Hrs20, 2, TriState.True, TriState.True, TriState.UseDefault)
            txtTotHRPay.Text = FormatCurrency(totalincome, 2, TriState.True, TriState.True, TriState.UseDefault)
        End If
CleanExit:
        Exit Sub
checkerror: 
        ' Error 11 is division by zero, such as zero normal hours; execution resumes at the next
        ' statement and other errors end the routine after a message.
        If Err.Number = 11 Then
            Resume Next
        Else
            MsgBox("Error " & Err.Number & ": " & vbCrLf & Err.Source & "-" & Err.Description, MsgBoxStyle.Information)
            Resume CleanExit
        End If
	End Sub
	
	
	
	Private Sub CalculateNewHours()
		Dim Hrs13 As Double
		Dim Hrs15 As Double
		Dim Hrs20 As Double
		Dim HrsAmount As Double
		Dim TotHPay As Double
		Dim Tax As Double
		Dim GrossEarnings As Double
		Dim Sqlstate As String
		Dim UIF As Double
		Dim rsCon As ADODB.Recordset
		Dim ISCalUif As Double
		Dim ISCaltax As Double
		Dim HourlyPay As Double
        ' Every failing statement is skipped, so values not reached stay at their defaults, e.g.
        ' tax and UIF flags of 0 if the PersonData read fails.
        On Error Resume Next

        rsCon = New ADODB.Recordset
		'TOTAL HRS PAY
		HourlyPay = pay_Renamed / glngPersonalNormalHours
		txtHrsIncome.Text = VB6.Format(Val(txtHrs.Text) * HourlyPay, "0.000")
		' Reading the amount back from the text box keeps it rounded to three decimals.
		HrsAmount = txtHrsIncome.Text
		
		' Hours are rounded to three decimals before the multiplier is applied.
		txt13HrsIncpme.Text = VB6.Format(Val(CStr(System.Math.Round(Val(txtHrs13.Text), 3))) * HourlyPay * 1.3, "0.000")
		Hrs13 = txt13HrsIncpme.Text
		
		txt15HrsIncome.Text = VB6.Format(Val(CStr(System.Math.Round(Val(txtHrs15.Text), 3))) * HourlyPay * 1.5, "0.000")
		Hrs15 = txt15HrsIncome.Text
		
		txt20HrsIncome.Text = VB6.Format(Val(CStr(System.Math.Round(Val(txtHrs20.Text), 3))) * HourlyPay * 2, "0.000")
		Hrs20 = txt20HrsIncome.Text
		
		TotHPay = HrsAmount + Hrs13 + Hrs15 + Hrs20
		'Get monies that were added for the period
		
		TotalContributions = GetAllContributions(txtPersonID.Text, gWageID)
		
		NonTaxAbles = NonTaxableEarnings(txtPersonID.Text, gWageID)
		
		GrossEarnings = HrsAmount + Hrs13 + Hrs15 + Hrs20 + CDbl(ToTAdd) - TotalContributions - NonTaxAbles
		
		
		rsCon = modRecordSet.getRS("SELECT TransferValue,TransferPercAmountID,Person_PayMethod,CalcTax,CalcUIF FROM PERSONDATA WHERE Persondata_PersonID = " & PersonID, False)
		ISCaltax = rsCon.Fields("CalcTax").Value
		ISCalUif = rsCon.Fields("CalcUIF").Value
		
		' For a negative gross, Tax and UIF stay 0 and the tax routine is not called.
		If GrossEarnings >= 0 Then
			Call CalculateTaxAndUIF(Tax, UIF, lngPersonInterval, GrossEarnings, (ISCaltax <> 0), (ISCalUif <> 0))
		End If
		
		Paymentmethod = VB.IIf(IsDBNull(rsCon.Fields("Person_PayMethod").Value) = True, "", rsCon.Fields("Person_PayMethod").Value)
		TransferPercAmountID = rsCon.Fields("TransferPercAmountID").Value
		
		UIFTAXc = Tax + UIF
		' Net pay is hour pay minus deductions plus additions minus tax and UIF; 1000 - 100 + 50 -
		' 90 = 860.
		NetPay = ((TotHPay - CDbl(ToTSub)) + CDbl(ToTAdd)) - UIFTAXc
		
		Dim txtTotGIncome_Renamed As Double
		txtTotGIncome_Renamed = TotHPay + CDbl(ToTAdd)
		
		txtHrsIncome.Text = FormatCurrency(HrsAmount, 3, TriState.True, TriState.True, TriState.UseDefault)
		txt15HrsIncome.Text = FormatCurrency(Hrs15, 3, TriState.True, TriState.True, TriState.UseDefault)
		txt13HrsIncpme.Text = FormatCurrency(Hrs13, 3, TriState.True, TriState.True, TriState.UseDefault)
		txt20HrsIncome.Text = FormatCurrency(Hrs20, 3, TriState.True, TriState.True, TriState.UseDefault)
		txtTotHRPay.Text = CStr(HrsAmount + Hrs13 + Hrs15 + Hrs20)
		
		txtTotHRPay.Text = FormatCurrency(TotHPay, 3, TriState.True, TriState.True, TriState.UseDefault)
		txtNetPay.Text = FormatCurrency(NetPay, 3, TriState.True, TriState.True, TriState.UseDefault)
		txtToTAdd.Text = FormatCurrency(ToTAdd, 3, TriState.True, TriState.True, TriState.UseDefault)
        txtUIF.Text = FormatCurrency(UIF, 3, TriState.True, TriState.True, TriState.UseDefault)
		txtTax.Text = FormatCurrency(Tax, 3, TriState.True, TriState.True, TriState.UseDefault)
        txtTotGIncome.Text = FormatCurrency(txtTotGIncome_Renamed, 3, TriState.True, TriState.True, TriState.UseDefault)
		' Shown total deductions include tax and UIF as well as ToTSub.
		txtToTSub.Text = CStr(ToTSub + UIFTAXc)
		txtToTSub.Text = FormatCurrency(txtToTSub.Text, 3, TriState.True, TriState.True, TriState.UseDefault)

        ' Saves the entered hours alongside the amounts; quotes in the user name are doubled so
        ' the SQL literal stays intact.
        Sqlstate = "UPDATE Wages SET TotNetPay = " & NetPay & ",TotHPay = " & TotHPay & ",RegHRS = " & Val(txtHrs.Text) & ",HRS13= " & Val(txtHrs13.Text) & ", HRS15 = " & Val(txtHrs15.Text) & ",HRS20 =" & Val(txtHrs20.Text) & ",NSHRS = " & Val(txtHrsNS.Text) & ", HRSamount = " & HrsAmount & ", hrs13amount = " & Hrs13 & ", hrs15amount = " & Hrs15 & ", hrs20amount = " & Hrs20 & ", Tax = " & Tax & ", UIF = " & UIF & ",Username = '" & Replace(Myname, "'", "''") & "' WHERE WageID = " & gWageID
        modRecordSet.getRS(Sqlstate, False)
        ' A null TransferValue is passed as 0.
        GetCashBankRatio(IIf(IsDBNull(rsCon.Fields("TransferValue").Value), 0, rsCon.Fields("TransferValue").Value))
CleanExit:
        Exit Sub
		
checkerror: 
		If Err.Number = 11 Then
			Resume Next
		Else
			MsgBox("Error " & Err.Number & ": " & vbCrLf & Err.Source & "-" & Err.Description, MsgBoxStyle.Information)
			Resume CleanExit
		End If
	End Sub
	
	
	''' <summary>
	''' Returns the loan linked to the person's wage row for the period before gintCompanyPeriod.
	''' </summary>
	Private Function GetPreviousLoanrs()
		Dim CompanyYear As Integer
		Dim Companyperiod As Integer
		Dim rsPreviousLoan As ADODB.Recordset
		CompanyYear = glngCompanyYear
		Companyperiod = gintCompanyPeriod - 1
		' Period 1 rolls back to period 0, which becomes gintCompanyPeriods (e.g. 12) in the
		' previous company year.
		If Companyperiod < 1 Then
			Companyperiod = gintCompanyPeriods - Companyperiod
			CompanyYear = CompanyYear - 1
		End If
		' The year is matched on the first four characters of the wage row's start or end date.
		rsPreviousLoan = modRecordSet.getRS("Select * from loan where LoanID = (select wage_LoanID from wages where  Wage_PersonID = " & PersonID & " and Wage_PayPeriodNumber = " & Companyperiod & " and (left(Start_Date,4) = " & CompanyYear & " or left(End_date,4) = " & CompanyYear & "))", False)
		GetPreviousLoanrs = rsPreviousLoan
	End Function
End Class
