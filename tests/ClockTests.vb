Imports _4CLOCK

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The clocking manager console (001_4CLOCK), as the manager uses it, on the stand-ins.</summary>
Public Class ClockTests
    Implements IDisposable

    Private Console As frmLogin1

    Public Sub New()
        Ui.Reset()
        For Each t In {"Person", "Clock", "Clock1", "ClockSum", "ClockForlogins"}
            Db.Exec("cyretia", "DELETE FROM " & t)
        Next
        Db.Exec("cyretia", "DELETE FROM Company")
        Db.Exec("cyretia", "INSERT INTO Company (Company_Name) VALUES ('Acme Clocks')")
        Db.Exec("cyretia", "INSERT INTO Person (PersonID,Person_QuickAccess,Person_FirstName,Person_LastName,Person_Disabled) VALUES (1,'000','Admin','',0),(2,'111','Ann','Lee',0),(3,'222','Bob','Roe',1),(4,'333','Cid','Moe',0)")
        ' As the program starts: the connection, then the console (default forms belong to the UI thread).
        Ui.Run(Sub()
                   modRecordSet.OpenConnection()
                   ThreadErrors.Watch()
                   Console = Global._4CLOCK.My.MyProject.Forms.frmLogin1
                   Console.Show()
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Console.Dispose())
    End Sub

    Private Sub Clock(code As String, button As Button)
        Ui.Run(Sub()
                   Console.txtaccesscode.Text = code
                   button.PerformClick()
               End Sub)
    End Sub

    ' Clocks in by code, moves the login back by the given hours, then clocks out for the reason.
    Private Sub Worked(code As String, hours As Integer, reason As String)
        Clock(code, Console.Command4)
        Db.Exec("cyretia", "UPDATE Clock SET Tina_LoginDate=@p0 WHERE PersonID=(SELECT PersonID FROM Person WHERE Person_QuickAccess=@p1)", CStr(Now.AddHours(-hours)), code)
        Ui.OnForm("frmlogout", Sub(f)
                                   Dim box = Ui.Find(Of ComboBox)(f, "cmblogout")
                                   box.SelectedIndex = box.Items.IndexOf(reason)
                                   Ui.Find(Of Button)(f, "Command5").PerformClick()
                                   Ui.Find(Of Button)(f, "Command1").PerformClick()
                               End Sub)
        Clock(code, Console.Command5)
    End Sub

    ' Picks a name from the staff list, as the manager does before the per-person buttons.
    Private Sub Pick(name As String)
        Ui.Run(Sub()
                   Console.cmdview.PerformClick()
                   Console.DataList1.SelectedIndex = Console.DataList1.FindStringExact(name)
                   Ui.Raise(Console.DataList1, "OnClick")
               End Sub)
    End Sub

    ' The report that the button shows: its tables' rows by table name, and its texts.
    Private Function Report(button As Button) As Dictionary(Of String, DataTable)
        Dim tables As New Dictionary(Of String, DataTable)
        Ui.OnForm("frmdetail", Sub(f)
                                   Dim rpt = CType(CType(f, frmdetail).CRViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                                   For Each t In rpt.Database.Tables
                                       tables(t.Name) = t.Data
                                   Next
                                   CType(f, frmdetail).cmdclose.PerformClick()
                               End Sub)
        Ui.Run(Sub() button.PerformClick())
        Return tables
    End Function

    <Fact>
    Public Sub ViewListShowsEnabledStaffAndAPickSelects()
        Dim names As List(Of String) = Nothing
        Ui.Run(Sub()
                   Console.cmdview.PerformClick()
                   names = Console.DataList1.Items.Cast(Of Object).Select(Function(i) Console.DataList1.GetItemText(i)).ToList()
                   Console.DataList1.SelectedIndex = 1
                   Ui.Raise(Console.DataList1, "OnClick")
               End Sub)
        Assert.Equal({"Ann", "Cid"}, names)
        Assert.Equal("333", modRecordSet.lIDc)
        ' Back to Ann with the keys (no click): Login takes the highlighted name.
        Ui.Run(Sub()
                   Console.DataList1.SelectedIndex = 0
                   Console.Command4.PerformClick()
               End Sub)
        Assert.Equal(2, CInt(Db.Rows("cyretia", "SELECT * FROM Clock WHERE Tina_LoginCheck=1").Cast(Of DataRow).Single()("PersonID")))
    End Sub

    <Fact>
    Public Sub ClockInWritesClockRowsOnceAndRefusesUnknownAndDisabledCodes()
        Clock("111", Console.Command4)
        Clock("111", Console.Command4)
        Clock("999", Console.Command4)
        Clock("222", Console.Command4)
        Assert.Contains("successfully Logged In", Ui.Messages(0))
        Assert.Contains("already Logged In", Ui.Messages(1))
        Assert.Contains("not valid", Ui.Messages(2))
        Assert.Contains("not valid", Ui.Messages(3))
        Dim c = Db.Rows("cyretia", "SELECT * FROM Clock").Cast(Of DataRow).Single()
        Assert.Equal(2, CInt(c("PersonID")))
        Assert.True(CBool(c("Tina_LoginCheck")))
        Assert.Equal(1, Db.Rows("cyretia", "SELECT * FROM ClockSum WHERE PersonID=2").Count)
        Dim h = Db.Rows("cyretia", "SELECT * FROM Clock1")
        Assert.Equal(1, h.Count)
        Assert.Equal(CStr(Today), CStr(h(0)("Tina_Date")))
    End Sub

    <Theory>
    <InlineData("Lunch", "")>
    <InlineData("Other", "Dentist")>
    Public Sub ClockOutRecordsReasonTimeAndHours(reason As String, other As String)
        Clock("111", Console.Command4)
        ' Clocked in two hours ago.
        Db.Exec("cyretia", "UPDATE Clock SET Tina_LoginDate=@p0", CStr(Now.AddHours(-2)))
        Ui.OnForm("frmlogout", Sub(f)
                                   Dim box = Ui.Find(Of ComboBox)(f, "cmblogout")
                                   box.SelectedIndex = box.Items.IndexOf(reason)
                                   Ui.Find(Of TextBox)(f, "txtother").Text = other
                                   Ui.Find(Of Button)(f, "Command5").PerformClick()
                                   Ui.Find(Of Button)(f, "Command1").PerformClick()
                               End Sub)
        Clock("111", Console.Command5)
        Assert.Contains("successfully Logged out", Ui.Messages(1))
        Dim h = Db.Rows("cyretia", "SELECT * FROM Clock1")(0)
        Assert.Equal(If(other = "", reason, other), CStr(h("Tina_Reason1")))
        Assert.True(CBool(h("Tina_LogoutCheck1")))
        Assert.True(IsDate(h("Tina_LogoutDate1")))
        Assert.StartsWith("02:00:", CStr(h("Tina_HrsWorked1")))
        Assert.StartsWith("2:00:", CStr(Db.Rows("cyretia", "SELECT * FROM ClockSum")(0)("Tina_TotalHrsWorkeds")).TrimStart("0"c))
    End Sub

    <Fact>
    Public Sub ClockOutCarriesMinutesIntoTheRunningTotal()
        ' 40 minutes on top of 02:30:05 make 70 minutes, carried into the hours.
        Clock("111", Console.Command4)
        Db.Exec("cyretia", "UPDATE Clock SET Tina_LoginDate=@p0", CStr(Now.AddMinutes(-40)))
        Db.Exec("cyretia", "UPDATE ClockSum SET Tina_TotalHrsWorkeds = '02:30:05'")
        Ui.OnForm("frmlogout", Sub(f)
                                   Ui.Find(Of Button)(f, "Command5").PerformClick()
                                   Ui.Find(Of Button)(f, "Command1").PerformClick()
                               End Sub)
        Clock("111", Console.Command5)
        Assert.StartsWith("03:10:0", CStr(Db.Rows("cyretia", "SELECT * FROM ClockSum")(0)("Tina_TotalHrsWorkeds")))
    End Sub

    ' Manual clocking of the picked name: the login and logout picked, the reason, then Update.
    Private Sub ClockManually(who As String, login As Date, logout As Date)
        For Each t In {login, logout}
            Ui.OnForm("frmdatepicker", Sub(d)
                                           CType(d, frmdatepicker).DTPicker1.Value = t.Date
                                           CType(d, frmdatepicker).DTPicker2.Value = t
                                           CType(d, frmdatepicker).cmdok.PerformClick()
                                       End Sub)
        Next
        Ui.OnForm("frmmaintaindb", Sub(f)
                                       Ui.Find(Of Button)(f, "cmdin").PerformClick()
                                       Ui.Find(Of Button)(f, "cmdout").PerformClick()
                                       Ui.Find(Of Button)(f, "Command5").PerformClick()
                                       Ui.Find(Of Button)(f, "Command1").PerformClick()
                                   End Sub)
        Pick(who)
        Ui.Run(Sub() Console.cmdmaintaindb.PerformClick())
    End Sub

    <Fact>
    Public Sub ManualClockingFixesAMissingLogoutAndRefusesWithoutOne()
        Clock("111", Console.Command4)
        For Each who In {"Ann", "Cid"}
            ClockManually(who, #12/14/2026 08:00:00#, #12/14/2026 16:30:15#)
        Next
        Assert.Contains("Updated Successfully", Ui.Messages(1))
        Assert.Contains("forgot to logout", Ui.Messages(2))
        Dim h = Db.Rows("cyretia", "SELECT * FROM Clock1")(0)
        Assert.Equal("2026/12/14 16:30:15", CStr(h("Tina_LogoutDate1")))
        Assert.Equal("Maintenance", CStr(h("Tina_Reason1")))
        Assert.Equal("08:30:15", CStr(h("Tina_HrsWorked1")))
        Assert.False(CBool(Db.Rows("cyretia", "SELECT * FROM Clock")(0)("Tina_LoginCheck")))
    End Sub

    <Fact>
    Public Sub ManualClockingAddsTheSessionToTheRunningTotal()
        ' A running total of 10 hours and a session of 1:02:03 need no carry.
        Clock("111", Console.Command4)
        Db.Exec("cyretia", "UPDATE ClockSum SET Tina_TotalHrsWorkeds = '10:00:00' WHERE PersonID = 2")
        ClockManually("Ann", #12/14/2026 08:00:00#, #12/14/2026 09:02:03#)
        Assert.Equal("11:02:03", CStr(Db.Rows("cyretia", "SELECT * FROM ClockSum WHERE PersonID = 2")(0)("Tina_TotalHrsWorkeds")))
        ' 08:59:30 and 0:10:40 carry seconds and minutes up to 9 hours.
        Clock("111", Console.Command4)
        Db.Exec("cyretia", "UPDATE ClockSum SET Tina_TotalHrsWorkeds = '08:59:30' WHERE PersonID = 2")
        ClockManually("Ann", #12/14/2026 08:00:00#, #12/14/2026 08:10:40#)
        Assert.Equal("09:10:10", CStr(Db.Rows("cyretia", "SELECT * FROM ClockSum WHERE PersonID = 2")(0)("Tina_TotalHrsWorkeds")))
    End Sub

    <Fact>
    Public Sub StaffStatusReportsWhoIsInAndWhoWentOutForAReason()
        Clock("111", Console.Command4)
        Worked("333", 1, "Lunch")
        ' Without the Company row "Logged In" fails: the error dialog, Continue, and the console goes on.
        Db.Exec("cyretia", "DELETE FROM Company")
        Ui.OnForm("frmshow", Sub(f)
                                 Ui.AsUser(AddressOf Ui.Find(Of Button)(f, "Command5").PerformClick)
                                 Ui.Find(Of Button)(f, "Command1").PerformClick()
                             End Sub)
        Ui.Run(Sub() Console.cmdshow.PerformClick())
        Db.Exec("cyretia", "INSERT INTO Company (Company_Name) VALUES ('Acme Clocks')")
        ' A deleted reason leaves a gap in the IDs: the reasons after it are still listed.
        Db.Exec("cyretia", "DELETE FROM LogoutReason WHERE LogoutReason = 'Meeting'")
        Dim listed As New List(Of String)
        Dim reports As New List(Of Dictionary(Of String, DataTable))
        For Each choice In {"Logged In", "Lunch"}
            Ui.OnForm("frmshow", Sub(f)
                                     Dim box = Ui.Find(Of ComboBox)(f, "cmbshow")
                                     listed.AddRange(box.Items.Cast(Of Object).Select(Function(i) CStr(i)))
                                     box.SelectedIndex = box.Items.IndexOf(choice)
                                     reports.Add(Report(Ui.Find(Of Button)(f, "Command5")))
                                     Ui.Find(Of Button)(f, "Command1").PerformClick()
                                 End Sub)
            Ui.Run(Sub() Console.cmdshow.PerformClick())
        Next
        Assert.Equal("Ann", CStr(reports(0)("ado").Rows.Cast(Of DataRow).Single()("Name")))
        Assert.Equal(4, CInt(reports(1)("ado").Rows.Cast(Of DataRow).Single()("PersonID")))
        Assert.Equal(0, Db.Rows("cyretia", "SELECT * FROM ClockForlogins").Count)
        Assert.StartsWith("Either BOF or EOF is True", Ui.Messages(3))
        Db.Exec("cyretia", "INSERT INTO LogoutReason (LogoutReason) VALUES ('Meeting')")
        Assert.Contains("Sick", listed)
    End Sub

    <Fact>
    Public Sub ClockingReportsShowTheSelectedAndAllStaff()
        Worked("111", 2, "Lunch")
        Worked("333", 3, "Lunch")
        Pick("Ann")
        Dim detail = Report(Console.cmddetail)
        Dim summary = Report(Console.cmdsel)
        Dim all = Report(Console.cmdSummaryReport)
        Dim allDetail = Report(Console.cmdall)
        Assert.Equal(2, CInt(detail("Clock1").Rows.Cast(Of DataRow).Single()("PersonID")))
        Assert.StartsWith("2:00:", CStr(summary("ClockSum").Rows(0)("Tina_TotalHrsWorkeds")).TrimStart("0"c))
        Assert.Equal(2, all("Clocksum").Rows.Count)
        Assert.Equal(2, allDetail("Person").Rows.Count)
    End Sub

    <Fact>
    Public Sub ExportAndMonthEndWriteTheHoursThenResetOnlyAfterYes()
        Worked("111", 2, "Lunch")
        Dim file = modRecordSet.serverPath & "4CLOCK" & Format(Today, "yyyyMMdd") & ".csv"
        IO.File.Delete(file)
        Ui.Run(Sub() Console.cmdexport.PerformClick())
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("Ann,Lee,", lines(1))
        Ui.Answers.Enqueue("No")
        Ui.Run(Sub() Console.cmdmonthend.PerformClick())
        Assert.Equal(1, Db.Rows("cyretia", "SELECT * FROM Clock1").Count)
        IO.File.Delete(file)
        Ui.Answers.Enqueue("Yes")
        Ui.Run(Sub() Console.cmdmonthend.PerformClick())
        Assert.True(IO.File.Exists(file))
        Assert.Equal(0, Db.Rows("cyretia", "SELECT * FROM Clock1").Count)
        Assert.Equal("0", CStr(Db.Rows("cyretia", "SELECT * FROM ClockSum")(0)("Tina_TotalHrsWorkeds")))
    End Sub

    <Fact>
    Public Sub ExitLogsOutThoseStillClockedInOnePerClick()
        Clock("111", Console.Command4)
        Clock("333", Console.Command4)
        ' Ann: 40 minutes on top of 02:30:05 carry into the hours.
        Db.Exec("cyretia", "UPDATE Clock SET Tina_LoginDate=@p0 WHERE PersonID = 2", CStr(Now.AddMinutes(-40)))
        Db.Exec("cyretia", "UPDATE ClockSum SET Tina_TotalHrsWorkeds = '02:30:05' WHERE PersonID = 2")
        Ui.Answers.Enqueue("Yes")
        Ui.OnForm("frmformaintenaicenew", Sub(f)
                                              Ui.Find(Of Button)(f, "Command5").PerformClick()
                                              Ui.Find(Of Button)(f, "Command5").PerformClick()
                                              Ui.Find(Of Button)(f, "Command1").PerformClick()
                                          End Sub)
        Ui.Run(Sub() Console.Command3.PerformClick())
        Assert.Equal({"Going Home", "Going Home"}, Db.Rows("cyretia", "SELECT * FROM Clock1").Cast(Of DataRow).Select(Function(r) CStr(r("Tina_Reason1"))))
        Assert.Equal(0, Db.Rows("cyretia", "SELECT * FROM Clock WHERE Tina_LoginCheck=1").Count)
        Assert.StartsWith("03:10:0", CStr(Db.Rows("cyretia", "SELECT * FROM ClockSum WHERE PersonID = 2")(0)("Tina_TotalHrsWorkeds")))
    End Sub
End Class

''' <summary>The console as its own program, started the way the user starts it.</summary>
Public Class ClockStartTests
    <Fact>
    Public Sub StartOpensTheConsoleAndExitEndsIt()
        Db.Exec("cyretia", "DELETE FROM Clock")
        Using p = Process.Start(New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "4CLOCK.exe")) With {.UseShellExecute = False})
            ' Visible, so the console is shown and takes clicks.
            Dim window = X("search --sync --onlyvisible --name ""Manager - 4CLOCK""").Split(ChrW(10)).First()
            Assert.NotEqual("", window)
            ' Nobody is clocked in, so Exit (Command3 at 304,456) ends the program.
            X("mousemove --window " & window & " 344 484 click 1")
            Dim ended = p.WaitForExit(20000)
            If Not ended Then p.Kill()
            Assert.True(ended)
        End Using
    End Sub

End Class
