' Records a disciplinary warning against one person and prints a warning letter for it. Clicking
' print looks up the person's name, number, position, company and employ date by strPassKey. It
' then requires the issuer name, designation and offence description, saves a Warning row, and
' hands the looked-up fields and form inputs to PrintWarning. Setting IsShow to True turns the
' form into a view that skips the date defaults and closes on print.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class frm4PAYWarning
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' When True, the print button only disposes the form, so nothing is queried, saved or printed.
	''' </summary>
	Public IsShow As Boolean = False
	''' <summary>
	''' PersonID of the employee, with quotes doubled before it is used in both the lookup and the
	''' insert.
	''' </summary>
	Public strPassKey As String
	
	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
		Dim myRs As New ADODB.Recordset
		Dim strSQL As String
		
		If IsShow = True Then
			Me.Dispose()
			Exit Sub
		End If
		
		' Left joins keep the person row even with no PersonData or Company row, and IsNull turns
		' a missing employee number or position into an empty string.
		strSQL = "SELECT IsNull(PersonData.EmployeeNo,'') As EmployeeNo , Person.Person_FirstName+' '+Person.Person_LastName as EmpName, " & _
		"IsNull(Person.Person_Position,'') as Person_Position ,  Person.Person_QuickAccess, Company.Company_Name, PersonData_EmployDate  FROM Person left JOIN PersonData ON " & _
		"Person.PersonID = PersonData.PersonData_PersonID  " & _
		"LEFT JOIN Company on Company.CompanyId=Person.CompanyId  " & _
		"Where PersonID = '" & Replace(strPassKey, "'", "''") & "'"
		
		' The lookup runs before the input checks, so it is issued even when a check then stops
		' the click.
		myRs = getRS(strSQL, False)
		
		' The checks stop at the first empty field, and the action text may stay empty.
		If txtIssuedBy.Text = "" Then
			MsgBox("Please make sure you enter the name of the person issuing the Warning letter", MsgBoxStyle.Information)
			Exit Sub
		End If
		
		If txtDisgnation.Text = "" Then
			MsgBox("Please make sure you enter the Designation of the person issuing the Warning letter", MsgBoxStyle.Information)
			Exit Sub
		End If
		
		If txtOffenceDescription.Text = "" Then
			MsgBox("Please make description of the offence", MsgBoxStyle.Information)
			Exit Sub
		End If
		
		Dim sqlStr As String
		
		Try
			sqlStr = "INSERT INTO Warning (PersonId, IssuedBy, Designation, Description, ActionToBeTaken, IssuedDate, ExpiryDate) " & _
			" VALUES ('" & Replace(strPassKey, "'", "''") & "', '" & Replace(txtIssuedBy.Text, "'", "''") & "', '" & Replace(txtDisgnation.Text, "'", "''") & "', '" & Replace(txtOffenceDescription.Text, "'", "''") & "', " & _
			" '" & Replace(txtAction.Text, "'", "''") & "', '" & dtDateIssued.Value & "', '" & dtExpiryDate.Value & "') "
			' If this insert throws, the error is shown and the letter is not printed.
			getRS(sqlStr, True)
		Catch ex As Exception
			MsgBox("The warning could not be saved: " & ex.Message, MsgBoxStyle.Critical)
			Exit Sub
		End Try
		
		' Printing happens only after the insert succeeded.
		PrintWarning((myRs.Fields("EmpName").Value), (myRs.Fields("EmployeeNo").Value), CStr(dtDateIssued._Value), CStr(dtExpiryDate._Value), txtIssuedBy.Text, (myRs.Fields("Person_Position").Value), txtDisgnation.Text, txtOffenceDescription.Text, txtAction.Text, (myRs.Fields("PersonData_EmployDate").Value), (myRs.Fields("Company_Name").Value))
		
		Me.Dispose()
	End Sub
	
	Private Sub frm4PAYWarning_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		' Hands focus back to frmLogin1 whenever this form closes.
		frmLogin1.Activate()
		frmLogin1.Focus()
		Me.Dispose()
	End Sub
	
	Private Sub frm4PAYWarning_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		If IsShow = True Then
			Exit Sub
		End If
		
		' A new warning starts with both dates set to today.
		dtDateIssued.Value = Today
		dtExpiryDate.Value = Today
		
	End Sub
End Class
