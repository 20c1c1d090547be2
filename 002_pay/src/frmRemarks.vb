' Lists one person's remarks, newest first, and opens frmRemarksAE to add or edit one. Callers set
' PersonID and strEmpName before showing the form, and Load fills the grid through RefreshGrid.
' The double-click handler reads back the column layout that RefreshGrid builds.
Imports VB = Microsoft.VisualBasic
Friend Class frmRemarks
	Inherits System.Windows.Forms.Form
	
	Public PersonID As Integer
	Public strEmpName As String
	
	Private Sub Command1_Click()
		
	End Sub
	
	Private Sub Command2_Click()
		
	End Sub
	
	Private Sub cmdCreateNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCreateNew.Click
		focusMdi()
		With frmRemarksAE
			.blnAdd = True
			.PersonID = PersonID
			.Text = "Notes / Remarks For " & strEmpName
			.ShowDialog()
		End With
		focusMdi()
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Dispose()
	End Sub
	
	
	Public Sub RefreshGrid()
		On Error GoTo L1
		Dim lItem As MSComctlLib.ListItem
		Dim rsToDo As ADODB.Recordset
		rsToDo = New ADODB.Recordset
		
		lvwRemarks.ListItems.Clear()
		
		' PersonID is joined straight into the query text.
		rsToDo = getRS("SELECT * FROM Remarks WHERE Remark_PersonID = " & PersonID & " Order by DateOfremarks desc ", False)
		With rsToDo
			If .RecordCount <> 0 Then
				.MoveFirst()
				While Not .EOF
					
					' The key is field 0 with an "a" prefix, and the item text is field 0 itself;
					' lvwRemarks_DblClick reads that text back as RemarkID.
					lItem = lvwRemarks.ListItems.Add( , "a" & rsToDo.Fields(0).Value, rsToDo.Fields(0))
					With lItem
						' Column 1 holds field 2, loaded later into dtDateofremarks, and column 2
						' holds field 3, the remark text.
						.SubItems(1) = rsToDo.Fields(2).Value
						.SubItems(2) = rsToDo.Fields(3).Value
					End With 'lItem
					.MoveNext()
				End While
			End If
		End With 'rsToDo
		
		'UPGRADE_NOTE: Object rsToDo may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		rsToDo = Nothing
L0: 
		Exit Sub
L1: 
		' Any error, even midway through the loop, shows "number-description" and leaves the grid
		' partly filled.
		MsgBox(Err.Number & "-" & Err.Description)
		Resume L0
	End Sub
	
	Private Sub frmRemarks_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
    End Sub
	
	Private Sub frmRemarks_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		RefreshGrid()
	End Sub
	
	Private Sub lvwRemarks_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwRemarks.DblClick
		focusMdi()
		With frmRemarksAE
			' False puts frmRemarksAE in edit mode, and the selected row's columns are copied into
			' its fields.
			.blnAdd = False
			.dtDateofremarks.Value = lvwRemarks.SelectedItem.SubItems(1)
			.txtRemarks.Text = lvwRemarks.SelectedItem.SubItems(2)
			.RemarkID = Val(lvwRemarks.SelectedItem.Text)
			.Text = "Notes/ Remarks For " & strEmpName
			.ShowDialog()
		End With
		focusMdi()
	End Sub
	
End Class
