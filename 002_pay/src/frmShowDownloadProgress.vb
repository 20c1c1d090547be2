Option Strict Off
Option Explicit On

''' <summary>Shows how far the download of a 4PAY upgrade has come.</summary>
Friend Class frmShowDownloadProgress
    Inherits System.Windows.Forms.Form
    Public ProgressBar1 As New ProgressBar

    Public Sub New()
        Text = "4PAY Upgrade"
        ClientSize = New Size(360, 76)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ControlBox = False
        Place(Me, New Label, 12, 10, 336, 20, "Downloading the 4PAY upgrade...")
        Place(Me, ProgressBar1, 12, 36, 336, 24)
    End Sub
End Class
