' Lets a user pick an addition from the Addition table and record it, with an amount, against the
' person shown on frmEmployDet. Loading fills the combo and copies that person's ID into a hidden
' box. Choosing an item fills the name, code and ID boxes from its row. Saving inserts a PersonAdd
' row from those boxes, refreshes frmEmployDet and closes the form.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Friend Class frm_Addition
	Inherits System.Windows.Forms.Form
	
	
	Private Sub cboAddList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboAddList.SelectedIndexChanged
		Dim rsAdd As New Recordset
		Dim rsAddList As New Recordset
		
		' Each combo item carries its AdditionID as item data, so the row is looked up by that ID
		' rather than by the displayed name.
		rsAdd = getRS("Select * from Addition where AdditionID = " & VB6.GetItemData(cboAddList, cboAddList.SelectedIndex), False)
		
		txtAddName.Text = rsAdd.Fields("Addition_Name").Value
		
		txtTmpAddCode.Text = rsAdd.Fields("Addition_Code").Value
		txtTmpAddID.Text = rsAdd.Fields("AdditionID").Value
		
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim rsAdd As New Recordset
		ImplyDecimal(txtAmount.Text)
		' sNumber is read after ImplyDecimal runs, so the amount box holds that result before the
		' insert reads it.
		txtAmount.Text = sNumber
		
		' The amount is written twice: as an invariant-culture number for PersonAdd_Amount and as
		' quoted text for Naration.
		rsAdd = getRS("Insert into PersonAdd (PersonAdd_PersonID, PersonAdd_AdditionID, PersonAdd_AdditionCode, PersonAdd_AdditionName, PersonAdd_Amount, Naration) Values(" & CLng(txtTmpPersonID.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CLng(txtTmpAddID.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & Replace(txtTmpAddCode.Text, "'", "''") & "', '" & Replace(txtAddName.Text, "'", "''") & "', " & CDec(txtAmount.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & Replace(txtAmount.Text, "'", "''") & "')", False)
		

		frmEmployDet.Load_AddGrid(CInt(txtTmpPersonID.Text))
		frmEmployDet.Load_EDetails(gQUICKID)
		frmLogin1.Activate()
		frmLogin1.Focus()
		Me.Close()
	End Sub
	
	Private Sub frm_Addition_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Load_AddList_Combo()
		txtTmpPersonID.Text = frmEmployDet.txtPersonID.Text
	End Sub
	
	Public Sub Load_AddList_Combo()
		On Error Resume Next

		Dim rsAddList As New ADODB.Recordset
		
		cboAddList.Items.Clear()
		rsAddList = getRS("Select * from Addition", False)
		' If the query did not open, the combo is left empty.
		If rsAddList.State <> ObjectStateEnum.adStateOpen Then Exit Sub
		Do While rsAddList.EOF = False
			cboAddList.Items.Add(New VB6.ListBoxItem(rsAddList.Fields("Addition_Name").Value, rsAddList.Fields("AdditionID").Value))
			rsAddList.MoveNext()
		Loop 
	End Sub
	
	Private Sub txtAmount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.Leave
		On Error Resume Next
		' When the text is not numeric, FormatNumber raises an error and On Error Resume Next
		' leaves the box unchanged.
		txtAmount.Text = FormatNumber(txtAmount.Text, 2, TriState.True, TriState.True, TriState.True)
	End Sub
End Class
