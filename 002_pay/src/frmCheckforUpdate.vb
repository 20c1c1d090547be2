Option Strict Off
Option Explicit On

''' <summary>
''' Offers the newer 4PAY version found on the cloud (intDownloadUpdate 0) or the upgrade program
''' (intDownloadUpdate 1), and downloads it on Install.
''' </summary>
Friend Class frmCheckforUpdate
    Inherits System.Windows.Forms.Form
    Public intDownloadUpdate As Integer
    Public Label2 As New Label
    Public WithEvents btnInstall As New Button
    Private cmdCancel As New Button With {.DialogResult = DialogResult.Cancel}
    Private strVersion As String = ""

    Public Sub New()
        Text = "4PAY Update"
        ClientSize = New Size(380, 100)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False : MinimizeBox = False
        Place(Me, Label2, 12, 16, 356, 36, "A new version of 4PAY is available.")
        Place(Me, btnInstall, 130, 62, 150, 28, "Download && Install")
        Place(Me, cmdCancel, 288, 62, 80, 28, "&Cancel")
        CancelButton = cmdCancel
    End Sub

    Private Sub frmCheckforUpdate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If intDownloadUpdate = 0 Then
            ' The cloud gives major.minor.build.critical; the download is named by the first three.
            Dim parts() As String = Split(GetApplicationVersionOnCloud("4PAY"), ".")
            If UBound(parts) >= 2 Then strVersion = parts(0) & "." & parts(1) & "." & parts(2)
            Label2.Text = "4PAY version " & strVersion & " is available."
        End If
    End Sub

    Private Sub btnInstall_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInstall.Click
        Hide()
        If intDownloadUpdate = 1 Then
            Download4PAYUpgradeEXE()
        Else
            DownloadNewVersion(strVersion)
        End If
        Close()
    End Sub
End Class
