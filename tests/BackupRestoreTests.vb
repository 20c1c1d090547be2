Imports System.IO
Imports System.Reflection
Imports System.Reflection.Emit
Imports pay

''' <summary>
''' Backup DB and Restore DB of the payroll program, and the restore tool selneDex, on the stand-ins.
''' The restores end their program (End), so they run in a process of their own, driven as a user does (xdotool).
''' </summary>
Public Class BackupRestoreTests
    Implements IDisposable

    Private Shared ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"
    ''' <summary>The restore's password: today's dd##MM.</summary>
    Private Shared ReadOnly Password As String = Date.Today.ToString("dd") & "##" & Date.Today.ToString("MM")

    Public Sub New()
        Ui.Reset()
        Payroll.Reset()
        ' As the start commands put them in the data folder: the backup program, unrar, cmd.exe on PATH.
        File.Copy(Bin & "4Paybackup.exe", "c:\4Pay\4Paybackup.exe", True)
        File.Copy(Bin & "unrar.exe", "C:\4PAY\unrar.exe", True)
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Payroll.Close()
    End Sub

    <Fact>
    Public Sub BackupDbWritesABackupOfThePayrollDatabase()
        Array.ForEach(Directory.GetFiles(".", "4PAY_*.rar"), AddressOf File.Delete)
        Payroll.Open()
        ServerPc()
        Payroll.Click("Utilities", "Backup Database")
        Dim rar = Directory.GetFiles(".", "4PAY_*.rar").Single()
        Using zip = Ionic.Zip.ZipFile.Read(rar), bak As New StreamReader(zip("4PAY.bak").OpenReader())
            Assert.Contains("Acme Payroll", bak.ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub RestoreDbRefusesAWrongPasswordAndRestoresABackupWithTodays()
        Dim rar = Backup("4PAY")
        Payroll.AddCompany(2, "Added after the backup")
        Using p = StartHost()
            ' Refused: its message, then the error dialog (Continue), and the payroll stays open for the second try.
            Dim refused = Type("Restore Authorization", "01##13")
            Assert.True(Drive(p, Password, rar, refused))
            Assert.Equal(0, p.ExitCode)
            Assert.Contains("The password you provided is incorrect!" & vbLf & "Cannot access a disposed object.", p.StandardOutput.ReadToEnd())
        End Using
        Assert.Equal({"Acme Payroll"}, Db.Rows("4PAY", "SELECT Company_Name FROM Company").Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub SelneDexRefusesAWrongPasswordAndRestoresABackupWithTodays()
        ' A server PC as the start command (run.sh selnedex) makes it; a DALRAZO database with a row, backed up.
        Directory.CreateDirectory("C:\DALRAZOServer\SqlData")
        Directory.CreateDirectory("C:\DALRAZOServer\SqlData\RestoreBackup\")
        File.Copy(Bin & "unrar.exe", "C:\DALRAZO\unrar.exe", True)
        Db.Exec("master", "IF NOT EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'DALRAZO') CREATE DATABASE DALRAZO")
        Db.Exec("DALRAZO", "IF NOT EXISTS (SELECT name FROM sysobjects WHERE name = 'Marker') CREATE TABLE Marker (Name nvarchar(50))")
        Db.Exec("DALRAZO", "DELETE FROM Marker")
        Db.Exec("DALRAZO", "INSERT INTO Marker VALUES ('backed up')")
        Dim rar = Backup("DALRAZO")
        Db.Exec("DALRAZO", "INSERT INTO Marker VALUES ('added after')")
        Using p = Start("mono", Bin & "selneDex.exe")
            Assert.True(Drive(p, "01##13"))
        End Using
        Assert.Equal(2, Db.Rows("DALRAZO", "SELECT * FROM Marker").Count)
        Using p = Start("mono", Bin & "selneDex.exe")
            Assert.True(Drive(p, Password, rar))
        End Using
        Assert.Equal({"backed up"}, Db.Rows("DALRAZO", "SELECT Name FROM Marker").Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        ' A second restore, from an archive without DALRAZO.bak (the payroll's), is refused: the database stays as it is.
        Db.Exec("DALRAZO", "INSERT INTO Marker VALUES ('added after')")
        rar = Backup("4PAY")
        Using p = Start("mono", Bin & "selneDex.exe")
            Assert.True(Drive(p, Password, rar))
        End Using
        Assert.Equal(2, Db.Rows("DALRAZO", "SELECT * FROM Marker").Count)
    End Sub

    ' The DSN's server is this PC as "." (port 1433); the tests' DSN names a port, so the program is told it runs on its server.
    Private Shared Sub ServerPc()
        modRecordSet.serverPath = "c:\4PayServer\"
    End Sub

    ' Backs the database up with the backup program (stubs/4Paybackup); gives the archive.
    Private Function Backup(database As String) As String
        Using p = Start("mono", "'c:\4Pay\4Paybackup.exe' " & database)
            Dim rar = p.StandardOutput.ReadToEnd().Trim()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
            Return rar
        End Using
    End Function

    ''' <summary>
    ''' PayHost.exe's Main: the payroll program behind its licence check (tests/Payroll.vb) clicks Restore Database
    ''' (twice, as a user does) and writes the messages it answered. A restore ends the process (End) before; a
    ''' refusal disposes the form in its Load, so its ShowDialog throws ObjectDisposedException after the message,
    ''' which the program's error dialog shows.
    ''' </summary>
    Public Shared Sub Host()
        Payroll.Open()
        ServerPc()
        For i = 1 To 2
            Ui.Run(Sub() Ui.AsUser(AddressOf Payroll.Menu("Utilities", "Restore Database").PerformClick))
            Console.WriteLine(String.Join(vbLf, Ui.Messages))
        Next
    End Sub

    ' The payroll program in a process of its own: PayHost.exe, written here, whose Main runs Host (or the Shared Sub given).
    Friend Shared Function StartHost(Optional host As MethodInfo = Nothing) As Process
        Dim asm = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("PayHost"), AssemblyBuilderAccess.Save, Bin)
        Dim t = asm.DefineDynamicModule("PayHost", "PayHost.exe").DefineType("PayHost")
        Dim main = t.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static)
        main.GetILGenerator().Emit(OpCodes.Call, If(host, GetType(BackupRestoreTests).GetMethod(NameOf(BackupRestoreTests.Host))))
        main.GetILGenerator().Emit(OpCodes.Ret)
        t.CreateType()
        asm.SetEntryPoint(main, PEFileKinds.WindowApplication)
        File.Delete(Bin & "PayHost.exe")
        asm.Save("PayHost.exe")
        Return Start("mono", Bin & "PayHost.exe")
    End Function

    Private Shared Function Start(exe As String, args As String) As Process
        Return Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
    End Function

    ' Types the password into the restore's password box (another than the one given) and, if given, the archive into
    ' its file dialog, then answers the program's message boxes with Return; true once the program ended.
    Private Function Drive(p As Process, pwd As String, Optional rar As String = Nothing, Optional before As String = "") As Boolean
        Type("Restore Authorization", pwd, before)
        If rar IsNot Nothing Then Type("Browse Backup File", Path.GetFullPath(rar))
        For i = 1 To 60
            If p.WaitForExit(1000) Then Return True
            Dim box = X("search --onlyvisible --name ""^selneDex$""").Split(ChrW(10)).First()
            If box <> "" Then X("windowfocus --sync " & box & " key Return")
        Next
        p.Kill()
        Return False
    End Function

    ' Types the text into the visible window of that name (another than the one given) and presses Return; gives the window.
    Private Function Type(window As String, text As String, Optional before As String = "") As String
        Dim w = NewWindow(window, before, 240)
        Threading.Thread.Sleep(2000) ' shown, the dialog takes keys once its box has the focus
        X("windowfocus --sync " & w & " type --delay 50 """ & text & """")
        X("windowfocus --sync " & w & " key Return")
        Return w
    End Function

End Class
