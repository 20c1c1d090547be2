' Dialog that closes on OK or Cancel and leaves the choice in the public DialogResult_Renamed
' flag, True for OK and False for Cancel, for the caller to read afterwards.
Option Strict On
Option Explicit On
Friend Class frmDateRange
    Inherits System.Windows.Forms.Form
    Public DialogResult_Renamed As Boolean
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        DialogResult_Renamed = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult_Renamed = False
        Me.Close()
    End Sub
End Class
