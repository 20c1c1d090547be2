' Builds payroll reports for the current company and shows them in a Crystal Reports viewer on
' this form: UIF listings drawn from the Wages, Person and PersonData tables, and loan transaction
' listings drawn from LoanTran. Each public method builds an SQL string from its arguments and
' shared values (glngCompanyYear, CompanyID and the period fields on the form) and opens it with
' getRS. If no rows come back it stops with a message. Otherwise it fills the report's title text
' objects, binds the rows converted by RsToDataSet and opens this form modally. The document shown
' is also stored in mReport so it can be printed while the dialog is open. Before calling
' WeeklyUIF, callers must set WeeklyPeriod, MonthlyPeriod and gInt wherever the chosen branch
' reads them.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Partial Friend Class frmdetail
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The viewer that both methods fill; each call replaces its ReportSource with a new document.
    ''' </summary>
    Friend WithEvents CRViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    ''' <summary>
    ''' Holds the last document shown, assigned just before ShowDialog so it is already set while
    ''' the modal form is open.
    ''' </summary>
    Public mReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' Single period numbers that WeeklyUIF uses when UsePeriod is False: WeeklyPeriod for weekly
    ''' and combined runs, MonthlyPeriod for monthly and combined runs; both also appear in titles.
    ''' This file only reads them, so callers must assign them first.
    ''' </summary>
    Public WeeklyPeriod, MonthlyPeriod As Integer
    ''' <summary>
    ''' When 3, the range queries in WeeklyUIF leave out the current period (gintWeeklyPeriod for
    ''' weekly, gintCompanyPeriod for monthly and combined); any other value keeps the whole range.
    ''' </summary>
    Public gInt As Integer

    ''' <summary>
    ''' Loadint 0 lists individual wage rows for one period or a range, and Loadint 1 sums each
    ''' person's rows for the company year. CallInt picks the cycle: 2 weekly, 0 monthly, 3 both, 1
    ''' either current period number with no interval filter. UsePeriod swaps the single period
    ''' field for lngFromPeriod to lngToPeriod inclusive. The ByRef arguments are only read here.
    ''' </summary>
    Public Sub WeeklyUIF(ByRef Loadint As Short, Optional ByRef CallInt As Short = 0, Optional ByRef UsePeriod As Boolean = False, Optional ByVal lngFromPeriod As Integer = 0, Optional ByVal lngToPeriod As Integer = 0)
        'This function executes to display selected UIF amounts.

        Dim rs As ADODB.Recordset
        Dim rsCompany As ADODB.Recordset
        Dim SQL As String
        ' The same cryWeeklyUIF document serves every variant; only the title text and the bound
        ' rows differ.
        Dim CRvirtualContrib As cryWeeklyUIF
        Dim strPeriodNo As Short
        Dim rsUifPeriodNO As New ADODB.Recordset

        Try
            ' The Finally block restores the cursor on every exit, including the early Exit Sub
            ' and any error.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            'Year-end generate for all people
            If Loadint = 0 Then
                If CallInt = 1 Then
                    ' A row matches when its period number equals either gintCompanyPeriod or
                    ' gintWeeklyPeriod, with no interval filter, so weekly and monthly rows with
                    ' those numbers both appear. Every query here reports TotUIF as twice
                    ' Wages.UIF, e.g. UIF 150 gives TotUIF 300.
                    SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, Wages.UIF, Wages.UIF*2 AS TotUIF " & _
                        " FROM PersonData INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " & _
                        " WHERE (((Wages.Wage_PayPeriodNumber)=" & gintCompanyPeriod & " or (Wages.Wage_PayPeriodNumber)=" & gintWeeklyPeriod & " )  and ((year(Wages.Start_Date))=" & glngCompanyYear & ") AND Wages.TotHpay > 0) AND Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;"
                    'CallInt for weekly
                ElseIf CallInt = 2 Then
                    rsUifPeriodNO = getRS("Select Wage_PayPeriodNumber from PeriodEndLog  WHERE  PeriodEndID = (SELECT MAX(PeriodEndID) " & _
                            " from PeriodEndLog WHERE PayInterval= 'Weekly' AND PeriodYear = " & glngCompanyYear & ")", False)
                    If rsUifPeriodNO.RecordCount <> 0 Then
                        strPeriodNo = rsUifPeriodNO.Fields("Wage_PayPeriodNumber").Value
                    Else
                        strPeriodNo = gintWeeklyPeriod
                    End If
                    If UsePeriod Then
                        ' The weekly range needs PersonData_Interval 'Weekly', Wages.interval 1,
                        ' TotHpay above zero and a start date in the company year; the period
                        ' clauses are appended below.
                        SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, Wages.UIF, Wages.UIF*2 AS TotUIF,Wages.Wage_PayPeriod" & _
                        " ,Wages.Wage_PayPeriodNumber  FROM PersonData INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " & _
                        " WHERE ( ((year(Wages.Start_Date))=" & glngCompanyYear & ")  AND PersonData_Interval ='Weekly'" & _
                        "AND Wages.interval = 1 AND Wages.TotHpay > 0) "
                        ' Example: lngFromPeriod 10, lngToPeriod 14, gintWeeklyPeriod 14 and gInt
                        ' 3 select weeks 10 to 13; with any other gInt, weeks 10 to 14 inclusive.
                        If gInt = 3 Then
                            SQL = SQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " AND Wages.Wage_PayPeriodNumber <> " & gintWeeklyPeriod & " ) AND Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;  "
                        Else
                            SQL = SQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " ) AND Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;  "
                        End If
                    Else
                        ' The single-week query uses the same filters as the weekly range but
                        ' fixes the period number to WeeklyPeriod.
                        SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, Wages.UIF, Wages.UIF*2 AS TotUIF" & _
                        ",Wages.Wage_PayPeriod ,Wages.Wage_PayPeriodNumber  FROM PersonData INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " & _
                        " WHERE (((Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & ") and ((year(Wages.Start_Date))=" & glngCompanyYear & ")" & _
                        " AND PersonData_Interval ='Weekly' AND Wages.interval = 1" & _
                        "AND Wages.TotHpay > 0) AND Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;"
                    End If
                    'CallInt for Monthly
                ElseIf CallInt = 0 Then
                    If UsePeriod Then
                        ' This range query joins only Wages and Person. It has no TotHpay filter;
                        ' the interval filter keeps only monthly rows in the range.
                        SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, Wages.UIF, Wages.UIF*2 AS TotUIF, Wages.Wage_PayPeriod ,Wages.Wage_PayPeriodNumber" & _
                         " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & _
                         " WHERE ( ((year(Wages.Start_Date))=" & glngCompanyYear & ") AND Wages.Interval =3) "
                        If gInt = 3 Then
                            ' With gInt 3 the monthly range drops gintCompanyPeriod, e.g. months 1
                            ' to 6 with gintCompanyPeriod 6 give 1 to 5.
                            SQL = SQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " AND Wages.Wage_PayPeriodNumber <> " & gintCompanyPeriod & " ) AND Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;  "
                        Else
                            SQL = SQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " ) AND Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;  "
                        End If
                    Else
                        ' The single month is MonthlyPeriod with Interval 3. Rows sort by period
                        ' number and then first name, whereas the range queries sort by first name
                        ' only.
                        SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, Wages.UIF, Wages.UIF*2 AS TotUIF" & _
                        ",Wages.Wage_PayPeriod,Wages.Wage_PayPeriodNumber  FROM PersonData INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " & _
                        " WHERE (((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & ") and ((year(Wages.Start_Date))=" & glngCompanyYear & ")" & _
                        " AND Wages.Interval =3 AND Wages.TotHpay > 0) AND Person.CompanyId=" & CompanyID & _
                        " Order by Wages.Wage_PayPeriodNumber,Person.Person_FirstName asc;"
                    End If
                    'calInt for both (CombinedUIF report)
                ElseIf CallInt = 3 Then
                    If UsePeriod Then
                        ' The combined range has neither an interval nor a TotHpay filter, so
                        ' weekly and monthly rows whose number falls in the range both appear.
                        ' With gInt 3 the period number gintCompanyPeriod is removed whatever the
                        ' row's interval.
                        SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, Wages.UIF, Wages.UIF*2 AS TotUIF, Wages.Wage_PayPeriod ,Wages.Wage_PayPeriodNumber" & _
                         " FROM Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID " & _
                         " WHERE ( ((year(Wages.Start_Date))=" & glngCompanyYear & ")) "
                        If gInt = 3 Then
                            SQL = SQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " AND Wages.Wage_PayPeriodNumber <> " & gintCompanyPeriod & " ) AND Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;  "
                        Else
                            SQL = SQL & " AND ((Wages.Wage_PayPeriodNumber)>=" & lngFromPeriod & " AND (Wages.Wage_PayPeriodNumber)<=" & lngToPeriod & " ) AND Person.CompanyId=" & CompanyID & " order by Person.Person_FirstName asc;  "
                        End If
                    Else
                        ' The year test applies to both the monthly and the weekly branch. Both
                        ' branches require TotHpay above zero.
                        SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, Wages.UIF, Wages.UIF*2 AS TotUIF" & _
                    ",Wages.Wage_PayPeriod,Wages.Wage_PayPeriodNumber  FROM PersonData INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " & _
                    " WHERE ((((Wages.Wage_PayPeriodNumber)=" & MonthlyPeriod & " AND Wages.Interval =3 AND Wages.TotHpay > 0) " & _
                    "or ((Wages.Wage_PayPeriodNumber)=" & WeeklyPeriod & " AND Wages.Interval =1 AND Wages.TotHpay > 0)) and ((year(Wages.Start_Date))=" & glngCompanyYear & ") )" & _
                    " AND Person.CompanyId=" & CompanyID & _
                    " Order by Wages.Wage_PayPeriodNumber,Person.Person_FirstName asc;"
                    End If
                End If
                'Year-end generate for ONE person
            ElseIf Loadint = 1 Then
                'weekly
                If CallInt = 1 Then
                    ' Summary mode sums every wage row per person into one line. A row counts when
                    ' its start date falls in the company year and TotHpay is above zero, so a
                    ' period spanning the year boundary is counted in one year only.
                    SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, sum(Wages.UIF) as UIF, sum(Wages.UIF*2) AS TotUIF " & _
                        " FROM PersonData INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON PersonData.PersonData_PersonID = Person.PersonID" & _
                        " WHERE (((year(Wages.Start_Date))=" & glngCompanyYear & ") AND Wages.TotHpay > 0) AND Person.CompanyId=" & CompanyID & _
                        " GROUP BY Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo order by Person.Person_FirstName asc;"
                    'CallInt for weekly
                ElseIf CallInt = 2 Then
                    ' Unlike the other summaries, a row counts when either its start or its end
                    ' date falls in the company year, and only for persons whose PersonData
                    ' interval is Weekly. The sum aliases keep the column names UIF and TotUIF, so
                    ' the same report binds to detail and summary rows.
                    SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, sum(Wages.UIF) as UIF, sum(Wages.UIF*2) AS TotUIF " & _
                        " FROM PersonData INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON PersonData.PersonData_PersonID = Person.PersonID" & _
                        " WHERE (year(Wages.Start_Date)=" & glngCompanyYear & " or year(Wages.End_Date)=" & glngCompanyYear & ") AND PersonData_Interval= 'Weekly' AND Wages.TotHpay > 0 AND Person.CompanyId=" & CompanyID & _
                        " GROUP BY Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo order by Person.Person_FirstName asc;"
                    'CallInt for Monthly
                Else
                    ' Every other CallInt, including 0 and 3, runs the same query as CallInt 1: no
                    ' interval filter, so weekly and monthly rows are summed together per person.
                    SQL = "SELECT Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo, sum(Wages.UIF) as UIF, sum(Wages.UIF*2) AS TotUIF " & _
                        " FROM  PersonData INNER JOIN (Wages INNER JOIN Person ON Wages.Wage_PersonID = Person.PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " & _
                        " WHERE (((year(Wages.Start_Date))=" & glngCompanyYear & ") AND Wages.TotHpay > 0) AND Person.CompanyId=" & CompanyID & _
                        " GROUP BY Person.PersonID, Person.Person_Title, Person.Person_FirstName, Person.Person_LastName, Person.Person_IDNo order by Person.Person_FirstName asc;"
                End If
            End If
            'Open Recordset
            rs = getRS(SQL, False)
            'If recordcount is Zero, then there is no data for the report
            If rs.RecordCount = 0 Then
                'Inform the user and exit the sub
                MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                ' Finally also runs on this Exit Sub, and the form is not shown for an empty
                ' result, so mReport keeps its previous document.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            'Company Details
            rsCompany = getRS("select * from company where CompanyID=" & CompanyID & "", False)


            CRvirtualContrib = New cryWeeklyUIF
            ' If the company query returns no row, reading the field raises an error that the
            ' Catch reports. Section and object names must match the report design, because a
            ' missing name also throws.
            CType(CRvirtualContrib.ReportDefinition.Sections("Section3").ReportObjects("txtCompanyName"), TextObject).Text = rsCompany.Fields("Company_Name").Value
            ' The title follows the same Loadint and CallInt as the query. Loadint 0 with CallInt
            ' 1 sets no title, so txtRepname keeps the text from the report design.
            If Loadint = 0 Then
                If CallInt = 2 Then
                    If UsePeriod = True Then
                        ' Example: weeks 5 to 8 give "UIF  Weekly Report from Week 5 to Week 8".
                        CType(CRvirtualContrib.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), TextObject).Text = "UIF  Weekly Report from Week " & lngFromPeriod & " to Week " & lngToPeriod
                    Else
                        CType(CRvirtualContrib.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), TextObject).Text = "UIF  Weekly Report for Week " & WeeklyPeriod
                    End If
                    'CallInt for Monthly
                ElseIf CallInt = 0 Then
                    If UsePeriod = True Then
                        ' Period numbers go through CShort before GetPeriodDesc, so a value above
                        ' 32767 would overflow into the Catch.
                        CType(CRvirtualContrib.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), TextObject).Text = "UIF Monthly Report from " & GetPeriodDesc(CShort(lngFromPeriod), True) & _
                            "  AND " & GetPeriodDesc(CShort(lngToPeriod), True)
                    Else
                        CType(CRvirtualContrib.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), TextObject).Text = "UIF Monthly Report for " & GetPeriodDesc(CShort(MonthlyPeriod), True)
                    End If
                    'calInt for both Monthly and Weekly (CombinedUIF report)
                ElseIf CallInt = 3 Then
                    ' The combined title always uses WeeklyPeriod and MonthlyPeriod, even when
                    ' UsePeriod is True and the rows come from the lngFromPeriod to lngToPeriod
                    ' range.
                    CType(CRvirtualContrib.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), TextObject).Text = " Combined UIF Report for Week: " & WeeklyPeriod & " AND  " & _
                        GetPeriodDesc(CShort(MonthlyPeriod), True)
                End If
            Else
                If CallInt = 2 Then
                    ' For Loadint 1 only CallInt 2 gets the weekly summary title; every other
                    ' CallInt, including 1, gets the monthly one.
                    CType(CRvirtualContrib.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), TextObject).Text = "UIF Weekly Summary Report for the Year " & glngCompanyYear
                Else
                    CType(CRvirtualContrib.ReportDefinition.Sections("Section3").ReportObjects("txtRepname"), TextObject).Text = "UIF Monthly Summary for the Year " & glngCompanyYear
                End If
            End If

            'Set the source for the Report
            CRvirtualContrib.Database.Tables(0).SetDataSource(RsToDataSet(rs).Tables(0))

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default


            'Set Report Form Caption
            Me.Text = "Weekly UIF"

            ' The document handed to the viewer is already bound to the rows above. The caption
            ' just set is the same for weekly, monthly and combined runs.
            Me.CRViewer1.ReportSource = CRvirtualContrib
            'This code is required to pass the Reportdocumnet Object which is
            'required on the Print Function in the frmLoanDetail of the ReportActive
            'variable wich is used to print.
            mReport = CRvirtualContrib

            focusMdi()

            ' ShowDialog blocks until the user closes the form, so focusMdi runs once before the
            ' report opens and again after it closes.
            Me.ShowDialog()

            focusMdi()

        Catch sysex As System.Exception
            ' Errors from the query, the report object lookups or the data binding end here. The
            ' message appends the exception text after a tab.
            MsgBox("There occurred an error while generating report." & vbTab & sysex.Message)
        Finally
            'Releasing Cursor
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    'This procedure was created to show the details of all the transactions which were entered by the user not the updated balances
    'of the employees
    Public Sub LoanTransation(ByRef Loadint As Integer, Optional ByRef PersonID As Integer = 0)
        'Call the instantiation of the CrystalReportDocument Class Object to display the contents of Loans Transaction
        Dim LoantSource As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The plain ReportDocument created on the line above is replaced at once by a
        ' cryLoanTransaction instance, which supplies the Section1 objects used below.
        LoantSource = New cryLoanTransaction()
        'Data Reqiurement for the Detail of Loan Transatction Print Out.
        Dim rsLoan As ADODB.Recordset
        Dim strSQL As String
        Dim rsCompany As ADODB.Recordset
        Try
            'CREATE A TABLE WHICH WILL BE USED TO INSERT THE LOAN TRANSACTION DETAILS AS SAVED BY THE USER.

            CreateRS()

            'If the user selects everyone then
            If Loadint = 0 Then
                ' All employees: disabled persons are excluded and rows are limited to CompanyID.
                ' Company is joined through the WHERE clause on Company.CompanyID =
                ' Person.CompanyID, so each row carries its company details. Sorting by PersonID
                ' and then LoanTranID groups each person's transactions together.
                strSQL = " SELECT " & _
                    "Loantran.Trandate, " & _
                    "LoanTran.TranAmt, " & _
                    "LoanTranTypes.TranType, " & _
                    "LoanTran.Balance, " & _
                    "LoanTran.PersonID, " & _
                    "Person.Person_FirstName, " & _
                    "Person.Person_LastName, " & _
                    "Company.Company_Name, " & _
                    "Company.Company_PhysicalAddress, " & _
                    "Company.Company_Telephone," & _
                    "LoanTran.WagePeriodNumber," & _
                    "PersonData.PersonData_Interval  " & _
                    "FROM Company, ((LoanTran INNER JOIN Person ON LoanTran.PersonID = Person.PersonID) " & _
                    "INNER JOIN LoanTranTypes ON LoanTran.TranTypeID = LoanTranTypes.LoanTranTypeID) INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID  " & _
                    "Where Person.Person_Disabled = 0 And Person.CompanyID=" & CompanyID & " And Company.CompanyID = Person.CompanyID " & _
                    "ORDER BY LoanTran.PersonID, LoanTran.LoanTranID;"
            ElseIf Loadint = 1 Then
                'If the user selects an individual then
                strSQL = " SELECT " & _
                    "LoanTran.Trandate, " & _
                    "LoanTran.TranAmt, " & _
                    "LoanTranTypes.TranType, " & _
                    "LoanTran.Balance, " & _
                    "LoanTran.PersonID, " & _
                    "Person.Person_FirstName, " & _
                    "Person.Person_LastName, " & _
                    "Company.Company_Name, " & _
                    "Company.Company_PhysicalAddress, " & _
                    "Company.Company_Telephone," & _
                    "LoanTran.WagePeriodNumber," & _
                    "PersonData.PersonData_Interval  " & _
                    "FROM Company, ((LoanTran INNER JOIN Person ON LoanTran.PersonID=Person.PersonID) " & _
                    "INNER JOIN LoanTranTypes ON LoanTran.TranTypeID=LoanTranTypes.LoanTranTypeID) " & _
                    "INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID " & _
                    "Where Person_Disabled = 0 AND Company.CompanyID = Person.CompanyID " & _
                    "AND LoanTran.PersonID = " & PersonID & " " & _
                    "ORDER BY LoanTran.PersonID, LoanTran.LoanTranID "
            End If
            ' In the individual query the filter is the PersonID, not CompanyID, so the company
            ' columns come from that person's own company. A disabled person yields no rows and
            ' therefore the no-data message.
            rsLoan = getRS(strSQL, False)
            ' An empty result returns before the viewer or the dialog is touched, so mReport keeps
            ' its previous document.
            If rsLoan.RecordCount = 0 Then
                MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Only the name is read here, for the title. A missing company row raises an error
            ' when its field is read, and the Catch reports it.
            rsCompany = getRS("select Company_Name from company where CompanyID=" & CompanyID & "", False)


            '''There exists data in the transaction tables, and we are going to display it
            ''' The user will then click a button on the report window to print the displayed information.
            CType(LoantSource.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = rsCompany.Fields("Company_Name").Value
            ' This report's text objects sit in Section1, unlike Section3 in the UIF report; each
            ' name must exist in the report design.
            CType(LoantSource.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), TextObject).Text = "Loan Transaction Report "

            '''Show the Report Data
            LoantSource.Database.Tables(0).SetDataSource(RsToDataSet(rsLoan).Tables(0))

            ' Refresh makes the viewer render the new source, which is already bound to the loan
            ' rows.
            CRViewer1.ReportSource = LoantSource
            CRViewer1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            'This code is required to pass the Reportdocumnet Object which is
            'required on the Print Function in the frmLoanDetail of the ReportActive
            'variable wich is used to print.
            mReport = LoantSource

            focusMdi()

            ' The form opens modally with frmLogin1 as its owner, and focusMdi runs before it
            ' opens and again after it closes.
            Me.ShowDialog(My.Forms.frmLogin1)

            focusMdi()
        Catch ex As Exception
            ' Errors from the queries, the report objects or the binding are shown with the
            ' exception text after a tab; this method has no Finally block.
            MsgBox("There occurred an error while generating report." & vbTab & ex.Message)

        End Try
    End Sub


End Class
