Option Strict Off
Option Explicit On
Imports ADODB
Friend Class frmdepartment
	Inherits System.Windows.Forms.Form
	Public CallInt As Integer
	Dim rs As New ADODB.RecordSet
	Dim blnUndo As Boolean
	Public DepartmentID As Integer
	Public blnAdd As Boolean
	
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmdepartment
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmdepartment
		Get
			' The save and undo handlers dispose the form, so the next access builds a fresh
			' instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmdepartment()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmdepartment)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		' A failing save shows a message and leaves the form open with the entry kept. Once saved,
		' a failing refresh is skipped and the form is still disposed.
		On Error GoTo SaveErr
		
		' A name of only spaces passes this check. An empty name leaves the form open.
		If txtDepartment.Text <> "" Then
			rs = getRS("Select * from Department Where DepartmentID = " & DepartmentID, False)
			With rs
				''IF the department is not in the database then add new
				''otherwise update using the existing details
				If blnAdd = True Then
					' A new row is appended whenever blnAdd is set, whatever the query returned.
					' Otherwise the first returned row is renamed.
					.AddNew()
					.Fields("CompanyID").Value = CompanyID
				End If
				.Fields("Department_Name").Value = txtDepartment.Text
				.Update()
			End With
			On Error Resume Next
			
			' With CallInt 1 the new name is also selected in the employee form's combo. Any other
			' value refreshes both lists instead.
			If CallInt = 1 Then
				frmEmployDet.Load_Dep_Combo()
				frmEmployDet.cboDepartment.Text = txtDepartment.Text
			Else
				frmEmployDet.Load_Dep_Combo()
				frmDepartments.LoadListView(0)
			End If
			
		Else
            MsgBox("Please enter the  the department ", MsgBoxStyle.Information)
            Exit Sub
        End If
		Me.Dispose()
		Exit Sub
SaveErr:
		MsgBox(Err.Description, MsgBoxStyle.Critical)
	End Sub
	
	Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
		txtDepartment.Text = ""
		Me.Dispose()
	End Sub
	
	Private Sub frmdepartment_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' KeyPreview lets Escape (27) close the form while the text box has focus.
		If KeyCode = 27 Then Me.Close()
	End Sub
	
	Private Sub txtDepartment_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDepartment.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			cmdSave_Click(cmdSave, New System.EventArgs())
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
