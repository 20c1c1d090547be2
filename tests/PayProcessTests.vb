Imports System.Data
Imports pay

''' <summary>Payroll processing (002_pay): wage period update, period end, CSV export, imports.</summary>
Public Class PayProcessTests
    Implements IDisposable

    Public Sub New()
        Ui.Reset()
        Payroll.Reset()
        For Each t In {"Person", "PersonData", "Wages", "PeriodEndLog", "WageUpdated", "AllAdd", "AllSub", "Coin", "LoanTran", "WageAdd", "WageSub", "PersonAdd", "PersonSub"}
            Db.Exec("4PAY", "DELETE FROM " & t)
        Next
    End Sub

    Private ReadOnly Folder As String = Environment.CurrentDirectory

    Public Sub Dispose() Implements IDisposable.Dispose
        Payroll.Close()
        Environment.CurrentDirectory = Folder
        ' After a period end the company login stays open under Mono (Payroll.Close's Close leaves it): the next test needs it gone.
        Ui.Run(Sub() Application.OpenForms.OfType(Of frmCompanyLogin).ToList().ForEach(Sub(f) f.Dispose()))
    End Sub

    ' A monthly employee of company 1 with the given monthly salary and, when hours are given, a wage row for period 1 of this year.
    Private Sub Employee(id As Integer, name As String, salary As Decimal, Optional hours As Double = 0)
        Db.Exec("4PAY", "INSERT INTO Person (PersonID, CompanyID, Person_FirstName, Person_LastName, Person_Disabled, POSPersonID) VALUES (@p0, 1, @p1, 'Lee', 0, @p0)", id, name)
        Db.Exec("4PAY", "INSERT INTO PersonData (PersonData_PersonID, PersonData_Salary, PersonData_Interval, PersonHours) VALUES (@p0, @p1, 'Monthly', 173)", id, salary)
        If hours > 0 Then Db.Exec("4PAY", "INSERT INTO Wages (Wage_PersonID, Wage_PayPeriod, Wage_PayPeriodNumber, [Interval], Start_Date, End_Date, RegHRS, TotHPay) VALUES (@p0, 'January', 1, 3, @p1, @p2, @p3, 1)", id, Today.Year & "/01/01", Today.Year & "/01/31", hours)
    End Sub

    ' Imports the text as a file picked in the form's open-file dialog (Mono's OpenFileDialog), as the user picks it.
    Private Sub Import(caption As String, text As String)
        Dim file = IO.Path.GetFullPath("import" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".csv")
        IO.File.WriteAllText(file, text)
        Ui.OnForm(If(caption = "Import Hours", "frmImportWHours", "frmImportEmployee"), Sub(f)
                                                                                          Dim fd = CType(f.GetType().GetField("_openFD", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), OpenFileDialog)
                                                                                          Ui.OnForm("", Sub(d)
                                                                                                            Dim field = Function(n As String) fd.GetType().BaseType.GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(fd)
                                                                                                            CType(field("fileNameComboBox"), ComboBox).Text = file
                                                                                                            CType(field("openSaveButton"), Button).PerformClick()
                                                                                                        End Sub)
                                                                                          Ui.Find(Of Button)(f, "cmdImport").PerformClick()
                                                                                          f.Close()
                                                                                      End Sub)
        Payroll.Click("Utilities", caption)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub WagePeriodUpdateRecalculatesEveryEmployeesWageAndShowsTheReport()
        Employee(1, "Ann", 17300, 173)
        Employee(2, "Bob", 8650, 173)
        Payroll.Open()
        Dim tables As New Dictionary(Of String, DataTable)
        Dim title = ""
        ' The report viewer (frmdetail, a form without a Name): its tables and title.
        Ui.OnForm("", Sub(f)
                          Dim rpt = CType(CType(f, frmdetail).CRViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                          For Each t In rpt.Database.Tables
                              tables(t.Name) = t.Data
                          Next
                          title = CType(rpt.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text
                          f.Close()
                      End Sub)
        Ui.OnForm("frmWageUpdateProgress", Sub(f)
                                               Ui.Find(Of RadioButton)(f, "optMonthly").Checked = True
                                               Ui.Find(Of Button)(f, "cmdRun").PerformClick()
                                           End Sub)
        Payroll.Click("Update", "Wage Period Update")
        Dim w = Db.Rows("4PAY", "SELECT * FROM Wages ORDER BY Wage_PersonID")
        Assert.Equal(2, w.Count)
        Assert.Equal(17300D, CDec(w(0)("TotGPay")))
        Assert.Equal(8650D, CDec(w(1)("TotGPay")))
        Assert.Equal("Wages Period Update For January " & Today.Year, title)
        Assert.Contains(tables.Values, Function(t) t.Columns.Contains("Person_FirstName") AndAlso t.Rows.Count = 2)
        Assert.Equal(1, Db.Rows("4PAY", "SELECT * FROM WageUpdated WHERE CompanyID=1").Count)
    End Sub

    <Fact>
    Public Sub PeriodEndBacksUpMarksWagesProcessedDisablesResignedStaffAdvancesThePeriodAndLogsIt()
        Employee(1, "Ann", 17300, 173)
        Employee(2, "Bob", 8650, 173)
        Db.Exec("4PAY", "UPDATE PersonData SET PersonData_ResignDate='2020-01-31' WHERE PersonData_PersonID=2")
        Db.Exec("4PAY", "UPDATE CompanyData SET CompanyData_Period=12")
        Db.Exec("4PAY", "UPDATE Wages SET Wage_PayPeriodNumber=12")
        ' As the program runs: in the data folder beside the SQL Server stand-in, with the backup program in place.
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(Payroll.LicenceLog)
        IO.File.Copy(IO.Path.Combine(Folder, "4Paybackup.exe"), "c:\4Pay\4Paybackup.exe", True)
        Dim archives = IO.Directory.GetFiles(".", "4PAY_*.rar").Length
        Payroll.Open()
        Ui.Answers.Enqueue("Yes") ' go ahead
        Ui.Answers.Enqueue("Yes") ' disable resigned employees
        Ui.OnForm("frmPeriodEndProgress", Sub(f)
                                              Ui.Find(Of RadioButton)(f, "optMonthend").Checked = True
                                              Ui.Find(Of Button)(f, "cmdProcess").PerformClick()
                                          End Sub)
        Payroll.Click("Period End", "Run Period End")
        ' The backup program's archive, holding the database's backup.
        Dim made = IO.Directory.GetFiles(".", "4PAY_*.rar").Select(Function(f) New IO.FileInfo(f)).OrderBy(Function(f) f.LastWriteTime).ToList()
        Assert.Equal(archives + 1, made.Count)
        Assert.True(made.Last().Length > 1000)
        Assert.Contains(Ui.Messages, Function(m) m.StartsWith("Period end complete." & vbCrLf & "Now in Period January"))
        Assert.Equal(2, Db.Rows("4PAY", "SELECT * FROM Wages WHERE Processed=1").Count)
        Assert.Equal({False, True}, Db.Rows("4PAY", "SELECT Person_Disabled FROM Person ORDER BY PersonID").Cast(Of DataRow).Select(Function(r) CBool(r(0))))
        Dim c = Db.Rows("4PAY", "SELECT * FROM CompanyData")(0)
        Assert.Equal(1, CInt(c("CompanyData_Period")))
        Assert.Equal(Today.Year + 1, CInt(c("CompanyData_Year")))
        Dim log = Db.Rows("4PAY", "SELECT * FROM PeriodEndLog")(0)
        Assert.Equal("Monthly", log("PayInterval"))
        Assert.Equal(12, CInt(log("Wage_PayPeriodNumber")))
        Assert.Equal(Today.Year, CInt(log("PeriodYear")))
        Assert.Equal(1, Db.Rows("4PAY", "SELECT * FROM WageUpdated").Count)
        ' The next period starts empty: its wage update finds nothing.
        Ui.OnForm("frmWageUpdateProgress", Sub(f)
                                               Ui.Find(Of RadioButton)(f, "optMonthly").Checked = True
                                               Ui.Find(Of Button)(f, "cmdRun").PerformClick()
                                           End Sub)
        Payroll.Click("Update", "Wage Period Update")
        Assert.Equal("No wages to update.", Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub ExportCsvWritesTheClockHoursOfTheDateRange()
        Employee(5, "Ann", 17300)
        Employee(6, "Bob", 8650)
        For Each t In {"Person", "Clock", "Clock1", "ClockSum"}
            Db.Exec("cyretia", "DELETE FROM " & t)
        Next
        Db.Exec("cyretia", "SET IDENTITY_INSERT Person ON; INSERT INTO Person (PersonID, Person_QuickAccess, Person_FirstName, Person_LastName, Person_Disabled) VALUES (5, '111', 'Ann', 'Lee', 0), (6, '222', 'Bob', 'Lee', 0); SET IDENTITY_INSERT Person OFF")
        ' Bob last clocked out 40 days ago.
        Db.Exec("cyretia", "INSERT INTO ClockSum (PersonID, Tina_LogoutDates, Tina_TotalHrsWorkeds) VALUES (6, @p0, '3')", Today.AddDays(-40).ToString("yyyy/MM/dd h:mm:ss tt"))
        ' As on the PC, each program keeps the date format that its start sets (Ui.Run would carry the test's into each call).
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Using Threading.ExecutionContext.SuppressFlow()
            Try
                ' Ann clocks in and out at the clock console (001_4CLOCK), as it starts.
                Dim console As Global._4CLOCK.frmLogin1 = Nothing
                Ui.Run(Sub()
                           Global._4CLOCK.modRecordSet.OpenConnection()
                           console = Global._4CLOCK.My.MyProject.Forms.frmLogin1
                           console.Show()
                           console.txtaccesscode.Text = "111"
                           console.Command4.PerformClick()
                       End Sub)
                Ui.OnForm("frmlogout", Sub(f)
                                           Dim box = Ui.Find(Of ComboBox)(f, "cmblogout")
                                           box.SelectedIndex = box.Items.IndexOf("Lunch")
                                           Ui.Find(Of Button)(f, "Command5").PerformClick()
                                           Ui.Find(Of Button)(f, "Command1").PerformClick()
                                       End Sub)
                Ui.Run(Sub()
                           console.txtaccesscode.Text = "111"
                           console.Command5.PerformClick()
                           console.Dispose()
                       End Sub)
                Payroll.Open()
                Ui.OnForm("frmDateRange", Sub(f)
                                              CType(f, frmDateRange).dtpStart.Value = Today.AddDays(-1)
                                              CType(f, frmDateRange).dtpEnd.Value = Today
                                              Ui.Find(Of Button)(f, "cmdOk").PerformClick()
                                          End Sub)
                Payroll.Click("Utilities", "Export CSV")
            Finally
                Ui.Run(Sub() Threading.Thread.CurrentThread.CurrentCulture = culture)
            End Try
        End Using
        Dim file = modRecordSet.serverPath & "4CLOCK" & Today.ToString("yyyyMMdd") & ".csv"
        Assert.Contains("successfully exported to : " & file, Ui.Messages.Last())
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal({"""Person_FirstName"",""Person_LastName"",""Tina_TotalHrsWorkeds"","}, lines.Take(1))
        Assert.StartsWith("Ann,Lee,00:00:0", lines.Skip(1).Single())
    End Sub

    <Fact>
    Public Sub ImportHoursWritesTheHoursOfEachRowIntoTheWageOfThePeriod()
        Employee(1, "Ann", 17300, 100)
        Employee(2, "Bob", 8650)
        Payroll.Open()
        Import("Import Hours", "PersonId,RegHRS,HRS13,HRS15,HRS20,NSHRS" & vbCrLf & "1,160,2,3,4,5" & vbCrLf & "2,80,0,1.5,0,0" & vbCrLf)
        Assert.Equal("Import process completed.", Ui.Messages.Last())
        Dim w = Db.Rows("4PAY", "SELECT * FROM Wages ORDER BY Wage_PersonID")
        Assert.Equal(2, w.Count)
        Assert.Equal({160.0, 2, 3, 4, 5}, {"RegHRS", "HRS13", "HRS15", "HRS20", "NSHRS"}.Select(Function(c) CDbl(w(0)(c))))
        Assert.Equal({80.0, 0, 1.5, 0, 0}, {"RegHRS", "HRS13", "HRS15", "HRS20", "NSHRS"}.Select(Function(c) CDbl(w(1)(c))))
        Assert.Equal({"January", "January"}, {CStr(w(0)("Wage_PayPeriod")), CStr(w(1)("Wage_PayPeriod"))})
        Assert.Equal(1, CInt(w(1)("Wage_PayPeriodNumber")))
    End Sub

    <Fact>
    Public Sub ImportEmployeeAddsEachRowToTheCompanyAndReportsBlankLines()
        Payroll.Open()
        Import("Import Employee Details", "FirstName,LastName,Mobile,Email,IdNo,Salary,PayInterval,Hours,Sex,DateEmployed,MaritalStatus,Children,DOB" & vbCrLf &
               "Cleo,Ngubane,0821234567,cleo@x.co,8001015009087,12000,Monthly,173,F,3/1/2020,Married,2,1/1/1980" & vbCrLf &
               ",Nobody,,,,,,,,,,," & vbCrLf &
               "Dan,Roe,,,,900,Weekly,45,m,,Single,0," & vbCrLf)
        Assert.Equal({"First Name is blank at row no : 3", "Import process completed."}, Ui.Messages)
        Dim p = Db.Rows("4PAY", "SELECT * FROM Person INNER JOIN PersonData ON PersonID=PersonData_PersonID ORDER BY PersonID")
        Assert.Equal(2, p.Count)
        Assert.Equal({"Cleo", "Ngubane", "0821234567", "Female", "Monthly", "Married"}, {"Person_FirstName", "Person_LastName", "Person_Cell", "PersonData_Sex", "PersonData_Interval", "PersonData_MStatus"}.Select(Function(c) CStr(p(0)(c))))
        Assert.Equal(12000D, CDec(p(0)("PersonData_Salary")))
        Assert.Equal(#3/1/2020#, CDate(p(0)("PersonData_EmployDate")))
        Assert.Equal(CStr(p(0)("PersonID")), CStr(p(0)("Person_QuickAccess")))
        Assert.Equal({"Dan", "Male", "Weekly"}, {"Person_FirstName", "PersonData_Sex", "PersonData_Interval"}.Select(Function(c) CStr(p(1)(c))))
        ' They belong to the company logged in: Periodic Inputs lists them.
        Dim listed As List(Of String) = Nothing
        Ui.OnForm("frmStaffList", Sub(list)
                                      listed = Ui.Find(Of DataGridView)(list, "DataList3").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
                                      list.Close()
                                  End Sub)
        Payroll.Click("Wages Maintenance", "Maintain Periodic Inputs")
        Assert.Equal({"Cleo Ngubane", "Dan Roe"}, listed)
    End Sub
End Class
