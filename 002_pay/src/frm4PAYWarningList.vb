' Lists one person's warnings and opens a read-only view of a chosen warning. On load, the form
' looks up the person by PersonId, puts their name in the label, then fills the grid with that
' person's warnings, newest issued first. Double-clicking a row looks up that warning by the ID in
' the first column and shows its details in frm4PAYWarning as a locked modal dialog.
#Region "Imports"
Option Strict Off
Option Explicit On
Imports ADODB
#End Region

Friend Class frm4PAYWarningList
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' The caller must set this before the form loads, because both load queries filter on it.
	''' </summary>
	Public PersonId As Integer

	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		frmLogin1.Activate()
		frmLogin1.Focus()
		Me.Dispose()
	End Sub

	Private Sub frm4PAYWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim rs As New ADODB.Recordset
		Dim sql As String
		grdWarning.Rows.Clear()
		Try
			sql = "Select * from Person Where PersonId=" & PersonId & ""
			rs = getRS(sql, False)
			' When no person row matches, the label keeps only its prefix and the grid stays
			' empty.
			If rs.RecordCount <> 0 Then
				lblName.Text = "Warning List For : " & rs("Person_FirstName").Value & " " & rs("Person_LastName").Value
				sql = "Select * from Warning Where PersonId=" & PersonId & " Order By IssuedDate desc"
				rs = getRS(sql, False)
				While Not rs.EOF
					' Column 0 must stay WarningID, because the double-click handler reads it back
					' as the lookup key.
					grdWarning.Rows.Add(rs("WarningID").Value, rs("PersonId").Value, rs("IssuedBy").Value, rs("Designation").Value, rs("Description").Value, CDate(rs("IssuedDate").Value).ToShortDateString, CDate(rs("ExpiryDate").Value).ToShortDateString, rs("ActionToBeTaken").Value)
					rs.MoveNext()
				End While
			Else
				lblName.Text = "Warning List For : "
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

	Private Sub grdWarning_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWarning.CellDoubleClick
		Dim lngRowIndex As Integer
		Dim rs As New ADODB.Recordset
		Dim sql As String
		Try
			If grdWarning.CurrentCell Is Nothing Then
				Exit Sub
			End If
			lngRowIndex = grdWarning.CurrentCell.RowIndex
			sql = "Select * from Warning Where WarningId=" & grdWarning.Rows(lngRowIndex).Cells(0).Value & ""
			rs = getRS(sql, False)
			If rs.RecordCount <> 0 Then
				' These settings make frm4PAYWarning a viewer: the button reads "Exit", and every
				' field is read-only or disabled before the values are filled in.
				frm4PAYWarning.strPassKey = PersonId
				frm4PAYWarning.IsShow = True
				frm4PAYWarning.cmdPrint.Text = "Exit"
				frm4PAYWarning.txtIssuedBy.ReadOnly = True
				frm4PAYWarning.txtDisgnation.ReadOnly = True
				frm4PAYWarning.txtOffenceDescription.ReadOnly = True
				frm4PAYWarning.txtAction.ReadOnly = True
				frm4PAYWarning.dtDateIssued.Enabled = False
				frm4PAYWarning.dtExpiryDate.Enabled = False
				frm4PAYWarning.txtIssuedBy.Text = rs("IssuedBy").Value
				frm4PAYWarning.txtDisgnation.Text = rs("Designation").Value
				frm4PAYWarning.txtOffenceDescription.Text = (rs("Description").Value)
				frm4PAYWarning.txtAction.Text = (rs("ActionToBeTaken").Value)
				frm4PAYWarning.dtDateIssued.Value = rs("IssuedDate").Value
				frm4PAYWarning.dtExpiryDate.Value = rs("ExpiryDate").Value
				focusMdi()
				' This shows the form modally, owned by frmLogin1, and focusMdi runs before and
				' after it.
				frm4PAYWarning.ShowDialog(frmLogin1)
				focusMdi()
			End If
		Catch ex As Exception

		End Try

	End Sub
End Class
