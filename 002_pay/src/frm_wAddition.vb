' Lets the user pick an Addition from the combo list, or type a custom one, and then inserts a new
' WageAdd row or updates an existing one for the person shown on frmEmployDet. The caller sets
' mlngCurrentID before the form loads. Load fills the combo, copies the person ID and, for an
' existing row, selects its addition and keeps its old code and name. Choosing a combo entry
' copies that addition's name, code and ID into the txtTmp boxes, which Save reads. Save then
' reloads frmWages and disposes the form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Dialog that adds or edits one WageAdd row for the person shown on frmEmployDet, then refreshes
''' frmWages.
''' </summary>
Friend Class frm_wAddition
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Zero makes Save insert a row; a positive value makes Load read that WageAdd row and Save
    ''' update it.
    ''' </summary>
    Public mlngCurrentID As Integer 'pass in from the other frm - if 0 then new record
    Public mstrCurrentCode As String
    Private mstrName As String
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frm_wAddition
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' A new form is built whenever none exists or the last one was disposed, so each use after
	''' Save's Dispose gets a fresh instance.
	''' </summary>
	Public Shared Property DefInstance() As frm_wAddition
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frm_wAddition()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frm_wAddition)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	Private Sub cboAddList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboAddList.SelectedIndexChanged
		
		Dim rsT As New ADODB.Recordset
		Dim rsU As New ADODB.Recordset
		' The item data of the selected entry holds the AdditionID that Load_AddList_Combo stored
		' with it.
		rsT = getRS("Select * from Addition where AdditionID = " & VB6.GetItemData(cboAddList, cboAddList.SelectedIndex), False)
		
		txtAddName.Text = rsT.Fields("Addition_Name").Value
		txtTmpAddCode.Text = rsT.Fields("Addition_Code").Value
		txtTmpAddID.Text = rsT.Fields("AdditionID").Value
		
	End Sub
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        Dim varReply As MsgBoxResult

        ' The warning appears only when the stored code is 900 and the chosen code differs.
        ' Answering No closes the form without saving.
        If mstrCurrentCode = "900" And txtTmpAddCode.Text <> mstrCurrentCode Then
            varReply = MsgBox("Changing " & mstrName & " to " & txtAddName.Text & " wil cause  the owed amount not to be increased." & vbNewLine & "Do you want to continue to save the changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
            If varReply = MsgBoxResult.No Then
                Me.Dispose()
                Exit Sub
            End If
        End If

        'ie user entered the amount and wanted to save always return either of the text boxes has been selected
        'otherwise  this will put empty value into addID/code as 999 is for customised addition
        If txtTmpAddCode.Text = "" And txtTmpAddID.Text = "" Then
            ' If no entry was picked but a name was typed, code and ID both become 999, which
            ' marks a customised addition. An empty name stops the save and leaves the form open.
            If txtAddName.Text = "" Then
                MsgBox("Please select an item or type in the required information!", MsgBoxStyle.Information)
                Exit Sub
            Else
                txtTmpAddCode.Text = "999"
                txtTmpAddID.Text = "999"
            End If
        End If
        Dim varRet As Object
        ' A new row takes its wage ID from the global gWageID. The amount is stored as formatted
        ' text inside quotes.
        If mlngCurrentID = 0 Then
            varRet = getRS("Insert into WageAdd (WageAdd_PersonID, " & _
                           "WageAdd_WageID, WageAdd_AdditionID, WageAdd_AdditionCode, " & _
                           "WageAdd_AdditionName, WageAdd_Amount) " & _
                           "Values(" & Val(txtTmpPersonID.Text) & ", " & gWageID & ", " & Val(txtTmpAddID.Text) & ", '" & _
                           Replace(txtTmpAddCode.Text, "'", "''") & "', '" & Replace(txtAddName.Text, "'", "''") & "', '" & FormatCurrency(txtAmount.Text, 2, TriState.True, TriState.True) & "')", False)
        Else
            'only update the current record
            'update the details to be saved first
            getRS("update WageAdd set WageAdd_AdditionID = " & Val(txtTmpAddID.Text) & ", " & _
                   "WageAdd_AdditionCode = '" & Replace(txtTmpAddCode.Text, "'", "''") & "', " & _
                   "WageAdd_AdditionName = '" & Replace(txtAddName.Text, "'", "''") & "', " & _
                   "WageAdd_Amount = '" & FormatNumber(txtAmount.Text, 2, TriState.True, TriState.True) & _
                   "' where WageAddID = " & mlngCurrentID, False)
        End If

        ' Both frmWages views are reloaded for the same person before the form is disposed.
        frmWages.Load_AddGrid(CInt(txtTmpPersonID.Text))
        frmWages.Load_WDetails(CInt(txtTmpPersonID.Text), True)
        Me.Dispose()

    End Sub
	Private Sub frm_wAddition_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rs As ADODB.Recordset
		Load_AddList_Combo()
		
		' frmEmployDet must be loaded, because the person ID is taken from it.
		txtTmpPersonID.Text = My.Forms.frmEmployDet.txtPersonID.Text
		
		If mlngCurrentID > 0 Then
			rs = getRS("select * from WageAdd where WageAddID = " & mlngCurrentID, False)
			' If the row is not found, Load stops here and the form stays blank.
			If rs.BOF Or rs.EOF Then Exit Sub
			'set the combo box for the current add
			SetCombobyID(cboAddList, rs.Fields("WageAdd_AdditionID").Value)
            ' The stored code and name are kept so that Save can tell whether a code 900 addition
            ' is being changed.
            mstrCurrentCode = rs.Fields("WageAdd_AdditionCode").Value
            mstrName = rs.Fields("WageAdd_AdditionName").Value
            txtAmount.Text = FormatNumber(rs.Fields("WageAdd_Amount").Value, 2, TriState.True, TriState.True, TriState.True)
        End If
	End Sub
	Public Sub Load_AddList_Combo()
		' On any error, a message is shown and the combo keeps whatever entries were added before
		' the failure.
		On Error GoTo LoadErr
		
		Dim rs As New ADODB.Recordset
		
		cboAddList.Items.Clear()
		rs = getRS("Select * from Addition order by Addition_Code asc", False)
		
		'Fill the combo box
		Do While Not rs.EOF
			
			' Each entry shows the code, a dash and the name, and carries the AdditionID as its
			' item data.
			cboAddList.Items.Add(New VB6.ListBoxItem(rs.Fields("Addition_Code").Value & " - " & rs.Fields("Addition_Name").Value, rs.Fields("AdditionID").Value))
			rs.MoveNext()
		Loop 
		Exit Sub
		
LoadErr: 
		MsgBox("Unable to load the addition list." & vbNewLine & Err.Description, MsgBoxStyle.Information)
	End Sub
End Class
