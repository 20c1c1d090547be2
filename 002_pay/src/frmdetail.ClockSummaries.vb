' Builds Crystal Reports and shows them in this form's CRViewer1: clock detail and hours-summary
' reports over a date range, and a wages period update report. Each method first reads the company
' name from the Company table for the module-level CompanyID into a header text object. It then
' queries through modRecordSet.getRS or getRS1, converts the ADODB recordsets with RsToDataSet and
' binds them to report tables by name. When there is data it shows the form modally between two
' focusMdi calls; when a result is empty it shows an information message, resets the cursor and
' does not show the form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Detail report for all enabled staff. Only the Clock1 rows are limited to the date range. The
    ''' ClockSum rows are every VClockSum row of an enabled person with non-empty total hours,
    ''' whatever its date, and Person holds every enabled person.
    ''' </summary>
    Public Function ForallStaff(ByVal FromDate As String, ByVal ToDate As String)
        ' With On Error Resume Next a failing step, such as a missing company row or a query
        ' error, is skipped and execution goes on, so a report can still open with blank fields
        ' instead of raising an error.
        On Error Resume Next
        Dim cryAConsol As New crydetailsreportall
        Dim ADOAConsol As New ADODB.Recordset
        Dim tmpADOAConsol2 As ADODB.Recordset
        Dim tmpADOAConsol3 As New ADODB.Recordset
        Dim tmpADOAConsol4 As New ADODB.Recordset
        ADOAConsol = modRecordSet.getRS("SELECT * FROM Company Where CompanyId=" & CompanyID & "", False)
        Call SetCrystalRepoObjectValue(cryAConsol, "txtCompanyName", ADOAConsol.Fields("Company_Name").Value)
        Call SetCrystalRepoObjectValue(cryAConsol, "TxtDateRange", "Date Range : From " & FromDate & " To " & ToDate & "")
        Me.SetCrystalRepoObjectValue(cryAConsol, "TxtTitle", "Detail Report For All")


        ' The WHERE test on a VClockSum column drops persons with no matching VClockSum row, so
        ' this LEFT JOIN returns only persons that have clock summaries.
        tmpADOAConsol2 = modRecordSet.getRS1("SELECT VClockSum.* FROM Person LEFT JOIN VClockSum ON Person.PersonID = VClockSum.PersonID WHERE VClockSum.Tina_TotalHrsWorkeds <> '' and Person.Person_Disabled=0")
        tmpADOAConsol3 = modRecordSet.getRS("SELECT * FROM Person WHERE  Person.Person_Disabled=0", False)
        ' Doubling single quotes keeps each date inside its SQL literal, and the server must be
        ' able to convert the text to a date. Casting Tina_Date to Date drops the time part, so
        ' entries at any hour of ToDate still fall within BETWEEN.
        tmpADOAConsol4 = modRecordSet.getRS1("SELECT Clock1.* " & _
                                            "FROM Clock1 WHERE Cast(Tina_Date as Date) between '" & Replace(FromDate, "'", "''") & "' AND '" & Replace(ToDate, "'", "''") & "'")
        ' Only the Clock1 count decides whether the report opens. Empty Person or ClockSum results
        ' do not stop it.
        If tmpADOAConsol4.RecordCount > 0 Then
            ' These names must match the tables defined inside crydetailsreportall, or the report
            ' has no data source for them.
            cryAConsol.Database.Tables("Person").SetDataSource(RsToDataSet(tmpADOAConsol3).Tables(0))
            cryAConsol.Database.Tables("ClockSum").SetDataSource(RsToDataSet(tmpADOAConsol2).Tables(0))
            cryAConsol.Database.Tables("Clock1").SetDataSource(RsToDataSet(tmpADOAConsol4).Tables(0))
            Call SetCrystalRepoObjectValue(cryAConsol, "Text3", "Duration")
            Call SetCrystalRepoObjectValue(cryAConsol, "txtrepname", "Detail Report")
            CRViewer1.ReportSource = cryAConsol
            CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            focusMdi()
            ' ShowDialog blocks until the user closes the viewer. focusMdi runs before and after
            ' so focus is handled on both sides of the modal window.
            Me.ShowDialog()
            focusMdi()
        Else
            MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information, "4CLOCK")
            Cursor.Current = Cursors.Default
        End If
    End Function
    ''' <summary>
    ''' Summary report for one person. lIDc is matched as a quoted string against PersonId. The
    ''' hours rows are then fetched by that person's POSPersonID value, not by PersonId, and
    ''' filtered on logout date.
    ''' </summary>
    Public Function CSumary(ByVal lIDc As String, ByVal FromDate As String, ByVal ToDate As String)
        On Error Resume Next
        Dim crySummary As New cryselSumary
        Dim ADOSum As ADODB.Recordset
        Dim tsADOSum2 As New ADODB.Recordset
        Dim tsADOSum3 As New ADODB.Recordset
        Cursor.Current = Cursors.WaitCursor
        ADOSum = modRecordSet.getRS("SELECT * FROM Company Where CompanyId=" & CompanyID & "", False)
        Call SetCrystalRepoObjectValue(crySummary, "txtCompanyName", ADOSum.Fields("Company_Name").Value)
        Call SetCrystalRepoObjectValue(crySummary, "TxtDateRange", "Date Range: From " & FromDate & " To " & ToDate & "")
        Me.SetCrystalRepoObjectValue(crySummary, "TxtTitle", "Summary Report For Selected")
        tsADOSum2 = modRecordSet.getRS("SELECT * FROM Person WHERE PersonId='" & Replace(lIDc, "'", "''") & "' and Person.Person_Disabled=0", False)
        ' An unknown or disabled person gives no row, so the method ends here before the hours
        ' query runs.
        If tsADOSum2.RecordCount < 1 Then
            MsgBox("The report you requested has no data to display!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "4CLOCK")
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        ' POSPersonID is put into the SQL unquoted, so it is compared as a number.
        ' Tina_LogoutDates is cast to Date, so the whole ToDate day is included.
        tsADOSum3 = modRecordSet.getRS1("SELECT * FROM VClockSum WHERE PersonID=" & tsADOSum2.Fields("POSPersonID").Value & " AND Tina_TotalHrsWorkeds <> '' AND Cast(Tina_LogoutDates as Date) between '" & Replace(FromDate, "'", "''") & "' AND '" & Replace(ToDate, "'", "''") & "'")
        If tsADOSum3.RecordCount > 0 Then
            Call SetCrystalRepoObjectValue(crySummary, "txtrepname", "Summary Report")
            ' The report table named "ado" receives the single person row, and VClockSum receives
            ' that person's hours rows.
            crySummary.Database.Tables("ado").SetDataSource(RsToDataSet(tsADOSum2).Tables(0))
            crySummary.Database.Tables("VClockSum").SetDataSource(RsToDataSet(tsADOSum3).Tables(0))
        ElseIf tsADOSum3.RecordCount < 1 Then
            MsgBox("The report you requested has no data to display!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "4CLOCK")
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        CRViewer1.ReportSource = crySummary
        CRViewer1.Refresh()
        Cursor.Current = Cursors.Default
        focusMdi()
        Me.ShowDialog()
        focusMdi()
    End Function
    ''' <summary>
    ''' Summary report for all enabled staff within the logout date range. The person list bound as
    ''' "ado" holds every enabled person, while the INNER JOIN keeps only hours rows of enabled
    ''' persons.
    ''' </summary>
    Public Function Csums(ByVal FromDate As String, ByVal ToDate As String)
        On Error Resume Next
        Dim crySummaryAll As New cryselSumaryall
        Dim tsADOSum As New ADODB.Recordset
        Dim tsADOSum2 As New ADODB.Recordset
        Dim tsADOSum3 As New ADODB.Recordset
        Cursor.Current = Cursors.WaitCursor
        tsADOSum = modRecordSet.getRS("SELECT * FROM Company Where CompanyId=" & CompanyID & "", False)
        Call SetCrystalRepoObjectValue(crySummaryAll, "txtCompanyName", tsADOSum.Fields("Company_Name").Value)
        Call SetCrystalRepoObjectValue(crySummaryAll, "TxtDateRange", "Date Range: From " & FromDate & " To " & ToDate & "")
        Me.SetCrystalRepoObjectValue(crySummaryAll, "TxtTitle", "Summary Report For All")
        tsADOSum2 = modRecordSet.getRS("SELECT * FROM Person WHERE  Person.Person_Disabled=0", False)
        ' Rows qualify only when total hours are non-empty, the person is enabled, and the logout
        ' date cast to Date lies between FromDate and ToDate inclusive.
        tsADOSum3 = modRecordSet.getRS1("SELECT VClockSum.* FROM Person inner JOIN VClockSum ON Person.PersonID = VClockSum.PersonID WHERE VClockSum.Tina_TotalHrsWorkeds <> ''  and Person.Person_Disabled=0 AND Cast(Tina_LogoutDates as Date) between '" & Replace(FromDate, "'", "''") & "' AND '" & Replace(ToDate, "'", "''") & "'")
        If tsADOSum3.RecordCount > 0 Then
            crySummaryAll.Database.Tables("ado").SetDataSource(RsToDataSet(tsADOSum2).Tables(0))
            crySummaryAll.Database.Tables("VClocksum").SetDataSource(RsToDataSet(tsADOSum3).Tables(0))
            Call SetCrystalRepoObjectValue(crySummaryAll, "txtrepname", "Summary Report")
            CRViewer1.ReportSource = crySummaryAll
            CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            focusMdi()
            Me.ShowDialog()
            focusMdi()
        ElseIf tsADOSum3.RecordCount < 1 Then
            MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information, "4CLOCK")
            Cursor.Current = Cursors.Default
        End If
    End Function
    ''' <summary>
    ''' CallInt selects which wages rows appear: 0 uses gintCompanyPeriod with Interval 3, 1 uses
    ''' gintWeeklyPeriod with Interval 1, and any other value takes either pairing. Unlike the clock
    ''' reports, errors here are caught and shown in a message box.
    ''' </summary>
    Public Sub WPU(ByRef CallInt As Short) 'used for every other thing except Selected Staff.
        Dim cryWages As New cryWagePeriodUpdate
        Dim strSQL As String, strSQL1 As String
        Dim adoWages As New ADODB.Recordset, adoAnet As New ADODB.Recordset
        Dim adoAnet2 As New ADODB.Recordset

        Dim ds As New DataSet

        Cursor.Current = Cursors.WaitCursor
        Try

            adoWages = modRecordSet.getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
            ' The text object is set directly, so Section1 of cryWages must contain an object
            ' named txtCompanyName.
            CType(cryWages.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = adoWages.Fields("Company_Name").Value
            If CallInt = 0 Then
                ' Main rows join Person, PersonData and Wages for the current company and
                ' glngCompanyYear with TotHPay above zero, sorted by first name. PersonData_Loan
                ' is the sum of that person's LOANTRAN amounts, which SQL returns as NULL when the
                ' person has no loan rows.
                strSQL1 = " SELECT Person.PersonID, Wages.WageID,Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_Position, " & _
                " PersonData.PersonData_Sex, PersonData.PersonData_Race, PersonData.PersonData_RaceCode, PersonData.PersonData_MStatus, PersonData.PersonData_MStatusCode, (SELECT SUM(LOANTRAN.TRANAMT) FROM LOANTRAN WHERE PERSONID =Person.PersonID ) AS PersonData_Loan, PersonData.PersonData_SickLeave, PersonData.PersonData_Leave, " & _
                "PersonData.PersonData_Children, " & _
                " PersonData.PersonData_Department, PersonData.PersonData_DepartmentC, PersonData.PersonData_Salary,PersonData.EmployeeNo " & _
                " FROM (Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID) " & _
                " INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID  " & _
                " Where Person.CompanyId=" & CompanyID & _
                " And Wage_PayPeriodNumber = " & gintCompanyPeriod & " AND  " & _
                " (year(Start_date) = " & glngCompanyYear & " AND Wages.Interval=3 and TotHPay >0)" & _
                " order by Person.Person_FirstName asc;"
            ElseIf CallInt = 1 Then
                strSQL1 = " SELECT Person.PersonID, Wages.WageID,Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_Position, " & _
              " PersonData.PersonData_Sex, PersonData.PersonData_Race, PersonData.PersonData_RaceCode, PersonData.PersonData_MStatus, PersonData.PersonData_MStatusCode, (SELECT SUM(LOANTRAN.TRANAMT) FROM LOANTRAN WHERE PERSONID =Person.PersonID ) AS PersonData_Loan, PersonData.PersonData_SickLeave, PersonData.PersonData_Leave, " & _
              "PersonData.PersonData_Children, " & _
              " PersonData.PersonData_Department, PersonData.PersonData_DepartmentC, PersonData.PersonData_Salary,PersonData.EmployeeNo " & _
              " FROM (Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID) " & _
              " INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID  " & _
              " Where Person.CompanyId=" & CompanyID & _
              " And Wage_PayPeriodNumber = " & gintWeeklyPeriod & "   AND" & _
              " (year(Start_date) = " & glngCompanyYear & "  AND Wages.Interval=1 and TotHPay >0)" & _
              " order by Person.Person_FirstName asc;"
            Else 'like all
                ' Combined case: with gintCompanyPeriod 4 and gintWeeklyPeriod 15, a row qualifies
                ' if it is period 4 with Interval 3 or period 15 with Interval 1.
                strSQL1 = " SELECT Person.PersonID, Wages.WageID,Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_Position, " & _
               " PersonData.PersonData_Sex, PersonData.PersonData_Race, PersonData.PersonData_RaceCode, PersonData.PersonData_MStatus, PersonData.PersonData_MStatusCode, (SELECT SUM(LOANTRAN.TRANAMT) FROM LOANTRAN WHERE PERSONID =Person.PersonID ) AS PersonData_Loan, PersonData.PersonData_SickLeave, PersonData.PersonData_Leave, " & _
               "PersonData.PersonData_Children, " & _
               " PersonData.PersonData_Department, PersonData.PersonData_DepartmentC, PersonData.PersonData_Salary,PersonData.EmployeeNo " & _
               " FROM (Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID) " & _
               " INNER JOIN Wages ON PersonData.PersonData_PersonID = Wages.Wage_PersonID  " & _
               " Where Person.CompanyId=" & CompanyID & _
               " And " & _
               " (year(Start_date) = " & glngCompanyYear & " and TotHPay >0 )AND ((Wage_PayPeriodNumber = " & gintCompanyPeriod & " AND Wages.interval = 3)  or (Wage_PayPeriodNumber = " & gintWeeklyPeriod & " AND Wages.interval = 1)) " & _
                " order by Person.Person_FirstName asc;"
            End If

            adoWages = modRecordSet.getRS(strSQL1, False)
            If adoWages.RecordCount > 0 Then

                If CallInt = 0 Then
                    ' The report title follows the same CallInt choice as the query, so the
                    ' heading names the period that was selected.
                    CType(cryWages.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Wages Period Update For " & GetPeriodDesc(gintCompanyPeriod, True)
                ElseIf CallInt = 1 Then
                    CType(cryWages.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Wages Period Update For Week " & gintWeeklyPeriod & "," & CType(glngCompanyYear, String)
                Else
                    CType(cryWages.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Combined Wages Period Update For Week " & gintWeeklyPeriod & " And " & GetPeriodDesc(gintCompanyPeriod, True)
                End If

                ' Subreport rows cover every wage row of the company, not just the selected
                ' period. MTD sums add TotAdd or TotSub over the same person's rows in the same
                ' month and year of End_Date with a period number up to this row's. For example,
                ' periods 1, 2 and 3 in one month with TotAdd 100, 50 and 25 give row 3 an MTDAdd
                ' of 175. YTD sums work the same way over the whole year.
                strSQL = "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, Wages.RegHRS, Wages.[HRS13], Wages.[HRS15], Wages.[HRS20], Wages.NSHRS, Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, " & _
                              " Wages.PayDate, Wages.WageType, Wages.TotHPay, Wages.UIF, Wages.TAX, Wages.Processed, Month([End_Date]) AS [Month], (select sum(totAdd) from wages a where a.Wage_PersonID = wages.Wage_PersonID " & _
                              " and Month(wages.End_Date) = month(a.End_Date) and a.Wage_PayPeriodNumber<= wages.Wage_PayPeriodNumber and year(a.End_date) = year(wages.end_date)) AS MTDAdd, (select sum(totSub) from  " & _
                              " wages a where a.Wage_PersonID = wages.Wage_PersonID and Month(wages.End_Date) = month(a.End_Date) and a.Wage_PayPeriodNumber<= wages.Wage_PayPeriodNumber and year(a.end_date) = year(wages.end_date)) AS MTDSub, " & _
                              " (select sum(totAdd) from wages a where a.Wage_PersonID = wages.Wage_PersonID and Year(wages.End_Date) = Year(a.End_Date) and a.Wage_PayPeriodNumber<= wages.Wage_PayPeriodNumber) AS YTDAdd, (select sum(totSub) from " & _
                              " wages a where a.Wage_PersonID = wages.Wage_PersonID and year(wages.End_Date) = year(a.End_Date) and a.Wage_PayPeriodNumber<= wages.Wage_PayPeriodNumber) AS YTDSub " & _
                              "FROM Person LEFT JOIN Wages ON Person.PersonID = Wages.Wage_PersonID WHERE Person.CompanyId=" & CompanyID & " And Wages.WageID <> 0 ;"

                adoAnet = modRecordSet.getRS(strSQL, False)

                ' Only the empty case acts. It shows a message and returns, and the Finally block
                ' then resets the cursor.
                If adoAnet.RecordCount > 0 Then
                Else
                    MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                    Cursor.Current = Cursors.Default

                    Return
                End If
                ds = RsToDataSet(adoWages)

                ' The main report takes the first table of the converted person and wages rows,
                ' while SUBREP1 receives the full wages history with its running totals.
                cryWages.Database.Tables(0).SetDataSource(ds.Tables(0))

                ds = New DataSet
                ds = RsToDataSet(adoAnet)

                cryWages.Subreports.Item("SUBREP1").SetDataSource(ds.Tables(0))
                Me.Text = "Wages Period Update"
                ' The finished report is also kept in mReport as well as being shown in the
                ' viewer.
                mReport = cryWages
                CRViewer1.ReportSource = cryWages
                Cursor.Current = Cursors.Default
                focusMdi()
                ' The dialog is shown with frmLogin1 as its owner window, unlike the clock
                ' reports, which show without an owner.
                Me.ShowDialog(My.Forms.frmLogin1)
                focusMdi()
            ElseIf adoWages.RecordCount = 0 Then
                MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                Cursor.Current = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox("There occured an error while generating report." & vbTab & ex.Message)
        Finally
            ' Finally runs on every path, including the early Return and any caught exception, so
            ' the wait cursor never stays on.
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
