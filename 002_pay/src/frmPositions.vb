' Dialog that saves one position name to the Positions table. When blnAdd is set, it adds a new
' row stamped with CompanyID; otherwise it updates the row matching PositionID. Callers set
' blnAdd, PositionID and CallInt first. After a save with CallInt 1, frmEmployDet reloads its
' positions and selects the new name; any other value clears that selection and also reloads
' frmPositionsEdit.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class frmPositions
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmPositions
	Private Shared m_InitializingDefInstance As Boolean
	Dim rs As New ADODB.Recordset
	Dim strSQL As String
	Public CallInt As Integer
	Public blnAdd As Boolean
	Dim blnUndo As Boolean
	Public PositionID As Integer
	
	Public Shared Property DefInstance() As frmPositions
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPositions()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPositions)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		' Because errors resume here, failures from getRS, AddNew or Update are only noticed
		' through the Err check after the update.
		On Error Resume Next
		If txtPosition.Text <> "" Then
            ' For an edit, Update writes to the row this query returns; for an add, AddNew appends
            ' to the same recordset, so the filter does not matter.
            rs = getRS("SELECT * FROM Positions Where PositionID = " & PositionID, False)
            With rs
                If blnAdd = True Then
                    .AddNew()
                    .Fields("CompanyID").Value = CompanyID
                End If
                .Fields("Position").Value = txtPosition.Text
                .Update()
            End With
			If Err.Number <> 0 Then
				MsgBox("The position could not be saved: " & Err.Description, MsgBoxStyle.Exclamation)
				Err.Clear()
				Exit Sub
			End If
			If CallInt = 1 Then
				frmEmployDet.LoadPositions()
				frmEmployDet.cboPosition.Text = txtPosition.Text
			Else
				frmEmployDet.cboPosition.Text = ""
				frmEmployDet.LoadPositions()
				frmPositionsEdit.LoadListView(0)
			End If
		Else
			MsgBox("Please Enter the Posistion", MsgBoxStyle.Information)
			Exit Sub
		End If
		' The form closes only after a successful save, since empty input and save errors exit
		' earlier and leave it open.
		Dispose()
	End Sub
	
	
	Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
		
		txtPosition.Text = ""
		blnUndo = True
		Dispose()
	End Sub
	
	Private Sub frmPositions_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			Me.Dispose()
		End If
	End Sub
	
	Private Sub txtPosition_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPosition.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Enter (code 13) runs the same path as the Save button, including the empty-name check.
		If KeyAscii = 13 Then
			Call cmdSave_Click(cmdSave, New System.EventArgs())
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
