' Builds a tax report for the current company's active people and shows it in this form's viewer.
' It picks one of several SQL queries by report kind (Loadint), caller (CallInt) and whether a
' period range is given. It then binds the rows to a cryWeeklyTax Crystal report and shows the
' form modally. Period queries filter Wages by pay period number and, in the weekly and monthly
' branches, by the Interval column, while the yearly queries sum TAX per person. Company, year and
' current periods come from shared values such as CompanyID, glngCompanyYear, WeeklyPeriod and
' MonthlyPeriod, which must be set before the call.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

Imports CrystalDecisions.Shared

Partial Friend Class frmdetail
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Loadint 0 gives period reports and 1 gives yearly totals. Within Loadint 0, CallInt 1 lists
	''' rows for either current period, 2 is weekly and any other value falls to the monthly branch.
	''' lngFromPeriod and lngToPeriod bound the range, inclusive at both ends, only when UsePeriod
	''' is True; otherwise the single current period is used.
	''' </summary>
	Public Sub WeeklyTax(ByRef Loadint As Short, Optional ByRef CallInt As Short = 0, Optional ByRef UsePeriod As Boolean = False, Optional ByVal lngFromPeriod As Integer = 0, Optional ByVal lngToPeriod As Integer = 0)
		Dim sql As String
		Dim Rs As ADODB.Recordset
		Dim RsCompany As ADODB.Recordset
		Dim myCrystalReport As cryWeeklyTax
		Dim CurrPeriod As Short
		Dim RSP As New ADODB.Recordset
		Try
            ' Wait cursor covers the queries and report load; the Finally block restores it
            ' whatever happens.
            Cursor.Current = Cursors.WaitCursor

            If Loadint = 0 Then 'Loadint is 0 for MPD
                If CallInt = 1 Then
                    ' This query matches either MonthlyPeriod or gintWeeklyPeriod with no Interval
                    ' filter. Each of a person's wage rows is listed, so two wage
                    ' rows of 50 each show twice.
                    sql = "SELECT Person.PersonID, Person.Person_FirstName, Person.Person_LastName, Wages.TAX FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & " WHERE (((Person.Person_Disabled)=0) AND ((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & " or (Wages.Wage_PayPeriodNumber)=" & gintWeeklyPeriod & ") AND ((Year([Start_Date]))=" & glngCompanyYear & "))  " _
                        & "AND Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                ElseIf CallInt = 2 Then
                    'Select Max WeeklyPeriod from PeriodEndLo Table INSTEAD OF based on system date
                    RSP = getRS("Select Wage_PayPeriodNumber from PeriodEndLog " & _
                                     " WHERE  PeriodEndID = (SELECT MAX(PeriodEndID) " & _
                                        " from PeriodEndLog WHERE PayInterval= 'Weekly' AND PeriodYear = " & glngCompanyYear & ")", False)
                    If RSP.RecordCount <> 0 Then
                        CurrPeriod = RSP.Fields("Wage_PayPeriodNumber").Value
                    Else
                        CurrPeriod = gintWeeklyPeriod
                    End If

                    ' Weekly range report keeps rows with Interval 1 whose period number lies
                    ' between the two bounds, e.g. from 3 to 7 keeps periods 3, 4, 5, 6 and 7.
                    If UsePeriod Then
                        sql = "SELECT DISTINCT Person.PersonID, Person.Person_FirstName, Person.Person_LastName, Wages.TAX," & _
                            "Wages.Wage_PayPeriod, Wages.Wage_PayPeriodNumber  FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & _
                            " WHERE (((Person.Person_Disabled)=0) AND ((Year([Start_Date]))=" & glngCompanyYear & ") AND Wages.Interval=1)  "

                        ' When gInt is 3 the gintWeeklyPeriod row is also dropped from the range,
                        ' so with bounds 1 to 10 and gintWeeklyPeriod 10 only periods 1 to 9
                        ' remain.
                        If gInt = 3 Then
                            sql = sql & " AND (Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " AND (Wages.Wage_PayPeriodNumber) <> " & gintWeeklyPeriod & " AND Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                        Else
                            sql = sql & " AND (Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " AND Person.CompanyId=" & CompanyID & "   ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                        End If

                    Else  'Clicked Weekly Tax from Frequently submenu
                        ' Without a range only WeeklyPeriod is read; DISTINCT folds rows that
                        ' match in every selected column into one.
                        sql = "SELECT DISTINCT Person.PersonID, Person.Person_FirstName, Person.Person_LastName, Wages.TAX ," & _
                            "Wages.Wage_PayPeriod, Wages.Wage_PayPeriodNumber FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & _
                            " WHERE (((Person.Person_Disabled)=0) AND ((Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & ") AND ((Year([Start_Date]))=" & glngCompanyYear & ") AND Wages.Interval =1) "
                        sql = sql & " AND Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                    End If
                Else
                    'Select Max MonthlyPeriod from PeriodEndLo Table INSTEAD OF based on system date
                    RSP = getRS("Select Wage_PayPeriodNumber from PeriodEndLog " & _
                                     " WHERE  PeriodEndID = (SELECT MAX(PeriodEndID) " & _
                                        " from PeriodEndLog WHERE PayInterval= 'Monthly' AND PeriodYear = " & glngCompanyYear & ")", False)
                    If RSP.RecordCount <> 0 Then
                        CurrPeriod = RSP.Fields("Wage_PayPeriodNumber").Value
                    Else
                        CurrPeriod = gintCompanyPeriod
                    End If

                    ' Monthly branch mirrors the weekly one but keeps rows with Interval 3 and has
                    ' no DISTINCT, so every matching wage row appears.
                    If UsePeriod Then
                        sql = "SELECT  Person.PersonID, Person.Person_FirstName, Person.Person_LastName, Wages.TAX,Wages.Wage_PayPeriod, Wages.Wage_PayPeriodNumber " & _
                            " FROM  (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID)  " & _
                            "WHERE ((Person.Person_Disabled)=0) AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " AND ((Wages.Interval)=3) AND  ((Year([Start_Date]))=" & glngCompanyYear & "))  "
                        sql = sql & "AND Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                    Else
                        sql = "SELECT  Person.PersonID, Person.Person_FirstName, Person.Person_LastName, Wages.TAX,Wages.Wage_PayPeriod, Wages.Wage_PayPeriodNumber " & _
                            " FROM (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID)   " & _
                            "WHERE (((Person.Person_Disabled)=0) AND ((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & ") AND ((Wages.Interval)=3) AND ((Year([Start_Date]))=" & glngCompanyYear & ") )  "
                        sql = sql & "AND Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                    End If
                End If
            ElseIf Loadint = 1 Then
                ' Yearly totals sum TAX per person over rows whose Start_Date or End_Date falls in
                ' glngCompanyYear, so a row that starts in the previous year and ends in this one
                ' still counts. All three CallInt branches build this same grouped query. The
                ' DISTINCT in the last one changes nothing because grouping already gives one row
                ' per person.
                If CallInt = 1 Then
                    'Select Year entry in the Payroll report form).
                    sql = " SELECT  Person.PersonID, Person.Person_FirstName, Person.Person_LastName, Sum(Wages.TAX) as TAX FROM Wages INNER JOIN Person " & _
                        "ON Wages.Wage_PersonID = Person.PersonID  WHERE (((Person.Person_Disabled)=0) AND (((Year([Start_Date]))=" & _
                        glngCompanyYear & ") or (Year([End_Date]))=" & glngCompanyYear & ")) AND Person.CompanyId=" & CompanyID & " " & _
                        "Group BY Person.PersonID, Person.Person_FirstName, Person.Person_LastName ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                ElseIf CallInt = 2 Then
                    sql = " SELECT  Person.PersonID, Person.Person_FirstName, Person.Person_LastName, Sum(Wages.TAX) as TAX FROM Wages INNER JOIN Person " & _
                        "ON Wages.Wage_PersonID = Person.PersonID  WHERE (((Person.Person_Disabled)=0) AND (((Year([Start_Date]))=" & _
                        glngCompanyYear & ") or (Year([End_Date]))=" & glngCompanyYear & ")) AND Person.CompanyId=" & CompanyID & " " & _
                        "Group BY Person.PersonID, Person.Person_FirstName, Person.Person_LastName ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                Else
                    sql = " SELECT DISTINCT Person.PersonID, Person.Person_FirstName, Person.Person_LastName, Sum(Wages.TAX) as TAX FROM Wages INNER JOIN Person " & _
                    "ON Wages.Wage_PersonID = Person.PersonID  WHERE (((Person.Person_Disabled)=0) AND (((Year([Start_Date]))=" & _
                    glngCompanyYear & ") or (Year([End_Date]))=" & glngCompanyYear & ")) AND Person.CompanyId=" & CompanyID & " " & _
                    "Group BY Person.PersonID, Person.Person_FirstName, Person.Person_LastName ORDER BY Person.Person_FirstName, Person.Person_LastName;"
                End If
            End If

            ' Every branch above ends with the CompanyId filter and first-then-last-name ordering,
            ' which the report keeps.
            Rs = getRS(sql, False)
            If Rs.RecordCount <> 0 Then
                ' The report object is created only when rows exist; the header's company name
                ' comes from the company row for CompanyID.
                myCrystalReport = New cryWeeklyTax
                RsCompany = getRS("select * from company where CompanyID=" & CompanyID & "", False)
                CType(myCrystalReport.ReportDefinition.Sections("Section5").ReportObjects("txtCompanyName"), TextObject).Text = RsCompany.Fields("Company_Name").Value
                If Loadint = 0 Then
                    ' Only CallInt 0 gets a monthly title and CallInt 2 a weekly one; no branch
                    ' here sets a title for CallInt 1 or other values.
                    If CallInt = 0 Then
                        If UsePeriod Then
                            ' GetPeriodDesc receives the bounds through CShort, so a bound above
                            ' 32767 raises an overflow that the Catch below reports.
                            CType(myCrystalReport.ReportDefinition.Sections("Section5").ReportObjects("txtRepname"), TextObject).Text = " Monthly Tax for the Period: " & GetPeriodDesc(CShort(lngFromPeriod), False) & " TO " & GetPeriodDesc(CShort(lngToPeriod), False) & " " & glngCompanyYear & " "

                        Else
                            CType(myCrystalReport.ReportDefinition.Sections("Section5").ReportObjects("txtRepname"), TextObject).Text = "Monthly Tax for the Period: " & GetPeriodDesc(CShort(MonthlyPeriod), False) & " , " & glngCompanyYear & " "
                        End If
                        'Weekly tax call
                    ElseIf CallInt = 2 Then
                        If UsePeriod Then
                            ' Weekly titles show raw period numbers, e.g. bounds 3 and 7 give
                            ' "Week 3 To Week 7" followed by the company year.
                            CType(myCrystalReport.ReportDefinition.Sections("Section5").ReportObjects("txtRepname"), TextObject).Text = "Weekly Tax for the Period: Week " & lngFromPeriod & " To Week " & lngToPeriod & ", " & glngCompanyYear
                        Else
                            CType(myCrystalReport.ReportDefinition.Sections("Section5").ReportObjects("txtRepname"), TextObject).Text = "Weekly Tax for the Period Week: " & CStr(WeeklyPeriod) & "," & glngCompanyYear
                        End If
                    End If
                    'Yearly Tax
                ElseIf Loadint = 1 Then
                    ' Yearly calls get one title whatever CallInt is.
                    CType(myCrystalReport.ReportDefinition.Sections("Section5").ReportObjects("txtRepname"), TextObject).Text = "Yearly Tax for Year: " & glngCompanyYear & " "
                End If
                ' Cursor is restored before the modal viewer opens, so the wait pointer isn't
                ' shown while the report is read.
                Cursor.Current = Cursors.Default
                ' RsToDataSet turns the ADO recordset into a DataSet, and its first table feeds
                ' the report's first table.
                myCrystalReport.Database.Tables(0).SetDataSource(RsToDataSet(Rs).Tables(0))
                Me.Text = "Weekly Tax"
                Me.CRViewer1.ReportSource = myCrystalReport
                mReport = Nothing
                focusMdi()
                ' ShowDialog blocks until the form closes; focusMdi runs both before and after the
                ' modal window.
                Call Me.ShowDialog()
                focusMdi()
            Else
                ' Empty-result message names the week for CallInt 2 and MonthlyPeriod for every
                ' other call, yearly ones included.
                If CallInt = 2 Then
                    MsgBox("No Tax is Availabe for period:  " & "Week " & WeeklyPeriod & ", " & glngCompanyYear & "", MsgBoxStyle.Information, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name)
                Else
                    MsgBox("No Tax is Available for Period: " & MonthlyPeriod & ", " & glngCompanyYear & "", MsgBoxStyle.Information, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name)
                End If
                Cursor.Current = Cursors.Default
            End If
        Catch ex As Exception
            ' Errors from the queries, the report or the casts are shown in a message box and not
            ' rethrown, so the caller gets no sign of failure.
            MsgBox("There occurred an error while generating report." & vbTab & ex.Message)
        Finally
            Cursor.Current = Cursors.Default
        End Try
	End Sub
	
End Class
