' Edits or adds one log-out reason row. On load, it queries LogOutReason by LogOutReasonID, so
' that ID must be set before the form loads. A match is shown and edited; no match switches to add
' mode. Saving writes the text into the recordset, refreshes the maintenance form's list and
' disposes this form.
Option Strict Off
Option Explicit On
Friend Class frmLogOutReason
	Inherits System.Windows.Forms.Form
    Private Shared m_vb6FormDefInstance As frmLogOutReason
    Private Shared m_InitializingDefInstance As Boolean
    Dim rsE As New ADODB.Recordset
    Public blnAdd As Boolean
    Public LogOutReasonID As Integer

    Public Shared Property DefInstance() As frmLogOutReason
        Get
            ' A disposed instance is replaced, so reopening through DefInstance after closing
            ' yields a fresh form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLogOutReason()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmLogOutReason)
            m_vb6FormDefInstance = Value
        End Set
    End Property
	
    Private Sub cmdexport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexport.Click
        If Not txtLogOutReason.Text = "" Then
            If blnAdd = True Then
                ' Only add mode appends a row; otherwise the loaded row's field is overwritten.
                rsE.AddNew()
            End If
            rsE.Fields("logoutReason").Value = txtLogOutReason.Text
            rsE.Update()
            frmmaintainLreason.DisLRe()
            Me.Dispose()
        Else
            MsgBox("Please enter the Log Out Reason")
            txtLogOutReason.Focus()
        End If
    End Sub

    Private Sub frmLogOutReason_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        rsE = getRS("Select * from LogOutReason Where LogOutID = " & LogOutReasonID, False)
        ' Zero records means no row has this ID, so saving must add one.
        If rsE.RecordCount <> 0 Then
            DisplayDetails()
            Exit Sub
        Else
            blnAdd = True
        End If
    End Sub
    Private Sub DisplayDetails()

        ' A null stored reason shows as an empty box.
        txtLogOutReason.Text = IIf(IsDBNull(rsE.Fields("logoutReason").Value) = True, "", rsE.Fields("logoutReason").Value)

        blnAdd = False

    End Sub
End Class
