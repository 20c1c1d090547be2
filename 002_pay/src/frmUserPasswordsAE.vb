''' <summary>
''' Lets a user add or edit one row of the UserPasswords table, check the input, save it and open a
''' permissions dialog for that user. The caller sets blnAdd and UserID before the form loads. Load
''' fills the group combo and, when editing, copies the stored row into the controls. Both buttons
''' run Valid first and then write the same fields. Saving and closing both look the user up again
''' by name and warn when SecurityBit is null or zero. DefInstance hands out one shared form and
''' builds a new one when the old one is missing or disposed.
''' </summary>
Friend Class frmUserPasswordsAE
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' The shared instance that DefInstance returns, replaced once the form is disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmUserPasswordsAE
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmUserPasswordsAE
        Get
            ' A disposed form cannot be shown again, so a new one is built, with the initializing
            ' flag set only while the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmUserPasswordsAE()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmUserPasswordsAE)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' True while the form is creating a new user; it is cleared once a save has written a row, so
    ''' later saves update that row instead of inserting another.
    ''' </summary>
    Public blnAdd As Boolean
    ''' <summary>
    ''' Holds the row loaded for editing; only DisplayForEdit reads it.
    ''' </summary>
    Private rstemp As New ADODB.Recordset
    ''' <summary>
    ''' Key of the edited user; after an add it is read back from the table by user name.
    ''' </summary>
    Public UserID As Short

    Private Sub cmdExportCSV_Click()


    End Sub

    Private Sub cmdPermissions_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdPermissions.Click
        On Error GoTo Err_Renamed
        Dim rsEdit As New ADODB.Recordset
        If Valid() Then


            ' In add mode this query only supplies an empty row to call AddNew on; in edit mode it
            ' positions on the existing row, and hidden users are excluded.
            rsEdit = getRS("SELECT * FROM UserPasswords WHere userID = " & UserID & " AND Hidden = 0", False)
            If blnAdd Then
                rsEdit.AddNew()
            End If


            rsEdit.Fields("UserName").Value = txtUserName.Text
            rsEdit.Fields("FirstName").Value = txtFirstName.Text
            rsEdit.Fields("LastName").Value = txtLastName.Text


            rsEdit.Fields("User_Password").Value = txtPassword.Text
            ' The check state is stored as it is, so Checked gives 1 and Unchecked gives 0.
            rsEdit.Fields("disabled").Value = Check1.CheckState
            rsEdit.Fields("CompanyId").Value = CompanyID
            rsEdit.Update()

        Else
            Exit Sub
        End If

        If blnAdd = True Then
            ' The new key is not known after AddNew, so it is found by user name.
            rsEdit = getRS("SELECT userID FROM UserPasswords WHERE UserName = '" & Replace(txtUserName.Text, "'", "''") & "'", False)
            UserID = rsEdit.Fields("userID").Value
        End If

        ' Cleared so that a later click updates the row just inserted.
        blnAdd = False
        focusMdi()
        With frmPermissions
            .loadItem(UserID)
            .ShowDialog(frmLogin1)
        End With
        focusMdi()
Exit_Renamed:
        Exit Sub

Err_Renamed:
        ' This error number is treated as a duplicate user name; the form stays open with focus on
        ' the name, and other errors are shown with their number.
        If Err().Number = -2147217900 Then
            MsgBox("Duplicate UserName Found . Please enter a different username", MsgBoxStyle.Information)
            txtUserName.Focus()
        Else
            MsgBox(Err().Number & "-" & Err().Description)
            Resume Exit_Renamed
        End If
    End Sub

    Private Sub cmdSaveUser_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSaveUser.Click
        On Error GoTo Err_Renamed
        Dim rsEdit As New ADODB.Recordset
        Dim rstuser As New ADODB.Recordset
        If Valid() Then


            ' Matches the trimmed name against every row, hidden ones included, and in add mode
            ' rejects the name if any row already has it.
            rstuser = getRS("Select * from Userpasswords Where username = '" & Replace(Trim(txtUserName.Text), "'", "''") & "'", False)

            rsEdit = getRS("SELECT * FROM UserPasswords WHere userID = " & UserID & " And Hidden = 0", False)


            If blnAdd Then
                'This is a new item being entered
                If rstuser.RecordCount = 0 Then

                    rsEdit.AddNew()
                    rsEdit.Fields("UserName").Value = txtUserName.Text
                Else
                    MsgBox("Duplicate UserName Found. Please enter a different username", MsgBoxStyle.Information)
                    txtUserName.Focus()
                    Exit Sub
                End If
            Else

                'This is currently being edited
                If rsEdit.Fields("UserName").Value <> txtUserName.Text Then rsEdit.Fields("UserName").Value = txtUserName.Text
            End If

            rsEdit.Fields("CompanyId").Value = CompanyID
            ' An empty group selection leaves the stored GroupID unchanged.
            If cboUserGroup.BoundText <> "" Then rsEdit.Fields("GroupID").Value = cboUserGroup.BoundText
            rsEdit.Fields("FirstName").Value = txtFirstName.Text
            rsEdit.Fields("LastName").Value = txtLastName.Text

            rsEdit.Fields("User_Password").Value = txtPassword.Text

            ' When exactly one user is enabled, the disabled flag is only written when the row is
            ' disabled and the box is unchecked, so that user cannot be disabled here. For
            ' example, if the edited row is that user (disabled False) and the box is checked,
            ' neither branch runs and the flag stays False. With two or more enabled users, the
            ' box value is always written.
            rstuser = getRS("SELECT * FROM UserPasswords Where Disabled = 0 ", False)

            If rstuser.RecordCount = 1 Then
                If rsEdit.Fields("disabled").Value And Check1.CheckState Then
                    Me.Dispose()
                ElseIf rsEdit.Fields("disabled").Value And (Check1.CheckState = False) Then
                    rsEdit.Fields("disabled").Value = Check1.CheckState
                End If
            Else
                rsEdit.Fields("disabled").Value = Check1.CheckState
            End If

            rsEdit.Update()

            rstuser = getRS("Select * from Userpasswords Where username = '" & Replace(Trim(txtUserName.Text), "'", "''") & "'", False)
            ' A nonzero RecordCount counts as true. A null SecurityBit counts as 0, so the form
            ' stays open with UserID set for a later permissions click.
            If rstuser.RecordCount Then

                If IIf(IsDBNull(rstuser.Fields("SecurityBit").Value), 0, rstuser.Fields("SecurityBit").Value) = 0 Then

                    blnAdd = False
                    MsgBox("User Not Assigned Permissions", MsgBoxStyle.Information)
                    UserID = rstuser.Fields("UserID").Value
                    Exit Sub
                End If
            End If
        Else
            Exit Sub
        End If

        ' Reached only when the saved user already has permissions.
        frmUserPasswords.LoadList()
        Dispose()
Exit_Renamed:
        Exit Sub

Err_Renamed:
        If Err().Number = -2147217900 Then
            MsgBox("Duplicate UserName Found. Please enter a different username", MsgBoxStyle.Information)
            txtUserName.Focus()
        Else
            MsgBox(Err().Number & "-" & Err().Description)
            Resume Exit_Renamed
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order. The first failure shows a message, usually focuses the field and
    ''' returns False. The reserved name is compared case-insensitively, and the last name is
    ''' optional.
    ''' </summary>
    Private Function Valid() As Boolean
        Valid = False

        If txtUserName.Text = "" Then
            MsgBox("Please enter the user name", MsgBoxStyle.Information)
            txtUserName.Focus()
            Exit Function
        End If

        If txtFirstName.Text = "" Then
            MsgBox("Please enter the first name", MsgBoxStyle.Information)
            txtFirstName.Focus()
            Exit Function
        ElseIf LCase(txtUserName.Text) = "4pay" Then
            MsgBox("Username chosen is in use", MsgBoxStyle.Information)
            Exit Function
        End If

        If txtPassword.Text = "" Then
            MsgBox("Please enter the Password", MsgBoxStyle.Information)
            txtPassword.Focus()
            Exit Function
        End If

        If txtPassword.Text <> txtconfirmPassword.Text Then
            MsgBox("Your passwords do not match.", MsgBoxStyle.Information)
            txtconfirmPassword.Focus()
            Exit Function
        End If

        Valid = True
    End Function

    Private Sub cmdUndo_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdUndo.Click

        Dispose()
    End Sub

    Private Sub frmUserPasswordsAE_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        ' The combo is filled first so that DisplayForEdit can select a group through BoundText.
        Call LoadCombo()
        If blnAdd Then
            'this is a new item
        Else
            ' Unlike the save queries, this one does not filter out hidden users.
            rstemp = getRS("SELECT * FROM UserPasswords WHERE UserID = " & UserID, False)
            DisplayForEdit()
        End If
    End Sub

    Sub DisplayForEdit()
        With rstemp
            txtUserName.Text = .Fields("UserName").Value
            txtFirstName.Text = .Fields("FirstName").Value
            txtLastName.Text = .Fields("LastName").Value
            cboUserGroup.BoundText = .Fields("GroupID").Value
            ' A stored True shows the box as checked (1); anything else shows it unchecked.
            Check1.CheckState = IIf(.Fields("disabled").Value = True, 1, 0)
            txtPassword.Text = .Fields("User_Password").Value
            txtconfirmPassword.Text = .Fields("User_Password").Value
        End With
    End Sub

    Sub LoadCombo()
        Dim rsItems As New ADODB.Recordset

        ' ORDER BY 1 sorts the groups by their first column.
        rsItems = getRS("SELECT * FROM USERGROUPS ORDER BY 1", False)

        With cboUserGroup
            .RowSource = rsItems
        End With
    End Sub

    Private Sub frmUserPasswordsAE_Closed(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Closed
        Dim rstuser As New ADODB.Recordset

        ' Looks the user up by the name in the text box and repeats the permission warning on
        ' every close.
        rstuser = getRS("Select * from Userpasswords Where username = '" & Replace(Trim(txtUserName.Text), "'", "''") & "'", False)
        If rstuser.RecordCount Then
            If IIf(IsDBNull(rstuser.Fields("SecurityBit").Value), 0, rstuser.Fields("SecurityBit").Value) = 0 Then
                MsgBox("User Not Assigned Permissions", MsgBoxStyle.Information)
                UserID = rstuser.Fields("UserID").Value
            End If
        End If
    End Sub
End Class
