' Lets the user pick a deduction type from the Subtraction table, enter an amount, and attach it
' to the person open on frmEmployDet by inserting a PersonSub row. Loading fills the combo and
' copies the person ID, choosing an entry fills hidden text boxes, and saving reads those boxes.
' After the insert, the employee form's grids are reloaded and this form closes. A shared default
' instance lets other code reach the form without holding a reference.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frm_Subtraction
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frm_Subtraction
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		' The first instance becomes the default, but only when DefInstance is building it or this
		' form is the start-up type.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frm_Subtraction
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag tells the constructor to register the new object as the default
				' instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frm_Subtraction()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	
	Private Sub cboSubList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSubList.SelectedIndexChanged
		Dim rsTmpSub As Recordset
		Dim rsPerson As Recordset
		rsTmpSub = New Recordset
		rsPerson = New Recordset
		
		' The ItemData of the chosen entry is its SubtractionID. Name, code and ID go into text
		' boxes that cmdSave_Click reads.
		rsTmpSub = getRS("Select * from Subtraction where SubtractionID = " & VB6.GetItemData(cboSubList, cboSubList.SelectedIndex), False)
		
		txtSubName.Text = rsTmpSub.Fields("Subtraction_Name").Value
		txtTmpSubCode.Text = rsTmpSub.Fields("Subtraction_Code").Value
		txtTmpSubID.Text = rsTmpSub.Fields("SubtractionID").Value
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim rsSub As Recordset
		rsSub = New Recordset
		
		With txtAmount
			' After ImplyDecimal runs, the amount box is overwritten with sNumber.
			ImplyDecimal(.Text)
			txtAmount.Text = sNumber
		End With
		
		' Parsing with the invariant culture throws on non-numeric text before any SQL is built,
		' and re-emits the value as a bare number, so " 42 " becomes "42".
		Dim sPersonID As String = Long.Parse(txtTmpPersonID.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
		Dim sSubID As String = Long.Parse(txtTmpSubID.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
		Dim sAmount As String = Decimal.Parse(txtAmount.Text, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
		
		' Single quotes in the code and name are doubled so they stay inside their SQL string
		' literals.
		rsSub = getRS("Insert into PersonSub (PersonSub_PersonID, PersonSub_SubtractionID, PersonSub_SubtractionCode, PersonSub_SubtractionName, PersonSub_Amount) " & "Values(" & sPersonID & ", " & sSubID & ", '" & Replace(txtTmpSubCode.Text, "'", "''") & "', '" & Replace(txtSubName.Text, "'", "''") & "', " & sAmount & ")", False)
		
		' The employee form is refreshed before closing so the new deduction shows at once.
		frmEmployDet.Load_SubGrid((txtTmpPersonID.Text))
		frmEmployDet.Load_EDetails((gQUICKID))
		Me.Close()
		
	End Sub
	
	Private Sub frm_Subtraction_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Call Load_SubList_Combo()
		' The person ID is taken when the form loads, so frmEmployDet must already show a person.
		txtTmpPersonID.Text = frmEmployDet.txtPersonID.Text
		
	End Sub
	
	Public Sub Load_SubList_Combo()
		On Error Resume Next
		Dim rsSub As Recordset
		
		rsSub = New Recordset
		
		cboSubList.Items.Clear()
		
		rsSub = getRS("Select * from Subtraction", False)
		' If the query fails, the combo is left empty.
		If rsSub.State <> ObjectStateEnum.adStateOpen Then Exit Sub
		Do While Not rsSub.EOF
			cboSubList.Items.Add(New VB6.ListBoxItem(rsSub.Fields("Subtraction_Name").Value, rsSub.Fields("SubtractionID").Value))
			rsSub.MoveNext()
		Loop 
		
	End Sub
	
	Private Sub txtAmount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.Leave
		On Error Resume Next
		' This gives two decimals, a leading zero, brackets for negatives and digit grouping.
		' Errors are ignored, so text that is not a number stays as typed.
		txtAmount.Text = FormatNumber(txtAmount.Text, 2, TriState.True, TriState.True, TriState.True)
	End Sub
End Class
