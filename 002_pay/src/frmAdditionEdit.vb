' Adds or edits one row of the Addition table. Load fills two lookup combos and, when AdditionID
' is positive, copies that row into the controls and remembers its code in AdditionCode. Saving
' runs Valid, which calls CheckCode to reject a code already used in the company, then inserts or
' updates the row. After a save, a close or an undo, focus returns to frmLogin1 and the form
' disposes itself.
Option Strict Off
Option Explicit On
Friend Class frmAdditionEdit
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' When this is 3 or 5, a successful save reloads the list view on frmEarningsDeductionList.
    ''' </summary>
    Public CallInt As Integer
    ''' <summary>
    ''' CheckCode reads this to decide whether the row being edited is excluded from the duplicate
    ''' search; Load sets it False only when the row is found.
    ''' </summary>
    Public blnAdd As Boolean
    Public AdditionID As Integer
    Dim AdditionCode As String
    Dim ID_Addition As Integer = 0
	
	Private Sub cmd_Add_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		On Error GoTo Error_Renamed
		Dim rs As New ADODB.Recordset

		If Valid Then
            ' A new addition has AdditionID 0, so no row matches and RecordCount is 0; a row is
            ' then added with Visible and Editable set to 1 and the current company.
            rs = getRS("Select * from Addition WHERE AdditionID =" & AdditionID & "")
            If rs.RecordCount = 0 Then
                rs.AddNew()
                rs.Fields("Visible").Value = CInt(1)
                rs.Fields("Editable").Value = CInt(1)
                rs.Fields("CompanyID").Value = pay.CompanyID
            End If
            rs.Fields("Addition_Name").Value = txtName.Text
            ' When the loaded code trims to "900", the stored code and earning type are kept, and
            ' only the other fields are written.
            If Trim(AdditionCode) <> "900" Then
                rs.Fields("Addition_Code").Value = txtCode.Text
                rs.Fields("EarningTypeID").Value = cboEarningType.BoundText
            End If
            rs.Fields("PercAmountID").Value = cboPercAmount.BoundText
            rs.Fields("Active").Value = chkActive.CheckState
            rs.Update()

            ' The fields are cleared and the ID reset before the form disposes.
            blnAdd = True
            txtName.Text = ""
            txtCode.Text = ""
            cboPercAmount.defText = ""
            cboEarningType.defText = ""
            AdditionCode = ""
            AdditionID = 0
            chkActive.CheckState = System.Windows.Forms.CheckState.Checked

            If CallInt = 3 Or CallInt = 5 Then
                frmEarningsDeductionList.LoadListView()
            End If

            Call frmLogin1.Activate()
            Call frmLogin1.Focus()

            Me.Dispose()

        End If
ExitHere:
		Exit Sub
' Any error during the save shows its number and description, and the form stays open.
Error_Renamed: 
		MsgBox(Err.Number & "-" & Err.Description)
		Resume ExitHere
	End Sub
	
	Private Sub frmAdditionEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rs As ADODB.Recordset

		Call LoadCombo()
		' A zero or negative AdditionID leaves the form blank for a new entry.
		If AdditionID > 0 Then
            rs = getRS("SELECT * FROM Addition WHERE AdditionID = " & AdditionID)

            If rs.RecordCount <> 0 Then

                AdditionID = AdditionID
                AdditionCode = rs.Fields("Addition_Code").Value
                txtCode.Text = rs.Fields("Addition_Code").Value
                txtName.Text = rs.Fields("Addition_Name").Value
				cboPercAmount.BoundText = rs.Fields("PercAmountID").Value
				cboEarningType.BoundText = rs.Fields("EarningTypeID").Value
				chkActive.Checked = CBool(IIf(rs.Fields("Active").Value, True, False))
				blnAdd = False

			End If
		End If
	End Sub
	
	Sub LoadCombo()
		
		Dim rs As New ADODB.Recordset
		
        rs = getRS("SELECT * FROM PERCAMOUNTS")
		cboPercAmount.RowSource = rs
		
        ' Sorts the earning types by the table's second column.
        rs = getRS("SELECT * FROM EARNINGTYPES ORDER BY 2")
		cboEarningType.RowSource = rs
		
	End Sub
	
	''' <summary>
	''' Duplicate codes are reported when focus leaves this box, and Valid checks them again before
	''' a save.
	''' </summary>
	Private Sub txtCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCode.Leave
		If CheckCode Then
			MsgBox("This code already exists", MsgBoxStyle.Information)
			txtCode.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Returns True when the typed code is already used in this company. For an edit, the row being
	''' edited is left out by its AdditionID, so it can keep its own code. Empty text returns False.
	''' Single quotes are doubled so the code fits inside the SQL literal.
	''' </summary>
	Private Function CheckCode() As Boolean
		Dim SQL As String
		On Error Resume Next
		Dim rs As New ADODB.Recordset
		
		CheckCode = False
		If txtCode.Text <> "" Then
			If blnAdd Then
				SQL = "SELECT * FROM Addition WHERE CompanyID = " & CompanyID & " AND Addition_Code = '" & Replace(txtCode.Text, "'", "''") & "'"
			Else
				SQL = "SELECT * FROM Addition WHERE CompanyID = " & CompanyID & " AND Addition_Code = '" & Replace(txtCode.Text, "'", "''") & "' AND AdditionID <> " & AdditionID
				
			End If
			rs = getRS(SQL)
			If rs.RecordCount > 0 Then
				CheckCode = True
			End If
		End If
	End Function
	
	''' <summary>
	''' Runs the checks in order, reports only the first failure and focuses its control. The two
	''' combo branches do not exit early, but Valid still stays False.
	''' </summary>
	Private Function Valid() As Boolean
		Valid = False
		If txtCode.Text = "" Then
			MsgBox(" Please enter the Addition Code ", MsgBoxStyle.Information)
			txtCode.Focus()
			Exit Function
		ElseIf CheckCode Then
			MsgBox("This code already exists", MsgBoxStyle.Information)
			txtCode.Focus()
			Exit Function
		ElseIf txtName.Text = "" Then 
			MsgBox(" Please enter the Addition Name ", MsgBoxStyle.Information)
			txtName.Focus()
			Exit Function
		ElseIf cboPercAmount.defText = "" Then 
			MsgBox(" Please select Percentage /Amount option from the dropdown", MsgBoxStyle.Information)
			cboPercAmount.Focus()
		ElseIf cboEarningType.defText = "" Then 
			MsgBox(" Please Enter the Addition Type from the dropdownlist", MsgBoxStyle.Information)
			cboEarningType.Focus()
		Else
			Valid = True
		End If
	End Function
	
	''' <summary>
	''' Closing the form hands focus back the same way a save does.
	''' </summary>
	Private Sub frmAdditionEdit_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		
		Call frmLogin1.Activate()
		Call frmLogin1.Focus()
		
		Me.Dispose()
		
	End Sub
	
	''' <summary>
	''' Discards the edits without writing anything to the table.
	''' </summary>
	Private Sub cmdUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUndo.Click
		Call frmLogin1.Activate()
		Call frmLogin1.Focus()
		
		Me.Dispose()
		
	End Sub
End Class
