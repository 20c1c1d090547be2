''' <summary>
''' Lists the current company's leave types in a grid and opens frmLeaveTypesAE to add or edit one.
''' DefInstance lazily creates one shared form and rebuilds it after disposal. Load fills the grid
''' through LoadListView. New opens the editor in add mode. A double-click opens it in edit mode,
''' filled from the current row's cells.
''' </summary>
Friend Class frmLeaveTypes
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmLeaveTypes
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmLeaveTypes
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmLeaveTypes()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmLeaveTypes)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Disposing rather than hiding means the next DefInstance access builds a fresh form.
        Me.Dispose()
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Module1.focusMdi()
        With frmLeaveTypesAE
            .blnAdd = True
            ' Add mode pairs blnAdd True with ID 0; the double-click handler sets blnAdd False and
            ' a real ID.
            .LeaveTypeID = 0
            .ShowDialog(frmLogin1)
        End With
        Module1.focusMdi()
    End Sub

    Private Sub frmLeaveTypes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadListView()
    End Sub

    Sub LoadListView()
        On Error GoTo L1

        Dim RS As New ADODB.Recordset
        Dim sSQL As String

        ' ORDER BY 2 sorts by the table's second column position, not by a named field.
        sSQL = "SELECT * FROM LEAVETYPES Where CompanyID=" & CompanyID & "  ORDER BY 2"
        RS = getRS(sSQL, False)
        Me.lvwLeaveTypes.Rows.Clear()
        ' With no rows the grid stays cleared and MoveFirst is skipped.
        If RS.RecordCount = 0 Then Exit Sub
        RS.MoveFirst()
        Do While Not RS.EOF
            ' Cell order ID, LeaveType, Duration matches the indexes 0, 1, 2 read back on
            ' double-click.
            Me.lvwLeaveTypes.Rows.Add(RS.Fields("LeaveTypeID").Value, RS.Fields("LeaveType").Value, RS.Fields("Duration").Value)
            RS.MoveNext()
        Loop
L0:
        Exit Sub
L1:
        ' Any error shows "number-description" and exits through L0, possibly leaving the grid
        ' partly filled.
        MsgBox(Err.Number & "-" & Err.Description)
        Resume L0
    End Sub

    Private Sub lvwLeaveTypes_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub lvwLeaveTypes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles lvwLeaveTypes.CellDoubleClick

        If lvwLeaveTypes.CurrentCell Is Nothing Then
            Exit Sub
        End If

        Module1.focusMdi()
        With frmLeaveTypesAE
            .blnAdd = False
            ' Val gives 0 for an empty or non-numeric cell.
            .LeaveTypeID = Val(lvwLeaveTypes.CurrentRow.Cells(0).Value)
            .txtLeaveDescription.Text = lvwLeaveTypes.CurrentRow.Cells(1).Value
            .txtDuration.Text = lvwLeaveTypes.CurrentRow.Cells(2).Value
            .ShowDialog()
        End With
        Module1.focusMdi()
    End Sub
End Class
