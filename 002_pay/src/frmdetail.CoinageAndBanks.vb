' Builds payroll reports and shows them in this form's Crystal Reports viewer: one wage record, a
' per-employee coinage breakdown, and a list of bank transfers. Each method reads the company row
' and the report rows through getRS, writes the company name and a title into text objects of the
' report definition, and binds the rows as the report's data source. It then assigns the report to
' CRViewer1 and opens the form modally between two focusMdi calls. The period filters come from
' the shared values MonthlyPeriod, WeeklyPeriod, glngCompanyYear and CompanyID, so these must be
' set before any method here is called. When a query finds no rows, an information box is shown
' instead of the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports CrystalDecisions.CrystalReports.Engine
Partial Friend Class frmdetail
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Shows a report for the single wage row whose WageID equals gWageID, joined to its person.
	''' Because of On Error Resume Next, a failing statement is skipped and execution goes on with
	''' the next one. No value is ever assigned to the function result, so it returns Nothing.
	''' </summary>
	Public Function WPe()
		On Error Resume Next
		
		Dim objNetwork As Object
		objNetwork.SetDefaultPrinter(Printer.DeviceName)
		Dim objDialog As Object
		
		Dim rsCompName As ADODB.Recordset
		Dim rsReport As ADODB.Recordset
		
		Dim strSQL As String
		Dim rsName As ADODB.Recordset
		
		rsCompName = New ADODB.Recordset
		rsName = New ADODB.Recordset
		
		rsReport = New ADODB.Recordset
		
		' The wait cursor is set before the queries run and is put back to default in both
		' branches below.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' CompanyID is concatenated straight into the SQL text, so it must hold a numeric value.
		rsCompName = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "")
		objDialog.txtCompanyName.SetText(rsCompName.Fields("Company_Name"))
		
		' The INNER JOIN keeps a wage row only when its Wage_PersonID matches a Person row. The
		' WageID filter narrows the result to that one wage.
		rsReport = getRS("SELECT Person.PersonID, Wages.WageID, " & "Wages.Wage_PayPeriod, Wages.TotalHRS, Wages.RegHRS, " & "Wages.[hrs13], Wages.[hrs15], Wages.[hrs20], Wages.NSHRS, " & "Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, " & "Wages.WageType, Wages.TotHPay, Wages.UIF, Wages.TAX, " & "Wages.Processed, Wages.UIFTAX, Wages.HRSamount, " & "Wages.[hrs13amount], Wages.[hrs15amount], Wages.[hrs20amount], " & "Wages.NSHRSamount, Wages.TotGPay FROM Person INNER JOIN " & "Wages ON Person.PersonID = Wages.Wage_PersonID " & "" & "WHERE (((Wages.WageID)=" & gWageID & "));")
		
		' ADO reports a RecordCount of -1 when the cursor cannot count. That value, like zero,
		' fails this test and lands in the no-data branch.
		If rsReport.RecordCount > 0 Then
			
			' The same recordset is bound both to table 1 and to the report database as a whole.
			objDialog.Database.Tables(1).SetDataSource(rsReport, 3)
			objDialog.Database.SetDataSource(rsReport, 3)
			objDialog.VerifyOnEveryPrint = True
			
			Me.Text = "Wages Period Update"
			
			CRViewer1.ReportSource = objDialog
			objDialog.VerifyOnEveryPrint = True
			
			' The cursor is reset before ShowDialog because the modal call blocks until the form
			' closes.
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Call focusMdi()
			' ShowDialog returns only after the user closes the form, so the second focusMdi runs
			' after the report has been dismissed.
			Me.ShowDialog()
			Call focusMdi()
		ElseIf rsReport.RecordCount < 1 Then 
			MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		End If
	End Function
	''' <summary>
	''' Builds the coinage report. For CallInt 1 it selects monthly rows (Interval 3,
	''' MonthlyPeriod), for 2 weekly rows (Interval 1, WeeklyPeriod), and for 3 both, joined with
	''' OR. Each case runs two queries: the first only decides whether there is data, and the second
	''' feeds the report. The second adds last name, employee number and pay method, and it sorts by
	''' first name.
	''' </summary>
	Public Function WC(ByRef CallInt As Short)
		Dim objReport As New cryWageCoinage1
		Dim rsReport As ADODB.Recordset
		Dim namers As ADODB.Recordset
		Dim rrs As New ADODB.Recordset
		Dim rsCompName As New ADODB.Recordset
		Dim MResult, msg As String
		namers = New ADODB.Recordset
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' The Finally block resets the cursor after a normal finish, after an exception, and after
		' the Exit Function in the no-data check.
		Try
			rsCompName = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "")
			' A missing Section1 or txtCompanyName object raises an exception, and the Catch below
			' reports it.
			objReport.ReportDefinition.Sections("Section1").ReportObjects.Item("txtCompanyName").Text = (rsCompName.Fields("Company_Name").Value)
			
			Dim Qu2 As New ADODB.Recordset
			Dim lintPeriodNumber As Short
			Dim strSQL As String
			If CallInt = 1 Then
				' Takes the period number from the newest Monthly PeriodEndLog entry for the
				' company year. When the log has no such entry, gintCompanyPeriod is used instead.
				Qu2 = getRS("Select Wage_PayPeriodNumber from PeriodEndLog " & " WHERE  PeriodEndID = (SELECT MAX(PeriodEndID)  from PeriodEndLog WHERE PayInterval= 'Monthly' AND PeriodYear = " & glngCompanyYear & ")", False)
				If Qu2.RecordCount <> 0 Then
					' Option Strict Off lets the field value convert to Short implicitly. A value
					' above 32767 would overflow and go to the Catch.
					lintPeriodNumber = Qu2.Fields("Wage_PayPeriodNumber").Value
				Else
					lintPeriodNumber = gintCompanyPeriod
				End If
				' The count query keeps rows with Interval 3, TotHPay above zero, a Start_date
				' year equal to glngCompanyYear, a non-disabled person and this company. The Coin
				' inner join drops any wage that has no coin row.
				strSQL = "SELECT Person.PersonID, Wages.WageID, Wages.Processed, Person.Person_FirstName, " & "PersonData.PersonData_BankName, PersonData.PersonData_BankCode, " & " PersonData.PersonData_AccountName, PersonData.PersonData_AccountNumber, " & "Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], " & "Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], " & "Coin.[001], Coin.CoinTotal FROM ((Wages INNER JOIN Coin ON Wages.WageID = " & "Coin.WageId) INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) " & "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID " & "WHERE (    (Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & "  AND (Wages.Interval)=3 )" & "and TotHPay > 0   and (year(Wages.Start_date) = " & glngCompanyYear & " and Person.Person_Disabled = 0) And Person.CompanyId=" & CompanyID & ";"
				
				' rsCompName is reused to hold the count result. Only its RecordCount is read
				' afterwards, in the no-data check.
				rsCompName = getRS(strSQL, False)
				' PersonData is joined on Wages.Wage_PersonID rather than Person.PersonID. This
				' matches the same rows, because the Person join already makes the two equal.
				strSQL = "SELECT Person.PersonID, Wages.WageID, Wages.Processed, Person.Person_FirstName,Person.Person_LastName, " & _
				"PersonData.employeeNo, PersonData.Person_PayMethod, PersonData.PersonData_BankName, " & _
				"PersonData.PersonData_BankCode, PersonData.PersonData_AccountName, " & _
				"PersonData.PersonData_AccountNumber, Coin.[200], Coin.[100], Coin.[50], Coin.[20],  " & _
				"Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], " & _
				"Coin.[001], Coin.CoinTotal  FROM ((Wages INNER JOIN Coin ON Wages.WageID = Coin.WageId) " & _
				"INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) " & _
				"INNER JOIN PersonData ON Wages.Wage_PersonID = PersonData.PersonData_PersonID " & _
				"WHERE ((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & "  ) and (year(Start_date)=" & glngCompanyYear & _
				" AND (Wages.Interval)=3 and TotHPay >0 and Person.Person_Disabled = 0) And Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;"
				
				rsReport = getRS(strSQL, False)
				
				
			ElseIf CallInt = 2 Then 
				' The weekly variant reads the newest Weekly log entry and falls back to
				' gintWeeklyPeriod.
				Qu2 = getRS("Select Wage_PayPeriodNumber from PeriodEndLog " & " WHERE  PeriodEndID = (SELECT MAX(PeriodEndID)  from PeriodEndLog WHERE PayInterval= 'Weekly' AND PeriodYear = " & glngCompanyYear & ")", False)
				If Qu2.RecordCount <> 0 Then
					lintPeriodNumber = Qu2.Fields("Wage_PayPeriodNumber").Value
				Else
					lintPeriodNumber = gintWeeklyPeriod
				End If
				' This is the same count query as case 1, but restricted to Interval 1 and
				' WeeklyPeriod.
				strSQL = "SELECT Person.PersonID, Wages.WageID, Wages.Processed, Person.Person_FirstName, " & "PersonData.PersonData_BankName, PersonData.PersonData_BankCode, " & " PersonData.PersonData_AccountName, PersonData.PersonData_AccountNumber, " & "Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], " & "Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], " & "Coin.[001], Coin.CoinTotal FROM ((Wages INNER JOIN Coin ON Wages.WageID = " & "Coin.WageId) INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) " & "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID " & "WHERE (  (Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & " AND " & _
					   "(Wages.Interval)=1  and TotHPay >0)  and (year(Wages.Start_date) = " & glngCompanyYear & " and Person.Person_Disabled = 0) And Person.CompanyId=" & CompanyID & ";"
				
				rsCompName = getRS(strSQL, False)
				strSQL = "SELECT Person.PersonID, Wages.WageID, Wages.Processed, Person.Person_FirstName,Person.Person_LastName, " & _
				"PersonData.employeeNo, PersonData.Person_PayMethod, PersonData.PersonData_BankName, " & _
				"PersonData.PersonData_BankCode, PersonData.PersonData_AccountName, " & _
				"PersonData.PersonData_AccountNumber, Coin.[200], Coin.[100], Coin.[50], Coin.[20],  " & _
				"Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], " & _
				"Coin.[001], Coin.CoinTotal  FROM ((Wages INNER JOIN Coin ON Wages.WageID = Coin.WageId) " & _
				"INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) " & _
				"INNER JOIN PersonData ON Wages.Wage_PersonID = PersonData.PersonData_PersonID " & _
				"WHERE ((Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & "  AND (Wages.Interval)=1) " & _
				"and (year(Start_date)=" & glngCompanyYear & " and TotHPay >0) AND Person_Disabled= 0 And Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;"
				rsReport = getRS(strSQL, False)
				
			ElseIf CallInt = 3 Then 
				' The combined case uses the same weekly lookup and fallback as case 2.
				Qu2 = getRS("Select Wage_PayPeriodNumber from PeriodEndLog " & " WHERE  PeriodEndID = (SELECT MAX(PeriodEndID)  from PeriodEndLog WHERE PayInterval= 'Weekly' AND PeriodYear = " & glngCompanyYear & ")", False)
				If Qu2.RecordCount <> 0 Then
					lintPeriodNumber = Qu2.Fields("Wage_PayPeriodNumber").Value
				Else
					lintPeriodNumber = gintWeeklyPeriod
				End If
				' The OR merges the two pay cycles. For example, with WeeklyPeriod 7 and
				' MonthlyPeriod 2, it keeps Interval 1 rows for period 7 and Interval 3 rows for
				' period 2. Both sets still need TotHPay above zero and the company year.
				strSQL = "SELECT Person.PersonID, Wages.WageID, Wages.Processed, Person.Person_FirstName, " & "PersonData.PersonData_BankName, PersonData.PersonData_BankCode, " & " PersonData.PersonData_AccountName, PersonData.PersonData_AccountNumber, " & "Coin.[200], Coin.[100], Coin.[50], Coin.[20], Coin.[10], Coin.[5], Coin.[2], " & "Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], " & "Coin.[001], Coin.CoinTotal FROM ((Wages INNER JOIN Coin ON Wages.WageID = " & "Coin.WageId) INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) " & "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID " & "WHERE ((    (Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & " AND " & "(Wages.Interval)=1  and TotHPay >0) or ( (Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & " AND (Wages.Interval)=3 " & _
				" and TotHPay >0))  and (year(Wages.Start_date) = " & glngCompanyYear & " and Person.Person_Disabled = 0) And Person.CompanyId=" & CompanyID & ";"
				
				rsCompName = getRS(strSQL, False)
				strSQL = "SELECT Person.PersonID, Wages.WageID, Wages.Processed, Person.Person_FirstName,Person.Person_LastName, " & _
				"PersonData.employeeNo, PersonData.Person_PayMethod, PersonData.PersonData_BankName, " & _
				"PersonData.PersonData_BankCode, PersonData.PersonData_AccountName, " & _
				"PersonData.PersonData_AccountNumber, Coin.[200], Coin.[100], Coin.[50], Coin.[20],  " & _
				"Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], Coin.[010], Coin.[005], Coin.[002], " & _
				"Coin.[001], Coin.CoinTotal  FROM ((Wages INNER JOIN Coin ON Wages.WageID = Coin.WageId) " & _
				"INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) " & _
				"INNER JOIN PersonData ON Wages.Wage_PersonID = PersonData.PersonData_PersonID " & _
				"WHERE (((Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & "  AND (Wages.Interval)=1 AND TotHPay > 0) or " & _
				"((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & "  AND (Wages.Interval)=3 AND TotHPay > 0)) " & _
				"and (year(Start_date)=" & glngCompanyYear & " ) AND Person_Disabled= 0 " & _
				"And Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;"
				' The report rows use the same OR groups, ordered by Person_FirstName, so weekly
				' and monthly employees appear interleaved by name.
				rsReport = getRS(strSQL, False)
				
			End If
			' This check is reached only after one of the three branches has replaced rsCompName
			' with the count result.
			If rsCompName.RecordCount = 0 Then
				MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Function
				
			End If
			If CallInt = 1 Then
				' The monthly title uses the text that GetPeriodDesc returns for MonthlyPeriod.
				objReport.ReportDefinition.Sections("Section1").ReportObjects.Item("txtRepname").Text = ("Coinage Report for  " & GetPeriodDesc(MonthlyPeriod))
			ElseIf CallInt = 2 Then 
				' With WeeklyPeriod 7, the title reads "Coinage Report for Week 7, " followed by
				' glngCompanyYear.
				objReport.ReportDefinition.Sections("Section1").ReportObjects.Item("txtRepname").Text = ("Coinage Report for Week " & WeeklyPeriod & ", " & glngCompanyYear)
			ElseIf CallInt = 3 Then 
				' The combined title names both the week number and the monthly period text.
				objReport.ReportDefinition.Sections("Section1").ReportObjects.Item("txtRepname").Text = ("Combined Coinage Report for Week " & WeeklyPeriod & " AND " & GetPeriodDesc(MonthlyPeriod))
				
			End If
			
			
			' RsToDataSet converts the ADODB recordset, and its first DataTable becomes the source
			' of report table 0.
			objReport.Database.Tables(0).SetDataSource(RsToDataSet(rsReport).Tables(0))
			' mReport keeps a form-level reference to the report that is being displayed.
			mReport = objReport
			CRViewer1.ReportSource = objReport
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Call focusMdi()
			Me.ShowDialog()
			Call focusMdi()
			
		Catch ex As Exception
			' Any failure in the queries, the report objects or the binding ends here. The message
			' shows the exception text after a tab.
			MsgBox("There occured an error while generating report." & vbTab & ex.Message)
			
		Finally
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			
		End Try
	End Function
	''' <summary>
	''' Builds the bank transfer report. Loadint 0 selects monthly wages (Interval 3, MonthlyPeriod)
	''' and 1 selects weekly wages (Interval 1, WeeklyPeriod). Any other value, for example 2 or -1,
	''' selects the combined set. Only wages with a nonzero BankTransfer for a non-disabled person
	''' of this company in glngCompanyYear are listed.
	''' </summary>
	Public Function WageBanks(ByRef Loadint As Short)
		Dim objReport As New cryWageBank
		Dim rsReport As ADODB.Recordset
		Dim rsCompName As ADODB.Recordset
		Dim strSQL As String
		Dim rsTemp As New ADODB.Recordset
		
		Try
			
			strSQL = "SELECT Person.PersonID, Wages.WageID, Wages.Processed, Person.Person_FirstName, " & "PersonData.Person_PayMethod, PersonData.PersonData_BankName, " & "PersonData.PersonData_BankCode, PersonData.PersonData_AccountName, " & "PersonData.PersonData_AccountNumber, Coin.[200], Coin.[100], Coin.[50], " & "Coin.[20], Coin.[10], Coin.[5], Coin.[2], Coin.[1], Coin.[050], Coin.[020], " & "Coin.[010], Coin.[005], Coin.[002], Coin.[001], Coin.CoinTotal " & "FROM ((Wages INNER JOIN Coin ON Wages.WageID = Coin.WageId) INNER JOIN " & "Person ON Wages.Wage_PersonID = Person.PersonID) INNER JOIN PersonData ON " & "Person.PersonID = PersonData.PersonData_PersonID " & "WHERE ( (Coin.CoinTotal)<>0 and ((PersonData.Person_PayMethod) " & "='Bank' or (PersonData.Person_PayMethod)='Cheque') " & "AND ((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & ") and " & "((year(Start_date))=" & glngCompanyYear & ")) And Person.CompanyId=" & CompanyID & ";"
			
			
			rsReport = getRS(strSQL, False)
			
			If Loadint = 0 Then
				
				' Each of the three queries returns the same columns, so a single report layout
				' serves all of them.
				strSQL = " SELECT Person.Person_FirstName, Person.Person_LastName, " & _
				"PersonData.PersonData_BankCode,PersonData.PersonData_BankName, " & _
				"PersonData.PersonData_AccountNumber, PersonData.PersonData_AccountName, " & _
				"Wages.BankTransfer,Wages.Wage_PayPeriodNumber , Wages.Start_Date  FROM " & _
				"(Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) INNER JOIN " & _
				"PersonData ON Person.PersonID = PersonData.PersonData_PersonID  WHERE " & _
				"((Wages.BankTransfer)<>0)AND ((Year([Start_date]))=" & glngCompanyYear & ") " & _
				"AND ((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & " AND Wages.Interval = 3 " & _
				"and Person.Person_Disabled = 0) And Person.CompanyId=" & CompanyID & " ;"
				
			ElseIf Loadint = 1 Then 
				' Here the year, period, interval and disabled tests sit in one parenthesised
				' group, which is then ANDed with the company filter.
				strSQL = " SELECT Person.Person_FirstName, Person.Person_LastName, " & _
				"PersonData.PersonData_BankCode,PersonData.PersonData_BankName, " & _
				"PersonData.PersonData_AccountNumber, PersonData.PersonData_AccountName, " & _
				"Wages.BankTransfer,Wages.Wage_PayPeriodNumber , Wages.Start_Date  FROM " & _
				"(Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) INNER JOIN " & _
				"PersonData ON Person.PersonID = PersonData.PersonData_PersonID  WHERE " & _
				"((Wages.BankTransfer)<>0)AND ((Year([Start_date]))=" & glngCompanyYear & " " & _
				"AND Wages.Wage_PayPeriodNumber =" & WeeklyPeriod & " AND Wages.Interval = 1 " & _
				"and Person.Person_Disabled = 0 ) And Person.CompanyId=" & CompanyID & " ;"
				
				
			Else
				
				' With WeeklyPeriod 7 and MonthlyPeriod 2, this returns Interval 1 transfers for
				' period 7 together with Interval 3 transfers for period 2.
				strSQL = " SELECT Person.Person_FirstName, Person.Person_LastName, " & _
				"PersonData.PersonData_BankCode,PersonData.PersonData_BankName, " & _
				"PersonData.PersonData_AccountNumber, PersonData.PersonData_AccountName, " & _
				"Wages.BankTransfer,Wages.Wage_PayPeriodNumber , Wages.Start_Date  FROM " & _
				"(Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) INNER JOIN " & _
				"PersonData ON Person.PersonID = PersonData.PersonData_PersonID  WHERE " & _
				"((Wages.BankTransfer)<>0)AND ((Year([Start_date]))=" & glngCompanyYear & " " & _
				"AND ((Wages.Wage_PayPeriodNumber =" & WeeklyPeriod & " AND Wages.Interval = 1) " & _
				"or ( Wages.Wage_PayPeriodNumber =" & MonthlyPeriod & " AND Wages.Interval = 3)) " & _
				"and Person.Person_Disabled = 0 ) And Person.CompanyId=" & CompanyID & ";"
				
				
			End If
			
			rsTemp = getRS(strSQL, False)
			' The company row is read only once transfer rows are known to exist.
			If rsTemp.RecordCount > 0 Then
				rsCompName = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "")
				' In this report the header text objects sit in Section3, whereas the coinage
				' report uses Section1.
				objReport.ReportDefinition.Sections("Section3").ReportObjects.Item("txtCompanyName").Text = (rsCompName.Fields("Company_Name").Value)
				
				If Loadint = 0 Then
					objReport.ReportDefinition.Sections("Section3").ReportObjects.Item("txtRepname").Text = ("Transfers for the Period:  " & GetPeriodDesc(MonthlyPeriod))
				ElseIf Loadint = 1 Then 
					objReport.ReportDefinition.Sections("Section3").ReportObjects.Item("txtRepname").Text = ("Transfers for the Week: " & WeeklyPeriod)
				Else
					' The final Else matches the query branch, so any Loadint other than 0 or 1
					' gets the combined title.
					objReport.ReportDefinition.Sections("Section3").ReportObjects.Item("txtRepname").Text = ("Combined Transfers for the Week: " & WeeklyPeriod & " AND " & GetPeriodDesc(MonthlyPeriod))
				End If
				
				
				' The report is bound to the transfer rows in rsTemp.
				objReport.Database.Tables(0).SetDataSource(RsToDataSet(rsTemp).Tables(0))
				
				Me.Text = "Bank Wage Update"
				
				CRViewer1.ReportSource = objReport
				mReport = objReport
				
				Call focusMdi()
				' ShowDialog blocks until the form closes, and focusMdi is called again
				' afterwards.
				Me.ShowDialog()
				Call focusMdi()
				
			Else
				' This method never sets the wait cursor, so no reset is needed on the no-data
				' path or in the Catch.
				MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
			End If
		Catch ex As Exception
			' An exception from any query or report object is reported here, and the form is not
			' shown.
			MsgBox("There occured an error while generating report." & vbTab & ex.Message)
		End Try
	End Function
End Class
