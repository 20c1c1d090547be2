' Builds a payroll additions or deductions query for the current company and company year, runs it
' with getRS, and shows the rows in one of four Crystal reports inside this form's viewer. Loadint
' chooses the data source and report, CallInt chooses the pay interval, and UsePeriod swaps the
' single current period for a from-to range. The query text is built by concatenating globals such
' as CompanyID, glngCompanyYear, MonthlyPeriod, WeeklyPeriod, gInt and the excluded-period values.
' The rows go through RsToDataSet into the chosen report, whose company name and title text
' objects are then set. The form then opens modally, or a message appears when no rows come back.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb

Partial Friend Class frmdetail
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Loadint 1 and 2 give additions detail and summary, 3 and 4 give deductions detail and
	''' summary, and 5 and 6 build a separate union query. CallInt 1 reads rows with Interval 3
	''' (titled monthly), 2 reads rows with Interval 1 (titled weekly), and any other value reads
	''' both current periods. lngFromPeriod and lngToPeriod are inclusive bounds and are only used
	''' when UsePeriod is set for CallInt 1 or 2.
	''' </summary>
	Function AdditionsDeductionsReport(ByRef Loadint As Short, Optional ByRef CallInt As Short = 0, Optional ByRef UsePeriod As Boolean = False, Optional ByRef lngFromPeriod As Integer = 0, Optional ByRef lngToPeriod As Integer = 0) As Object


		' Under On Error Resume Next a failing statement is skipped and the next one runs. A
		' failed query, a missing report section or a missing text object therefore does not stop
		' the method, and later steps work with whatever values were left.
		On Error Resume Next
		Dim strSQL As String
		Dim cryAdditionsDetail As cryAdditionsDetail
		Dim cryAdditionsSummary As cryAdditionsSummary
		Dim cryDeductionsSummary As cryDeductionsSummary
		Dim cryDeductionsDetail As cryDeductionsDetail
		Dim sPeriod As String
		Dim rSet As New ADODB.Recordset
		Dim rs As ADODB.Recordset
		Dim rscomp As New ADODB.Recordset
		rs = New ADODB.Recordset
		Dim rsStatutoryAddition As New ADODB.Recordset


		' The wait cursor is reset to the default in both outcomes: before the dialog opens, or
		' after the no-data message.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' Only Company_Name is read from this recordset, and it goes into each report's
		' txtCompanyName text object.
		rscomp = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)

		' Loadint 3 and 4 share the same AllSub deductions query. Detail versus summary is decided
		' later, only by which report object receives the rows.
		If Loadint = 3 Or Loadint = 4 Then

			If CallInt = 1 Then
				If UsePeriod Then

					' This range query starts with only the year and interval filters. The gInt
					' branch below appends the period range and the CompanyId filter, so both arms
					' must keep adding the company condition.
					strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllSub.Sub_SubName AS WageDeduction, AllSub.Sub_SubAmount AS WageSub_Amount, AllSub.Wage_periodNumber, Wages.Start_Date,Wage_PayPeriod " & " FROM AllSub INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON AllSub.Sub_WageID = Wages.WageID " & " WHERE  YEAR(Start_Date) = " & glngCompanyYear & " AND Interval = 3"

					' When gInt is 3, period gintCompanyPeriod is dropped from the range. Example:
					' from 2, to 5 and gintCompanyPeriod 4 give periods 2, 3 and 5; any other gInt
					' gives periods 2 through 5.
					If gInt = 3 Then
						strSQL = strSQL & " AND (Wages.Wage_PayPeriodNumber >= " & lngFromPeriod & " And Wages.Wage_PayPeriodNumber <= " & lngToPeriod & ") AND Wages.Wage_PayPeriodNumber <> " & gintCompanyPeriod & " AND Person.CompanyId=" & CompanyID & " "
					Else
						strSQL = strSQL & " AND (Wages.Wage_PayPeriodNumber >= " & lngFromPeriod & " And Wages.Wage_PayPeriodNumber <= " & lngToPeriod & ") AND Person.CompanyId=" & CompanyID & " "
					End If
				Else

					' Without UsePeriod, only period MonthlyPeriod is read, and the year is
					' matched on the year part of Start_Date.
					strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllSub.Sub_SubName AS WageDeduction, AllSub.Sub_SubAmount AS WageSub_Amount, AllSub.Wage_periodNumber, Wages.Start_Date,Wage_PayPeriod " & " FROM AllSub INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON AllSub.Sub_WageID = Wages.WageID " & " WHERE Wages.Wage_PayPeriodNumber = " & MonthlyPeriod & " AND YEAR(Start_Date) = " & glngCompanyYear & " And  Interval = 3 AND Person.CompanyId=" & CompanyID & " "
				End If

			ElseIf CallInt = 2 Then
				If UsePeriod Then

					strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllSub.Sub_SubName AS WageDeduction, AllSub.Sub_SubAmount AS WageSub_Amount, AllSub.Wage_periodNumber, Wages.Start_Date, Wages.Wage_PayPeriod" & " FROM (AllSub INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON AllSub.Sub_WageID = Wages.WageID) WHERE YEAR(Start_Date) = " & glngCompanyYear & " AND Interval = 1"

					' This is the weekly counterpart of the monthly exclusion: with gInt 3, period
					' gintWeeklyPeriod is left out of the from-to range.
					If gInt = 3 Then
						strSQL = strSQL & " AND (Wages.Wage_PayPeriodNumber >= " & lngFromPeriod & " And Wages.Wage_PayPeriodNumber <= " & lngToPeriod & ") AND Wages.Wage_PayPeriodNumber <> " & gintWeeklyPeriod & " AND Person.CompanyId=" & CompanyID & " "
					Else
						strSQL = strSQL & " AND (Wages.Wage_PayPeriodNumber >= " & lngFromPeriod & " And Wages.Wage_PayPeriodNumber <= " & lngToPeriod & ") AND Person.CompanyId=" & CompanyID & " "
					End If
				Else

					' The weekly single-period query reads period WeeklyPeriod with Interval 1.
					strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllSub.Sub_SubName AS WageDeduction, AllSub.Sub_SubAmount AS WageSub_Amount, AllSub.Wage_periodNumber, Wages.Start_Date, Wages.Wage_PayPeriod FROM (AllSub INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON AllSub.Sub_WageID = Wages.WageID)" & " WHERE Wages.Wage_PayPeriodNumber = " & WeeklyPeriod & " AND YEAR(Start_Date) = " & glngCompanyYear & " AND Interval =1 AND Person.CompanyId=" & CompanyID & " "

				End If
			Else

				' Two pairs are joined with OR: period WeeklyPeriod with Interval 1, or period
				' MonthlyPeriod with Interval 3. The year and company filters sit outside the
				' parentheses and apply to both. Example: WeeklyPeriod 12 and MonthlyPeriod 3
				' return week-12 weekly rows plus period-3 monthly rows.
				strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllSub.Sub_SubName AS WageDeduction, AllSub.Sub_SubAmount AS WageSub_Amount, AllSub.Wage_periodNumber, Wages.Start_Date, Wages.Wage_PayPeriod" & " FROM (AllSub INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON AllSub.Sub_WageID = Wages.WageID) " & "WHERE ((Wages.Wage_PayPeriodNumber = " & WeeklyPeriod & "  AND Interval =1) or (Wages.Wage_PayPeriodNumber = " & MonthlyPeriod & "  AND Interval =3))  AND YEAR(Start_Date) = " & glngCompanyYear & " AND Person.CompanyId=" & CompanyID & " "

			End If
		ElseIf Loadint = 1 Or Loadint = 2 Then
			' The additions branches mirror the deductions ones but read AllAdd. They alias the
			' columns as WageAddition and Wage_Amount and also return the wage ID and
			' Wages.Wage_PayPeriodNumber, and the report's fields are bound by these column names.
			If CallInt = 1 Then
				If UsePeriod Then
					strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllAdd.Add_AddName AS WageAddition, AllAdd.ADd_AddAmount AS Wage_Amount, AllAdd.Add_WageID AS WageAdd_WageID, AllAdd.Wage_PeriodNumber, Wages.Start_Date ,Wage_PayPeriod,Wages.Wage_PayPeriodNumber" & " FROM (AllAdd INNER JOIN Wages ON AllAdd.Add_WageID = Wages.WageID)     INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & " WHERE  Wages.Interval = 3 AND YEAR(Start_Date) = " & glngCompanyYear & "  "
					' With gInt 3, period gintCompanyPeriod drops out of the monthly additions
					' range, exactly as it does for deductions.
					If gInt = 3 Then
						strSQL = strSQL & " AND (Wages.Wage_PayPeriodNumber >= " & lngFromPeriod & " And Wages.Wage_PayPeriodNumber <= " & lngToPeriod & ") AND Wages.Wage_PayPeriodNumber <> " & gintCompanyPeriod & " AND Person.CompanyId=" & CompanyID & " "
					Else
						strSQL = strSQL & " AND (Wages.Wage_PayPeriodNumber >= " & lngFromPeriod & " And Wages.Wage_PayPeriodNumber <= " & lngToPeriod & ") AND Person.CompanyId=" & CompanyID & " "
					End If
				Else
					' The single-period monthly additions query uses MonthlyPeriod with Interval
					' 3.
					strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllAdd.Add_AddName AS WageAddition, AllAdd.ADd_AddAmount AS Wage_Amount, AllAdd.Add_WageID AS WageAdd_WageID, AllAdd.Wage_PeriodNumber, Wages.Start_Date ,Wage_PayPeriod,Wages.Wage_PayPeriodNumber" & " FROM (AllAdd INNER JOIN Wages ON AllAdd.Add_WageID = Wages.WageID )" & "   INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & " WHERE Wages.Wage_PayPeriodNumber = " & MonthlyPeriod & " AND YEAR(Start_Date) = " & glngCompanyYear & "  AND Wages.Interval = 3 AND Person.CompanyId=" & CompanyID & " "
				End If
			ElseIf CallInt = 2 Then
				If UsePeriod Then
					strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllAdd.Add_AddName AS WageAddition, AllAdd.ADd_AddAmount AS Wage_Amount, AllAdd.Add_WageID AS WageAdd_WageID, AllAdd.Wage_PeriodNumber, Wages.Start_Date ,Wage_PayPeriod,Wages.Wage_PayPeriodNumber" & " FROM (AllAdd INNER JOIN Wages ON AllAdd.Add_WageID = Wages.WageID)     INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & " WHERE  Wages.Interval = 1 AND YEAR(Start_Date) = " & glngCompanyYear & "  "
					If gInt = 3 Then
						' When gInt is 3, this weekly range leaves out period gintWeeklyPeriod.
						strSQL = strSQL & " AND (Wages.Wage_PayPeriodNumber >= " & lngFromPeriod & " And Wages.Wage_PayPeriodNumber <= " & lngToPeriod & ") AND Wages.Wage_PayPeriodNumber <> " & gintWeeklyPeriod & " AND Person.CompanyId=" & CompanyID & " "
					Else
						strSQL = strSQL & " AND (Wages.Wage_PayPeriodNumber >= " & lngFromPeriod & " And Wages.Wage_PayPeriodNumber <= " & lngToPeriod & ") AND Person.CompanyId=" & CompanyID & " "
					End If
				Else
					' The single-period weekly additions query uses WeeklyPeriod with Interval 1.
					strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllAdd.Add_AddName AS WageAddition, AllAdd.ADd_AddAmount AS Wage_Amount, AllAdd.Add_WageID AS WageAdd_WageID, AllAdd.Wage_PeriodNumber, Wages.Start_Date ,Wage_PayPeriod,Wages.Wage_PayPeriodNumber" & " FROM (AllAdd INNER JOIN Wages ON AllAdd.Add_WageID = Wages.WageID )" & "   INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & " WHERE Wages.Wage_PayPeriodNumber = " & WeeklyPeriod & " AND YEAR(Start_Date) = " & glngCompanyYear & "  AND Wages.Interval = 1 AND Person.CompanyId=" & CompanyID & " "
				End If
			Else
				' Any CallInt outside 1 and 2, including the default 0, gives the combined
				' additions query.
				strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName, AllAdd.Add_AddName AS WageAddition, AllAdd.ADd_AddAmount AS Wage_Amount, AllAdd.Add_WageID AS WageAdd_WageID, AllAdd.Wage_PeriodNumber, Wages.Start_Date ,Wage_PayPeriod,Wages.Wage_PayPeriodNumber" & " FROM (AllAdd INNER JOIN Wages ON AllAdd.Add_WageID = Wages.WageID )" & "   INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & " WHERE ((Wages.Wage_PayPeriodNumber = " & WeeklyPeriod & " AND Wages.Interval = 1) or (Wages.Wage_PayPeriodNumber = " & MonthlyPeriod & " AND Wages.Interval = 3)) AND YEAR(Start_Date) = " & glngCompanyYear & "   AND Person.CompanyId=" & CompanyID & " "
			End If
		ElseIf Loadint = 5 Or Loadint = 6 Then

			' This unions per-wage additions for MonthlyPeriod in the company year (from WageAdd)
			' with every PersonAdd row of the company. The second half supplies 0 for wage ID,
			' period number and Start_Date so both halves have the same columns. No interval
			' filter applies, and UNION drops rows duplicated across the two halves.
			strSQL = "SELECT Person.Person_FirstName, Person.Person_LastName,WageAdd.WageAdd_AdditionName AS WageAddition, WageAdd.WageAdd_Amount, WageAdd.WageAdd_WageID, Wages.Wage_PayPeriodNumber, Wages.Start_Date " + vbCrLf + " FROM (Person INNER JOIN Wages ON Person.PersonID=Wages.Wage_PersonID) INNER JOIN WageAdd ON Wages.WageID=WageAdd.WageAdd_WageID WHERE Wage_PayPeriodNumber = " & MonthlyPeriod & " AND YEAR(Start_Date) = " & glngCompanyYear & " AND Person.CompanyId=" & CompanyID & " UNION " + vbCrLf + " SELECT Person.Person_FirstName, Person.Person_LastName,  PersonAdd.PersonAdd_AdditionName as WageAddition, PersonAdd.PersonAdd_Amount as WageAdd_Amount,0 as WageAdd_WageID,0 as Wage_PayPeriodNumber,0 as Start_Date FROM PersonAdd INNER JOIN Person ON PersonAdd.PersonAdd_PersonID = Person.PersonID Where Person.CompanyId=" & CompanyID & ""
		End If

		' Every branch meets here, and this single recordset feeds whichever report is chosen
		' below.
		rSet = getRS(strSQL, False)

		' All four report objects are created on every call, though only the one matching Loadint
		' gets data and is shown.
		cryAdditionsDetail = New cryAdditionsDetail
		cryAdditionsSummary = New cryAdditionsSummary
		cryDeductionsDetail = New cryDeductionsDetail
		cryDeductionsSummary = New cryDeductionsSummary

		' Only a positive RecordCount opens the viewer. Zero or a negative count leads to the
		' no-data message instead.
		If rSet.RecordCount > 0 Then
			If Loadint = 1 Then
				If CallInt = 1 Then
					If UsePeriod Then
						' Monthly titles turn period numbers into descriptions with
						' GetPeriodDesc(..., False), while the weekly titles below print raw week
						' numbers. Combined titles call GetPeriodDesc with True and include no
						' year.
						sPeriod = "Monthly Additions Report From " & GetPeriodDesc(CShort(lngFromPeriod), False) & " To " & GetPeriodDesc(CShort(lngToPeriod), False) & " " & glngCompanyYear
					Else
						sPeriod = " Monthly Additions For " & GetPeriodDesc(CShort(MonthlyPeriod), False) & ", " & glngCompanyYear
					End If

				ElseIf CallInt = 2 Then
					If UsePeriod Then
						sPeriod = "Weekly Additions Report From Week " & CShort(lngFromPeriod) & " To Week " & CShort(lngToPeriod) & ", " & glngCompanyYear
					Else
						sPeriod = "Weekly Additions For Week " & WeeklyPeriod & ", " & glngCompanyYear
					End If
				Else
					If UsePeriod Then
						' The combined query does not use the range, so this title names the
						' current periods.
						sPeriod = "Combined  Additions Report For Week " & WeeklyPeriod & " AND " & GetPeriodDesc(CShort(MonthlyPeriod), True)
					Else
						sPeriod = "Combined  Additions Report For Week " & WeeklyPeriod & " AND " & GetPeriodDesc(CShort(MonthlyPeriod), True)
					End If
				End If
				' RsToDataSet converts the ADO recordset into a DataSet, and its first table is
				' bound to the report's first table. The query's column aliases must match that
				' table's fields.
				cryAdditionsDetail.Database.Tables.Item(0).SetDataSource(RsToDataSet(rSet).Tables.Item(0))
				' Detail reports write the title into txtrepname1, while the summary reports use
				' txtRepname. All of these objects live in the section named Section1.
				CType(cryAdditionsDetail.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rscomp.Fields("Company_Name").Value
				CType(cryAdditionsDetail.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtrepname1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = sPeriod
				CRViewer1.ReportSource = cryAdditionsDetail
				' mReport keeps the report currently shown in CRViewer1 on the form.
				mReport = cryAdditionsDetail

			ElseIf Loadint = 2 Then
				If CallInt = 1 Then
					If UsePeriod Then
						sPeriod = "Monthly Additions Summary Report from " & GetPeriodDesc(CShort(lngFromPeriod), False) & " TO " & GetPeriodDesc(CShort(lngToPeriod), False) & " " & glngCompanyYear
					Else
						sPeriod = "Monthly Additions Summary For " & GetPeriodDesc(CShort(MonthlyPeriod), False) & " " & glngCompanyYear
					End If
				ElseIf CallInt = 2 Then
					If UsePeriod Then
						sPeriod = "Weekly Additions Summary From Week " & lngFromPeriod & " TO Week " & lngToPeriod & ", " & glngCompanyYear
					Else
						sPeriod = "Weekly Additions Summary For Week " & WeeklyPeriod & ", " & glngCompanyYear
					End If
				Else
					' The combined summary title ignores UsePeriod, which matches the combined
					' query ignoring the range.
					sPeriod = "Combined Additions Summary Report For Week " & WeeklyPeriod & " AND " & GetPeriodDesc(CShort(MonthlyPeriod), True)
				End If
				' The summary report receives the same rows as the additions detail report. Only
				' the report object and its title differ.
				cryAdditionsSummary.Database.Tables.Item(0).SetDataSource(RsToDataSet(rSet).Tables.Item(0))
				CType(cryAdditionsSummary.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rscomp.Fields("Company_Name").Value
				CType(cryAdditionsSummary.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = sPeriod
				CRViewer1.ReportSource = cryAdditionsSummary
				mReport = cryAdditionsSummary

			ElseIf Loadint = 3 Then
				If CallInt = 1 Then
					If UsePeriod Then
						' These deduction titles follow the same pattern as the additions titles:
						' period descriptions for monthly rows, week numbers for weekly rows.
						sPeriod = " Monthly Deductions From " & GetPeriodDesc(CShort(lngFromPeriod), False) & " To " & GetPeriodDesc(CShort(lngToPeriod), False) & ", " & glngCompanyYear
					Else
						sPeriod = " Monthly Deductions Report For " & GetPeriodDesc(CShort(MonthlyPeriod), False) & " " & glngCompanyYear
					End If
				ElseIf CallInt = 2 Then

					If UsePeriod Then
						sPeriod = " Weekly Deductions From Week " & lngFromPeriod & " To Week " & lngToPeriod & ", " & glngCompanyYear
					Else
						sPeriod = " Weekly Deductions For Report the Week " & WeeklyPeriod & ", " & glngCompanyYear
					End If
				Else
					' The combined deductions title names the current week and monthly period and
					' ignores UsePeriod.
					sPeriod = " Combined Deductions Report For the Week " & WeeklyPeriod & " AND " & GetPeriodDesc(CShort(MonthlyPeriod), True)
				End If
				' The deductions detail report is bound the same way as the additions detail
				' report, so its fields must match the AllSub aliases WageDeduction and
				' WageSub_Amount.
				cryDeductionsDetail.Database.Tables.Item(0).SetDataSource(RsToDataSet(rSet).Tables.Item(0))
				CType(cryDeductionsDetail.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rscomp.Fields("Company_Name").Value
				CType(cryDeductionsDetail.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtrepname1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = sPeriod
				CRViewer1.ReportSource = cryDeductionsDetail
				mReport = cryDeductionsDetail
			ElseIf Loadint = 4 Then

				If CallInt = 1 Then
					If UsePeriod Then
						sPeriod = "Monthly Deductions Summary From " & GetPeriodDesc(CShort(lngFromPeriod), False) & " TO " & GetPeriodDesc(CShort(lngToPeriod), False) & ", " & glngCompanyYear
					Else
						sPeriod = " Monthly Deductions Summary Report For " & GetPeriodDesc(CShort(MonthlyPeriod), False) & ", " & glngCompanyYear
					End If
				ElseIf CallInt = 2 Then
					If UsePeriod Then
						sPeriod = "Weekly Deductions Summary From Week " & lngFromPeriod & " TO Week " & lngToPeriod & ", " & glngCompanyYear
					Else
						sPeriod = "Weekly Deductions Summary Report For Week " & WeeklyPeriod & ", " & glngCompanyYear
					End If
				Else
					sPeriod = "Combined Deductions Summary Report For Week " & WeeklyPeriod & " AND " & GetPeriodDesc(CShort(MonthlyPeriod), True)
				End If
				' The deductions summary report receives the same AllSub rows as the deductions
				' detail report.
				cryDeductionsSummary.Database.Tables.Item(0).SetDataSource(RsToDataSet(rSet).Tables.Item(0))
				CType(cryDeductionsSummary.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rscomp.Fields("Company_Name").Value
				CType(cryDeductionsSummary.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = sPeriod
				CRViewer1.ReportSource = cryDeductionsSummary
				mReport = cryDeductionsSummary
			End If

			' The form caption repeats the report title. When no Loadint branch above sets a
			' title, sPeriod keeps whatever value it had.
			Me.Text = sPeriod

			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			focusMdi()
			' ShowDialog blocks until the viewer form closes, so the function returns only after
			' the user dismisses the report. focusMdi runs both before the dialog opens and after
			' it closes.
			ShowDialog()
			focusMdi()
		ElseIf rSet.RecordCount < 1 Then
			' The form is not shown in this case; only the message appears and the cursor is
			' restored.
			MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		End If

	End Function


End Class
