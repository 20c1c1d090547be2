' Dialog that adds one logout reason. The save handler doubles single quotes in the text box and
' inserts the text into the LogoutReason table through getRS. On success it asks
' frmmaintainLreason to redisplay its list through DisLRe, then closes. Cmdexport and Command1
' reuse the save and cancel handlers by calling them directly.
Option Strict Off
Option Explicit On
Partial Friend Class frmLogoutreason
	Inherits System.Windows.Forms.Form
	Public LogOutReasonID As Integer

    ''' <summary>
    ''' Closes and then disposes the dialog; Command1 also ends up here.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Close()
		Dispose()
	End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        On Error GoTo ErrHandler
        Dim RS As ADODB.Recordset
        Dim Barry2 As Short
        Dim Lary2, Lary3 As String
        Dim x2 As Integer
        Dim Pary1 As Short
        Dim retStr As String
        Dim str_Renamed As String
        ' Takes the LogoutID of the last row in the order returned, plus one, e.g. a last ID of 7
        ' gives 8; an empty table gives 1.
        RS = New ADODB.Recordset
        RS = getRS("SELECT LogoutID FROM Logoutreason")
        If RS.RecordCount > 0 Then
            RS.MoveLast()
            x2 = RS.Fields("LogoutID").Value + 1
        Else
            x2 = 1
        End If
        Lary2 = "'"
        Barry2 = 1
        Lary3 = "''"
        str_Renamed = Text1.Text
        ' Doubling every quote keeps the text inside the SQL string literal, e.g. user's becomes
        ' user''s.
        Pary1 = InStr(Barry2, str_Renamed, Lary2)
        If Pary1 > 0 Then
            retStr = Replace(str_Renamed, Lary2, Lary3, 1, -1, CompareMethod.Text)
        Else
            retStr = str_Renamed
        End If
        ' An empty reason jumps to the prompt and is never inserted.
        If Text1.Text = "" Then GoTo Line1
        RS = getRS("INSERT INTO LogoutReason(Logoutreason)values('" & retStr & "')")
        ' getRS has shown the error and returned Nothing: the dialog stays open with its text.
        If RS Is Nothing Then Exit Sub
        ' The maintenance list is refreshed before closing so the new reason appears in it.
        frmmaintainLreason.DisLRe()
        Close()
        Dispose()
        Exit Sub
Line1:
        If Text1.Text = "" Then
            MsgBox("Please enter Logout Reason.", MsgBoxStyle.OkOnly, "4CLOCK")
            Text1.Focus()
        End If
        Exit Sub
' Any error raised here leaves the dialog open with its text.
ErrHandler:
        MsgBox("Logout Reason could not be saved. " & Err.Description, MsgBoxStyle.OkOnly, "4CLOCK")
    End Sub
	
    Private Sub cmdexport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexport.Click
        cmdClose_Click(cmdClose, New System.EventArgs())
	End Sub
	
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        cmdCancel_Click(cmdCancel, New System.EventArgs())
	End Sub
End Class
