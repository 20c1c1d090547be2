' Loads the file at TextFilePath into TextBox1 when the form opens and writes the edited text back
' on exit, both with the system default encoding, so TextFilePath must be set before the form
' loads.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmReadWriteTextFile
    Inherits System.Windows.Forms.Form
    Public TextFilePath As String = ""
    Public intCall As Integer = 0

    Private Sub frmReadWriteTextFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IO.File.Exists(TextFilePath) = True Then
            TextBox1.Text = System.IO.File.ReadAllText(TextFilePath, System.Text.Encoding.Default)
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' The text is saved only if the file still exists, so exiting never creates a new file.
        If IO.File.Exists(TextFilePath) = True Then
            IO.File.WriteAllText(TextFilePath, TextBox1.Text, System.Text.Encoding.Default)
        End If
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closes without saving, which discards any edits.
    ''' </summary>
    Private Sub cmdUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUndo.Click
        Me.Dispose()
    End Sub

End Class
