Imports CrystalDecisions.CrystalReports.Engine
Imports pay

''' <summary>
''' The payroll program's reports and letters, behind its licence check, on a processed
''' period: two employees of Acme Payroll with their January wages, loans and leave. Each report is read off
''' the Crystal stand-in's plain rendering of what frmdetail shows.
''' </summary>
Public Class PayReportsTests
    Implements IDisposable

    Public Sub New()
        Ui.Reset()
        Payroll.Reset()
        For Each t In {"Person", "PersonData", "Wages", "WageUpdated", "LoanTran", "LeaveTran", "LeaveTypes", "Warning", "Coin", "AllAdd", "AllSub", "WageSub", "MedicalAidSchemes"}
            Db.Exec("4PAY", "DELETE FROM " & t)
        Next
        Dim y = Today.Year
        For Each p In {New Object() {1, "Anna", "Smith", 4000, 160, 120, 4200, 420, 42}, New Object() {2, "Ben", "Jones", 3000, 150, 0, 3000, 250, 30}}
            Db.Exec("4PAY", "SET IDENTITY_INSERT Person ON")
            Db.Exec("4PAY", "INSERT INTO Person (PersonID, CompanyID, Person_Title, Person_FirstName, Person_LastName, Person_Position, Person_QuickAccess, Person_Email) VALUES (@p0, 1, 'Ms', @p1, @p2, 'Clerk', @p0, 'staff@example.com')", p(0), p(1), p(2))
            Db.Exec("4PAY", "INSERT INTO PersonData (PersonData_PersonID, EmployeeNo, PersonData_Salary, PersonData_Interval) VALUES (@p0, @p0, @p1, 'Monthly')", p(0), p(3))
            Db.Exec("4PAY", "INSERT INTO Wages (Wage_PersonID, Wage_PayPeriod, Wage_PayPeriodNumber, [Interval], Start_Date, End_Date, Processed, RegHRS, HRS15, TotHPay, TotGPay, TotNetPay, Tax, UIF) " &
                    "VALUES (@p0, 'January', 1, 3, @p1, @p2, 1, @p3, @p4, @p5, @p5, @p6, @p7, @p8)", p(0), y & "/01/01", y & "/01/31", p(4), CInt(p(5)) / 60, p(6), CInt(p(6)) - CInt(p(7)) - CInt(p(8)), p(7), p(8))
        Next
        Db.Exec("4PAY", "INSERT INTO WageUpdated (CompanyID) VALUES (1)")
        Db.Exec("4PAY", "INSERT INTO Coin (WageID, WagePeriod_Number, PersonID, CoinTotal, [200], [100], [50], [20], [10], [5], [2], [1], [050], [020], [010], [005], [002], [001]) " &
                "SELECT WageID, 1, Wage_PersonID, TotNetPay, 18, 1, 0, 1, 1, 1, 1, 1, 0, 0, 0, 0, 0, 0 FROM Wages WHERE Wage_PersonID = 1 UNION ALL SELECT WageID, 1, Wage_PersonID, TotNetPay, 13, 1, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0 FROM Wages WHERE Wage_PersonID = 2")
        Db.Exec("4PAY", "INSERT INTO LoanTran (PersonID, TranTypeID, TranAmt, TranDate, Balance, WagePeriodNumber) VALUES (1, 1, 500, @p0, 500, 1), (1, 2, -100, @p0, 400, 1), (2, 1, 250, @p0, 250, 1)", New Date(y, 1, 15))
        Db.Exec("4PAY", "SET IDENTITY_INSERT LeaveTypes ON")
        Db.Exec("4PAY", "INSERT INTO LeaveTypes (LeaveTypeID, LeaveType, Duration, CompanyID) VALUES (1, 'Annual', 18, 1), (2, 'Sick', 10, 1)")
        Db.Exec("4PAY", "INSERT INTO LeaveTran (PersonID, WagePeriodNumber, LeaveType, Days, DateStarted, DateEnded) VALUES (1, 1, 1, 3, @p0, @p1), (2, 1, 2, 2, @p1, @p2)", New Date(y, 1, 5), New Date(y, 1, 7), New Date(y, 1, 8))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Payroll.Close()
    End Sub

    ''' <summary>Gives the plain rendering of the report that frmdetail shows while the action runs, and closes it.</summary>
    Private Function Report(action As Action, Optional look As Action(Of frmdetail) = Nothing) As String
        Dim text As String = Nothing
        Dim onReport As Action(Of Form) = Nothing
        onReport = Sub(f)
                       Dim d = TryCast(f, frmdetail)
                       If d Is Nothing Then Ui.OnForm("", onReport) : Return
                       text = CType(d.CRViewer1.ReportSource, ReportDocument).RenderText()
                       look?.Invoke(d)
                       d.Close()
                   End Sub
        Ui.OnForm("", onReport) ' frmdetail's designer gives it no Name
        action()
        Assert.True(text IsNot Nothing, "no report shown: " & String.Join(" | ", Ui.Messages))
        Return text
    End Function

    ''' <summary>Opens the criteria dialog of a Periodic Reports menu item, sets it and previews.</summary>
    Private Function Periodic(item As String, Optional setUp As Action(Of Form) = Nothing) As String
        Return Report(Sub()
                          Ui.OnForm("frmReportCriteria", Sub(f)
                                                             setUp?.Invoke(f)
                                                             Ui.Find(Of Button)(f, "cmdPreview").PerformClick()
                                                             f.Close()
                                                         End Sub)
                          Payroll.Click("Reports", "Periodic Reports", item)
                      End Sub)
    End Function

    <Fact>
    Public Sub HoursReportListsThePeriodsHoursAndNetPayOfEachEmployee()
        Payroll.Open()
        Dim text = Periodic("Hours")
        Assert.Contains("txtRepname: Monthly Hours report for the Period: January", text)
        Assert.Contains("txtCompanyName: Acme Payroll", text)
        Assert.Contains("1,Ms,Anna,Smith,160,0,2,0,3738.0000", text)
        Assert.Contains("2,Ms,Ben,Jones,150,0,0,0,2720.0000", text)
    End Sub

    ''' <summary>Opens frmFilter from the menu item, picks everyone or one employee (by list text) and shows the report.</summary>
    Private Function Filtered(employee As String, ParamArray menu() As String) As String
        Return Report(Sub()
                          Ui.OnForm("frmFilter", Sub(f)
                                                     Dim list = Ui.Find(Of ListBox)(f, "lstFilter")
                                                     If employee Is Nothing Then
                                                         Ui.Find(Of RadioButton)(f, "optAll").Checked = True
                                                     Else
                                                         Ui.Find(Of RadioButton)(f, "optSelectEmployee").Checked = True
                                                         list.SelectedIndex = list.FindStringExact(employee)
                                                     End If
                                                     Ui.Find(Of Button)(f, "cmdPreview").PerformClick()
                                                     f.Close()
                                                 End Sub)
                          Payroll.Click(menu)
                      End Sub)
    End Function

    <Fact>
    Public Sub LoanTransactionReportListsEachTransactionWithItsBalance()
        Payroll.AddCompany(2, "Other Co") ' a second company lists no transaction twice
        Payroll.Open()
        Dim text = Filtered(Nothing, "Reports", "Loan Transaction Report")
        Assert.Contains("txtRepname: Loan Transaction Report", text)
        Dim rows = text.Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(l) l.Contains(",Loan,") Or l.Contains(",Repayment,")).ToList()
        Assert.Equal(3, rows.Count)
        Assert.Contains(",-100.0000,Repayment,400.0000,1,Anna,Smith,", rows(1))
        Assert.Contains(",250.0000,Loan,250.0000,2,Ben,Jones,", rows(2))
    End Sub

    <Fact>
    Public Sub LeaveReportForOneEmployeeListsOnlyTheirLeave()
        Payroll.Open()
        Dim text = Filtered("Ben-Jones", "Reports", "Leave Report")
        Assert.Contains("Ben Jones,Sick,2,", text)
        Assert.DoesNotContain("Anna Smith", text)
    End Sub

    <Fact>
    Public Sub PayslipOfOneEmployeeIsShownPrintedAndEmailed()
        Db.Exec("4PAY", "UPDATE Company SET Company_Email = 'pay@acme.example'")
        ' The mail server: the stand-in in stubs/SmtpServer on this run's own port.
        Dim port = CInt(Db.Port) + 3, mail = IO.Path.Combine(IO.Path.GetTempPath(), "mail" & port)
        If IO.Directory.Exists(mail) Then IO.Directory.Delete(mail, True)
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "stubs", "SmtpServer", "bin", "Debug", "SmtpServer.exe")
        Using smtp = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port & " """ & mail & """") With {.UseShellExecute = False})
            Try
                Threading.Thread.Sleep(1500)
                Global.pay.My.MySettings.Default("SmtpPort") = port
                Dim printed = "cryPayAdviceWOSubAdd_printer.txt"
                If IO.File.Exists(printed) Then IO.File.Delete(printed)
                Payroll.Open()
                Dim text = Report(Sub()
                                      Ui.OnForm("frmReportCriteria", Sub(f)
                                                                         Ui.Find(Of CheckBox)(f, "chkIndividual").Checked = True
                                                                         Ui.Find(Of ComboBox)(f, "cboEmployee").SelectedIndex = 0
                                                                         Ui.Find(Of Button)(f, "cmdPreview").PerformClick()
                                                                         f.Close()
                                                                     End Sub)
                                      Payroll.Click("Reports", "Periodic Reports", "Print Wage Slips")
                                  End Sub, Sub(d)
                                               d.btnEmail.PerformClick()
                                               ' The print dialog (no printer installed here): OK, as a user prints.
                                               Ui.OnForm("", Sub(pd)
                                                                 pd.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                                                 If pd.Visible Then pd.Close()
                                                             End Sub)
                                               d.cmdPrint.PerformClick()
                                           End Sub)
                ' Anna's January slip: 4200 gross less 420 tax and 42 UIF is 3738 net; 400 of her loan owed.
                Assert.Contains(",January,0,160,0,2,0,0,3738.0000,0.0000,0.0000,,,4200.0000,42.0000,420.0000,True,", text)
                Assert.Contains(",4200.0000,4200.0000,400.0000,", text)
                Assert.Contains("Email Sent successfully to : staff@example.com", Ui.Messages)
                Dim sent = IO.File.ReadAllText(IO.Directory.GetFiles(mail).Single())
                Assert.Contains("RCPT TO:<staff@example.com>", sent)
                Assert.Contains("Acme Payroll", sent)
                Assert.Equal(text, IO.File.ReadAllText(printed))
            Finally
                smtp.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AgreementLetterFillsTheTemplateWithTheEmployeesTerms()
        Db.Exec("4PAY", "UPDATE PersonData SET PersonData_EmployDate = @p0, PersonData_Department = 'Sales' WHERE PersonData_PersonID = 1", New Date(2020, 1, 15))
        Payroll.Open()
        Template("4PAYAgreement.txt")
        Dim text = Filtered("Anna-Smith", "Utilities", "4PAY Agreement")
        Assert.Contains("Acme Payroll employs Anna Smith as Clerk in the Sales department from 1/15/2020.", text)
        Assert.Contains("Annual leave: 1.5 days a month; sick leave: 10 days", text)
        Assert.Contains("Probation ends on 7/15/2020.", text)
    End Sub

    <Fact>
    Public Sub EditTextChangesTheTemplateThatTheNextLetterFills()
        Db.Exec("4PAY", "UPDATE PersonData SET PersonData_EmployDate = @p0, PersonData_Department = 'Sales'", New Date(2020, 1, 15))
        Payroll.Open()
        Template("4PAYAgreement.txt")
        ' Edit Text File edits C:\4PayServer\4PAYAgreement.txt; the letter reads the server folder's name for it (run.sh links them to one file).
        Dim text = Report(Sub()
                              Ui.OnForm("frmFilter", Sub(f)
                                                         Ui.OnForm("frmReadWriteTextFile", Sub(t)
                                                                                               Ui.Find(Of TextBox)(t, "TextBox1").AppendText(vbCrLf & "Signed by $Name$.")
                                                                                               Ui.Find(Of Button)(t, "cmdExit").PerformClick()
                                                                                           End Sub)
                                                         Ui.Find(Of Button)(f, "Button1").PerformClick()
                                                         Ui.Find(Of RadioButton)(f, "optSelectEmployee").Checked = True
                                                         Ui.Find(Of ListBox)(f, "lstFilter").SelectedIndex = 0
                                                         Ui.Find(Of Button)(f, "cmdPreview").PerformClick()
                                                         f.Close()
                                                     End Sub)
                              Payroll.Click("Utilities", "4PAY Agreement")
                          End Sub)
        Assert.Contains("Signed by Anna Smith.", text)
    End Sub

    <Fact>
    Public Sub ClockSummaryForAllSumsEachEmployeesClockedHoursInTheRange()
        Db.Exec("cyretia", "DELETE FROM Person")
        Db.Exec("cyretia", "DELETE FROM ClockSum")
        Db.Exec("cyretia", "SET IDENTITY_INSERT Person ON")
        Db.Exec("cyretia", "INSERT INTO Person (PersonID, Person_QuickAccess, Person_FirstName, Person_LastName) VALUES (1, '1', 'Anna', 'Smith'), (2, '2', 'Ben', 'Jones')")
        Dim y = Today.Year
        Db.Exec("cyretia", "INSERT INTO ClockSum (PersonID, Tina_LoginDates, Tina_LogoutDates, Tina_TotalHrsWorkeds) VALUES (1, @p0, @p0, '8.5'), (2, @p0, @p0, '7'), (1, @p1, @p1, '9')", "1/10/" & y & " 5:00:00 PM", "3/10/" & y & " 5:00:00 PM")
        Payroll.Open()
        Dim text = Report(Sub()
                              Ui.OnForm("frmClockingReport", Sub(f)
                                                                 Ui.Find(Of DateTimePicker)(f, "dtpFrom").Value = New Date(y, 1, 1)
                                                                 Ui.Find(Of DateTimePicker)(f, "dtpto").Value = New Date(y, 1, 31)
                                                                 Ui.Find(Of ComboBox)(f, "cboEmployee").SelectedIndex = 0
                                                                 Ui.Find(Of CheckBox)(f, "chkSummary").Checked = True
                                                                 Ui.Find(Of Button)(f, "cmdPreview").PerformClick()
                                                                 f.Close()
                                                             End Sub)
                              Payroll.Click("Reports", "Employee Clock Report")
                          End Sub)
        Assert.Contains("TxtTitle: Summary Report For All", text)
        ' January's rows (8.5 hours for Anna, 7 for Ben), not Anna's 9 in March.
        Assert.Contains(",8.5" & vbLf, text)
        Assert.Contains(",7" & vbLf, text)
        Assert.DoesNotContain(",9" & vbLf, text)
    End Sub
    ''' <summary>Puts the project's template where the program looks for it (its server folder, as it is named now).</summary>
    Private Shared Sub Template(name As String)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "002_pay", "templates", name), Global.pay.modRecordSet.serverPath & name, True)
    End Sub

    <Fact>
    Public Sub CheckStaffStatusShowsWhoIsLoggedInAndWhoIsOutForAReason()
        ' The reasons are the payroll database's own (4PAY.sql), those that 4CLOCK's logout writes.
        For Each t In {"Person", "Clock1"}
            Db.Exec("cyretia", "DELETE FROM " & t)
        Next
        Db.Exec("cyretia", "SET IDENTITY_INSERT Person ON")
        Db.Exec("cyretia", "INSERT INTO Person (PersonID, Person_QuickAccess, Person_FirstName, Person_LastName) VALUES (1, '1', 'Anna', 'Smith'), (2, '2', 'Ben', 'Jones')")
        Db.Exec("cyretia", "INSERT INTO Clock1 (Tina1_TinaID, PersonID, Tina_LoginDate1, Tina_LogoutDate1, Tina_LoginCheck1, Tina_LogoutCheck1, Tina_Reason1) VALUES (1, 1, '1/10/2026 8:00:00 AM', NULL, 1, 0, NULL), (2, 2, '1/10/2026 8:00:00 AM', '1/10/2026 12:00:00 PM', 0, 1, 'Lunch')")
        Payroll.Open()
        Dim shown = {"Logged In", "Lunch"}.Select(Function(choice) Report(Sub()
                                                                            Ui.OnForm("frmshow", Sub(f)
                                                                                                     Dim box = Ui.Find(Of ComboBox)(f, "cmbshow")
                                                                                                     box.SelectedIndex = box.Items.IndexOf(choice)
                                                                                                     Ui.Find(Of Button)(f, "Command5").PerformClick()
                                                                                                     Ui.Find(Of Button)(f, "Command1").PerformClick()
                                                                                                 End Sub)
                                                                            Payroll.Click("Reports", "Check Staff Status")
                                                                        End Sub)).ToList()
        Assert.Contains("txtRepname: Logged in Employees", shown(0))
        Assert.Contains(vbLf & "1,1,Anna,Smith,1/10/2026 8:00:00 AM,", shown(0))
        Assert.DoesNotContain("Ben", shown(0))
        Assert.Contains(vbLf & "2,2,,1/10/2026 8:00:00 AM,1/10/2026 12:00:00 PM,False,True,Lunch,", shown(1))
    End Sub

    <Fact>
    Public Sub Irp5OfOneEmployeeTotalsTheirYear()
        Db.Exec("4PAY", "UPDATE PersonData SET PersonData_EmployDate = @p0, PersonData_DOB = @p1 WHERE PersonData_PersonID = 1", New Date(2020, 1, 15), New Date(1990, 5, 1))
        Db.Exec("4PAY", "UPDATE Person SET Person_IDNo = '9005010000000' WHERE PersonID = 1")
        Payroll.Open()
        Dim text = Report(Sub()
                              Ui.OnForm("frmReportIRP5", Sub(f)
                                                             Ui.Find(Of DateTimePicker)(f, "dtpFrom").Value = New Date(Today.Year, 1, 1)
                                                             Ui.Find(Of DateTimePicker)(f, "dtpto").Value = New Date(Today.Year, 12, 31)
                                                             Ui.Find(Of CheckBox)(f, "chkIndividual").Checked = True
                                                             Ui.Find(Of ComboBox)(f, "cboEmployee").SelectedValue = 1
                                                             Ui.Find(Of Button)(f, "cmdPreview").PerformClick()
                                                             f.Close()
                                                         End Sub)
                              Payroll.Click("Reports", "Yearly Reports", "IRP 5 Report")
                          End Sub)
        Assert.Contains("txtEmpname: Anna Smith", text)
        Assert.Contains("txtPeriodsWorked: 1", text)
        ' January: 4200 gross, 420 tax, 42 UIF (doubled for the employer's share).
        Assert.Contains("3699,GROSS TOTAL,4200.0000,", text)
        Assert.Contains("4101,STANDARD INCOME TAX ON EMPLOYEES-SITE,420.0000,", text)
        Assert.Contains("4141,EMPLOYEE AND EMPLOYER UIF CONTRIBUTION,84.0000,", text)
    End Sub

    <Fact>
    Public Sub WarningLetterSavesTheWarningAndFillsTheTemplate()
        Db.Exec("4PAY", "UPDATE PersonData SET PersonData_EmployDate = @p0 WHERE PersonData_PersonID = 1", New Date(2020, 1, 15))
        Payroll.Open()
        Template("4PAYWarning.txt")
        Ui.OnForm("frm4PAYWarning", Sub(f)
                                        Ui.Find(Of TextBox)(f, "txtIssuedBy").Text = "Pat Clerk"
                                        Ui.Find(Of TextBox)(f, "txtDisgnation").Text = "Manager"
                                        Ui.Find(Of TextBox)(f, "txtOffenceDescription").Text = "Late again"
                                        Ui.Find(Of Button)(f, "cmdPrint").PerformClick()
                                    End Sub)
        Dim text = Filtered("Anna-Smith", "Utilities", "4PAY Warning")
        Assert.Contains("Acme Payroll warns Anna Smith (employee 1, Clerk, employed from 1/15/2020).", text)
        Assert.Contains("Offence: Late again", text)
        Assert.Equal("Pat Clerk", CStr(Db.Rows("4PAY", "SELECT IssuedBy FROM Warning WHERE PersonId = 1")(0)(0)))
    End Sub

    <Fact>
    Public Sub SettlementAndLeaveFormFillTheirTemplates()
        Db.Exec("4PAY", "UPDATE PersonData SET PersonData_EmployDate = @p0 WHERE PersonData_PersonID = 1", New Date(2020, 1, 15))
        Payroll.Open()
        Template("4PAYSettlement.txt")
        Dim settlement = Filtered("Anna-Smith", "Utilities", "4PAY Settlement")
        Template("4PAYLeave.txt")
        Dim leave = Filtered("Anna-Smith", "Utilities", "4PAY Leave Form")
        Assert.Contains("Acme Payroll pays Anna Smith, employed from 1/15/2020, a final settlement.", settlement)
        Assert.Contains("Last net pay: $3,738.00", settlement)
        ' A year's 18 days less the 3 taken, at 4000 / 173 an hour.
        Assert.Contains("Leave not taken: 15 days, paid as $346.82.", settlement)
        Assert.Contains("employed from 1/15/2020.", leave)
        Assert.Contains("Annual leave already taken: 3 days.", leave)
    End Sub

    ''' <summary>The other periodic reports on January's rows that each reads (one line of it checked).</summary>
    <Theory>
    <InlineData("Print Coinage Analysis Report", ",Anna,Smith,1,Cash,,,,,18,1,0,1,1,1,1,1,0,0,0,0,0,0,3738.0000")>
    <InlineData("Print Bank Transfers", "Ben,Jones,,First Bank,12345,,2720.0000,1,")>
    <InlineData("UIF", "1,Ms,Anna,Smith,,42.0000,84.0000,January,1")>
    <InlineData("Tax", "2,Ben,Jones,250.0000,January,1")>
    <InlineData("Totals", "1,January,Ms,Anna,Smith,0,160,4200.0000,3738.0000,0.0000,0.0000,42.0000,420.0000,4200.0000")>
    <InlineData("Additions Report", "Anna,Smith,Bonus,200.0000,")>
    <InlineData("Deductions Report", "Anna,Smith,Medical Aid,300.0000,1,")>
    <InlineData("Contributions Report", "Anna Smith,1,")>
    <InlineData("Stock Deductions", "2,Ms,Ben,Jones,100,Stock,75.0000")>
    Public Sub PeriodicReportShowsTheRowsOfThePeriod(item As String, row As String)
        Db.Exec("4PAY", "UPDATE PersonData SET Person_PayMethod = 'Bank', PersonData_BankName = 'First Bank', PersonData_AccountNumber = '12345' WHERE PersonData_PersonID = 2")
        Db.Exec("4PAY", "UPDATE Wages SET BankTransfer = TotNetPay WHERE Wage_PersonID = 2")
        Db.Exec("4PAY", "INSERT INTO AllAdd (Add_WageID, Add_AddCode, Add_AddName, Add_AddAmount, Wage_PeriodNumber) SELECT WageID, '001', 'Bonus', 200, 1 FROM Wages WHERE Wage_PersonID = 1")
        Db.Exec("4PAY", "INSERT INTO AllSub (Sub_WageID, Sub_SubCode, Sub_SubName, Sub_SubAmount, Wage_PeriodNumber) SELECT WageID, '051', 'Medical Aid', 300, 1 FROM Wages WHERE Wage_PersonID = 1")
        Db.Exec("4PAY", "INSERT INTO MedicalAidSchemes (PersonID, Scheme, SubscriptionAmount, EmployeeRate, EmployerRate) VALUES (1, 'Health', 300, 40, 60)")
        Db.Exec("4PAY", "INSERT INTO WageSub (WageSub_WageID, WageSub_PersonID, WageSub_SubtractionCode, WageSub_SubtractionName, WageSub_Amount) SELECT WageID, 2, '100', 'Stock', 75 FROM Wages WHERE Wage_PersonID = 2")
        Payroll.Open()
        Dim text = If(item = "Stock Deductions", Report(Sub() Payroll.Click("Reports", "Periodic Reports", item)), Periodic(item))
        Assert.Contains(row, text)
        ' Medical aid: 300 from Anna at a 40/60 split, so 450 from the employer.
        If item = "Contributions Report" Then Assert.Contains(",300.0000,450" & vbLf, text)
    End Sub
End Class
