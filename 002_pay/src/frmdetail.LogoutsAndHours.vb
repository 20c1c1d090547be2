' Builds Crystal Reports documents from ADODB recordsets and shows them modally in this form's
' CRViewer1. Most routines read the Company row for the header name, gather their rows (clock
' records, wages joined to people, or one person's clock history), bind them to a report, assign
' it to the viewer, then call focusMdi on both sides of ShowDialog. The two clock routines share
' ClockForlogins as a staging table. They insert one row per qualifying person, read the table
' back ordered by name for the report, and set DeleteForLogin to 2 before the dialog opens.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ServiceModel
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists clock rows that already carry a logout date, with names from each enabled person, in a
    ''' report titled Logged Out Employees.
    ''' </summary>
    Public Function TheLoggOut()
        Dim CrxReport As New crydetailsreportin
        Dim rsIn As New ADODB.Recordset
        Dim rsOut As New ADODB.Recordset
        Dim rsout1 As New ADODB.Recordset
        Dim sqlout1 As String
        Dim rsc As New ADODB.Recordset
        Dim sqlin1 As String
        Dim sqlIn As String
        Dim StrCode As String
        Dim lonId As String
        Cursor.Current = Cursors.WaitCursor
        rsc = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        ' The company name goes into the header text object of Section1.
        CType(CrxReport.ReportDefinition.Sections.Item("Section1").ReportObjects.Item("txtCompanyName"), TextObject).Text = rsc("Company_Name").Value
        StrCode = ""

        ' ISNULL turns a null logout date into an empty string, so rows whose logout is null or
        ' empty are both left out.
        sqlIn = "SELECT * FROM Clock1 WHERE IsNull(Tina_LogoutDate1,'')<>''"
        ' The staging table is truncated right after this query, so the report reads back just the
        ' rows the loop below inserts.
        rsIn = getRS1(sqlIn)

        'Cleaning the temp table
        getRS1("Truncate Table ClockForlogins")
        If rsIn.RecordCount > 0 Then

            Dim sqlupdate As String
            While Not rsIn.EOF
                lonId = rsIn.Fields("PersonID").Value

                ' A clock row whose person is disabled or missing returns no Person row here and
                ' is not copied to staging.
                sqlout1 = "SELECT DISTINCT * FROM Person WHERE PersonID=" & lonId & " AND Person_Disabled =0"
                rsout1 = getRS1(sqlout1)

                If rsout1.RecordCount <> 0 Then

                    ' Names and reason have single quotes doubled, so O'Neil is stored as O''Neil
                    ' inside the literal. The check flags become 1 or 0 through IIf. The dates are
                    ' inserted as their string form in quotes.
                    sqlin1 = _
                   "INSERT INTO ClockForlogins(Tina1_TinaID,PersonID,Name,Surname,Tina_LoginDate1,Tina_LogoutDate1,Tina_LoginCheck1,Tina_LogoutCheck1,Tina_Reason1)" &
                    " VALUES (" & rsIn.Fields("Tina1_TinaID").Value & "," _
                    & rsIn.Fields("PersonID").Value & ",'" _
                    & Replace("" & rsout1.Fields("Person_FirstName").Value, "'", "''") & "','" _
                    & Replace("" & rsout1.Fields("Person_LastName").Value, "'", "''") & "','" _
                    & rsIn.Fields("Tina_LoginDate1").Value & "','" _
                    & rsIn.Fields("Tina_LogoutDate1").Value & "'," _
                    & IIf(rsIn.Fields("Tina_LoginCheck1").Value, 1, 0) & "," _
                    & IIf(rsIn.Fields("Tina_LogoutCheck1").Value, 1, 0) & ",'" _
                    & Replace("" & rsIn.Fields("Tina_Reason1").Value, "'", "''") & "')"

                    rsOut = getRS1(sqlin1)

                    ' Stamps the current time of day into Tina_Reason1 for this person's rows in
                    ' the company year whose reason is null. Rows that already have a reason keep
                    ' it, so a second clock row for the same person finds nothing left to stamp.
                    sqlupdate = "UPDATE Clock1 SET Tina_Reason1='" & TimeOfDay & "' WHERE ((Tina_Reason1 is null ) and (PersonID=" & lonId & ") and (Tina_year = " & glngCompanyYear & "))"

                    rsOut = getRS1(sqlupdate)
                End If


                rsIn.MoveNext()
            End While

            ' The staging rows are read back sorted by name, and that order is what the report
            ' shows.
            sqlout1 = "SELECT * FROM ClockForlogins ORDER BY NAme"
            rsIn = getRS1(sqlout1)

            ' DeleteForLogin is set to 2 before the dialog opens, just as TheLoginsOld does.
            DeleteForLogin = 2

            ''- Populating the report
            CType(CrxReport.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Logged Out Employees"
            ' RsToDataSet converts the recordset so it can feed the report's first table.
            CrxReport.Database.Tables(0).SetDataSource(RsToDataSet(rsIn))

            CRViewer1.ReportSource = CrxReport
            Cursor.Current = System.Windows.Forms.Cursors.Default
            Call focusMdi()
            ' ShowDialog blocks until the viewer closes, and focusMdi runs before and after it.
            Me.ShowDialog()
            Call focusMdi()
        ElseIf rsIn.RecordCount < 1 Then

            ' A RecordCount of -1, which ADO reports when a cursor cannot count its rows, also
            ' lands in this branch.
            MsgBox("There are no employees logged out at the moment.", MsgBoxStyle.Information)
        End If

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function
    'Attendance Report Sub
    Public Function TheLoginsOld()
        ' Any runtime error jumps to ErrorRender. Normal flow also falls through to that label,
        ' where Err.Number is 0 and no message appears.
        On Error GoTo ErrorRender

        Dim lonId As String
        Dim sqlIn As String
        Dim sqlUpdate As String
        Dim StrCode As String
        Dim rsin As New ADODB.Recordset
        Dim rsout As New ADODB.Recordset
        Dim rsc As New ADODB.Recordset
        Dim crx As Object
        Dim rslog As New ADODB.Recordset
        Dim sqlin1 As String
        Dim lngLogged As Integer

        Cursor.Current = Cursors.WaitCursor
        rsc = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        crx.txtCompanyName.SetText(rsc("Company_Name"))
        StrCode = ""

        ' Enabled persons are walked in first-name order, and each one's clock rows with a null
        ' logout date are fetched in turn.
        rslog = getRS("SELECT DISTINCT * FROM Person WHERE  Person_Disabled =0 ORDER BY Person_FirstName", False)

        If rslog.RecordCount <> 0 Then
            rslog.MoveFirst()

            While Not rslog.EOF
                sqlIn = "SELECT * FROM Clock1 WHERE Tina_LogoutDate1 is null AND PersonID = " & rslog.Fields("PersonID").Value

                rsin = getRS1(sqlIn)

                ' Only the current, first row of rsin is copied, so a person with several open
                ' rows gets one staging row. lngLogged counts persons, not clock rows.
                If rsin.RecordCount <> 0 Then
                    lonId = rslog.Fields("PersonID").Value
                    lngLogged = lngLogged + 1

                    ' Unlike TheLoggOut, this leaves out the logout date, writes an empty reason,
                    ' and inserts the check flags as raw values.
                    sqlin1 = _
                   "INSERT INTO ClockForlogins(Tina1_TinaID,PersonID,Name,Surname,Tina_LoginDate1,Tina_LoginCheck1,Tina_LogoutCheck1,Tina_Reason1)" &
                    " VALUES (" & rsin.Fields("Tina1_TinaID").Value & "," _
                    & rsin.Fields("PersonID").Value & ",'" _
                    & Replace("" & rslog.Fields("Person_FirstName").Value, "'", "''") & "','" _
                    & Replace("" & rslog.Fields("Person_LastName").Value, "'", "''") & "','" _
                    & rsin.Fields("Tina_LoginDate1").Value & "'," _
                    & rsin.Fields("Tina_LoginCheck1").Value & "," _
                    & rsin.Fields("Tina_LogoutCheck1").Value & ",'')"

                    rsout = getRS1(sqlin1)

                    sqlUpdate = "UPDATE Clock1 SET Tina_Reason1='" & TimeOfDay & "' WHERE ((Tina_Reason1 is null ) and (PersonID=" & lonId & ") and (Tina_year = " & glngCompanyYear & "))"

                    rsout = getRS1(sqlUpdate)

                End If

                rslog.MoveNext()
            End While
            ' If no person had an open row, the routine shows a message and leaves before any
            ' report is bound.
            If lngLogged = 0 Then
                MsgBox("There are no employees logged in at the moment.", MsgBoxStyle.Information)
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Function
            End If
            ''Finally updates the clock table data
            rsout = getRS1("UPDATE Clock1 SET Tina_Reason1='" & StrCode & "' WHERE Tina_LogoutDate1 is null ")

            ' Just above, every open clock row has Tina_Reason1 set to StrCode, which is unchanged
            ' since its assignment near the top. That update replaces the time stamps the loop
            ' wrote, with no year filter.
            rslog = getRS1("SELECT * FROM ClockForlogins ORDER BY NAme")

            DeleteForLogin = 2

            crx.Database.Tables(1).SetDataSource(rslog, 3)
            crx.database.SetDataSource(rslog, 3)
            crx.txtRepname.SetText("Logged in Employees")

            CRViewer1.ReportSource = crx
            crx.VerifyOnEveryPrint = True
            Cursor.Current = System.Windows.Forms.Cursors.Default
            Call focusMdi()
            Me.ShowDialog()
            Call focusMdi()

        ElseIf rslog.RecordCount < 1 Then

            MsgBox("There are no employees logged in at the moment.", MsgBoxStyle.Information)

        End If

        Cursor.Current = System.Windows.Forms.Cursors.Default

ErrorRender:
        If Err.Number Then
            MsgBox(Err.Number & "-" & Err.Description)
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Function

    ''' <summary>
    ''' Loadint picks the wage rows. 0 takes monthly rows (Interval 3) for gintCompanyPeriod, 1
    ''' takes weekly rows (Interval 1) for WeeklyPeriod, and any other value takes either kind.
    ''' Every branch keeps rows with TotHPay above zero for the company year and CompanyID.
    ''' </summary>
    Public Sub WeeklyHours(ByRef Loadint As Short)
        Dim rs, rscomp As ADODB.Recordset
        Dim strSQL As String
        Dim rshours As New ADODB.Recordset


        Dim testReport As cryWeekLyHours
        Cursor.Current = Cursors.WaitCursor

        If Loadint = 0 Then

            strSQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName," &
                     " Wages.RegHRS, Wages.HRS13, Wages.HRS15, Wages.HRS20, Wages.TotNetPay" &
                     " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID" &
                     " WHERE Year([Start_Date])= " & glngCompanyYear & " AND Wages.Wage_PayPeriodNumber= " & gintCompanyPeriod & " AND Interval = 3  AND TotHPay > 0 And Person.CompanyId=" & Module1.CompanyID & " ORDER BY Person_FirstName ;"

        ElseIf Loadint = 1 Then

            strSQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName," &
                    " Wages.RegHRS, Wages.HRS13, Wages.HRS15, Wages.HRS20, Wages.TotNetPay" &
                    " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID" &
                    " WHERE Year([Start_Date])= " & glngCompanyYear & " AND (Wages.Wage_PayPeriodNumber= " & WeeklyPeriod & " AND Interval = 1  AND TotHPay > 0) And Person.CompanyId=" & Module1.CompanyID & " ORDER BY Person_FirstName ;"
        Else
            ' Any Loadint other than 0 or 1 reaches this combined query, which matches monthly
            ' rows for MonthlyPeriod or weekly rows for WeeklyPeriod.
            strSQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName," &
                     " Wages.RegHRS, Wages.HRS13, Wages.HRS15, Wages.HRS20, Wages.TotNetPay" &
                     " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID" &
                     " WHERE Year([Start_Date])=" & glngCompanyYear & " AND ((Wages.Wage_PayPeriodNumber= " & MonthlyPeriod & " AND Interval = 3  AND TotHPay > 0) or (Wages.Wage_PayPeriodNumber= " & WeeklyPeriod & " AND Interval = 1  AND TotHPay > 0)) And Person.CompanyId=" & Module1.CompanyID & " ORDER BY Person_FirstName ;"

        End If

        rs = getRS(strSQL, False)

        ' With no matching rows, the routine shows a message and creates no report.
        If rs.RecordCount > 0 Then
            rscomp = getRS("select * from company where CompanyID=" & Module1.CompanyID & "", False)
            testReport = New cryWeekLyHours
            ' The title is set only for 0, 1 and 2. A value such as 3 still gets combined data,
            ' but txtRepname keeps its designed text.
            If Loadint = 0 Then
                ' The monthly query filters on gintCompanyPeriod, while this title describes
                ' MonthlyPeriod.
                CType(testReport.ReportDefinition.Sections.Item("Section3").ReportObjects.Item("txtRepname"), TextObject).Text = "Monthly Hours report for the Period: " & GetPeriodDesc(CShort(MonthlyPeriod), True)
            ElseIf Loadint = 1 Then

                CType(testReport.ReportDefinition.Sections.Item("Section3").ReportObjects.Item("txtRepname"), TextObject).Text = "Weekly Hours report for the Week " & gintWeeklyPeriod

            ElseIf Loadint = 2 Then

                CType(testReport.ReportDefinition.Sections.Item("Section3").ReportObjects.Item("txtRepname"), TextObject).Text = "Combined Hours report for the Week " & gintWeeklyPeriod & " AND " & GetPeriodDesc(CShort(MonthlyPeriod), True)

            End If

            Cursor.Current = System.Windows.Forms.Cursors.Default
            CType(testReport.ReportDefinition.Sections.Item("Section3").ReportObjects.Item("txtCompanyName"), TextObject).Text = rscomp("Company_Name").Value
            ' Only the first table of the converted dataset is bound to the report.
            testReport.Database.Tables(0).SetDataSource(RsToDataSet(rs).Tables(0))

            CRViewer1.ReportSource = testReport

            Call focusMdi()
            Me.ShowDialog()
            Call focusMdi()

        Else
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox("No data to display.", MsgBoxStyle.Information)
        End If

    End Sub


    ''' <summary>
    ''' Reads the person's wage rows for the company year and, when any exist, splits the
    ''' Company_Name from the wages row across two text objects.
    ''' </summary>
    Public Sub IRP5(ByRef lngPersonID As Integer)
        Dim rs As ADODB.Recordset, rscomp As ADODB.Recordset, CrxReport As Object
        Dim IRP5Report As Object

        rs = getRS("select * from wages where year(start_date) = " & glngCompanyYear & " and Wage_PersonID = " & lngPersonID, False)

        Dim strComphyphen1 As String, strComphyphen2 As String

        If rs.RecordCount > 0 Then

            CrxReport = IRP5Report
            rscomp = getRS("select * from company where CompanyID=" & Module1.CompanyID & "", False)

            With CrxReport
                ' A 50-character name puts characters 1 to 35 in the first object and Mid(36, 15)
                ' in the second. A name of 35 characters or fewer leaves strComphyphen2
                ' unassigned.
                If Len(rs("Company_Name").Value) > 35 Then
                    strComphyphen1 = VB.Left(rs("Company_Name").Value, 35)
                    strComphyphen2 = Mid(rs("Company_Name").Value, 36, Len(rs("Company_Name").Value) - 35)
                Else
                    strComphyphen1 = rs("Company_Name").Value
                End If

                .txtEmployerTradingName.SetText(strComphyphen1)
                .txtEmployerTradingName1.SetText(strComphyphen2)
            End With
        End If
    End Sub
    'EMPLOYEE DETAIL REPORT
    Function DisplayOneRec(ByVal lIDc As String, ByVal FromDate As String, ByVal ToDate As String)

        ' With Resume Next, a failing statement is skipped and the next one runs, so errors here
        ' never show a message.
        On Error Resume Next

        Dim rsCom As ADODB.Recordset
        Dim rsPrs As New ADODB.Recordset
        Dim rsClockSum As New ADODB.Recordset
        Dim rsTina1 As New ADODB.Recordset
        Dim CrxReport As New crydetailreport
        Cursor.Current = Cursors.WaitCursor

        rsCom = getRS("SELECT * FROM Company Where CompanyId=" & CompanyID & "", False)

        SetCrystalRepoObjectValue(CrxReport, "txtCompanyName", rsCom.Fields("Company_Name").Value)
        SetCrystalRepoObjectValue(CrxReport, "TxtDateRange", "Date Range : From " & FromDate & " To " & ToDate & "")
        SetCrystalRepoObjectValue(CrxReport, "TxtTitle", "Detail Report For Selected")

        ' The passed ID is quoted and its apostrophes are doubled, and only an enabled person
        ' matches.
        rsPrs = getRS("SELECT * FROM Person WHERE PersonID='" & Replace(lIDc, "'", "''") & "' and Person.Person_Disabled=0", False)

        ' The summary and clock rows are keyed by the person's POSPersonID, not by the ID passed
        ' in.
        rsClockSum = getRS1("SELECT * FROM VClockSum WHERE PersonID=" & rsPrs.Fields("POSPersonID").Value & "")

        ' Tina_Date is cast to a date, and BETWEEN includes both FromDate and ToDate. For example,
        ' 2 to 5 covers four days of entries.
        rsTina1 = getRS1("SELECT * FROM Clock1 WHERE PersonID=" & rsPrs.Fields("POSPersonID").Value & " AND Cast(Tina_Date as Date) between '" & Replace(FromDate, "'", "''") & "' AND '" & Replace(ToDate, "'", "''") & "'")

        ' The two queries above have already run by this check. Under Resume Next, any error they
        ' raise for a missing person is passed over.
        If rsPrs.RecordCount = 0 Then

            MsgBox("The report you requested has no data to display!", MsgBoxStyle.Information, "4CLOCK")
            Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Function

        End If

        ' The three report tables are bound by name: ado gets the person, Tina1 the clock rows,
        ' and TinaSum the summary.
        CrxReport.Database.Tables("ado").SetDataSource(RsToDataSet(rsPrs).Tables(0))
        CrxReport.Database.Tables("Tina1").SetDataSource(RsToDataSet(rsTina1).Tables(0))
        CrxReport.Database.Tables("TinaSum").SetDataSource(RsToDataSet(rsClockSum).Tables(0))
        SetCrystalRepoObjectValue(CrxReport, "Text3", "Total Duration:")
        SetCrystalRepoObjectValue(CrxReport, "txtrepname", "Detail Report")

        CRViewer1.ReportSource = CrxReport
        CRViewer1.Refresh()

        Cursor.Current = System.Windows.Forms.Cursors.Default

        Call focusMdi()
        Me.ShowDialog()
        Call focusMdi()

    End Function

End Class
