' Date and time picker that joins a date control and a time control into a "yyyy/MM/dd HH:mm:ss"
' string when OK is pressed. The shared selector MfordtPicker, set before the form is shown, picks
' which text box on another form gets that string, and is reset to 0 afterwards. The parsed value
' is also kept in mdtDate when the text is a valid date. A shared default instance lets callers
' use the form without constructing it.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmdatepicker
	Inherits System.Windows.Forms.Form
	Private Shared m_vb6FormDefInstance As frmdatepicker
	Private Shared m_InitializingDefInstance As Boolean
	Public mdtDate As Date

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
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmdatepicker
		Get
			' Builds a new instance when none exists or the last one was disposed; the flag makes
			' the constructor take the new form as the default.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmdatepicker()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmdatepicker)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdok.Click
		Dim Sdate As String
		Dim Stime As String

        ' Month and day are zero-padded, so month 3 and day 7 become "03" and "07"; hour, minute
        ' and second from the second picker are padded the same way.
        Sdate = DTPicker1.Year & "/" & VB6.Format(DTPicker1.Month, "00") & "/" & VB6.Format(DTPicker1.Day, "00")
        Stime = VB6.Format(DTPicker2.Hour, "00") & ":" & VB6.Format(DTPicker2.Minute, "00") & ":" & VB6.Format(DTPicker2.Second, "00")
		If MfordtPicker = 1 Then
			frmformaintenaicenew.txtlogout.Text = Sdate & " " & Stime
			MfordtPicker = 0
			Me.Close()
		ElseIf MfordtPicker = 2 Then 
			frmmaintaindb.txtlogin.Text = Sdate & " " & Stime
			MfordtPicker = 0
			Me.Close()
		ElseIf MfordtPicker = 3 Then 
			frmmaintaindb.txtlogout.Text = Sdate & " " & Stime
			MfordtPicker = 0
			Me.Close()
		End If
		' Runs after any close above, so mdtDate is set for every selector value, and for values
		' other than 1 to 3 the form stays open.
		If IsDate(Sdate & " " & Stime) = True Then
			mdtDate = CDate(Sdate & " " & Stime)
		End If
	End Sub

	Private Sub frmdatepicker_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		DTPicker1.Value = Today
		DTPicker2.Value = TimeOfDay
	End Sub
End Class
