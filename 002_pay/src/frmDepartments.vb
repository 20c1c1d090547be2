' Lists the current company's departments from the Department table, narrows the list by name as
' the user types, and opens the department edit form to add or change an entry. A shared default
' instance lets other code reach one live copy, which is rebuilt once disposed. Load fills the
' list with every row, and each keypress posts a filtered reload. When CallInt is 2, closing
' copies the chosen name into the employee details form's department box.
Option Strict Off
Option Explicit On
Friend Class frmDepartments
	Inherits System.Windows.Forms.Form
	Private Shared m_vb6FormDefInstance As frmDepartments
	Private Shared m_InitializingDefInstance As Boolean
	Public CallInt As Short
	
	Public Sub New()
		MyBase.New()
		' Only the instance built by DefInstance, or one whose type is the entry point's declaring
		' type, becomes the default.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
	
	Public Shared Property DefInstance() As frmDepartments
		Get
			' A disposed default is replaced, so callers always get a usable form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDepartments()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDepartments)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        On Error Resume Next
        ' Errors are ignored here so the form still closes if the employee form cannot take the
        ' text.
        If CallInt = 2 Then
            If DataListDepartments.CtlText <> "" Then
                frmEmployDet.cboDepartment.Text = DataListDepartments.CtlText
            End If
        End If
        Me.Dispose()
    End Sub
	
	Public Sub LoadListView(ByRef Loadint As Short)
		Dim rsUsersGroup As New ADODB.Recordset
		Dim SQLstr As String
		
		
		' Loadint 0 loads all rows. Any other value matches names containing the search text, with
		' quotes doubled, so "O'B" becomes Like '%O''B%'. Order By 2 sorts by the second column.
		If Loadint = 0 Then
			SQLstr = "SELECT * FROM Department Where CompanyID=" & CompanyID & " Order By 2"
		Else
			SQLstr = "SELECT * FROM Department Where Department_Name Like '%" & Replace(txtSearchDepartments.Text, "'", "''") & "%' And CompanyID=" & CompanyID & "  Order By 2"
		End If
		
		rsUsersGroup = modRecordSet.getRS(SQLstr, False)
		If rsUsersGroup.RecordCount <> 0 Then
			DataListDepartments.BoundColumn = "DepartmentID"
			DataListDepartments.ListField = "Department_Name"
			DataListDepartments.RowSource = rsUsersGroup
		Else
            ' Clearing the source removes rows left from an earlier search.
            DataListDepartments.RowSource = Nothing
            DataListDepartments.Refresh()
		End If
		
	End Sub
	
	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
		Call focusMdi()
		
        With frmdepartment
            .blnAdd = True
            ' An ID of 0 with blnAdd True marks a new department.
            .DepartmentID = 0
            .CallInt = 2
            .ShowDialog(frmLogin1)
        End With

        Call focusMdi()
	End Sub
	
	Private Sub DataListDepartments_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataListDepartments.DblClick
		Call focusMdi()
		
        With frmdepartment
            .blnAdd = False
            ' Val gives 0 when no row is bound.
            .DepartmentID = CInt(Val(DataListDepartments.BoundText))
            .txtDepartment.Text = DataListDepartments.CtlText
            .CallInt = 2
            .ShowDialog(frmLogin1)
        End With

        Call focusMdi()
	End Sub
	
	Private Sub frmDepartments_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		LoadListView(0)
	End Sub
	
	Private Sub LvwDepartments_DblClick()
		
	End Sub
	
	''' <summary>
	''' KeyPress runs before the key reaches the box, so the filter is posted to run once this key
	''' has been applied to the text.
	''' </summary>
	Private Sub txtSearchDepartments_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchDepartments.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii <> 0 Then
			Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf LoadFilteredList))
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Takes no arguments, so it fits MethodInvoker, and always asks for the filtered load.
	''' </summary>
	Private Sub LoadFilteredList()
		LoadListView(1)
	End Sub
End Class
