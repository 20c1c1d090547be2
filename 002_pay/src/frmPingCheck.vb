Option Strict Off
Option Explicit On

''' <summary>
''' Shown when the licence server's host does not answer a ping: asks the licence service itself
''' over HTTP. PingTest is True when the service answered at all.
''' </summary>
Friend Class frmPingCheck
    Inherits System.Windows.Forms.Form
    Public PingTest As Boolean

    Public Sub New()
        Text = "4PAY"
        ClientSize = New Size(360, 60)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ControlBox = False
        Place(Me, New Label, 12, 20, 336, 20, "Checking the connection to the 4PAY license server...")
    End Sub

    Private Sub frmPingCheck_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        PingTest = False
        Try
            Dim req As Net.WebRequest = Net.WebRequest.Create(My.Settings.LicenseServiceUrl)
            req.Timeout = 5000
            req.GetResponse().Close()
            PingTest = True
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            PingTest = True
        Catch ex As Exception
            modRecordSet.WriteLog("License server not reached: " & ex.Message)
        End Try
        Close()
    End Sub
End Class
