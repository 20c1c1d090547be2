' Shows companies from the Company table in a grid and opens the company parameters dialog to add
' or edit one. Form load ticks the active-only box while Loading is raised, so the checkbox event
' does not reload, and then calls LoadList once. LoadList fills the shared recordset from a fresh
' query. The add, edit and refresh buttons all end by calling LoadList, but a double-click opens
' the edit dialog without reloading.
Imports ADODB
Friend Class frmCompanyList
    Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' True only while form load sets the checkbox, so CheckStateChanged skips its own LoadList.
	''' </summary>
	Dim Loading As Boolean
    Dim rst As New ADODB.Recordset
    Private Sub chkActiveOnly_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkActiveOnly.CheckStateChanged
        If Loading Then Exit Sub
        LoadList()
	End Sub
	
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Dispose()
	End Sub
	
	
	Private Sub frmUserPasswords_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Loading = True
        chkActiveOnly.CheckState = System.Windows.Forms.CheckState.Checked
		LoadList()
		Loading = False
	End Sub
	Sub LoadList()
		On Error GoTo PROC_ERR
        Dim SQL As String

        If chkActiveOnly.CheckState Then
            ' IsNull(Active,1) counts a NULL Active as 1, so companies with no flag still show as
            ' active.
            SQL = "SELECT * FROM Company where IsNull(Active,1)=1 "
        Else
            SQL = "SELECT * FROM Company "
        End If
        rst = getRS(SQL, False)
        ' Clearing first keeps each reload from appending duplicate rows.
        grdCompany.Rows.Clear()
        If rst.RecordCount Then
            Do While Not rst.EOF
                ' Column 0 holds the ID, which both edit paths read back with CInt.
                grdCompany.Rows.Add(rst.Fields("CompanyID").Value, rst.Fields("Company_Name").Value)
                rst.MoveNext()
            Loop
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        ' Any error shows its number and description and leaves the grid as far as it was filled.
        MsgBox(Err.Number & "-" & Err.Description)
        Resume PROC_EXIT
    End Sub
	
    ''' <summary>
    ''' Each button's Tag string picks the case; an unmatched Tag still reloads.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click, cmdEdit.Click, cmdRefresh.Click
        Call focusMdi()
        Select Case sender.Tag
            Case "New"
                frmCompanyParameters.txtCompanyName.Enabled = True
                ' New passes CompanyID 0 with the name box enabled, while edit passes the row's ID
                ' with it disabled.
                frmCompanyParameters.CompanyID = 0
                frmCompanyParameters.ShowDialog(frmLogin1)
            Case "Edit"
                If grdCompany.CurrentCell Is Nothing Then Exit Sub
                frmCompanyParameters.txtCompanyName.Enabled = False
                frmCompanyParameters.CompanyID = CInt(grdCompany.CurrentRow.Cells(0).Value)
                frmCompanyParameters.ShowDialog(frmLogin1)
            Case "Refresh"
                Call LoadList() : Exit Sub
            Case Else
        End Select
        Call focusMdi()
        LoadList()
    End Sub

    Private Sub grdCompany_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCompany.CellDoubleClick
        If grdCompany.CurrentCell Is Nothing Then Exit Sub
        frmCompanyParameters.txtCompanyName.Enabled = False
        frmCompanyParameters.CompanyID = CInt(grdCompany.CurrentRow.Cells(0).Value)
        Call focusMdi()
        frmCompanyParameters.ShowDialog(frmLogin1)
        Call focusMdi()
    End Sub
End Class
