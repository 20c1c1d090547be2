' A permissions form that lists security bits as checkable items and stores a user's checked bits
' as one integer. loadItem records the user ID in gID, reads that user's SecurityBit mask and
' checks each matching list item. Closing the form adds up the checked values and writes the total
' back for gID. A second path uses the user-group combo: choosing a group reloads the list from
' Menus and ticks that group's menus, and SaveItems rewrites the GroupMenus rows from the ticked
' items.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmPermissions
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPermissions
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Builds a new form on first use, or after the previous instance was disposed, so callers
	''' always get a live form.
	''' </summary>
	Public Shared Property DefInstance() As frmPermissions
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPermissions()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPermissions)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	Private Loading As Boolean
	Private SelectAll As Boolean
	Private gID As Integer

	Private Sub LoadCombo()
		Dim rs As New Recordset
		rs = getRS("SELECT * FROM UserGroups Order By 2", False)

		cboUserGroup.RowSource = rs
	End Sub

	Private Sub DataList1_Click()

	End Sub

	''' <summary>
	''' Clearing the checkbox first triggers its CheckStateChanged handler, which unticks every
	''' item. LoadMenus then rebuilds the list before LoadGroupPermissions ticks the group's items,
	''' so the ticks land on the fresh list.
	''' </summary>
	Private Sub cboUserGroup_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboUserGroup.Change
		chkPosSecurity.CheckState = System.Windows.Forms.CheckState.Unchecked
		LoadMenus()
		LoadGroupPermissions()
	End Sub

    Private Sub cboUserGroup_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSDataListLib.DDataComboEvents_ClickEvent) Handles cboUserGroup.ClickEvent

    End Sub

	''' <summary>
	''' Ticks or unticks every list item to match the checkbox, and records the choice in SelectAll.
	''' </summary>
	Private Sub chkPosSecurity_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPosSecurity.CheckStateChanged
		Dim i As Short
		Dim x As Short
        x = lstMenuItems.Items.Count - 1
        If chkPosSecurity.CheckState = System.Windows.Forms.CheckState.Checked Then
            SelectAll = True
            For i = 0 To x
                lstMenuItems.SetItemChecked(i, True)
            Next
        Else
            SelectAll = False
            For i = 0 To x
                lstMenuItems.SetItemChecked(i, False)
            Next
        End If
	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Me.Dispose()
	End Sub

	Private Sub frmPermissions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub
	''' <summary>
	''' Each item stores MenuID as its item data. LoadGroupPermissions and SaveItems read that ID
	''' back through VB6.GetItemData.
	''' </summary>
	Private Sub LoadMenus()
		Dim rs As New Recordset
		Dim rs2 As New Recordset

		rs = getRS("SELECT * FROM Menus", False)

		lstMenuItems.Items.Clear()
		rs.MoveFirst()
		Do While Not (rs.EOF)
			lstMenuItems.Items.Add(New VB6.ListBoxItem(rs.Fields("MnuCaption").Value, rs.Fields("MenuID").Value))
			rs.MoveNext()
		Loop 
		Loading = True
	End Sub
	''' <summary>
	''' The query turns a null SecurityBit into 0, so a user with no mask starts with every item
	''' unticked.
	''' </summary>
	Public Sub loadItem(ByRef id As Integer)
		Dim rs As Recordset
		Dim strsql As String
		Dim myData As DataTable
		Dim SB As Integer
    
		'fill userid
		Loading = True
		gID = id
    
		strsql = "SELECT UserID, FirstName,LastName, IIf([SecurityBit] Is Null,0,[SecurityBit]) AS [bit] From UserPasswords WHERE (((UserID)=" & id & "));"
		rs = getRS(strsql, False)
		SB = rs.Fields("bit").Value
		lblPerson.Text = " Permissions for " & rs.Fields("FirstName").Value + " " + rs.Fields("LastName").Value & ""
		strsql = "SELECT SecurityBit.SecurityBit_Value, SecurityBit.SecurityBit_Name From SecurityBit Where (((SecurityBit.SecurityBit_Type) = 0)) ORDER BY SecurityBit.SecurityBitID;"
		rs = getRS(strsql, False)
		myData = RsToDataSet(rs).Tables(0)
		lstMenuItems.DataSource = myData
		lstMenuItems.DisplayMember = "SecurityBit_Name"
		lstMenuItems.ValueMember = "SecurityBit_Value"
		Dim iCounter As Integer = 0
		'fill items
		For Each row As DataRow In myData.Rows
			' The bitwise And tests the row's value against the mask. For example, with SB = 5,
			' values 1 and 4 give nonzero results and are ticked, while 2 And 5 = 0.
			If row("SecurityBit_Value") And SB Then
				lstMenuItems.SetItemChecked(iCounter, True)
			Else
                lstMenuItems.SetItemChecked(lstMenuItems.Items.Count - 1, False)
			End If

			iCounter = iCounter + 1
		Next

        Loading = False
    End Sub

    Private Sub LoadGroupPermissions()
        Dim rs As New Recordset
        Dim rs2 As New Recordset

        Dim s As String
        Dim i As Integer
        Dim j As Short

        ' Val turns a non-numeric or empty BoundText into 0, so the query then looks up group 0.
        rs = getRS("SELECT * from GROUPMenus Where groupID= " & Val(cboUserGroup.BoundText), False)

        If rs.RecordCount = 0 Then Exit Sub

        rs.MoveFirst()

        Do While Not (rs.EOF)
            For j = 0 To lstMenuItems.Items.Count - 1
                ' Matches each GroupMenus row against every list item by MenuID, so the cost is
                ' rows times items.
                If VB6.GetItemData(lstMenuItems, j) = rs.Fields("MenuID").Value Then
                    lstMenuItems.SetItemChecked(j, True)
                End If
            Next j

            rs.MoveNext()
        Loop

    End Sub

    Private Sub frmPermissions_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        Dim i As Integer

        ' Adds up SecurityBit_Value over the checked rows. With 1 and 4 checked, i = 5, which is
        ' the mask that loadItem would read back.
        For Each itemChecked As Object In lstMenuItems.CheckedItems
            Dim rowView As DataRowView = TryCast(itemChecked, DataRowView)
            i += rowView("SecurityBit_Value")
        Next
        cnnDB.Execute("UPDATE UserPasswords SET SecurityBit = " & i & " WHERE (((UserID)=" & gID & "));")
    End Sub
    Private Sub SaveItems()

        Dim i As Short

        ' Deletes every row for the group and then inserts one row per ticked item, so the table
        ' ends up matching the list exactly.
        cnnDB.Execute("DELETE FROM GroupMenus WHERE groupID=" & Val(cboUserGroup.BoundText) & " ")

        For i = 0 To lstMenuItems.Items.Count - 1

            If lstMenuItems.GetItemChecked(i) Then

                cnnDB.Execute("INSERT INTO GROUPMENUS(MenuID,GroupID) VALUES(" & VB6.GetItemData(lstMenuItems, i) & ", " & Val(cboUserGroup.BoundText) & ")  ")

            End If

        Next

    End Sub
End Class
