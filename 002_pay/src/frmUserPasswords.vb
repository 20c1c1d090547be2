' Lists the users who have a UserPasswords row for the current CompanyID, optionally only enabled
' ones, and routes add, edit, delete, refresh and permissions actions. LoadList rebuilds the list
' view from a query. It runs on load, when the checkbox changes, and again after each dialog
' closes. Adds and edits go through frmUserPasswordsAE, whose blnAdd and UserID are set before it
' is shown. Deletes run straight against cnnDB.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class frmUserPasswords
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Replaced by the recordset that each LoadList call fetches.
    ''' </summary>
    Private rst As Recordset = New Recordset

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmUserPasswords
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates the form on first access, and again after a Dispose such as the one Command2
    ''' performs, so callers always get a live instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmUserPasswords
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmUserPasswords()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmUserPasswords)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub chkActiveOnly_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkActiveOnly.CheckStateChanged
        LoadList()
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Dispose()
    End Sub

    Private Sub frmUserPasswords_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        LoadList()

    End Sub
    Public Sub LoadList()
        On Error GoTo L1

        Dim itmX As ListViewItem

        Dim strQ As String
        ' Any nonzero CheckState adds the Disabled = 0 filter. The other query moves the company
        ' condition into the join, which returns the same rows.
        If chkActiveOnly.CheckState Then
            strQ = "SELECT H.* FROM QRY_GET_USERS H INNER JOIN UserPasswords L ON H.UserID=L.UserID WHERE H.Disabled  = 0 And L.CompanyId=" & CompanyID & " Order By UserName"
        Else
            strQ = "SELECT H.* FROM QRY_GET_USERS H INNER JOIN UserPasswords L ON H.UserID=L.UserID And L.CompanyId=" & CompanyID & "  Order By UserName"
        End If
        rst = getRS(strQ, False)
        lvwUserPasswords.Items.Clear()

        ' A zero RecordCount skips the loop and leaves the list empty after the Clear above.
        If rst.RecordCount Then
            rst.MoveFirst()

            Do While Not rst.EOF

                ' The item text holds the UserID, which the edit, delete and double-click handlers
                ' read back with Val to identify the user.
                itmX = New ListViewItem(rst.Fields("UserID").Value.ToString, 0)
                With itmX
                    ' Appending "" turns a Null field into an empty string.
                    .SubItems.Add(rst.Fields("UserName").Value & "")
                    .SubItems.Add(rst.Fields("FirstName").Value & "")
                    .SubItems.Add(rst.Fields("LastName").Value & "")
                End With
                lvwUserPasswords.Items.Add((itmX))
                rst.MoveNext()
            Loop
        End If
L0:
        Exit Sub
' Reports the error and exits, so rows added before the failure stay in the list.
L1:
        MsgBox(Err.Number & "-" & Err.Description)
        Resume L0
    End Sub


    Private Sub lvwUserPasswords_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwUserPasswords.DoubleClick
        Call focusMdi()
        With frmUserPasswordsAE
            If lvwUserPasswords.Items.Count > 0 Then
                .blnAdd = False
                .UserID = Val(lvwUserPasswords.SelectedItems.Item(0).Text)
                .ShowDialog(frmLogin1)
            Else
                Exit Sub
            End If
        End With
        Call focusMdi()
        Call LoadList()
    End Sub
    ''' <summary>
    ''' One handler serves several buttons and branches on the sender's Tag. Only "New" and "Edit"
    ''' reach the dialog at the end.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit.Click, cmdRefresh.Click, cmdAdd.Click
        Call focusMdi()
        With frmUserPasswordsAE
            If sender.Tag = "New" Then
                .blnAdd = True
            ElseIf sender.Tag = "Edit" Then

                If lvwUserPasswords.Items.Count > 0 Then
                    .blnAdd = False
                    If lvwUserPasswords.SelectedItems.Count > 0 Then
                        .UserID = Val(lvwUserPasswords.SelectedItems.Item(0).Text)
                    Else
                        MsgBox("Please select the user first !", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf sender.Tag = "Refresh" Then
                Call LoadList()
                Exit Sub
            ElseIf sender.Tag = "Delete" Then
                If lvwUserPasswords.Items.Count = 0 Then Exit Sub
                If lvwUserPasswords.SelectedItems.Item(0).Selected Then
                    If MsgBox("Are you sure you want to delete this user", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Removes only the UserPasswords row, so the reloaded list drops the user
                        ' because the join no longer matches.
                        cnnDB.Execute("DELETE FROM UserPasswords Where UserID = " & Val(lvwUserPasswords.SelectedItems.Item(0).Text))
                        Call LoadList()
                    End If
                End If
                Exit Sub
            ElseIf sender.Tag = "Permissions" Then
                ' Hides this form and returns without reloading the list.
                Me.Hide()
                frmPermissions.ShowDialog(frmLogin1)
                Exit Sub
            End If
            .ShowDialog(frmLogin1)


        End With

        ' Reloads after the dialog closes so any add or edit appears in the list.
        Call focusMdi()
        Call LoadList()
    End Sub

End Class
