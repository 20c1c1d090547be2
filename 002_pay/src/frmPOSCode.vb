Option Strict Off
Option Explicit On

''' <summary>
''' Takes the registration code of the old workstation registration (strCDKey). A code is accepted
''' only when it opens under the licence key (Encryption64); nothing can open a sealed value here,
''' so no code is accepted and the registration does not go ahead.
''' </summary>
Friend Class frmPOSCode
    Inherits System.Windows.Forms.Form
    Private txtCode As New TextBox
    Private cmdOK As New Button With {.DialogResult = DialogResult.OK}
    Private cmdCancel As New Button With {.DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "REGISTRATION"
        ClientSize = New Size(340, 104)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False : MinimizeBox = False
        Place(Me, New Label, 12, 12, 316, 20, "Enter the registration code:")
        Place(Me, txtCode, 12, 34, 316, 20)
        Place(Me, cmdOK, 162, 66, 80, 26, "&OK")
        Place(Me, cmdCancel, 248, 66, 80, 26, "&Cancel")
        AcceptButton = cmdOK : CancelButton = cmdCancel
    End Sub

    ''' <summary>True when a registration code was entered and accepted; it is kept in strCDKey.</summary>
    Public Function setupCode() As Boolean
        txtCode.Text = ""
        If ShowDialog() <> DialogResult.OK Then Return False
        strCDKey = Trim(txtCode.Text)
        If strCDKey <> "" AndAlso Encryption64.decryptString(strCDKey) <> "" Then Return True
        MsgBox("The registration code is not valid.", MsgBoxStyle.Exclamation, "REGISTRATION")
        Return False
    End Function
End Class
