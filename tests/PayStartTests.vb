Imports pay

''' <summary>The payroll program's start and its Help menu, on the stand-ins.</summary>
Public Class PayStartTests
    Implements IDisposable

    Public Sub New()
        Ui.Reset()
        Payroll.Reset()
        ' A trial install on its server: the server's POS row, no voucher.
        Db.Exec("4PAY", "DELETE FROM POS")
        Db.Exec("4PAY", "INSERT INTO POS (POS_Name, POS_IPAddress) VALUES ('Server', 'localhost')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Payroll.Close()
    End Sub

    ''' <summary>What the licence server stand-in refused since the test began (its log, LICENCE_LOG).</summary>
    Private ReadOnly LogStart As Long = New IO.FileInfo(Payroll.LicenceLog).Length
    Private Function Refused() As String
        Using f As New IO.FileStream(Payroll.LicenceLog, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            f.Seek(LogStart, IO.SeekOrigin.Begin)
            Return New IO.StreamReader(f).ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub StartShowsTheSplashWhoseLicenceCheckTheServerRefusesAndTheProgramEnds()
        Dim before = X("search --onlyvisible --name .")
        Using p = Process.Start(New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "pay.exe")) With {.UseShellExecute = False})
            Dim splash = NewWindow("About 4PAY", before)
            ' The check's message box (titled with the program's name) once the licence server refused.
            Dim message = NewWindow("pay", before)
            X("windowfocus --sync " & message & " key Return")
            ' Past the message the trial has expired: the registration's date check asks the server again, is refused, and the program ends.
            Dim ended = p.WaitForExit(20000)
            If Not ended Then p.Kill()
            Assert.NotEqual("", splash)
            Assert.NotEqual("", message)
            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Refused(), "GetUTCDate: refused").Count)
            Assert.True(ended)
            Assert.Equal("", NewWindow("Select a Company", before, 1))
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutInternetShowsTheRegistrationWhoseRegisterLaterEndsTheExpiredTrial()
        ' A copy of the program whose licence server's host does not resolve.
        Dim bin = IO.Path.Combine(IO.Path.GetTempPath(), "pay-offline")
        IO.Directory.CreateDirectory(bin)
        For Each f In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(n) n.EndsWith(".dll") OrElse n.EndsWith("pay.exe"))
            IO.File.Copy(f, IO.Path.Combine(bin, IO.Path.GetFileName(f)), True)
        Next
        Dim config = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "pay.exe.config"))
        IO.File.WriteAllText(IO.Path.Combine(bin, "pay.exe.config"), config.Replace(New Uri(LicenceUrl).GetLeftPart(UriPartial.Authority), "http://licence.invalid"))
        Dim before = X("search --onlyvisible --name .")
        Using p = Process.Start(New ProcessStartInfo("mono", IO.Path.Combine(bin, "pay.exe")) With {.UseShellExecute = False})
            ' No connection to the licence cloud: its message, then the registration.
            X("windowfocus --sync " & NewWindow("pay", before) & " key Return")
            Dim register = NewWindow("4PAY Registration", before)
            Dim shown = X("search --onlyvisible --name .")
            X("windowfocus --sync " & register & " key alt+l")
            Dim expired = NewWindow("pay", shown)
            X("windowfocus --sync " & expired & " key Return")
            Dim ended = p.WaitForExit(20000)
            If Not ended Then p.Kill()
            Assert.NotEqual("", register)
            Assert.NotEqual("", expired)
            Assert.True(ended)
        End Using
    End Sub

    <Fact>
    Public Sub CompanySearchFindsTheCompaniesAndLoginOpensTheMainFormWithMenusByPermission()
        Payroll.AddCompany(2, "Acme Retail", 32 + 8)
        Payroll.AddCompany(3, "Zenith Foods")
        Payroll.Open("retail")
        Assert.Equal({"Acme Payroll", "Acme Retail"}, Payroll.Search("acme "))
        Dim enabled As New List(Of String)
        Ui.Run(Sub()
                   For Each m As MenuItem In Main.Menu.MenuItems
                       If m.Enabled Then enabled.Add(m.Text.Replace("&", ""))
                   Next
               End Sub)
        ' Help (32) and Utilities (8): the permissions of Acme Retail's user.
        Assert.Equal({"Utilities", "Help"}, enabled)
        Assert.Equal("Acme Retail", Main.lblCompany.Text)
        Assert.Equal("Currently processing: January", Main.LblMonth.Text)
    End Sub

    <Fact>
    Public Sub HelpAboutOpensTheAboutBoxWithoutTheLicenceCheck()
        Payroll.Open()
        Dim about As Form = Payroll.Opens("Help", "About 4PAY")
        Dim version = ""
        Ui.Run(Sub()
                   version = Ui.Find(Of Label)(about, "LblApplicationVersionText").Text
                   about.Close()
               End Sub)
        Assert.Equal("About 4PAY", about.Text)
        Assert.Equal("Application Version: 1.0.0", version)
        Assert.Equal("", Refused())
    End Sub

    <Fact>
    Public Sub HelpDownloadLatestUpgradeDownloadsItEndsTheProgramAndRunsTheUpgrade()
        Dim exe = "C:\4PAYUpgrade\4PAYSQLEXEUpgrades.exe", log = "4PAYSQLEXEUpgrades.log"
        IO.File.Delete(exe) : IO.File.Delete(log)
        Using p = BackupRestoreTests.StartHost(GetType(PayStartTests).GetMethod(NameOf(DownloadHost)))
            Assert.True(p.WaitForExit(120000))
            Assert.Equal("progress 100, ended True", p.StandardOutput.ReadToEnd().Trim())
        End Using
        Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "4PAYSQLEXEUpgrades.exe")), IO.File.ReadAllBytes(exe))
        ' The upgrade stand-in, run by the payroll as it ended, writes its line.
        For i = 1 To 50
            If IO.File.Exists(log) Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Assert.Contains("4PAYSQLEXEUpgrades: ", IO.File.ReadAllText(log))
    End Sub

    ''' <summary>
    ''' PayHost.exe's Main (the payroll ends itself): behind the licence check, Help, Download Latest 4PAY Upgrade, its
    ''' button; writes how far the download's progress bar came and whether the program ended (no backup on the way).
    ''' </summary>
    Public Shared Sub DownloadHost()
        Ui.Answers.Enqueue("No")
        Payroll.Open()
        Dim bar As ProgressBar = Nothing
        Ui.Run(Sub() bar = Global.pay.My.MyProject.Forms.frmShowDownloadProgress.ProgressBar1)
        Dim upgrade = Payroll.Opens("Help", "Download Latest 4PAY Upgrade")
        Ui.Run(Sub() CType(upgrade, frmCheckforUpdate).btnInstall.PerformClick())
        For i = 1 To 300
            If Payroll.Main.IsDisposed Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Console.WriteLine("progress " & bar.Value & ", ended " & Payroll.Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpVerifyLicenseRunsTheCheckWhichTheLicenceServerRefusesAndTheProgramEnds()
        Using p = BackupRestoreTests.StartHost(GetType(PayStartTests).GetMethod(NameOf(VerifyHost)))
            Assert.True(p.WaitForExit(60000))
            Dim messages = p.StandardOutput.ReadToEnd()
            Assert.Contains("There occured some error while establishing 4Pay license cloud, please contact with 4Pay support!", messages)
            Assert.DoesNotContain("successfully verified", messages)
        End Using
        ' Asked twice: the trial's date check, then the registration's, refused again, which ends the program.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Refused(), "GetUTCDate: refused").Count)
    End Sub

    ''' <summary>PayHost.exe's Main: behind the licence check, Help, Verify License; writes the messages answered as the program ends.</summary>
    Public Shared Sub VerifyHost()
        Payroll.Open()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Console.WriteLine(String.Join(vbLf, Ui.Messages))
        Payroll.Click("Help", "Verify License")
    End Sub
End Class
