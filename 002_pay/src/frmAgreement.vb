''' <summary>
''' Gives one shared form instance through DefInstance, which is created on first access and again
''' after disposal. The two click handlers have empty bodies.
''' </summary>
Friend Class frmAgreement
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmAgreement
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' The getter builds a new form whenever the stored one is missing or disposed, and the
    ''' initializing flag is True only while that constructor runs.
    ''' </summary>
    Public Shared Property DefInstance() As frmAgreement
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAgreement()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAgreement)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Private Sub Command1_Click()

    End Sub
    Private Sub Print_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Print_Renamed.Click

    End Sub
End Class
