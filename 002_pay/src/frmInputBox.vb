' Modal password prompt. InputText sets the title, clears the box, shows this form modally with
' frmLogin1 as owner, and returns the trimmed entry after it closes. A blank entry is refused on
' OK, while Cancel clears the text so the caller receives an empty string.
Option Strict Off
Option Explicit On
Public Class FrmInputBox
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The form stays open until something non-blank is typed.
        If Trim(txtPassword.Text) = "" Then
            MsgBox("Please input Password!..")
            txtPassword.Focus()
            Exit Sub
        End If
        Me.Close()
    End Sub
	
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
	    ' Clearing the text before closing is what makes InputText return an empty string on
	    ' cancel.
	    txtPassword.Text = ""
	    Me.Close()
    End Sub

    Function InputText(ByVal lFormTitle As String) As String
        Me.Text = lFormTitle
        txtPassword.Text = ""
        txtPassword.Focus()
        Call focusMdi()
        Me.ShowDialog(My.Forms.frmLogin1)
        Call focusMdi()
        InputText = Trim(txtPassword.Text)
    End Function


    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        ' Enter behaves like the OK button, including the blank check.
        If e.KeyChar = Chr(13) Then
            Call Button1_Click(Nothing, Nothing)
        End If
    End Sub

End Class
