' Compacts the server database into a .bak file, replaces the live .mdb with that compacted copy,
' then copies the result to a backup folder. A .bk0 copy is taken first so that any failure after
' the copy restores the original file. backupDatabase returns True on success and False after a
' restore.
Option Strict Off
Option Explicit On
Friend Class frm_BackUDB
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frm_BackUDB
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' A new form is created whenever none exists or the stored one has been disposed, so callers
    ''' always get a usable instance.
    ''' </summary>
    Public Shared Property DefInstance() As frm_BackUDB
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frm_BackUDB()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frm_BackUDB)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Private Sub cmdBackUpDB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBackUpDB.Click
        backupDatabase()
    End Sub

    Function backupDatabase() As Boolean
        Dim lName As String
        Dim fs As New Scripting.FileSystemObject
        Dim srcDB As String
        Dim dstDB As String
        Dim obj As JRO.JetEngine

        lName = "4Clock"
        ' This copy runs before error trapping starts, so a failure here is raised to the caller
        ' and no restore is attempted.
        fs.CopyFile(serverPath & "" & lName & ".mdb", serverPath & "" & lName & ".bk0", True)

        On Error GoTo L0

        ' CompactDatabase fails when the destination file already exists, so any earlier .bak is
        ' removed first.
        If fs.FileExists(serverPath & "" & lName & ".bak") Then fs.DeleteFile(serverPath & "" & lName & ".bak", True)

        srcDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & serverPath & "" & lName & ".mdb;User Id=DB_USER;Password=DB_PASSWORD;" & "Jet OLEDB:System Database=" & serverPath & "Secured.mdw"
        dstDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & serverPath & "" & lName & ".bak;User Id=DB_USER;Password=DB_PASSWORD;" & "Jet OLEDB:System Database=" & serverPath & "Secured.mdw"
        obj = New JRO.JetEngine
        obj.CompactDatabase(srcDB, dstDB)
        obj = Nothing

        ' The compacted .bak replaces the live file, and the .bak copy is kept.
        fs.DeleteFile(serverPath & "" & lName & ".mdb")
        fs.CopyFile(serverPath & "" & lName & ".bak", serverPath & "" & lName & ".mdb", True)
        saveDatabase(lName)
        Return True
L0:
        ' Reached on any trapped error, this puts back the pre-compaction copy.
        fs.CopyFile(serverPath & "" & lName & ".bk0", serverPath & "" & lName & ".mdb", True)
        Return False

    End Function
    Sub saveDatabase(ByRef lDatabase As String)
        Dim rsTemp As ADODB.Recordset
        Dim lPath As String
        Dim fs As New Scripting.FileSystemObject
        
        ' Any error ends the copy silently, and the caller still returns True.
        On Error GoTo L0

        
        ' The file name is the last character of Company_DayEndID. For example, 27 gives 7.bak, so
        ' backups rotate by that digit.
        rsTemp = getRS("SELECT Company.Company_BackupPath, VBA.Right([Company_DayEndID],1) AS file FROM Company;", False)
        ' A null path skips the backup. An empty path uses the application folder.
        If IsDBNull(rsTemp!Company_BackupPath) Then
            Exit Sub
        End If
        If rsTemp!Company_BackupPath = "" Then
            lPath = Microsoft.VisualBasic.Compatibility.VB6.GetPath
        Else
            lPath = rsTemp!Company_BackupPath
        End If
        If Microsoft.VisualBasic.Right(lPath, 1) <> "\" Then
            lPath = lPath & "\"
        End If

        lPath = lPath & rsTemp!file & ".bak"

        If fs.FileExists(lPath) Then fs.DeleteFile(lPath, True)
        fs.CopyFile(serverPath & "" & lDatabase & ".mdb", lPath, True)
L0:
    End Sub
End Class
