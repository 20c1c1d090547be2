' Builds a payroll totals report from wage records and shows it modally in this form's Crystal
' Reports viewer. YearlyTotals picks one SQL query over Person joined to Wages, based on lngWeek
' (-1, 0, 1 or 2) and UsePeriod, and runs it through getRS. If no rows come back, it stops with a
' message. Otherwise it reads the company row, writes the company name and a mode-specific title
' into text objects in report section "Section3", and binds the rows, converted by RsToDataSet, as
' the report's data source. Every query filters on glngCompanyYear and CompanyID; the
' single-period modes also read WeeklyPeriod or MonthlyPeriod, and the gInt = 3 range modes read
' gintCompanyPeriod or gintWeeklyPeriod.
Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lngWeek selects the query: -1 gives the whole year of Interval 1 rows, 0 gives Interval 1
    ''' rows, 1 gives Interval 3 rows, and 2 gives both. UsePeriod switches from a single current
    ''' period to the lngFromPeriod..lngToPeriod range. Both are passed ByRef, but the method never
    ''' assigns them.
    ''' </summary>
    Public Sub YearlyTotals(Optional ByRef lngWeek As Integer = -1, Optional ByRef UsePeriod As Boolean = False, _
                        Optional ByVal lngFromPeriod As Integer = 0, Optional ByVal lngToPeriod As Integer = 0)

        Try
            Dim rsWages As ADODB.Recordset
            Dim strSQL As String
            Dim ObjReport As cryYearlyTotals
            Dim rsCompany As ADODB.Recordset
            Dim rsTmp As New ADODB.Recordset
            Dim curPeriod As Short

            ' Shows the wait cursor while the query runs; the Finally block restores it on every
            ' exit path.
            Cursor.Current = Cursors.WaitCursor

            If lngWeek = -1 Then
                ' The inner query takes the highest PeriodEndID logged for the 'Weekly' interval
                ' in the company year, so the outer query returns that single log row's pay period
                ' number.
                rsTmp = getRS("Select Wage_PayPeriodNumber from PeriodEndLog  WHERE  PeriodEndID = (SELECT MAX(PeriodEndID)  from PeriodEndLog WHERE PayInterval= 'Weekly' AND PeriodYear = " & glngCompanyYear & ")")

                ' When no weekly period end has been logged for the year, the company's current
                ' period is used instead.
                If rsTmp.RecordCount <> 0 Then
                    curPeriod = rsTmp("Wage_PayPeriodNumber").Value
                Else
                    curPeriod = gintCompanyPeriod
                End If

                ' Yearly mode keeps Interval 1 rows with positive TotHPay whose start or end date
                ' falls in the company year. A row spanning the year boundary therefore counts
                ' when either date matches. Only this query also selects the hrs13, hrs15, hrs20
                ' and NSHRS columns. Rows are ordered by period number, then by first and last
                ' name.
                strSQL = "SELECT Wages.Wage_PayPeriodNumber, Wages.Wage_PayPeriod, " _
                        & "Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, " _
                        & "Wages.TotalHRS, Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], Wages.[hrs20], Wages.NSHRS, Wages.TotHPay, Wages.TotNetPay, " _
                        & "Wages.TotAdd, Wages.TotSub, Wages.UIF, Wages.TAX, Wages.TotGPay " _
                        & "FROM Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID " _
                        & "WHERE ( (((Year([Start_Date]))=" & glngCompanyYear & _
                        " or year(end_date) = " & glngCompanyYear & ")) and iNTERVAL= 1 AND Wages.TotHPay > 0) AND Person.CompanyId=" & CompanyID & " order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
            ElseIf lngWeek = 1 Then
                ' With UsePeriod, the range bounds are appended after the base WHERE clause, and
                ' that tail also supplies the ORDER BY.
                If UsePeriod Then
                    strSQL = "SELECT Wages.Wage_PayPeriodNumber, Wages.Wage_PayPeriod, " _
                        & "Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, " _
                        & "Wages.TotalHRS, Wages.RegHRS,  Wages.TotHPay, Wages.TotNetPay, " _
                        & "Wages.TotAdd, Wages.TotSub, Wages.UIF, Wages.TAX, Wages.TotGPay " _
                        & "FROM Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID " _
                        & "WHERE (   Wages.Interval = 3 AND Wages.TotHPay > 0 AND (((Year([Start_Date]))=" & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & "))) AND Person.CompanyId=" & CompanyID & " "
                    ' The appended tail repeats the range and the company filter, which changes
                    ' nothing on its own. Its added effect is to drop gintCompanyPeriod: for
                    ' example, from 1 to 6 with gintCompanyPeriod = 6 reports periods 1 to 5 only.
                    If gInt = 3 Then
                        strSQL = strSQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" _
                            & lngToPeriod & " AND (Wages.Wage_PayPeriodNumber) <> " & gintCompanyPeriod & " ) AND Person.CompanyId=" & CompanyID & "  order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
                    Else
                        strSQL = strSQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" _
                            & lngToPeriod & " ) AND Person.CompanyId=" & CompanyID & "  order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
                    End If
                Else
                    ' Without a range, only rows for MonthlyPeriod are reported, and they are
                    ' ordered by first name alone.
                    strSQL = "SELECT Wages.Wage_PayPeriodNumber, Wages.Wage_PayPeriod, " _
                    & "Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, " _
                    & "Wages.TotalHRS, Wages.RegHRS,  Wages.TotHPay, Wages.TotNetPay, " _
                    & "Wages.TotAdd, Wages.TotSub, Wages.UIF, Wages.TAX, Wages.TotGPay " _
                    & "FROM Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID " _
                    & "WHERE (   Wages.Interval = 3 AND Wages.TotHPay > 0 AND (((Year([Start_Date]))=" & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & ")) AND Wages.Wage_PayPeriodNumber = " & MonthlyPeriod & " ) AND Person.CompanyId=" & CompanyID & " ORDER BY Person.Person_FirstName "
                End If
            ElseIf lngWeek = 0 Then 'weekly
                ' The weekly range query puts the from/to bounds in the base WHERE clause, and the
                ' tail below restates them together with the ordering.
                If UsePeriod Then
                    strSQL = "SELECT Wages.Wage_PayPeriodNumber, Wages.Wage_PayPeriod, " _
                       & "Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, " _
                       & "Wages.TotalHRS, Wages.RegHRS,  Wages.TotHPay, Wages.TotNetPay, " _
                       & "Wages.TotAdd, Wages.TotSub, Wages.UIF, Wages.TAX, Wages.TotGPay " _
                       & "FROM Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID " _
                       & "WHERE (  ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND " _
                       & "(Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " ) AND Wages.Interval = 1 AND Wages.TotHPay > 0 AND (((Year([Start_Date]))=" & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & "))) AND Person.CompanyId=" & CompanyID & " "
                    ' Under gInt = 3, gintWeeklyPeriod is left out of the range in the same way as
                    ' the monthly branch leaves out gintCompanyPeriod.
                    If gInt = 3 Then
                        strSQL = strSQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" _
                            & lngToPeriod & " AND (Wages.Wage_PayPeriodNumber) <> " & gintWeeklyPeriod & " ) AND Person.CompanyId=" & CompanyID & "  order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
                    Else
                        strSQL = strSQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" _
                            & lngToPeriod & " ) AND Person.CompanyId=" & CompanyID & "  order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
                    End If
                Else
                    ' The single-week query reports only rows whose period number equals
                    ' WeeklyPeriod.
                    strSQL = "SELECT Wages.Wage_PayPeriodNumber, Wages.Wage_PayPeriod, " _
                         & "Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, " _
                         & "Wages.TotalHRS, Wages.RegHRS, Wages.TotHPay, Wages.TotNetPay, " _
                         & "Wages.TotAdd, Wages.TotSub, Wages.UIF, Wages.TAX, Wages.TotGPay " _
                         & "FROM Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID " _
                         & "WHERE (  ((Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & ") AND (((Year([Start_Date]))=" & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & "))  AND Wages.Interval = 1 AND Wages.TotHPay > 0) AND Person.CompanyId=" & CompanyID & " order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
                End If
            ElseIf lngWeek = 2 Then 'combined
                If UsePeriod Then
                    strSQL = "SELECT Wages.Wage_PayPeriodNumber, Wages.Wage_PayPeriod, " _
                       & "Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, " _
                       & "Wages.TotalHRS, Wages.RegHRS,  Wages.TotHPay, Wages.TotNetPay, " _
                       & "Wages.TotAdd, Wages.TotSub, Wages.UIF, Wages.TAX, Wages.TotGPay " _
                       & "FROM Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID " _
                       & "WHERE (  ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND " _
                       & "(Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " ) AND Wages.Interval = 1 AND Wages.TotHPay > 0 AND (((Year([Start_Date]))=" & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & "))) "
                    ' The base clause has no company filter in this branch, so both tails must
                    ' supply Person.CompanyId; removing it from a tail would report every
                    ' company's wages.
                    If gInt = 3 Then
                        strSQL = strSQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" _
                            & lngToPeriod & " AND (Wages.Wage_PayPeriodNumber) <> " & gintWeeklyPeriod & " ) AND Person.CompanyId=" & CompanyID & "  order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
                    Else
                        strSQL = strSQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" _
                            & lngToPeriod & " )  AND Person.CompanyId=" & CompanyID & " order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
                    End If
                Else

                    ' The single-period combined query ORs a weekly condition (WeeklyPeriod,
                    ' Interval 1) with a monthly condition (MonthlyPeriod, Interval 3). The year
                    ' and company filters apply to both halves, and the shared ORDER BY sorts
                    ' weekly and monthly rows by period number.
                    strSQL = "SELECT Wages.Wage_PayPeriodNumber, Wages.Wage_PayPeriod, " _
                             & "Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, " _
                             & "Wages.TotalHRS, Wages.RegHRS, Wages.TotHPay, Wages.TotNetPay, " _
                             & "Wages.TotAdd, Wages.TotSub, Wages.UIF, Wages.TAX, Wages.TotGPay " _
                             & "FROM Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID " _
                             & "WHERE (  ((Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & " AND Wages.Interval = 1 AND Wages.TotHPay > 0) or ((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & " AND Wages.Interval = 3 AND Wages.TotHPay > 0) ) AND (((Year([Start_Date]))=" & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & ")) AND Person.CompanyId=" & CompanyID & " order by Wages.Wage_PayPeriodNumber, Person.Person_FirstName, Person.Person_LastName asc;"
                End If
            End If

            ' getRS returns a recordset whose RecordCount is checked before any report object is
            ' built.
            rsWages = getRS(strSQL)
            ' An empty result ends the method before the report is created or the form is shown,
            ' so the caller sees only the message box.
            If rsWages.RecordCount = 0 Then
                MsgBox("The Report you requested has no data to display.", vbInformation + vbOKOnly)
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            ' The company row is read only to supply the name shown in the report header.
            rsCompany = getRS("select * from company where CompanyID=" & CompanyID & "")

            ObjReport = New cryYearlyTotals

            ' If Company_Name is null, CStr throws, and the Catch block reports it as a generation
            ' error.
            CType(ObjReport.ReportDefinition.Sections("Section3").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = CStr(rsCompany("Company_Name").Value)

            ' The title branches mirror the query branches, so any new lngWeek or UsePeriod case
            ' must be added in both places.
            If lngWeek = -1 Then
                CType(ObjReport.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = " Yearly Totals for Year :" & glngCompanyYear
            ElseIf lngWeek = 1 Then
                If UsePeriod Then
                    ' GetPeriodDesc is called with False for range bounds and with True for the
                    ' single-period titles below, and the range title appends the company year
                    ' after the description.
                    CType(ObjReport.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = gstrCompanyInterval & " Totals for Period: " _
                        & GetPeriodDesc(CShort(lngFromPeriod), False) & " TO " & GetPeriodDesc(CShort(lngToPeriod), False) & ", " & glngCompanyYear
                Else
                    CType(ObjReport.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = gstrCompanyInterval & " Totals for Period: " _
                        & GetPeriodDesc(CShort(MonthlyPeriod), True)
                End If
            ElseIf lngWeek = 0 Then
                If UsePeriod Then
                    ' Weekly titles show raw week numbers rather than GetPeriodDesc text, e.g.
                    ' from 3 to 7 gives "Week 3 TO Week 7" followed by the company year.
                    CType(ObjReport.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Weekly Totals for Period: Week " & lngFromPeriod & " TO Week " & lngToPeriod & ", " & glngCompanyYear

                Else
                    CType(ObjReport.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Weekly Totals for Week " & WeeklyPeriod & ", " & glngCompanyYear
                End If

            ElseIf lngWeek = 2 Then
                If UsePeriod Then
                    CType(ObjReport.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = _
                                         "Combined Totals Report for Period: Week " & lngFromPeriod & " TO Week " & lngToPeriod & ", " & glngCompanyYear
                Else
                    ' The combined single-period title joins the week number with the monthly
                    ' period description.
                    CType(ObjReport.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Combined Totals for Week " & WeeklyPeriod & " AND " & GetPeriodDesc(CShort(MonthlyPeriod), True)
                End If
            End If
            Cursor.Current = Cursors.Default
            ' RsToDataSet turns the recordset into a DataSet, and its first table feeds the
            ' report's first table. The report layout must therefore expect the columns selected
            ' above; the yearly query returns more columns than the others.
            ObjReport.Database.Tables(0).SetDataSource(RsToDataSet(rsWages).Tables(0))
            Me.Text = "Yearly Totals"
            Me.CRViewer1.ReportSource = ObjReport
            ' mReport keeps a reference to the report object on the form after it is displayed.
            mReport = ObjReport
            focusMdi()
            ' ShowDialog blocks until the user closes the form. focusMdi is called before opening
            ' and again after closing.
            Me.ShowDialog()
            focusMdi()

        Catch ex As Exception
            ' Any failure, from SQL to report binding, is shown to the user with the exception
            ' text instead of being passed to the caller.
            MsgBox("There occurred an error while generating report." & vbTab & ex.Message)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
