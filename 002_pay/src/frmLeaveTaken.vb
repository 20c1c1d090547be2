' A leave-entry form that fills the leave-type combo on load and, when a type is picked, shows the
' days still due for PersonID. Days due is that type's Duration minus the days already summed in
' LeaveTran, so PersonID must be set before a type is chosen. The start date and day count drive
' the end date, and leaving the day count warns when it exceeds the days due.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmLeaveTaken
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmLeaveTaken
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Builds a new form whenever none exists or the previous one was disposed, and the flag is
	''' true only during that construction.
	''' </summary>
	Public Shared Property DefInstance() As frmLeaveTaken
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLeaveTaken()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmLeaveTaken)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	Public CallInt As Integer
	Public blnAdd As Boolean
	Public PersonID As Integer
	Public Code As String
    Public CodeID As Integer
	Public CodeName As String
	
	Private Sub cboLeaveTypes_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLeaveTypes.Change
        Dim DaysTaken As Integer
        Dim rs As New ADODB.Recordset

        If cboLeaveTypes.CtlText = "" Then Exit Sub
        Dim SQl As String
        ' Example: Duration 20 and LeaveTran rows of 3 and 2 give DaysTaken 5, so days due shows
        ' 15. With no matching rows SUM yields one NULL row, hence the IsDBNull check.
        SQl = " SELECT sum(Days) as DaysTaken from LeaveTran where PersonID  = " & PersonID & " AND LeaveType = " & Val(cboLeaveTypes.BoundText) & ""
        rs = getRS(SQl, False)
        If rs.RecordCount = 0 Then
            DaysTaken = 0
        Else

            DaysTaken = IIf(IsDBNull(rs.Fields("DaysTaken").Value), 0, rs.Fields("DaysTaken").Value)
        End If

        rs = getRS("select Duration from Leavetypes where LeavetypeID = " & Val(cboLeaveTypes.BoundText) & " ", False)

        txtDaysDue.Text = rs.Fields("Duration").Value - DaysTaken
        txtDays.Focus()
    End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		
		' Compares only when both fields parse as dates, and equal dates pass.
		If IsDate(txtEndDate.Text) AndAlso IsDate(txtStartDate.Text) AndAlso CDate(txtEndDate.Text) < CDate(txtStartDate.Text) Then
			MsgBox("Please enter a valid end of date", MsgBoxStyle.Information)
			txtEndDate.Focus()
		End If

	End Sub
	
	Private Sub DTPicker1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.Change
		txtStartDate.Text = CStr(DTPicker1.Value)
		If Val(txtDays.Text) > 0 Then
			' Example: a start of 1 March with 5 days gives an end of 6 March.
			txtEndDate.Text = DateAdd(DateInterval.Day, CDbl(txtDays.Text), CDate(DTPicker1.Value))
		End If
	End Sub
	
	Private Sub DTPicker2_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker2.Change
		txtEndDate.Text = CStr(DTPicker2.Value)
	End Sub
	
	Private Sub frmLeaveTaken_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call LoadCombo()


    End Sub

    Private Sub LoadCombo()
        Dim rsCombo As New ADODB.Recordset
        ' Sorts by the table's second column.
        rsCombo = getRS("Select * from LeaveTypes Order By 2", False)

        cboLeaveTypes.RowSource = rsCombo
    End Sub
	
	Private Sub txtDays_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDays.TextChanged
		' Re-running the start-date handler recomputes the end date each time the day count
		' changes.
		Call DTPicker1_Change(DTPicker1, New System.EventArgs())
	End Sub
	
	Private Sub txtDays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDays.Leave
		On Error Resume Next
		' The IsNumeric guard stops CDbl from failing on an empty days-due box, as happens before
		' any type is picked.
		If IsNumeric(txtDaysDue.Text) AndAlso Val(txtDays.Text) > CDbl(txtDaysDue.Text) AndAlso txtDays.Text <> "" Then
			MsgBox("Please ensure that days taken are less than the days due", MsgBoxStyle.Information)
            HLStringText(txtDays)
		End If
	End Sub
End Class
