Option Strict Off
Option Explicit On

''' <summary>
''' Manager Login on the clock terminal: a user of UserPasswords (not disabled) with the right
''' password opens the payroll's main form.
''' </summary>
Friend Class frmmanager
    Inherits System.Windows.Forms.Form
    Private txtUserName As New TextBox
    Private txtPassword As New TextBox With {.PasswordChar = "*"c}
    Private WithEvents cmdOK As New Button
    Private cmdCancel As New Button With {.DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Manager Login"
        ClientSize = New Size(300, 112)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False : MinimizeBox = False
        Place(Me, New Label, 12, 14, 90, 20, "User Name")
        Place(Me, txtUserName, 104, 12, 184, 20)
        Place(Me, New Label, 12, 40, 90, 20, "Password")
        Place(Me, txtPassword, 104, 38, 184, 20)
        Place(Me, cmdOK, 122, 74, 80, 26, "&OK")
        Place(Me, cmdCancel, 208, 74, 80, 26, "&Cancel")
        AcceptButton = cmdOK : CancelButton = cmdCancel
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Dim rs As ADODB.Recordset = getRSP("SELECT UserName FROM UserPasswords WHERE UserName = ? AND User_Password = ? AND Disabled = 0", txtUserName.Text, txtPassword.Text)
        If rs.EOF Then
            MsgBox("Invalid user name or password.", MsgBoxStyle.Exclamation)
            txtPassword.Text = ""
            Exit Sub
        End If
        Myname = rs.Fields("UserName").Value
        Hide()
        frmLogin1.ShowDialog()
        Close()
    End Sub
End Class
