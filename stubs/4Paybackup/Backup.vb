' Stands in for c:\4Pay\4Paybackup.exe, the payroll's backup program, which the payroll runs for Backup DB and at period end
' (frmLogin1.TakeBackup) and which is not part of the project. It backs the databases up through the SQL Server
' (BACKUP DATABASE ... TO DISK, into the server's backup directory) and packs the .bak files into one archive, as the restore
' (FrmRestoreProgress) unpacks it with unrar: <first database>_yyyyMMdd_HHmmss.rar in the current folder. The archive is
' a ZIP (RAR can't be written with free tools; Debian's unar, behind the unrar stand-in, reads both).
' The server and login are the payroll's ODBC data source 4PAY (HKCU\Software\ODBC\odbc.ini\4PAY).
'   4Paybackup.exe [database ...]      the databases to back up; none: the data source's database
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Compression

Module Backup
    Function Main(args As String()) As Integer
        Dim dsn = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ODBC\odbc.ini\4PAY")
        Dim dbs = If(args.Length > 0, args, {CStr(dsn.GetValue("Database"))})
        Dim s As New SqlConnectionStringBuilder With {.DataSource = CStr(dsn.GetValue("Server")), .UserID = CStr(dsn.GetValue("UserName")), .Password = CStr(dsn.GetValue("Password")), .InitialCatalog = "master", .Pooling = False}
        Dim rar = dbs(0) & Date.Now.ToString("_yyyyMMdd_HHmmss") & ".rar"
        File.Delete(rar) ' a second backup within the same second replaces the first
        Using con As New SqlConnection(s.ConnectionString), zip = ZipFile.Open(rar, ZipArchiveMode.Create)
            con.Open()
            Dim cmd As New SqlCommand("EXECUTE master.dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'SOFTWARE\Microsoft\MSSQLServer\MSSQLServer', N'BackupDirectory'", con)
            Dim dir As String
            Using r = cmd.ExecuteReader()
                r.Read() : dir = CStr(r("Data"))
            End Using
            For Each db In dbs
                Dim bak = dir & "\" & db & ".bak"
                cmd.CommandText = "BACKUP DATABASE @db TO DISK = @file WITH INIT"
                cmd.Parameters.Clear() : cmd.Parameters.AddWithValue("@db", db) : cmd.Parameters.AddWithValue("@file", bak)
                cmd.ExecuteNonQuery()
                zip.CreateEntryFromFile(bak, db & ".bak")
                File.Delete(bak)
            Next
        End Using
        Console.WriteLine(Path.GetFullPath(rar))
        Return 0
    End Function
End Module
