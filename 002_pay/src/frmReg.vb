' Shows a registration dialog modally and returns True only if the user clicks Label4. Before
' showing it, a missing Company_TerminateDate is set to today, and ten or more days past that date
' marks Label5 "Expired", so clicking it ends the program.
Imports VB = Microsoft.VisualBasic
Friend Class frmReg
	Inherits System.Windows.Forms.Form
	
	
	Dim CDKey As Boolean
	
	
	Public Function RegYes() As Boolean 
		Dim rsCompany As ADODB.Recordset
		
		' Reset first, so closing the dialog any other way returns False.
		CDKey = False
		
		rsCompany = getRS("SELECT * FROM company", False)
		If rsCompany.RecordCount <> 0 Then
			If IsDBNull(rsCompany.Fields("Company_TerminateDate").Value) Then
				cnnDB.Execute("UPDATE Company SET Company_TerminateDate = #" & Today & "#;")
			ElseIf Today >= CDate(rsCompany.Fields("Company_TerminateDate").Value).AddDays(10) Then
				' Ten days of grace: a date stored as the 1st counts as expired from the 11th.
				Label5.Text = "Expired"
			End If
		End If
		
		' This blocks until a label handler disposes the form, and then CDKey holds the choice.
		Me.ShowDialog()
		RegYes = CDKey
	End Function
	
	Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
		CDKey = True
		Me.Dispose()
	End Sub
	
	Private Sub Label5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label5.Click
		If Label5.Text = "Expired" Then
			End
		End If
		CDKey = False
		Me.Dispose()
	End Sub
	
	
End Class
