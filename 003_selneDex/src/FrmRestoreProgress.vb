Imports System.IO
Public Class FrmRestoreProgress
    ''' <summary>
    ''' Full path of the archive the user picked in Load; Timer1_Tick passes it to RestoreBackup.
    ''' </summary>
    Private BackupFile As String = String.Empty
    ''' <summary>
    ''' Holds the message from the most recent failed attempt to delete the copied archive during an
    ''' aborted restore.
    ''' </summary>
    Private Err As String = ""
    ''' <summary>
    ''' Built once when the form is created, so every WriteLog call in one run appends to the same
    ''' file; the name carries a UTC timestamp in the pattern UTC_dd_MMM_yyyy_H_mm_ss.
    ''' </summary>
    Private logFilePath As String = "C:\DALRAZOServer\SqlData\RestoreBackup\RestoreProgress_" + DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_H_mm_ss") + ".log"

    Private Sub FrmBackupProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The log file lives in this folder, so it must exist before the first WriteLog call.
        If Not System.IO.Directory.Exists("C:\DALRAZOServer\SqlData\RestoreBackup") Then
            System.IO.Directory.CreateDirectory("C:\DALRAZOServer\SqlData\RestoreBackup")
        End If

        WriteLog("Restore Started...")

        If Not System.IO.Directory.Exists("C:\DALRAZOServer\SqlData") Then
            MsgBox("Restore can be run from server PC only!")
            Me.Dispose()
            Exit Sub
        End If
        ' The expected answer is built from today's local date: the two-digit day, then "##", then
        ' the two-digit month.
        Dim BackupPwd As String = FrmInputBox.InputText("Restore Authorization")
        Dim msg As String = String.Empty


        If BackupPwd <> Date.Today.ToString("dd") & "##" & Date.Today.ToString("MM") Then
            MsgBox("The password you provided is incorrect!")
            Me.Dispose()
            Exit Sub
        End If

        Dim OFD As New OpenFileDialog
        With OFD
            .Title = "Browse Backup File"
            .Filter = "rar files (*.rar)|*.rar"

            .CheckFileExists = True
            .Multiselect = False
            ' The dialog result is not checked; if the user cancels, FileName stays empty and the
            ' next check aborts.
            .ShowDialog(Me)
        End With

        BackupFile = OFD.FileName
        If BackupFile = "" Then
            WriteLog("No backup file selected, restore process aborted...")
            Me.Dispose()
            Exit Sub
        End If
        If Not System.IO.File.Exists(BackupFile) Then
            msg = "The file " & BackupFile & " does not exists or is not accessible!"
            MsgBox(msg)
            WriteLog(msg)
            WriteLog("Restore process aborted...")
            MsgBox("write cleaning code!")

            Me.Dispose()
            Exit Sub
        End If
        ' Destination for a copy of the archive inside the restore folder, under the same file
        ' name.
        Dim BackupFilePth As String = "C:\DALRAZOServer\SqlData\RestoreBackup\" & Path.GetFileName(BackupFile)

        Application.DoEvents()
        ' Full paths are compared case-insensitively so an archive picked from the restore folder
        ' itself is not copied onto itself.
        If Not String.Equals(Path.GetFullPath(BackupFile), Path.GetFullPath(BackupFilePth), StringComparison.OrdinalIgnoreCase) Then
            System.IO.File.Copy(BackupFile, BackupFilePth, True)
        End If

        ' Local-time stamp that names the unrar output log, keeping logs from separate runs apart.
        Dim TimeStamp As String = DateTime.Now.ToString("dd-MMM-yyyy-H-mm-tt")
        If System.IO.File.Exists("C:\DALRAZO\unrar.exe") Then
            ' The last Shell argument (True) blocks until cmd exits, so extraction finishes before
            ' the .bak check below; x extracts into the restore folder, o+ overwrites existing
            ' files, and unrar's console output is redirected to the timestamped log.
            Shell("cmd.exe /c c:\DALRAZO\unrar /o+ x """ & BackupFile & """ C:\DALRAZOServer\SqlData\RestoreBackup\ > C:\DALRAZOServer\SqlData\RestoreBackup\" & TimeStamp & "_unrar.log", AppWinStyle.NormalFocus, True)
            WriteLog("cmd.exe /c c:\DALRAZO\unrar /o+ x """ & BackupFile & """ C:\DALRAZOServer\SqlData\RestoreBackup\")
        Else
            MsgBox("DALRAZO Restore process requires unrar.exe file at [C:\DALRAZO\] folder!Unable to continue..!")
            Me.Dispose()
            Exit Sub
        End If

        ' Only the main DALRAZO.bak is required here; month backups are optional and are looked
        ' for later in RestoreBackup.
        If Not System.IO.File.Exists("C:\DALRAZOServer\SqlData\RestoreBackup\DALRAZO.bak") Then
            MsgBox("No Backup files could be extract process can not continue!")
            WriteLog("No Backup files could be extract process can not continue!" & vbNewLine)
            Me.Dispose()
            Exit Sub
        End If

        ' The restore runs from the timer's Tick handler rather than inside Load, so Load can
        ' return first.
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Restores one database from RestoreBAKFileName.bak in databasePath, then shrinks it; any
    ''' failure is logged and shown, multi-user mode is put back, and a generic exception is thrown
    ''' at the end so the caller stops.
    ''' </summary>
    Protected Sub RestoreDataBase(ByVal RestoreDBName As String, ByVal RestoreBAKFileName As String, ByVal databasePath As String)
        Dim Con As SqlClient.SqlConnection
        Dim BackupDir As String = String.Empty
        Dim cmd As SqlClient.SqlCommand
        Dim RestoreSuccess As Boolean = True
        ' OpenSqlConnection sets Con to Nothing if it cannot connect, which the next check relies
        ' on.
        OpenSqlConnection(Con)
        If Not Con Is Nothing Then
            Try
                ' Reads SQL Server's configured backup directory from the instance registry key;
                ' the restore reads the .bak from there, so the file is copied into that folder
                ' first.
                cmd = New SqlClient.SqlCommand("EXECUTE [master].dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'SOFTWARE\Microsoft\MSSQLServer\MSSQLServer', N'BackupDirectory'", Con)

                Try
                    Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    reader.Read()
                    BackupDir = reader("Data").ToString()
                    reader.Close()
                Catch ex As Exception
                    ' Execution continues after this message with BackupDir still empty, so the
                    ' copy and restore below use that empty value.
                    MessageBox.Show("There occured an error while reading SQL Server backup directory!" & vbLf & ex.Message)
                End Try
                System.IO.File.Copy(databasePath & "\" & RestoreBAKFileName & ".bak", BackupDir & "\" & RestoreBAKFileName & ".bak", True)

                WriteLog("Setting database [" & RestoreDBName & "] to single user if it exists...")
                ' Single-user mode with ROLLBACK IMMEDIATE ends other sessions so RESTORE can
                ' replace the database. Names are escaped by doubling ] inside brackets and '
                ' inside string literals.
                cmd.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & RestoreDBName.Replace("'", "''") & "') alter database [" & RestoreDBName.Replace("]", "]]") & "] set single_user with rollback immediate"
                cmd.ExecuteNonQuery()

                ' Contains is case-sensitive: only names containing exactly "TFMMonth" use the
                ' TFMTemplate logical file names; all others are moved as DALRAZO and DALRAZO_log.
                If RestoreDBName.Contains("TFMMonth") Then
                    ' MOVE puts the data and log files at SQLData\<name>.mdf and <name>_log.ldf,
                    ' REPLACE overwrites an existing database, and STATS = 5 reports progress
                    ' every 5 percent.
                    cmd.CommandText = "RESTORE DATABASE [" & RestoreDBName.Replace("]", "]]") & "] FROM DISK='" & (BackupDir & "\" & RestoreBAKFileName).Replace("'", "''") & ".bak'  WITH FILE = 1 , MOVE 'TFMTemplate' TO 'C:\DALRAZOServer\SQLData\" & RestoreDBName.Replace("'", "''") & ".mdf', MOVE 'TFMTemplate_log' TO 'C:\DALRAZOServer\SQLData\" & RestoreDBName.Replace("'", "''") & "_log.ldf' ,  NOUNLOAD,  REPLACE,  STATS = 5"
                    cmd.ExecuteNonQuery()
                Else
                    cmd.CommandText = "RESTORE DATABASE [" & RestoreDBName.Replace("]", "]]") & "] FROM DISK='" & (BackupDir & "\" & RestoreBAKFileName).Replace("'", "''") & ".bak'  WITH FILE = 1, MOVE 'DALRAZO' TO 'C:\DALRAZOServer\SQLData\" & RestoreDBName.Replace("'", "''") & ".mdf', MOVE 'DALRAZO_log' TO 'C:\DALRAZOServer\SQLData\" & RestoreDBName.Replace("'", "''") & "_log.ldf' , NOUNLOAD,  REPLACE,  STATS = 5"
                    cmd.ExecuteNonQuery()
                End If

                ' Runs only after a successful restore; the catch block below issues the same
                ' statement on the failure path.
                cmd.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & RestoreDBName.Replace("'", "''") & "') alter database [" & RestoreDBName.Replace("]", "]]") & "] set multi_user"
                cmd.ExecuteNonQuery()
                WriteLog("Restoring [" & RestoreDBName & "] completed...")
                Try
                    ' Only the copy in the server backup directory is deleted. A failure here is
                    ' logged and does not count as a failed restore.
                    System.IO.File.Delete(BackupDir & "\" & RestoreBAKFileName & ".bak")
                Catch ex As Exception
                    WriteLog("Unable to delete the temp back file..." & ex.Message)
                End Try


                WriteLog("Setting database [" & RestoreDBName & "] back to multi user...")

                WriteLog("Compacting database [" & RestoreDBName & "]...")
                ' Shrinks the restored database, leaving 10 percent free space.
                cmd.CommandText = "DBCC SHRINKDATABASE ([" & RestoreDBName.Replace("]", "]]") & "], 10)"
                cmd.ExecuteNonQuery()
                WriteLog("Compacting database [" & RestoreDBName & "] completed...")

            Catch ex As Exception
                ' The exception is not rethrown here. The flag makes the throw at the end of the
                ' method run after the cleanup below has been attempted.
                RestoreSuccess = False
                Me.WriteLog("Restore failed for DB: " & RestoreDBName & ", RestoreBAKFileName-" & RestoreBAKFileName & ", DatabasePath-" & databasePath + vbTab + ex.Message + cmd.CommandText)
                MsgBox("Restore failed for DB: " & RestoreDBName & ", RestoreBAKFileName-" & RestoreBAKFileName & ", DatabasePath-" & databasePath + vbTab + ex.Message + cmd.CommandText)
                Try
                    cmd.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & RestoreDBName.Replace("'", "''") & "') alter database [" & RestoreDBName.Replace("]", "]]") & "] set multi_user"
                    cmd.ExecuteNonQuery()
                Catch ee As Exception
                    WriteLog("Unable to set database [" & RestoreDBName & "] back to multi user..." & ee.Message)
                End Try
            End Try
        Else
            ' No connection could be opened, so nothing was restored.
            RestoreSuccess = False
            WriteLog("Some issue occured in ADODB connection.")
        End If
        If Not RestoreSuccess Then
            Throw New Exception("Exception Occured in Restoring DataBase.")
        End If
    End Sub

    ''' <summary>
    ''' Logging errors are shown in a message box and swallowed, so a failed log write never stops a
    ''' restore. The hh format is a 12-hour clock with no AM/PM marker.
    ''' </summary>
    Friend Sub WriteLog(ByVal LogText As String)
        Try

            If Not System.IO.File.Exists(logFilePath) Then
                System.IO.File.CreateText(logFilePath).Close()
            End If

            Using sw As StreamWriter = File.AppendText(logFilePath)

                sw.WriteLine(DateTime.UtcNow.ToString("UTC dd/MMM/yyyy hh:mm:ss") + vbTab + LogText)
            End Using
        Catch ex As Exception
            MessageBox.Show("Writing Log failed!" & vbTab & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Drops every database whose name matches LIKE 'TFMmonth%' before the month backups are
    ''' restored, so month databases not in the backup do not remain afterwards.
    ''' </summary>
    Private Sub DropExistingMonthDatabases()
        Dim Con As SqlClient.SqlConnection
        Dim dAdpt As SqlClient.SqlDataAdapter

        Dim DBName As String = ""
        Dim cmd As SqlClient.SqlCommand
        Dim dTbl As New DataTable
        OpenSqlConnection(Con)
        cmd = New SqlClient.SqlCommand("EXECUTE [master].dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'SOFTWARE\Microsoft\MSSQLServer\MSSQLServer', N'BackupDirectory'", Con)
        dAdpt = New SqlClient.SqlDataAdapter("SELECT name as DBName FROM master.dbo.sysdatabases WHERE  name like  'TFMmonth%'", Con)
        Try
            ' An error while reading the database list ends the loop and is logged by the outer
            ' catch.
            dAdpt.Fill(dTbl)
            For Each VehicleRow As DataRow In dTbl.Rows
                DBName = VehicleRow("DBName").ToString()

                ' Reopens the connection if an earlier statement left it closed.
                If Con.State <> ConnectionState.Open Then OpenSqlConnection(Con)
                cmd.CommandText = "DROP DATABASE [" & DBName.Replace("]", "]]") & "]"
                ' A failed drop is logged and the loop goes on to the next database.
                Try : cmd.ExecuteNonQuery() : Catch ex As Exception : Me.WriteLog("Exception " + ex.Message) : End Try

                WriteLog("Dropping existing database [" & DBName & "]...")
            Next
        Catch ex As Exception
            WriteLog("Dropping existing database [" & DBName & "] failed..." & ex.Message)
        Finally
            dTbl = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Restores the main database first, then every month backup found in the restore folder. On
    ''' success it archives the .bak files and ends the application; on any error it deletes the
    ''' copied archive and closes the form.
    ''' </summary>
    Public Sub RestoreBackup(ByVal BackupFile As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A failure here throws, which skips all month restores and goes to the outer catch.
            RestoreDataBase("DALRAZO", "DALRAZO", "C:\DALRAZOServer\SqlData\RestoreBackup")

            ' Month backups are picked up by the TFMmonth????.bak pattern, searched only in the
            ' top folder.
            Dim files() As String = System.IO.Directory.GetFiles("C:\DALRAZOServer\SqlData\RestoreBackup", "TFMmonth????.bak")
            If files.Length > 0 Then
                WriteLog(files.Length & " month files found...")
                DropExistingMonthDatabases()

                For Each Fyl As String In files
                    WriteLog("Processing [" & Fyl & "]...")
                    ' The file name without ".bak" serves as both the database name and the backup
                    ' name, for example TFMmonth0124.bak restores database TFMmonth0124.
                    Dim DBName As String = Path.GetFileName(Fyl).Replace(".bak", "")
                    RestoreDataBase(DBName, DBName, "C:\DALRAZOServer\SqlData\RestoreBackup")
                Next
            End If

            WriteLog("Processing completed, a progress log has been saved at directory[" & logFilePath & "]")
            Try
                Dim dirInfo As New System.IO.DirectoryInfo("C:\DALRAZOServer\SqlData\RestoreBackup\")
                Dim Dir As New System.IO.DirectoryInfo("C:\DALRAZOServer\SqlData\RestoreBackup\Completed\")

                If System.IO.Directory.Exists("C:\DALRAZOServer\SqlData\RestoreBackup") Then

                    If Not System.IO.Directory.Exists("C:\DALRAZOServer\SqlData\RestoreBackup\Completed") Then
                        System.IO.Directory.CreateDirectory("C:\DALRAZOServer\SqlData\RestoreBackup\Completed")
                    End If

                    If System.IO.File.Exists("C:\DALRAZOServer\SqlData\RestoreBackup\DALRAZO.bak") Then
                        ' The UTC timestamp prefix keeps archives from repeated restores from
                        ' overwriting each other in Completed.
                        System.IO.File.Move("C:\DALRAZOServer\SqlData\RestoreBackup\DALRAZO.bak", "C:\DALRAZOServer\SqlData\RestoreBackup\Completed\" & DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_H_mm_ss_") + "DALRAZO.bak")
                    End If
                    For Each file As System.IO.FileInfo In dirInfo.GetFiles("TFMmonth*.bak")
                        ' Zero-length month files are left where they are.
                        If file.Length <> 0 Then
                            System.IO.File.Move(Path.Combine(dirInfo.ToString, file.Name), Path.Combine(Dir.ToString, DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_H_mm_ss_") & file.Name))
                        End If
                    Next
                End If
            Catch ex As Exception
                ' A failure while archiving closes the form, but the restore itself has already
                ' finished.
                Me.Cursor = Cursors.No
                Me.Dispose()
            End Try

            Me.Cursor = Cursors.No
            ' After this message the End statement terminates the whole application at once.
            MsgBox("Restore completed, Please Re-Open DALRAZO!.")
            End
        Catch ex As Exception
            Me.Dispose()
            Me.Cursor = Cursors.No
            Try
                ' The copy is deleted only when it is a different file from the one the user
                ' selected, so an archive picked from the restore folder itself is kept.
                If System.IO.File.Exists("C:\DALRAZOServer\SqlData\RestoreBackup\" & Path.GetFileName(BackupFile)) And Not String.Equals(Path.GetFullPath(BackupFile), Path.GetFullPath("C:\DALRAZOServer\SqlData\RestoreBackup\" & Path.GetFileName(BackupFile)), StringComparison.OrdinalIgnoreCase) Then
                    System.IO.File.Delete("C:\DALRAZOServer\SqlData\RestoreBackup\" & Path.GetFileName(BackupFile))
                End If
            Catch ex2 As Exception
                Err = "There occured an error while deleting file C:\DALRAZOServer\SqlData\RestoreBackup\" & Path.GetFileName(BackupFile) & vbNewLine & ex2.Message
                MsgBox(Err)
                WriteLog(Err)
            End Try

            WriteLog("Restore process aborted...")
        Finally
            Me.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Opens a connection to the master database of the local named instance. On any failure Con is
    ''' set to Nothing instead of throwing, so callers must check it.
    ''' </summary>
    Private Sub OpenSqlConnection(ByRef Con As SqlClient.SqlConnection)
        Dim pwd As String
        Dim ServerNameSQLEXPRESS As String = ".\SQLEXPRESS2012"
        
        Dim ConStr As String
        Dim UserName As String = "sa"
        pwd = "<password>"
        ConStr = ""

        Try
            ' Integrated Windows security is used only when both the user name and the password
            ' are blank after trimming; otherwise a SQL login is used.
            If UserName.Trim() = "" And pwd.Trim() = "" Then
                'windows Authentication
                ConStr = "Data Source = " + ServerNameSQLEXPRESS + "; Integrated Security = True;Initial Catalog = master;Connection Timeout=1800"
            Else
                ' Connection Timeout applies only to opening the connection; commands run on it
                ' keep their own CommandTimeout, which this code never sets.
                ConStr = "Server=" & ServerNameSQLEXPRESS & "; User ID=" & UserName & "; password=" & pwd & "; database=master;Connection Timeout=1800"
            End If

            Con = New SqlClient.SqlConnection(ConStr)
            Con.Open()
        Catch ex As Exception
            Con = Nothing
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabled first so the tick fires once and the restore runs only once.
        Timer1.Enabled = False
        ' The one-second pause blocks the UI thread before the restore starts.
        System.Threading.Thread.Sleep(1000)
        RestoreBackup(BackupFile)
    End Sub
End Class
