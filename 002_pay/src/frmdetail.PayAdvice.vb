' Builds pay advice reports for the company's wage records from ADO recordsets and Crystal
' Reports, then either prints them or shows them on this form. MyWPe picks one of six SQL queries
' over Person, Wages, Coin and PersonData from CallInt and UsePeriod, runs it through
' modRecordSet.getRS, and stops with a message when nothing matches. It then checks whether the
' AllAdd and AllSub tables hold any rows at all, and chooses one of four report classes to match.
' It binds the wage rows to the main report, and binds employee/company data and any additions and
' deductions to named subreports through RsToDataSet. Company scope, year and period numbers come
' from shared values such as CompanyID, glngCompanyYear, gintCompanyPeriod, WeeklyPeriod and
' MonthlyPeriod.
Imports System.Math
Imports ADODB
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Partial Friend Class frmdetail
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Declared without a return type and never assigned a result, so callers get Nothing and rely
    ''' on its effects on this form. CallInt picks the pay interval: 1 and 3 read Monthly staff and
    ''' 2 reads Weekly staff. UsePeriod True takes every wage row whose period number lies from
    ''' lngPeriodFrom to lngPeriodTo inclusive; with the defaults both bounds are 0. PersonID only
    ''' matters when the form is shown rather than printed. The ByRef parameters are read here but
    ''' never assigned.
    ''' </summary>
    Function MyWPe(Optional ByVal blnPrintreport As Boolean = False, Optional ByVal CallInt As Integer = Nothing, Optional ByRef UsePeriod As Boolean = False, Optional ByRef lngPeriodFrom As Integer = Nothing, Optional ByVal lngPeriodTo As Integer = Nothing, Optional ByVal PersonID As Integer = 0)
        Dim lngPayPeriod As Integer
        Dim strSQLPerson As String
        Dim rsWPE As Recordset
        ' rsAdd and rsSub are only used for their RecordCount, to choose the report layout.
        Dim rsAdd As Recordset
        Dim rsSub As Recordset
        Dim rsNew As Recordset
        Dim rsReturn As New ADODB.Recordset
        Dim rsNewAdd As ADODB.Recordset
        Dim rsNewSub As ADODB.Recordset
        ' One variable per report layout; only the one that matches the AllAdd/AllSub contents is
        ' created and bound.
        Dim rptWageAdd As cryPayAdviceIndividual
        Dim rptWageNoAdd As cryPayAdviceWOAdd
        Dim rptWageNoSub As cryPayAdviceWOSub
        Dim rptWageNoAddNoSub As cryPayAdviceWOSubAdd
        Dim rsCompany As ADODB.Recordset
        ' Any exception from the queries or report binding is caught below and shown as a message.
        ' The Finally block restores the default cursor on every exit path, including the early
        ' Exit Function returns.
        Try
            Dim FilePath As String = ""
            ' The logo path is filled only when the file exists. It is later written into the
            ' employee query as a literal column named FilePath, so every row of that subreport
            ' carries the same value.
            If System.IO.File.Exists("C:\4PAY\4PAYLogo.bmp") Then
                FilePath = "C:\4PAY\4PAYLogo.bmp"
            End If

            ' The wait cursor stays until the Finally block, so it covers the queries, the report
            ' binding and the modal display.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            rsNew = New ADODB.Recordset
            ' All six query variants select the same column list, so the main report table has the
            ' same shape whichever branch runs. Only the WHERE and ORDER BY parts differ.
            If CallInt = 1 Then
                If UsePeriod = True Then
                    ' Monthly range query. SumTotGpay is a year-to-date gross: for each row it
                    ' sums the TotGpay of the same person's wages whose period number is at or
                    ' below this row's, within the company year. Example: periods 1, 2 and 3 with
                    ' TotGpay 1000, 1200 and 900 give 3100 on the period 3 row. Owed sums every
                    ' Loantran amount of the person with no period limit, and gives 0 instead of
                    ' NULL when there are none. TotPayment and TotRepayment sum this wage's code
                    ' '900' additions and deductions, and stay NULL when none exist.
                    strSQLPerson = " " &
                                        "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, " &
                                        "Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], Wages.[hrs20], Wages.NSHRS, " &
                                        "Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, " &
                                        "Wages.WageType, Wages.TotHPay, Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, " &
                                        "Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                                        "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                                        " (select sum(a.TotGpay) from Wages a where a.wage_personid = Wages.wage_personid and a.wage_payPeriodNumber <= Wages.Wage_PayPeriodNumber and (year(a.Start_Date) = " & glngCompanyYear & " or year(a.End_Date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                                        " (select iif(sum(tranAmt) is null,0,sum(tranAmt)) from Loantran where PersonID = Wages.Wage_PersonID " &
                                        " )AS Owed, (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = '900') AS TotPayment, " &
                                        "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = '900') AS TotRepayment, " &
                                        " Wages.CashPaid, Wages.BankTransfer , Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], Coin.[001], Wages.Wage_PayPeriodNumber, Wage_PersonBHours, Wage_PersonBSalary " &
                                        " FROM ((Person " &
                                        "INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) " &
                                        "INNER JOIN Coin ON Wages.WageID = Coin.WageId) " &
                                        "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID " &
                                        "WHERE ( (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") AND  PersonData.PersonData_Interval ='Monthly' and TotHPay >0) AND Person_Disabled = 0  "

                    ' A wage counts for the year when either its start date or its end date falls
                    ' in glngCompanyYear, so a period that crosses the year boundary is kept. gInt
                    ' = 3 adds one more rule: the current company period gintCompanyPeriod is
                    ' dropped even when it lies inside the range. Example: a range of 1 to 6 with
                    ' current period 6 yields periods 1 to 5.
                    If gInt = 3 Then
                        strSQLPerson = strSQLPerson & " AND (Wages.Wage_PayPeriodNumber >= " & lngPeriodFrom & " And Wages.Wage_PayPeriodNumber <= " & lngPeriodTo & ") AND Wages.Wage_PayPeriodNumber <> " & gintCompanyPeriod & " And Person.CompanyId=" & CompanyID & "  ORDER BY Person.Person_FirstName, Wages.WageID "
                    Else
                        ' Without gInt = 3 the range is used as given, current period included.
                        ' Both paths end with the company filter and sort by first name, then
                        ' WageID.
                        strSQLPerson = strSQLPerson & " AND (Wages.Wage_PayPeriodNumber >= " & lngPeriodFrom & " And Wages.Wage_PayPeriodNumber <= " & lngPeriodTo & ") And Person.CompanyId=" & CompanyID & "  ORDER BY Person.Person_FirstName, Wages.WageID "
                    End If

                Else
                    ' Monthly single-wage query, narrowed to the wage gWageID in the current
                    ' company period gintCompanyPeriod. Unlike the range query, it has no
                    ' Person_Disabled test and no ORDER BY.
                    strSQLPerson = " " &
                                       "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, " &
                                       "Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], Wages.[hrs20], Wages.NSHRS, " &
                                       "Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, " &
                                       "Wages.WageType, Wages.TotHPay, Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, " &
                                       "Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                                       "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                                       " (select sum(a.TotGpay) from Wages a where a.wage_personid = Wages.wage_personid and a.wage_payPeriodNumber <= Wages.Wage_PayPeriodNumber and (year(a.Start_Date) = " & glngCompanyYear & " or year(a.End_Date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                                       " (select iif(sum(tranAmt) is null,0,sum(tranAmt)) from Loantran where PersonID = Wages.Wage_PersonID " &
                                       ") AS Owed, (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = '900') AS TotPayment, " &
                                       "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = '900') AS TotRepayment, " &
                                       " Wages.CashPaid, Wages.BankTransfer , Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], Coin.[001], Wages.Wage_PayPeriodNumber, Wage_PersonBHours, Wage_PersonBSalary " &
                                       " FROM ((Person " &
                                       "INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) " &
                                       "INNER JOIN Coin ON Wages.WageID = Coin.WageId) " &
                                       "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID " &
                                       "WHERE ((year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") AND   (PersonData.PersonData_Interval ='Monthly' and TotHPay >0 " &
                                       " AND (Wages.Wage_PayPeriodNumber) = " & gintCompanyPeriod & " And Wages.WageID = " & gWageID & ")) And Person.CompanyId=" & CompanyID & ""
                End If

            ElseIf CallInt = 2 Then

                ' Weekly range query. It keeps the same derived columns as the monthly one but
                ' filters on PersonData_Interval = 'Weekly'. It has no Person_Disabled test, so
                ' disabled staff are not excluded.
                If UsePeriod = True Then
                    strSQLPerson = " " &
                                      "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, " &
                                       "Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], Wages.[hrs20], Wages.NSHRS, " &
                                       "Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, " &
                                       "Wages.WageType, Wages.TotHPay, Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, " &
                                       "Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                                       "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                                       " (select sum(a.TotGpay) from Wages a where a.wage_personid = Wages.wage_personid and a.wage_payPeriodNumber <= Wages.Wage_PayPeriodNumber and (year(a.Start_Date) = " & glngCompanyYear & " or year(a.End_Date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                                       " (select iif(sum(tranAmt) is null,0,sum(tranAmt)) from Loantran where PersonID = Wages.Wage_PersonID) AS Owed, (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = 900) AS TotPayment, (select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageID and AllSub.Sub_SubCode = 900) AS TotRepayment, " &
                                        " Wages.CashPaid, Wages.BankTransfer , Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], Coin.[001], Wages.Wage_PayPeriodNumber, Wage_PersonBHours, Wage_PersonBSalary " &
                                       " FROM ((Person " &
                                       "INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) " &
                                       "INNER JOIN Coin ON Wages.WageID = Coin.WageId) " &
                                       "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID  " &
                                       "WHERE ( (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ")AND  PersonData.PersonData_Interval ='Weekly'  ) and TotHPay >0  "
                    ' For weekly pay, gInt = 3 drops gintWeeklyPeriod from the range, where the
                    ' monthly queries drop gintCompanyPeriod.
                    If gInt = 3 Then
                        strSQLPerson = strSQLPerson & " AND (Wages.Wage_PayPeriodNumber >= " & lngPeriodFrom & " And Wages.Wage_PayPeriodNumber <= " & lngPeriodTo & ") AND Wages.Wage_PayPeriodNumber <> " & gintWeeklyPeriod & " And Person.CompanyId=" & CompanyID & "  ORDER BY Person.Person_FirstName, Wages.WageID "
                    Else
                        strSQLPerson = strSQLPerson & " AND (Wages.Wage_PayPeriodNumber >= " & lngPeriodFrom & " And Wages.Wage_PayPeriodNumber <= " & lngPeriodTo & ") And Person.CompanyId=" & CompanyID & "  ORDER BY Person.Person_FirstName, Wages.WageID "
                    End If
                Else
                    ' Weekly current-period query: every weekly wage row whose period number
                    ' equals WeeklyPeriod in the company year, for all people of the company,
                    ' sorted by first name.
                    strSQLPerson = " " &
                                       "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, " &
                                       "Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], Wages.[hrs20], Wages.NSHRS, " &
                                       "Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, " &
                                       "Wages.WageType, Wages.TotHPay, Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, " &
                                       "Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                                       "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                                       " (select sum(a.TotGpay) from Wages a where a.wage_personid = Wages.wage_personid and a.wage_payPeriodNumber <= Wages.Wage_PayPeriodNumber and (year(a.Start_Date) = " & glngCompanyYear & " or year(a.End_Date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                                       " (select iif(sum(tranAmt) is null,0,sum(tranAmt)) from Loantran where PersonID = Wages.Wage_PersonID) AS Owed, (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = '900') AS TotPayment, (select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = '900') AS TotRepayment, " &
                                        " Wages.CashPaid, Wages.BankTransfer , Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], Coin.[001], Wages.Wage_PayPeriodNumber, Wage_PersonBHours, Wage_PersonBSalary " &
                                       " FROM ((Person " &
                                       "INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) " &
                                       "INNER JOIN Coin ON Wages.WageID = Coin.WageId) " &
                                       "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID  " &
                                       "WHERE ((Wages.Wage_PayPeriodNumber) = " & WeeklyPeriod & "   and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ")AND  PersonData.PersonData_Interval ='Weekly' and TotHPay >0 ) And Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_FirstName "
                End If
            ElseIf CallInt = 3 Then
                ' The CallInt 3 range query repeats the monthly filters of CallInt 1, including
                ' Person_Disabled = 0. The two cases differ only in their non-range queries.
                If UsePeriod = True Then
                    strSQLPerson = " " &
                                      "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, " &
                                       "Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], Wages.[hrs20], Wages.NSHRS, " &
                                       "Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, " &
                                       "Wages.WageType, Wages.TotHPay, Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, " &
                                       "Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                                       "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                                       " (select sum(a.TotGpay) from Wages a where a.wage_personid = Wages.wage_personid and a.wage_payPeriodNumber <= Wages.Wage_PayPeriodNumber and (year(a.Start_Date) = " & glngCompanyYear & " or year(a.End_Date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                                       " (select iif(sum(tranAmt) is null,0,sum(tranAmt)) from Loantran where PersonID = Wages.Wage_PersonID " &
                                       " )AS Owed, (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = '900') AS TotPayment, " &
                                       "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = '900') AS TotRepayment, " &
                                        " Wages.CashPaid, Wages.BankTransfer , Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], Coin.[001], Wages.Wage_PayPeriodNumber, Wage_PersonBHours, Wage_PersonBSalary " &
                                       " FROM ((Person " &
                                       "INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) " &
                                       "INNER JOIN Coin ON Wages.WageID = Coin.WageID )" &
                                       "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID" &
                                       " WHERE ( (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") AND  PersonData.PersonData_Interval ='Monthly' and TotHPay >0) AND Person_Disabled = 0  "

                    ' Same current-period exclusion as the monthly range query of CallInt 1.
                    If gInt = 3 Then
                        strSQLPerson = strSQLPerson & " AND (Wages.Wage_PayPeriodNumber >= " & lngPeriodFrom & " And Wages.Wage_PayPeriodNumber <= " & lngPeriodTo & ") AND Wages.Wage_PayPeriodNumber <> " & gintCompanyPeriod & " And Person.CompanyId=" & CompanyID & "  ORDER BY Person.Person_FirstName, Wages.WageID "
                    Else
                        strSQLPerson = strSQLPerson & " AND (Wages.Wage_PayPeriodNumber >= " & lngPeriodFrom & " And Wages.Wage_PayPeriodNumber <= " & lngPeriodTo & ") And Person.CompanyId=" & CompanyID & "  ORDER BY Person.Person_FirstName, Wages.WageID "
                    End If
                Else
                    ' Monthly current-period query: every monthly wage row whose period number
                    ' equals MonthlyPeriod, for all non-disabled people of the company. CallInt 1
                    ' instead selects the single gWageID row.
                    strSQLPerson = " " &
                                       "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, " &
                                       "Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], Wages.[hrs20], Wages.NSHRS, " &
                                       "Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, " &
                                       "Wages.WageType, Wages.TotHPay, Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, " &
                                       "Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                                       "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                                       " (select sum(a.TotGpay) from Wages a where a.wage_personid = Wages.wage_personid and a.wage_payPeriodNumber <= Wages.Wage_PayPeriodNumber and (year(a.Start_Date) = " & glngCompanyYear & " or year(a.End_Date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                                        " (select iif(sum(tranAmt) is null,0,sum(tranAmt)) from Loantran where PersonID = Wages.Wage_PersonID " &
                                        ") AS Owed, (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = '900') AS TotPayment, " &
                                        "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = '900') AS TotRepayment, " &
                                        " Wages.CashPaid, Wages.BankTransfer , Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], Coin.[001], Wages.Wage_PayPeriodNumber, Wage_PersonBHours, Wage_PersonBSalary" &
                                        " FROM ((Person " &
                                        "INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) " &
                                        "INNER JOIN Coin ON Wages.WageID = Coin.WageId) " &
                                        "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID" &
                                        " WHERE ((Wages.Wage_PayPeriodNumber) = " & MonthlyPeriod & "  and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") AND  PersonData.PersonData_Interval ='Monthly' and TotHPay >0 ) AND Person_Disabled = 0 And Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_FirstName "
                End If
            End If
            'save the pay period information for later use
            rsWPE = modRecordSet.getRS((strSQLPerson), False)
            rsReturn = New ADODB.Recordset
            ' When the query matches no rows, the outer Else shows a no-data message and returns
            ' without building a report.
            If rsWPE.RecordCount > 0 Then
                ' frmCall is set to 1 only on this path, where wage rows were found.
                frmCall = 1
                'Check if there are Add and or Sub

                rsAdd = modRecordSet.getRS("select * from AllAdd", False)
                rsSub = modRecordSet.getRS("select * from AllSub", False)
                ' Neither table has rows, so the layout without additions or deductions subreports
                ' is used. Only the main wage table and the employee data subreport are bound.
                If rsAdd.RecordCount = 0 And rsSub.RecordCount = 0 Then
                    ' Employee and company data for the subreport. The comma join pairs each
                    ' person/wage row with the Company and CompanyData rows, and only the
                    ' CompanyID filters apply, so it returns every wage row of every person in the
                    ' company, not just those in rsWPE. AnnualPay scales one period's gross:
                    ' Monthly staff by CompanyData_PeriodsinYear, everyone else by
                    ' WeeklyPeriodsInAYear. Example: TotGPay 5000 with 12 periods in the year
                    ' gives 60000.
                    strSQLPerson = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, " & _
                              "Person.Person_LastName, Person.Person_Position, PersonData.PersonData_EmployDate, " & _
                              "PersonData.PersonData_ResignDate, PersonData.PersonData_Sex, " & _
                              "PersonData.PersonData_Race, PersonData.PersonData_RaceCode, " & _
                              "PersonData.PersonData_MStatus, PersonData.PersonData_MStatusCode, " & _
                              "PersonData.PersonData_Address1, PersonData.PersonData_Address2, " & _
                              "PersonData.PersonData_Address3, PersonData.PersonData_Code, " & _
                              "PersonData.PersonData_BankName, PersonData.PersonData_BankCode, " & _
                              "PersonData.PersonData_AccountName, PersonData.PersonData_AccountNumber, " & _
                              "PersonData.PersonData_OCName, PersonData.PersonData_OCTell, " & _
                              "PersonData.PersonData_OCRelation, PersonData.PersonData_Children, " & _
                              "PersonData.PersonData_Salary, PersonData.PersonData_Interval, " & _
                              "PersonData.PersonData_Leave, PersonData.PersonData_SickLeave, " & _
                              "PersonData.PersonData_Loan, PersonData.PersonData_DepartmentC, " & _
                              "PersonData.PersonData_Department, PersonData.Person_PayMethod, Wages.WageID," & _
                              " wages.Wage_PayPeriodNumber , Company.Company_Name, Company.Company_PostalAddress AS Company_PosHeading1, Company.Company_PosHeading2, " & _
                              "Company.Company_PosHeading3, iif(PersonData_Interval ='Monthly',[TotGPay]*CompanyData.CompanyData_PeriodsinYear,[TotGPay]* CompanyData.WeeklyPeriodsInAYear) AS AnnualPay, cast(Wages.Start_Date AS date) AS StartDate, CAST(Wages.End_Date AS DATE)  AS EndDate, Wages.TotNetPay, Wages.UIF,  CAST(Wages.Start_Date AS DATE)  AS Start_Date, CAST(Wages.End_Date AS DATE)  AS End_Date, Wages.Wage_PayPeriod, PersonData.EmployeeNo, '" & FilePath & "' As FilePath " & _
                              " FROM (Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID) " & _
                              "INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID, Company INNER JOIN CompanyData ON Company.CompanyID = CompanyData.CompanyData_ID Where Person.CompanyId=" & CompanyID & " And Company.CompanyId=" & CompanyID & ""

                    rsCompany = modRecordSet.getRS((strSQLPerson), False)
                    ' An empty employee set stops here even though wage rows exist. The Finally
                    ' block still resets the cursor after Exit Function.
                    If rsCompany.RecordCount = 0 Then
                        MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Function
                    End If

                    rptWageNoAddNoSub = New cryPayAdviceWOSubAdd

                    ' Each recordset is converted with RsToDataSet and its first table is handed
                    ' to Crystal. The main report's first table gets the wage rows.
                    rptWageNoAddNoSub.Database.Tables(0).SetDataSource(RsToDataSet(rsWPE).Tables(0))

                    ' The subreport is looked up by the name cryPayAdviceEmpData, which has to
                    ' match the name in the report design.
                    rptWageNoAddNoSub.Subreports("cryPayAdviceEmpData").SetDataSource(RsToDataSet(rsCompany).Tables(0))

                    ' The viewer and mReport hold the same report object, so mReport keeps a
                    ' reference to it on the form after this method returns.
                    Me.CRViewer1.ReportSource = rptWageNoAddNoSub

                    mReport = rptWageNoAddNoSub
                ElseIf rsAdd.RecordCount = 0 And rsSub.RecordCount > 0 Then
                    ' Identical to the employee query of the first branch.
                    strSQLPerson = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, " & _
                             "Person.Person_LastName, Person.Person_Position, PersonData.PersonData_EmployDate, " & _
                             "PersonData.PersonData_ResignDate, PersonData.PersonData_Sex, " & _
                             "PersonData.PersonData_Race, PersonData.PersonData_RaceCode, " & _
                             "PersonData.PersonData_MStatus, PersonData.PersonData_MStatusCode, " & _
                             "PersonData.PersonData_Address1, PersonData.PersonData_Address2, " & _
                             "PersonData.PersonData_Address3, PersonData.PersonData_Code, " & _
                             "PersonData.PersonData_BankName, PersonData.PersonData_BankCode, " & _
                             "PersonData.PersonData_AccountName, PersonData.PersonData_AccountNumber, " & _
                             "PersonData.PersonData_OCName, PersonData.PersonData_OCTell, " & _
                             "PersonData.PersonData_OCRelation, PersonData.PersonData_Children, " & _
                             "PersonData.PersonData_Salary, PersonData.PersonData_Interval, " & _
                             "PersonData.PersonData_Leave, PersonData.PersonData_SickLeave, " & _
                             "PersonData.PersonData_Loan, PersonData.PersonData_DepartmentC, " & _
                             "PersonData.PersonData_Department, PersonData.Person_PayMethod, Wages.WageID," & _
                             " wages.Wage_PayPeriodNumber , Company.Company_Name, Company.Company_PostalAddress AS Company_PosHeading1, Company.Company_PosHeading2, " & _
                             "Company.Company_PosHeading3, iif(PersonData_Interval ='Monthly',[TotGPay]*CompanyData.CompanyData_PeriodsinYear,[TotGPay]* CompanyData.WeeklyPeriodsInAYear) AS AnnualPay, cast(Wages.Start_Date AS date) AS StartDate, CAST(Wages.End_Date AS DATE)  AS EndDate, Wages.TotNetPay, Wages.UIF, CAST(Wages.Start_Date AS DATE)  AS Start_Date, CAST(Wages.End_Date AS DATE)  AS End_Date, Wages.Wage_PayPeriod, PersonData.EmployeeNo, '" & FilePath & "' As FilePath " & _
                             " FROM (Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID) " & _
                             "INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID, Company INNER JOIN CompanyData ON Company.CompanyID = CompanyData.CompanyData_ID Where Person.CompanyId=" & CompanyID & " And Company.CompanyId=" & CompanyID & ""

                    rsCompany = modRecordSet.getRS((strSQLPerson), False)
                    ' Every AllSub row is loaded, for all wages and including code '900'
                    ' deductions. Unlike the additions query, this one has no code filter.
                    strSQLPerson = "SELECT AllSub.SubID, AllSub.Sub_WageID, " & _
                              "AllSub.Sub_SubCode, AllSub.Sub_SubName, AllSub.Sub_SubAmount " & _
                              "FROM AllSub;"
                    rsNewSub = modRecordSet.getRS((strSQLPerson), False)

                    ' This check runs after both reads, so both queries have already run when it
                    ' exits early.
                    If rsCompany.RecordCount = 0 Then
                        MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Function
                    End If

                    rptWageNoAdd = New cryPayAdviceWOAdd

                    ' The main wage table is bound from rsWPE in every layout.
                    rptWageNoAdd.Database.Tables(0).SetDataSource(RsToDataSet(rsWPE).Tables(0))

                    rptWageNoAdd.Subreports("cryPayAdviceEmpData").SetDataSource(RsToDataSet(rsCompany).Tables(0))

                    ' Deductions go into the subreport named crySubWageSub.
                    rptWageNoAdd.Subreports("crySubWageSub").SetDataSource(RsToDataSet(rsNewSub).Tables(0))

                    CRViewer1.ReportSource = rptWageNoAdd

                    mReport = rptWageNoAdd
                ElseIf rsAdd.RecordCount > 0 And rsSub.RecordCount = 0 Then
                    strSQLPerson = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, " & _
                            "Person.Person_LastName, Person.Person_Position, PersonData.PersonData_EmployDate, " & _
                            "PersonData.PersonData_ResignDate, PersonData.PersonData_Sex, " & _
                            "PersonData.PersonData_Race, PersonData.PersonData_RaceCode, " & _
                            "PersonData.PersonData_MStatus, PersonData.PersonData_MStatusCode, " & _
                            "PersonData.PersonData_Address1, PersonData.PersonData_Address2, " & _
                            "PersonData.PersonData_Address3, PersonData.PersonData_Code, " & _
                            "PersonData.PersonData_BankName, PersonData.PersonData_BankCode, " & _
                            "PersonData.PersonData_AccountName, PersonData.PersonData_AccountNumber, " & _
                            "PersonData.PersonData_OCName, PersonData.PersonData_OCTell, " & _
                            "PersonData.PersonData_OCRelation, PersonData.PersonData_Children, " & _
                            "PersonData.PersonData_Salary, PersonData.PersonData_Interval, " & _
                            "PersonData.PersonData_Leave, PersonData.PersonData_SickLeave, " & _
                            "PersonData.PersonData_Loan, PersonData.PersonData_DepartmentC, " & _
                            "PersonData.PersonData_Department, PersonData.Person_PayMethod, Wages.WageID," & _
                             " wages.Wage_PayPeriodNumber , Company.Company_Name, Company.Company_PostalAddress AS Company_PosHeading1, Company.Company_PosHeading2, " & _
                             "Company.Company_PosHeading3, iif(PersonData_Interval ='Monthly',[TotGPay]*CompanyData.CompanyData_PeriodsinYear,[TotGPay]* CompanyData.WeeklyPeriodsInAYear) AS AnnualPay, cast(Wages.Start_Date AS date) AS StartDate, CAST(Wages.End_Date AS DATE)  AS EndDate, Wages.TotNetPay, Wages.UIF, CAST(Wages.Start_Date AS DATE)  AS Start_Date, CAST(Wages.End_Date AS DATE)  AS End_Date, Wages.Wage_PayPeriod, PersonData.EmployeeNo, '" & FilePath & "' As FilePath " & _
                             " FROM (Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID) " & _
                            "INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID, Company INNER JOIN CompanyData ON Company.CompanyID = CompanyData.CompanyData_ID Where Person.CompanyId=" & CompanyID & " And Company.CompanyId=" & CompanyID & " "

                    rsCompany = modRecordSet.getRS((strSQLPerson), False)

                    ' Additions exclude code '900', whose amounts already reach the main table as
                    ' TotPayment. All other additions of every wage are loaded.
                    rsNewAdd = modRecordSet.getRS("SELECT AllAdd.AddID, AllAdd.Add_WageID, AllAdd.Add_AddCode, AllAdd.Add_AddName, AllAdd.ADd_AddAmount  From AllAdd WHERE (((AllAdd.Add_AddCode)<>'900'));", False)

                    If rsCompany.RecordCount = 0 Then
                        MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Function
                    End If

                    rptWageNoSub = New cryPayAdviceWOSub

                    rptWageNoSub.Database.Tables(0).SetDataSource(RsToDataSet(rsWPE).Tables(0))

                    rptWageNoSub.Subreports("cryPayAdviceEmpData").SetDataSource(RsToDataSet(rsCompany).Tables(0))

                    ' Additions go into the subreport named crySubWageAdd.
                    rptWageNoSub.Subreports("crySubWageAdd").SetDataSource(RsToDataSet(rsNewAdd).Tables(0))

                    CRViewer1.ReportSource = rptWageNoSub

                    mReport = rptWageNoSub
                Else
                    ' Both tables hold rows, so the full layout with both additions and deductions
                    ' subreports is used.
                    strSQLPerson = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, " & _
                            "Person.Person_LastName, Person.Person_Position, PersonData.PersonData_EmployDate, " & _
                             "PersonData.PersonData_ResignDate, PersonData.PersonData_Sex, " & _
                             "PersonData.PersonData_Race, PersonData.PersonData_RaceCode, " & _
                             "PersonData.PersonData_MStatus, PersonData.PersonData_MStatusCode, " & _
                             "PersonData.PersonData_Address1, PersonData.PersonData_Address2, " & _
                             "PersonData.PersonData_Address3, PersonData.PersonData_Code, " & _
                             "PersonData.PersonData_BankName, PersonData.PersonData_BankCode, " & _
                             "PersonData.PersonData_AccountName, PersonData.PersonData_AccountNumber, " & _
                             "PersonData.PersonData_OCName, PersonData.PersonData_OCTell, " & _
                             "PersonData.PersonData_OCRelation, PersonData.PersonData_Children, " & _
                             "PersonData.PersonData_Salary, PersonData.PersonData_Interval, " & _
                             "PersonData.PersonData_Leave, PersonData.PersonData_SickLeave, " & _
                             "PersonData.PersonData_Loan, PersonData.PersonData_DepartmentC, " & _
                             "PersonData.PersonData_Department, PersonData.Person_PayMethod, Wages.WageID," & _
                              " wages.Wage_PayPeriodNumber , Company.Company_Name, Company.Company_PostalAddress AS Company_PosHeading1, Company.Company_PosHeading2, " & _
                              "Company.Company_PosHeading3, iif(PersonData_Interval ='Monthly',[TotGPay]*CompanyData.CompanyData_PeriodsinYear,[TotGPay]* CompanyData.WeeklyPeriodsInAYear) AS AnnualPay, cast(Wages.Start_Date AS date) AS StartDate, CAST(Wages.End_Date AS DATE)  AS EndDate, Wages.TotNetPay, Wages.UIF,CAST(Wages.Start_Date AS DATE)  AS Start_Date, CAST(Wages.End_Date AS DATE)  AS End_Date, Wages.Wage_PayPeriod, PersonData.EmployeeNo, '" & FilePath & "' As FilePath " & _
                              " FROM (Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID) " & _
                             "INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID, Company INNER JOIN CompanyData ON Company.CompanyID = CompanyData.CompanyData_ID Where Person.CompanyId=" & CompanyID & " And Company.CompanyId=" & CompanyID & " "

                    rsCompany = modRecordSet.getRS((strSQLPerson), False)

                    strSQLPerson = "SELECT AllSub.SubID, AllSub.Sub_WageID, " & _
                              "AllSub.Sub_SubCode, AllSub.Sub_SubName, AllSub.Sub_SubAmount " & _
                              "FROM AllSub;"
                    ' Same deductions read as in the deductions-only branch.
                    rsNewSub = modRecordSet.getRS((strSQLPerson), False)

                    ' Same additions read, also excluding code '900'.
                    rsNewAdd = modRecordSet.getRS("SELECT AllAdd.AddID, AllAdd.Add_WageID, AllAdd.Add_AddCode, AllAdd.Add_AddName, AllAdd.ADd_AddAmount  From AllAdd WHERE (((AllAdd.Add_AddCode)<>'900'));", False)

                    ' Unlike the other three branches, this one binds without first checking
                    ' rsCompany.RecordCount, so an empty employee set still produces a report with
                    ' an empty employee subreport.
                    rptWageAdd = New cryPayAdviceIndividual

                    rptWageAdd.Database.Tables(0).SetDataSource(RsToDataSet(rsWPE).Tables(0))

                    rptWageAdd.Subreports("cryPayAdviceEmpData").SetDataSource(RsToDataSet(rsCompany).Tables(0))

                    rptWageAdd.Subreports("crySubWageAdd").SetDataSource(RsToDataSet(rsNewAdd).Tables(0))

                    rptWageAdd.Subreports("crySubWageSub").SetDataSource(RsToDataSet(rsNewSub).Tables(0))

                    CRViewer1.ReportSource = rptWageAdd

                    mReport = rptWageAdd
                End If

                ' The caption is set the same way for all four layouts.
                Me.Text = "Wages Period Update"
            Else
                ' No wage rows matched the chosen query.
                MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Function
            End If

            ' Printing sends the report from the viewer straight to the printer without showing
            ' the form. The email button setup below happens only on the display path.
            If blnPrintreport = True Then
                CRViewer1.PrintReport()
            Else
                ' With a positive PersonID, the person's name and email are read and stored in the
                ' Tag properties of btnPrint and btnEmail. IsNull turns missing values into empty
                ' strings, and first and last names are joined with no separator.
                If PersonID > 0 Then
                    Dim rs As ADODB.Recordset
                    rs = New ADODB.Recordset
                    rs = getRS("Select IsNull(Person_FirstName,'') + IsNull(Person_LastName,'') As EmpName, IsNull(Person_Email,'') As Person_Email From Person Where PersonId=" & PersonID & "", False)
                    btnPrint.Tag = rs.Fields("EmpName").Value
                    btnEmail.Tag = rs.Fields("Person_Email").Value
                    btnEmail.Visible = True
                Else
                    ' With no person given, the email button is hidden and its Tag is left as it
                    ' was.
                    btnEmail.Visible = False
                End If

                ' focusMdi runs before and after ShowDialog. ShowDialog blocks until this form is
                ' closed, so the method returns only after the user closes the report.
                focusMdi()
                Me.ShowDialog()
                focusMdi()
            End If

        Catch ex As Exception
            ' Every failure ends here: the message shows the exception text and the function
            ' returns Nothing without rethrowing, so callers cannot tell a failure from a success.
            MsgBox("An error occured during report generation. " & vbTab & ex.Message)
        Finally
            ' Runs after normal completion, early returns and errors alike.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Function
End Class
