' Builds the payroll contribution reports and a logged-in employees report, then shows them in
' this form's Crystal Reports viewer as a modal dialog. ContributionsReport picks a SQL query from
' its two selector arguments and binds the result to one of four report layouts; TheLogins fills a
' staging table from open clock records and reports from it. Each entry point sets
' CRViewer1.ReportSource before ShowDialog, because the Load handler applies the database logon to
' that source. mReport holds the displayed report and is cleared when the contribution reports are
' disposed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.CrystalReports.Engine
Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdClose As System.Windows.Forms.Button
    ''' <summary>
    ''' Its height decides where the viewer starts in frmdetail_Resize, and its width decides where
    ''' the close button sits.
    ''' </summary>
    Public WithEvents picButtons As System.Windows.Forms.Panel

    ''' <summary>
    ''' Loadint chooses both the query (4 uses its own UNION query) and the layout (1 summary, 2
    ''' detail, 0 yearly, 3 yearly summary). CallInt chooses the interval filter and the title
    ''' wording. Neither argument is changed here, even though both are passed ByRef.
    ''' </summary>
    Public Sub ContributionsReport(ByRef CallInt As Short, ByRef Loadint As Integer)
        ' Any failure below, such as a missing report object or company row, stops the report
        ' and shows the error instead of opening the dialog.
        On Error GoTo ContributionsReport_Err
        Dim opdconts, MonthPdConts, YearConts, YearSummaryConts As CrystalDecisions.CrystalReports.Engine.ReportDocument

        opdconts = New cryContributions

        Dim rsComp, rs1, rs_temp As New ADODB.Recordset
        Dim Mqry As String

        rs_temp = New ADODB.Recordset

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The company row only supplies the name shown in each report header.
        rsComp = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)

        If Loadint = 4 Then
            ' The first half takes medical aid rows (subtraction ID 12) at gintCompanyPeriod, and
            ' the second takes pension rows (IDs 13 and 18) at MonthlyPeriod. UNION drops rows
            ' that are identical across both halves. Pension amounts are rate times Amount over
            ' 100, so Amount 1000 at EmployeeRate 7.5 gives 75. A row matches when either its
            ' start year or its end year is the company year.
            Mqry = "SELECT PersonSub.PersonSub_SubtractionCode, PersonSub.PersonSub_SubtractionName, Person.Person_FirstName+' '+Person.Person_LastName AS Name, Wages.Wage_PayPeriodNumber, Wages.End_Date,MedicalAidSchemes.SubscriptionAmount AS [Employee Contribution], ([MedicalAidSchemes].[SubscriptionAmount]/( cast([MedicalAidSchemes].[EmployeeRate] as float)/100))* cast([EmployerRate] as float)/100 AS [Employer Contribution]  FROM ((Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) INNER JOIN MedicalAidSchemes ON Person.PersonID = MedicalAidSchemes.PersonID) INNER JOIN PersonSub ON MedicalAidSchemes.PersonID = PersonSub.PersonSub_PersonID  WHERE (((PersonSub.PersonSub_SubtractionID) In (12)))  AND (year(Start_date) = " & glngCompanyYear & " or year(End_Date) = " & glngCompanyYear & ") and Wage_PayPeriodNumber = " & gintCompanyPeriod & " And Person.CompanyID=" & CompanyID & " UNION " & vbNewLine & " SELECT PersonSub.PersonSub_SubtractionCode, PersonSub.PersonSub_SubtractionName, Person.Person_FirstName+' '+Person.Person_LastName AS Name, Wages.Wage_PayPeriodNumber, Wages.End_Date, ([EmployeeRate]*[Amount])/100 AS [Employee Contribution], ([EmployerRate]*[Amount])/100 AS [Employer Contribution] FROM PersonSub INNER JOIN ((Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) INNER JOIN Pension ON Person.PersonID = Pension.PersonID) ON PersonSub.PersonSub_PersonID = Pension.PersonID  WHERE (((PersonSub.PersonSub_SubtractionID) In (13,18)))   AND (year(Start_date) = " & glngCompanyYear & " or year(End_Date) = " & glngCompanyYear & ") and Wage_PayPeriodNumber = " & MonthlyPeriod & " And Person.CompanyID=" & CompanyID & ""


        Else

            ' CallInt 1 keeps Interval 3 rows at MonthlyPeriod, and 2 keeps Interval 1 rows at
            ' WeeklyPeriod. Any other value keeps both. Unlike the Loadint 4 query, these queries
            ' test only the year of Start_date.
            Select Case CallInt
                Case 1
                    ' The employer share is derived rather than stored: amount divided by the
                    ' employee rate fraction, times the employer rate fraction. For example, 200
                    ' at EmployeeRate 40 and EmployerRate 60 gives 200 / 0.4 * 0.6 = 300. The
                    ' casts to float stop integer rates from truncating, for example 40/100
                    ' becoming 0.
                    Mqry = " SELECT AllSub.Sub_SubCode AS PersonSub_SubtractionCode, AllSub.Sub_SubName AS PersonSub_SubtractionName, Person.Person_FirstName+' '+Person.Person_LastName AS Name, Wages.Wage_PayPeriodNumber,Year(Wages.End_Date) as Period_Year, AllSub.Sub_SubAmount as  [Employee Contribution],  (AllSub.Sub_SubAmount/( cast([MedicalAidSchemes].[EmployeeRate] as float)/100)* cast([EmployerRate] as float)/100) as [Employer Contribution]  FROM (AllSub INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON AllSub.Sub_WageID = Wages.WageID) INNER JOIN MedicalAidSchemes ON Person.PersonID = MedicalAidSchemes.PersonID  WHERE ( AllSub.Sub_SubCode in ('051','088','052'))  AND (year(Start_date) = " & glngCompanyYear & " ) and Wages.Wage_PayPeriodNumber = " & MonthlyPeriod & " AND Wages.Interval = 3 And Person.CompanyID=" & CompanyID & ""
                Case 2
                    Mqry = " SELECT AllSub.Sub_SubCode AS PersonSub_SubtractionCode, AllSub.Sub_SubName AS PersonSub_SubtractionName, Person.Person_FirstName+' '+Person.Person_LastName AS Name, Wages.Wage_PayPeriodNumber,Year(Wages.End_Date) as Period_Year, AllSub.Sub_SubAmount as  [Employee Contribution],  (AllSub.Sub_SubAmount/( cast([MedicalAidSchemes].[EmployeeRate] as float)/100)* cast([EmployerRate] as float)/100) as [Employer Contribution]  FROM (AllSub INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON AllSub.Sub_WageID = Wages.WageID) INNER JOIN MedicalAidSchemes ON Person.PersonID = MedicalAidSchemes.PersonID  WHERE ( AllSub.Sub_SubCode in ('051','088','052'))  AND (year(Start_date) = " & glngCompanyYear & " ) and Wages.Wage_PayPeriodNumber = " & WeeklyPeriod & " AND Wages.Interval = 1 And Person.CompanyID=" & CompanyID & ""
                Case Else
                    Mqry = " SELECT AllSub.Sub_SubCode AS PersonSub_SubtractionCode, AllSub.Sub_SubName AS PersonSub_SubtractionName, Person.Person_FirstName+' '+Person.Person_LastName AS Name, Wages.Wage_PayPeriodNumber,Year(Wages.End_Date) as Period_Year, AllSub.Sub_SubAmount as  [Employee Contribution],  (AllSub.Sub_SubAmount/( cast([MedicalAidSchemes].[EmployeeRate] as float)/100)* cast([EmployerRate] as float)/100) as [Employer Contribution]  FROM (AllSub INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON AllSub.Sub_WageID = Wages.WageID) INNER JOIN MedicalAidSchemes ON Person.PersonID = MedicalAidSchemes.PersonID  WHERE ( AllSub.Sub_SubCode in ('051','088','052'))  AND year(Start_date) = " & glngCompanyYear & "  and ((Wages.Wage_PayPeriodNumber = " & WeeklyPeriod & " AND Wages.Interval = 1 ) or (Wages.Wage_PayPeriodNumber = " & MonthlyPeriod & " AND Wages.Interval = 3 )) And Person.CompanyID=" & CompanyID & ""

            End Select
        End If

        rs_temp = getRS(Mqry, False)

        ' All four layouts are created whichever one is used, so the single dispose call at the
        ' end can release them together.
        MonthPdConts = New cryContributionsSummary
        YearConts = New cryContributionsYearlyReport
        YearSummaryConts = New cryContributionsYearlySummary

        ' When the query returns no rows, no layout is filled and the dialog is not shown.
        If (rs_temp.RecordCount > 0) Then
            If Loadint = 1 Then
                CType(MonthPdConts.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsComp.Fields("Company_Name").Value
                If CallInt = 1 Then
                    ' Only the monthly title adds the year after the period; the combined title
                    ' passes True to GetPeriodDesc and adds no year.
                    CType(MonthPdConts.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Monthly Contributions Summary Report For  " & GetPeriodDesc(CShort(MonthlyPeriod), False) & ", " & glngCompanyYear
                ElseIf CallInt = 2 Then
                    CType(MonthPdConts.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Weekly Contributions Summary Report For Week " & WeeklyPeriod & ", " & glngCompanyYear
                Else
                    CType(MonthPdConts.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Combined Contributions Summary Report For Week " & WeeklyPeriod & " And " & GetPeriodDesc(CShort(MonthlyPeriod), True)
                End If

                ' The ADO recordset is converted to a DataSet, and its first table feeds the
                ' report's first table. mReport then records which report is on screen.
                MonthPdConts.Database.Tables(0).SetDataSource(RsToDataSet(rs_temp).Tables(0))
                mReport = MonthPdConts
                CRViewer1.ReportSource = MonthPdConts


            ElseIf Loadint = 2 Then
                CType(opdconts.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsComp.Fields("Company_Name").Value
                If CallInt = 1 Then
                    CType(opdconts.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Monthly Contributions  Report For the Period:  " & GetPeriodDesc(CShort(MonthlyPeriod), False) & ",  " & glngCompanyYear
                ElseIf CallInt = 2 Then
                    CType(opdconts.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Weekly Contributions  Report For Week  " & WeeklyPeriod & ",  " & glngCompanyYear
                Else
                    CType(opdconts.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Combined Contributions Report For Week  " & WeeklyPeriod & " AND " & GetPeriodDesc(CShort(MonthlyPeriod), True)

                End If

                opdconts.Database.Tables(0).SetDataSource(RsToDataSet(rs_temp).Tables(0))
                mReport = opdconts
                CRViewer1.ReportSource = opdconts

            ElseIf Loadint = 0 Then

                CType(YearConts.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsComp.Fields("Company_Name").Value

                CType(YearConts.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Contributions For the Year: " & glngCompanyYear
                ' Only the yearly layout also changes the window caption.
                Me.Text = "Contributions For the Year:" & glngCompanyYear

                YearConts.Database.Tables(0).SetDataSource(RsToDataSet(rs_temp).Tables(0))
                mReport = YearConts
                CRViewer1.ReportSource = YearConts
            ElseIf Loadint = 3 Then

                CType(YearSummaryConts.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsComp.Fields("Company_Name").Value
                CType(YearSummaryConts.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Contributions Yearly Summary Report for the Year: " & glngCompanyYear
                YearSummaryConts.Database.Tables(0).SetDataSource(RsToDataSet(rs_temp).Tables(0))
                mReport = YearSummaryConts
                CRViewer1.ReportSource = YearSummaryConts

            End If


            Windows.Forms.Cursor.Current = Cursors.Default

            focusMdi()
            ' ShowDialog blocks until the viewer is closed, so the disposal below runs only after
            ' the user has finished with the report.
            Me.ShowDialog()
            focusMdi()

        ElseIf (rs_temp.RecordCount < 1) Then
            MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
            Windows.Forms.Cursor.Current = Cursors.Default
        End If

        ' This runs on both the data and the no-data paths.
        DisposeContributionReports(opdconts, MonthPdConts, YearConts, YearSummaryConts)
        Exit Sub

ContributionsReport_Err:
        Windows.Forms.Cursor.Current = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ' Reports not yet created at the point of failure are still Nothing, and the dispose
        ' helper skips them.
        DisposeContributionReports(opdconts, MonthPdConts, YearConts, YearSummaryConts)

    End Sub

    ''' <summary>
    ''' Disposes each non-Nothing report passed in and clears mReport, so a later Load does not keep
    ''' a disposed report.
    ''' </summary>
    Private Sub DisposeContributionReports(ByVal ParamArray Reports() As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        For Each Report As CrystalDecisions.CrystalReports.Engine.ReportDocument In Reports
            If Not Report Is Nothing Then Report.Dispose()
        Next
        mReport = Nothing
    End Sub

    Private Sub frmdetail_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'This is the magic that brings the logon info into the reports
        CRViewer1.ReportSource.SetDatabaseLogon(PubSQLServerUserName, PubSQLServerPassword)

        ' TheLogins does not set mReport, so in that case the viewer's own source is taken
        ' instead.
        If mReport Is Nothing Then
            mReport = CRViewer1.ReportSource
        End If

        Me.Owner = frmLogin1
    End Sub


    Private Sub frmdetail_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        CRViewer1.Top = picButtons.Height
        CRViewer1.Left = 0
        ' The viewer fills the client area below the button panel. For example, a client height of
        ' 500 pixels with Top 40 leaves 460 pixels; the twips round trip keeps the VB6 unit
        ' conversion.
        CRViewer1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(CRViewer1.Top))
        CRViewer1.Width = Me.ClientRectangle.Width
    End Sub

    ''' <summary>
    ''' A client-side static cursor is used so that RecordCount is filled in for the caller.
    ''' </summary>
    Public Function getRSReport(ByRef sql As Object) As ADODB.Recordset
        Dim RS As New ADODB.Recordset
        Dim conn As Object
        RS.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        RS.Open(sql, conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        getRSReport = RS
    End Function

    Public Function OpenConn()
        Dim conn As Object
        OpenConn = conn
    End Function


    ''' <summary>
    ''' Returns False when the report definition has no object with that name, and leaves the report
    ''' unchanged. A Nothing value is written as an empty string. The object is assumed to be a
    ''' TextObject.
    ''' </summary>
    Public Function SetCrystalRepoObjectValue(ByVal Report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal ObjName As String, ByVal Val As String) As Boolean
        If Not IsNothing(Report.ReportDefinition.ReportObjects.Item(ObjName)) Then
            CType(Report.ReportDefinition.ReportObjects.Item(ObjName), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsNothing(Val), "", Val)
            SetCrystalRepoObjectValue = True
        Else
            SetCrystalRepoObjectValue = False
        End If
    End Function

    Private Sub PicButtons_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picButtons.Resize
        ' Keeps the close button right-aligned, 90 twips in from the panel's right edge.
        cmdClose.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.picButtons.Width) - VB6.PixelsToTwipsX(cmdClose.Width) - 90)
    End Sub



    Private Sub frmdetail_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
    End Sub

    Private Sub tmrzoom_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrZoom.Tick
        ' Zoom errors are ignored so that a tick never raises an error.
        On Error Resume Next
        ' The timer turns itself off first, so the 120 percent zoom is applied only once.
        tmrZoom.Enabled = False
        CRViewer1.Zoom(120)
    End Sub

    Function TheLogins()

        Dim mClockIn As String
        Dim Mqry As String
        Dim crylogins As New crydetailsreportin
        Dim rs_Temp, rs1, rs2, rsComp As New ADODB.Recordset

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        rsComp = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
        Dim LoginQry, UpdateQry As String
        CType(crylogins.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsComp.Fields("Company_Name").Value

        ' IsNull with '' treats a null logout date and an empty one alike, so both count as still
        ' logged in.
        Mqry = "SELECT * FROM Clock1 WHERE IsNull(Tina_LogoutDate1,'') = ''"
        rs_Temp = getRS1(Mqry)

        ' The staging table is emptied on every call, including when nobody turns out to be logged
        ' in.
        getRS1("Truncate Table ClockForlogins")

        ' This count is of open clock rows, not of staged rows. If every matching person is
        ' disabled, the dialog still opens and shows an empty report.
        If rs_Temp.RecordCount > 0 Then
            Do Until rs_Temp.EOF
                mClockIn = rs_Temp.Fields("PersonID").Value
                ' Clock rows whose person is disabled or missing are skipped and not staged.
                rs2 = getRS1("SELECT DISTINCT * FROM Person WHERE PersonID=" & mClockIn & " AND Person_Disabled =0")

                If rs2.RecordCount <> 0 Then
                    ' Single quotes in names are doubled to keep the SQL literal intact, and the
                    ' check flags are written as 1 or 0.
                    LoginQry = "INSERT INTO ClockForlogins(Tina1_TinaID,PersonID,Name,Surname,Tina_LoginDate1,Tina_LoginCheck1,Tina_LogoutCheck1) VALUES (" & rs_Temp.Fields("Tina1_TinaID").Value & "," & rs_Temp.Fields("PersonID").Value & ",'" & Replace(rs2.Fields("Person_FirstName").Value & "", "'", "''") & "','" & Replace(rs2.Fields("Person_LastName").Value & "", "'", "''") & "','" & rs_Temp.Fields("Tina_LoginDate1").Value & "'," & IIf(rs_Temp.Fields("Tina_LoginCheck1").Value, 1, 0) & "," & IIf(rs_Temp.Fields("Tina_LogoutCheck1").Value, 1, 0) & ")"
                    rs1 = getRS1(LoginQry)

                    ' The current time is written only where Tina_Reason1 is still null for this
                    ' person in the company year, so running this again keeps the first stamp.
                    UpdateQry = "UPDATE Clock1 SET Tina_Reason1='" & TimeOfDay & "' WHERE ((Tina_Reason1 is null ) and (PersonID=" & mClockIn & ") and (Tina_year = " & glngCompanyYear & "))"
                    rs1 = getRS1(UpdateQry)
                End If

                rs_Temp.MoveNext()
            Loop
            ' The report reads back the staged rows sorted by name, not the original Clock1 rows.
            LoginQry = "SELECT * FROM ClockForlogins ORDER BY NAme"
            rs_Temp = getRS1(LoginQry)
            DeleteForLogin = 2
            ' Unlike the contribution reports, the whole DataSet is passed here rather than its
            ' first table.
            crylogins.Database.Tables(0).SetDataSource(RsToDataSet(rs_Temp))
            CType(crylogins.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Logged in Employees"
            CRViewer1.ReportSource = crylogins
            Windows.Forms.Cursor.Current = Cursors.Default
            focusMdi()
            Me.ShowDialog()
            focusMdi()

        ElseIf rs_Temp.RecordCount = 0 Then
            MsgBox("There are no employees logged in at the moment.", MsgBoxStyle.Information)
        End If
        Windows.Forms.Cursor.Current = Cursors.Default
    End Function


End Class
