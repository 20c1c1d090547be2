' Keeps one shared default instance of this form: reading DefInstance creates it when missing or
' disposed, and the constructor adopts itself as that instance only during that creation or when
' this form's type holds the program entry point.
Friend Partial Class frmUIFSettings
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmUIFSettings
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' Any exception here, such as a missing entry point, is swallowed and the form
					' stays unregistered.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmUIFSettings
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmUIFSettings()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmUIFSettings)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		' After disposal IsDisposed is true, so the next DefInstance read builds a fresh form.
		Me.Dispose()
	End Sub
End Class
