' Runs the add/edit dialog for one leave type. The caller sets blnAdd and LeaveTypeID and then
' shows the form. The exit button checks the two text boxes, builds an INSERT or UPDATE, runs it
' through cnnDB and asks frmLeaveTypes to reload its list. The form closes only when that save
' succeeds. The undo button closes without saving. DefInstance hands out one shared instance and
' builds a new one whenever the last is missing or disposed.
Imports ADODB
Friend Class frmLeaveTypesAE
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmLeaveTypesAE
    ''' <summary>
    ''' Is True only while the DefInstance getter is running New, so the constructor registers that
    ''' object as the shared instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmLeaveTypesAE
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLeaveTypesAE()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmLeaveTypesAE)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' True makes SaveDetails insert a new row; False makes it update the row whose id is
    ''' LeaveTypeID.
    ''' </summary>
    Public blnAdd As Boolean
    Public LeaveTypeID As Short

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

    ''' <summary>
    ''' When the save fails, the form stays open so the user can correct the input.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Dim Success As Boolean
        Success = SaveDetails()
        If Success Then
            Me.Dispose()
        Else
            Exit Sub
        End If
    End Sub

    Private Function SaveDetails() As Boolean
		On Error GoTo ErrLabel
		
		Dim sSQL As String
        ' Starts as False so that a failed check or a database error both report failure to
        ' cmdExit_Click.
        SaveDetails = False
        If Not Valid() Then Exit Function
		
        If blnAdd = True Then
            ' Single quotes are doubled, so Sick's becomes 'Sick''s'. CompanyID is written only on
            ' insert, so an update never moves a row to another company.
            sSQL = "INSERT INTO LeaveTypes(LeaveType,Duration,CompanyId) Values('" & Replace(txtLeaveDescription.Text, "'", "''") & "'," & SqlNumber(txtDuration.Text) & "," & CompanyID & ") "
        Else
            sSQL = "UPDATE LeaveTypes SET LeaveType = '" & Replace(txtLeaveDescription.Text, "'", "''") & "',Duration = " & SqlNumber(txtDuration.Text) & " WHERE leavetypeID =  " & LeaveTypeID
        End If

        ' If Execute raises an error, control jumps to ErrLabel, so the list refresh and the True
        ' result are both skipped.
        cnnDB.Execute(sSQL)
        frmLeaveTypes.LoadListView()
        SaveDetails = True
ExitLabel:
        Exit Function
ErrLabel:
		' Shows the error number and description, then leaves through ExitLabel with the result
		' still False.
		MsgBox(Err.Number & "-" & Err.Description)
		Resume ExitLabel
	End Function
	
	''' <summary>
	''' Runs the checks in order and stops at the first failure, moving focus to the field at fault.
	''' For example, a description of "Annual" with a duration of "abc" passes the first two checks
	''' and fails the third, while "14" passes all three.
	''' </summary>
	Private Function Valid() As Boolean
        Valid = False
        If txtLeaveDescription.Text = "" Then
            MsgBox(" Please enter the Leave Description", MsgBoxStyle.Information)
            txtLeaveDescription.Focus()
            Exit Function
        ElseIf txtDuration.Text = "" Then
            MsgBox(" Please enter the Leave Duration", MsgBoxStyle.Information)
            txtDuration.Focus()
            Exit Function

        ElseIf txtDuration.Text <> "" And Not IsNumeric(txtDuration.Text) Then
            MsgBox(" Please enter a valid Leave Duration", MsgBoxStyle.Information)
            txtDuration.Focus()
            Exit Function
        End If
        Valid = True
    End Function
	
	''' <summary>
	''' Closes the form without writing anything, and the leave types list is not reloaded.
	''' </summary>
	Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
		Me.Dispose()
    End Sub

End Class
