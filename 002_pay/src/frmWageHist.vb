Partial Class frmWageHist
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint is Nothing without an entry point; the empty Catch lets construction
				' continue.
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
	'Form reference to it's self for VB6 backward compat
	Private Shared m_vb6FormDefInstance As frmWageHist
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmWageHist
		Get
			' A closed form is disposed, so a fresh one is built instead of returning a dead
			' instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag makes the constructor store itself as the default instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWageHist()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
