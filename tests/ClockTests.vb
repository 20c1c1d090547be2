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
        Db.Exec("cyretia", "INSERT INTO Person (PersonID,Person_QuickAccess,Person_FirstName,Person_LastName,Person_Disabled) VALUES (1,'000','Admin','',0),(2,'111','Ann','Lee',0),(3,'222','Bob','Roe',1),(4,'333','Cid','Moe',0)")
        ' As the program starts: the connection, then the console (default forms belong to the UI thread).
        Ui.Run(Sub()
                   modRecordSet.OpenConnection()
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

    <Fact>
    Public Sub StartOpensTheConsole()
        Using p = Process.Start(New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "4CLOCK.exe")) With {.UseShellExecute = False})
            Dim shown = False
            For i = 1 To 60
                Threading.Thread.Sleep(500)
                Dim x = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                shown = x.StandardOutput.ReadToEnd().Contains("Manager - 4CLOCK")
                If shown Then Exit For
            Next
            p.Kill()
            Assert.True(shown)
        End Using
    End Sub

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
End Class
