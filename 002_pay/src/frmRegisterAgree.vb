Option Strict Off
Option Explicit On

''' <summary>Shows the licence agreement (EULA) text; Command1 agrees, Command2 declines or exits.</summary>
Friend Class frmRegisterAgree
    Inherits System.Windows.Forms.Form
    Public Text1 As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}
    Public Command1 As New Button With {.DialogResult = DialogResult.OK}
    Public Command2 As New Button With {.DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "4PAY License Agreement"
        ClientSize = New Size(560, 420)
        StartPosition = FormStartPosition.CenterScreen
        MinimizeBox = False
        Place(Me, Text1, 12, 12, 536, 356)
        Place(Me, Command1, 372, 380, 84, 28, "I &Agree")
        Place(Me, Command2, 464, 380, 84, 28, "&Decline")
        CancelButton = Command2
    End Sub
End Class
