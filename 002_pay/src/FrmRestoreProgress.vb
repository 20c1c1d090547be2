Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Management


''' <summary>
''' Runs a full database restore from a user-chosen .rar backup, from authorization through
''' extraction to the SQL Server RESTORE. Load does the checks, copies the archive into the
''' RestoreBackup folder, extracts it with unrar and confirms 4PAY.bak exists, then enables Timer1.
''' The timer tick calls RestoreBackup, which drops a RECOVERY_PENDING 4PAY entry and calls
''' RestoreDataBaseLodge to run the restore. BackupFile is shared between Load and the tick. Every
''' step appends to one log whose path is fixed when the form is created.
''' </summary>
Public Class FrmRestoreProgress
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Load and read by Timer1_Tick, so Load must finish successfully before the timer is
    ''' enabled.
    ''' </summary>
    Dim BackupFile As String = String.Empty
    ''' <summary>
    ''' Holds the last cleanup error message from RestoreBackup's failure path.
    ''' </summary>
    Dim Err As String = ""
    ''' <summary>
    ''' Computed once per form instance from the UTC time, so each restore run writes its own log
    ''' file.
    ''' </summary>
    Dim logFilePath As String = ("C:\4PAYServer\SqlData\RestoreBackup\RestoreProgress_" + DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_H_mm_ss") + ".log")

    Private Sub FrmBackupProgress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' WriteLog appends into this folder, so it must exist before the first log line.
        If Not Directory.Exists("C:\4PAYServer\SqlData\RestoreBackup") Then
            Directory.CreateDirectory("C:\4PAYServer\SqlData\RestoreBackup")
        End If

        WriteLog("Restore Started...")

        If Not IsServer() Then
            MsgBox("Restore can be run from server PC only!")
            ' Disposing the form here ends the restore before any file or database work is done.
            Me.Dispose()
            Exit Sub
        End If

        Dim inputText As String = FrmInputBox.InputText("Restore Authorization")
        Dim msg As String = String.Empty

        ' The expected text is built from today's day and month, each two digits, joined by "##".
        ' On day 5 of month 3 it must be "05##03".
        If Not inputText = DateTime.Today.ToString("dd") + "##" + DateTime.Today.ToString("MM") Then
            MsgBox("The password you provided is incorrect!")
            Me.Dispose()
            Exit Sub
        End If

        Dim FdlgBackup As New OpenFileDialog

        focusMdi()

        With FdlgBackup
            .Title = "Browse Backup File"
            .Filter = "rar files (*.rar)|*.rar"
            .CheckFileExists = True
            .Multiselect = False
            ' The dialog result is ignored. Cancelling leaves FileName empty, and the next check
            ' catches that.
            .ShowDialog(Me)
        End With

        focusMdi()

        BackupFile = FdlgBackup.FileName

        If BackupFile = "" Then
            WriteLog("No backup file selected, restore process aborted...")
            Me.Dispose()
            Exit Sub
        End If

        If Not File.Exists(BackupFile) Then
            msg = "The file " + BackupFile + " does not exists or is not accessable!"
            MsgBox(msg)
            WriteLog(msg)
            WriteLog("Restore process aborted...")
            MsgBox("write cleaning code!")
            Me.Dispose()
            Exit Sub
        End If

        Dim dbpath As String = "C:\4PAYServer\SqlData\RestoreBackup\" + Path.GetFileName(BackupFile)

        Application.DoEvents()
        ' Copying a file onto itself would throw. The copy is skipped when the chosen archive
        ' already sits in the RestoreBackup folder.
        If Not String.Equals(Path.GetFullPath(BackupFile), Path.GetFullPath(dbpath), StringComparison.OrdinalIgnoreCase) Then
            File.Copy(BackupFile, dbpath, True)
        End If

        ' Used only to name the unrar output log, so repeated runs keep separate logs.
        Dim DtStr As String = DateTime.Now.ToString("dd-MMM-yyyy-H-mm-tt")

        If File.Exists("C:\4PAY\unrar.exe") Then
            ' Shell waits for unrar to exit, so 4PAY.bak exists before the next check runs. The
            ' /o+ switch overwrites earlier extracted files.
            Shell("cmd.exe /c c:\4PAY\unrar /o+ x """ + BackupFile + """ C:\4PAYServer\SqlData\RestoreBackup\ > C:\4PAYServer\SqlData\RestoreBackup\" + DtStr + "_unrar.log", AppWinStyle.NormalFocus, True)
            WriteLog("cmd.exe /c c:\4PAY\unrar /o+ x """ + BackupFile + """ C:\4PAYServer\SqlData\RestoreBackup\")
        Else
            MsgBox("4PAY Restore process requires unrar.exe file at [C:\4PAY\] folder!Unable to continue..!")
            Me.Dispose()
            Exit Sub
        End If

        ' RestoreBackup restores from this exact name, so an archive without a top-level 4PAY.bak
        ' cannot be used.
        If Not File.Exists("C:\4PAYServer\SqlData\RestoreBackup\4PAY.bak") Then
            MsgBox("No Backup files could be extract process can not continue!")
            WriteLog("No Backup files could be extract process can not continue!" + vbNewLine)
            Me.Dispose()
            Exit Sub
        End If

        ' The long restore runs from the timer tick after Load returns, not inside Load itself.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Restores RestoreDBName from databasePath\RestoreBAKFileName.bak. The flag below starts True
    ''' and is cleared on any failure. A cleared flag makes the method throw at its end, so
    ''' RestoreBackup's catch runs its cleanup.
    ''' </summary>
    Protected Sub RestoreDataBaseLodge(RestoreDBName As String, RestoreBAKFileName As String, databasePath As String)

        Dim SqlCon As SqlConnection
        Dim sqlDbBackUpPath As String = String.Empty
        Dim sqlComm As SqlCommand
        Dim Exceptionoccured As Boolean = True

        ' OpenSqlConnection leaves SqlCon as Nothing on failure, which routes execution to the
        ' Else branch.
        OpenSqlConnection(SqlCon)

        If Not SqlCon Is Nothing Then
            Try
                ' Reads SQL Server's configured default backup folder from the registry through
                ' the server. The value arrives in the reader's "Data" column.
                sqlComm = New SqlCommand("EXECUTE [master].dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'SOFTWARE\Microsoft\MSSQLServer\MSSQLServer', N'BackupDirectory'", SqlCon)
                Try
                    Dim dr As SqlDataReader = sqlComm.ExecuteReader()
                    dr.Read()
                    sqlDbBackUpPath = dr.Item("Data").ToString()
                    dr.Close()
                Catch ex As Exception
                    MessageBox.Show("There occured an error while reading SQL Server backup directory!" + vbLf + ex.Message)
                End Try

                ' The .bak is copied into the server's backup folder so the SQL Server service
                ' reads the file from there.
                File.Copy(databasePath & "\" & RestoreBAKFileName & ".bak", sqlDbBackUpPath & "\" & RestoreBAKFileName & ".bak", True)

                WriteLog("Setting database [" + RestoreDBName + "] to single user if it exists...")

                ' Single-user mode with rollback immediate ends other sessions, so the restore can
                ' take exclusive access. Quotes are doubled inside the literal and ] becomes ]]
                ' inside brackets, so a name a]b becomes [a]]b].
                sqlComm.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" + Replace(RestoreDBName, "'", "''") + "') alter database [" + Replace(RestoreDBName, "]", "]]") + "] set single_user with rollback immediate"
                sqlComm.ExecuteNonQuery()

                ' REPLACE overwrites an existing database of that name, and STATS = 5 reports
                ' progress every five percent.
                sqlComm.CommandText = "RESTORE DATABASE [" + Replace(RestoreDBName, "]", "]]") + "] FROM DISK='" + Replace(sqlDbBackUpPath, "'", "''") + "\" + Replace(RestoreBAKFileName, "'", "''") & ".bak'  WITH FILE = 1, NOUNLOAD,  REPLACE,  STATS = 5"
                sqlComm.ExecuteNonQuery()

                sqlComm.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" + Replace(RestoreDBName, "'", "''") + "') alter database [" + Replace(RestoreDBName, "]", "]]") + "] set multi_user"
                sqlComm.ExecuteNonQuery()

                WriteLog("Restoring [" + RestoreDBName + "] completed...")


                ' A failed delete of the temporary copy is only logged and does not fail the
                ' restore.
                Try
                    File.Delete((sqlDbBackUpPath & "\" & RestoreBAKFileName & ".bak"))
                Catch ee As Exception
                    WriteLog("Unable to delete the temp back file..." + ee.Message)
                End Try

                WriteLog("Setting database [" + RestoreDBName + "] back to multi user...")

                WriteLog("Compacting database [" + RestoreDBName + "]...")
                ' Shrinks the restored database, leaving 10 percent free space.
                sqlComm.CommandText = "DBCC SHRINKDATABASE ([" + Replace(RestoreDBName, "]", "]]") + "], 10)"
                sqlComm.ExecuteNonQuery()

                WriteLog("Compacting database [" + RestoreDBName + "] completed...")


            Catch ex As Exception
                Exceptionoccured = False

                Me.WriteLog("Restore failed for DB: " + RestoreDBName + ", RestoreBAKFileName-" + RestoreBAKFileName + ", DatabasePath-" + databasePath + vbTab + ex.Message + sqlComm.CommandText)
                MsgBox("Restore failed for DB: " + RestoreDBName + ", RestoreBAKFileName-" + RestoreBAKFileName + ", DatabasePath-" + databasePath + vbTab + ex.Message + sqlComm.CommandText)

                ' Tries to return the database to multi-user mode after a failed step. A failure
                ' here is only logged.
                Try
                    sqlComm.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" + Replace(RestoreDBName, "'", "''") + "') alter database [" + Replace(RestoreDBName, "]", "]]") + "] set multi_user"
                    sqlComm.ExecuteNonQuery()
                Catch ee As Exception
                    WriteLog("Unable to set database [" + RestoreDBName + "] back to multi user..." + ee.Message)
                End Try
            Finally
                If sqlComm IsNot Nothing Then sqlComm.Dispose()
                SqlCon.Dispose()
            End Try
        Else
            Exceptionoccured = False

            WriteLog("Some issue occured in ADODB connection.")
        End If

        ' Turns any logged failure into an exception for the caller.
        If Not Exceptionoccured Then
            Throw New Exception("Exception Occured in Restoring DataBase.")
        End If

    End Sub

    ''' <summary>
    ''' Appends one line with a UTC timestamp and a tab. Errors are shown in a message box and never
    ''' propagate, so logging cannot abort a restore.
    ''' </summary>
    Friend Sub WriteLog(ByVal LogText As String)
        Try
            If Not File.Exists(logFilePath) Then
                File.CreateText(logFilePath).Close()
            End If

            Using w As StreamWriter = File.AppendText(logFilePath)
                w.WriteLine(DateTime.UtcNow.ToString("UTC dd/MMM/yyyy hh:mm:ss") + vbTab + LogText)
            End Using

        Catch ex As Exception
            MessageBox.Show("Writing Log failed!\t" + ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Runs on the UI thread and shows a wait cursor. On success it archives 4PAY.bak and
    ''' terminates the application. On failure it deletes the copied archive and logs the abort.
    ''' </summary>
    Sub RestoreBackup(ByVal BackupFile As String)
        Try
            Me.Cursor = Cursors.WaitCursor

            ' A 4PAY entry stuck in RECOVERY_PENDING is dropped first, so the restore below can
            ' recreate it.
            DeleteBrokenDatabaseReferences()

            ' Both names are 4PAY to match the 4PAY.bak that Load required after extraction.
            RestoreDataBaseLodge("4PAY", "4PAY", "C:\4PAYServer\SqlData\RestoreBackup")

            WriteLog("Processing completed, a progress log has been saved at directory[" + logFilePath + "]")
            Try
                If Directory.Exists("C:\4PAYServer\SqlData\RestoreBackup") Then
                    If Not Directory.Exists("C:\4PAYServer\SqlData\RestoreBackup\Completed") Then
                        Directory.CreateDirectory("C:\4PAYServer\SqlData\RestoreBackup\Completed")
                    End If

                    ' The used .bak is moved into Completed with a UTC timestamp prefix, so the
                    ' next extraction starts without it.
                    If File.Exists("C:\4PAYServer\SqlData\RestoreBackup\4PAY.bak") Then
                        File.Move("C:\4PAYServer\SqlData\RestoreBackup\4PAY.bak", "C:\4PAYServer\SqlData\RestoreBackup\Completed\" + DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_H_mm_ss_") + "4PAY.bak")
                    End If
                End If

            Catch ex As Exception
                Me.Cursor = Cursors.No
                Me.Dispose()
            End Try

            Me.Cursor = Cursors.No
            ' The End statement that follows stops the whole application, so the program must be
            ' started again after a restore.
            MsgBox("Restore completed, Please Re-Open 4PAY!.")
            End
        Catch ex As Exception
            Me.Dispose()
            Me.Cursor = Cursors.No

            Try
                ' The archive copy is deleted only when it differs from the user's chosen file, so
                ' the original backup is never removed.
                If File.Exists("C:\4PAYServer\SqlData\RestoreBackup\" + Path.GetFileName(BackupFile)) And Not String.Equals(Path.GetFullPath(BackupFile), Path.GetFullPath("C:\4PAYServer\SqlData\RestoreBackup\" + Path.GetFileName(BackupFile)), StringComparison.OrdinalIgnoreCase) Then
                    File.Delete("C:\4PAYServer\SqlData\RestoreBackup\" + Path.GetFileName(BackupFile))
                End If
            Catch ex_ As Exception
                Err = "There occured an error while deleting file C:\4PAYServer\SqlData\RestoreBackup\" + Path.GetFileName(BackupFile) + vbNewLine + ex_.Message
                MsgBox(Err)
                WriteLog(Err)
            End Try

            WriteLog("Restore process aborted...")
        Finally
            Me.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the connection through the ByRef parameter, opened against master. On any error it
    ''' sets Con to Nothing instead of throwing, and callers test for Nothing.
    ''' </summary>
    Private Sub OpenSqlConnection(ByRef Con As SqlConnection)
        Dim ServerInstance As String = ".\SQLEXPRESS2012"
        Dim User As String = "sa"
        Dim Password As String = "<SA_PASSWORD>"

        Dim ConnectionString As String = ""

        Try
            ' When both the user and the password are blank, Windows integrated security is used
            ' instead of a SQL login.
            If User.Trim = "" And Password.Trim = "" Then
                ConnectionString = "Data Source = " & ServerInstance & "; Integrated Security = True;" & _
                "Initial Catalog = master;Connection Timeout=1800"
            Else
                ConnectionString = "Server=" & ServerInstance & "; User ID=" & User & "; password=" & Password & "; database=master;Connection Timeout=1800"
            End If

            Con = New SqlConnection(ConnectionString)
            Con.Open()

        Catch ex As Exception
            ' Callers treat Nothing as meaning the connection could not be opened.
            Con = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Drops 4PAY only when it is in the RECOVERY_PENDING state. If no such row exists, nothing is
    ''' changed.
    ''' </summary>
    Private Sub DeleteBrokenDatabaseReferences()

        Dim Con As SqlConnection
        Dim cmd As New SqlCommand
        Dim dbToDrop As String = ""

        OpenSqlConnection(Con)
        If Not Con Is Nothing Then
            Try
                cmd.Connection = Con

                cmd.CommandText = "SELECT name,state_desc FROM master.sys.databases WHERE name IN ('4PAY') and state_desc ='RECOVERY_PENDING'"

                Dim sysdatabases As New DataTable
                Dim sda = New SqlDataAdapter(cmd)
                sda.Fill(sysdatabases)

                If sysdatabases.Rows.Count > 0 Then
                    For Each rw As DataRow In sysdatabases.Rows
                        dbToDrop = rw.Item("name").ToString()

                        WriteLog("Dropping database entry [" + dbToDrop + "] found in RECOVERY PENDING...")

                        ' The same command object is reused, so the SELECT text is replaced after
                        ' the adapter has already filled the table.
                        cmd.CommandText = "DROP DATABASE [" + Replace(dbToDrop, "]", "]]") + "]"
                        cmd.ExecuteNonQuery()

                        WriteLog("Dropping database entry [" + dbToDrop + "] found in RECOVERY PENDING...")
                    Next
                End If


            Catch ex As Exception
                Me.Dispose()
                WriteLog("Unable to delete entry [" + dbToDrop + "] RECOVERY PENDING" + System.Environment.NewLine + ex.Message)
                ' The exception is rethrown so RestoreBackup aborts before attempting the restore.
                Throw
            Finally
                Con.Dispose()
            End Try
        End If


    End Sub

    ''' <summary>
    ''' The timer fires once: it disables itself before starting the blocking restore.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        ' Waits two seconds on the UI thread before starting the restore.
        System.Threading.Thread.Sleep(2000)
        RestoreBackup(BackupFile)
    End Sub
End Class
