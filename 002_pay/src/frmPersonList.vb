Option Strict Off
Option Explicit On

''' <summary>Picks one of the company's active employees; getItem gives the PersonID, 0 for none.</summary>
Friend Class frmPersonList
    Inherits System.Windows.Forms.Form
    Private lblPrompt As New Label
    Private WithEvents lstPersons As New ListBox
    Private cmdOK As New Button With {.DialogResult = DialogResult.OK}
    Private cmdCancel As New Button With {.DialogResult = DialogResult.Cancel}

    Public Sub New()
        ClientSize = New Size(300, 340)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False : MinimizeBox = False
        Place(Me, lblPrompt, 12, 10, 276, 20)
        Place(Me, lstPersons, 12, 32, 276, 260)
        Place(Me, cmdOK, 122, 302, 80, 26, "&OK")
        Place(Me, cmdCancel, 208, 302, 80, 26, "&Cancel")
        AcceptButton = cmdOK : CancelButton = cmdCancel
    End Sub

    Public Function getItem(ByVal strPrompt As String) As Integer
        Dim rs As ADODB.Recordset = getRSP("SELECT PersonID, Person_FirstName, Person_LastName FROM Person WHERE CompanyID = ? AND Person_Disabled = 0 ORDER BY Person_FirstName, Person_LastName", CompanyID)
        Text = strPrompt
        lblPrompt.Text = strPrompt
        lstPersons.Items.Clear()
        Do While Not rs.EOF
            lstPersons.Items.Add(New VB6.ListBoxItem(rs.Fields("Person_FirstName").Value & " " & rs.Fields("Person_LastName").Value, rs.Fields("PersonID").Value))
            rs.MoveNext()
        Loop
        If ShowDialog() <> DialogResult.OK OrElse lstPersons.SelectedIndex < 0 Then Return 0
        Return VB6.GetItemData(lstPersons, lstPersons.SelectedIndex)
    End Function

    Private Sub lstPersons_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstPersons.DoubleClick
        DialogResult = DialogResult.OK
    End Sub
End Class
