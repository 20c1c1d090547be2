' Maintains one person's pension and provident fund entries: it lists the person's Pension rows in
' a grid and lets the user add, update or delete one. Saving validates the inputs and works out an
' amount, either a fixed figure or a percentage of a salary base from GetSalary. It writes the
' Pension row, replaces the matching PERSONSUB deduction row for the person, and then refreshes
' frmEmployDet's grids. PersonID must be set before the form loads, because every query filters on
' it. Changing the employee rate keeps the employer rate at 100 minus that rate.
Option Strict Off
Option Explicit On
Friend Class frmPension
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPension
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates one shared form and creates a new one once the old one is disposed;
	''' m_InitializingDefInstance is True only while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmPension
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPension()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPension)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	''' <summary>
	''' Key of the person being edited; callers assign it before Load, and every SELECT, INSERT and
	''' DELETE here filters on it.
	''' </summary>
	Public PersonID As Short
	''' <summary>
	''' Set to True only in the Load handler, so a save adds a row unless a row of the same type
	''' already exists for the person.
	''' </summary>
	Dim blnAdd As Boolean
	''' <summary>
	''' Built during a save and written to both Pension.Naration and PERSONSUB.Naration.
	''' </summary>
	Dim strNaration As String
	'UPGRADE_NOTE: Declaration was modified. Click for more: 'ms-help://MS.VSCC.3.90/dv_commoner/local/redirect.htm?keyword="FAFA1EBD-FD31-479B-83D1-D87BC34FC402"'
	Dim rst As New ADODB.Recordset
	Public CallInt As Integer
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		If MsgBox("Are you sure you want to delete the selected scheme? ", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
			' Row 0 is the header, so a Row below 1 means no data row is selected; this check runs
			' after the user has confirmed.
			If grdBenefitFunds.Row < 1 Then Exit Sub
			' Column 0 holds the zero-width PensionID filled in by Load_FundGrid.
			getRS("DELETE FROM Pension Where PersonID = " & PersonID & " And PensionID =" & Val(grdBenefitFunds.get_TextMatrix(grdBenefitFunds.Row, 0)))
            ' Column 6 is the hidden PensionTypeID. Type 1 removes deduction code '088' and every
            ' other type removes the Provident Fund row (subtraction 18) that the save writes.
            If grdBenefitFunds.get_TextMatrix(grdBenefitFunds.Row, 6) = 1 Then
                getRS("DELETE FROM PERSONSUB WHERE PersonSub_PersonID = " & PersonID & " AND PersonSub_SubtractionCode = '088'")
            Else
                getRS("DELETE FROM PERSONSUB WHERE PersonSub_PersonID = " & PersonID & " AND PersonSub_SubtractionID = 18")
            End If
			' Reloads this grid first, then has frmEmployDet reload its deductions and details, so
			' both forms stop showing the removed fund.
			Load_FundGrid()
            With frmEmployDet

                Call .Load_SubGrid(PersonID)

                Call .Load_EDetails(PersonID)
            End With
		End If
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		' Disposing closes the form; the next use of DefInstance builds a fresh instance.
		Me.Dispose()
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		
        ' Called before validation, so it runs even when the save is then abandoned.
        DropWageUpdateTable()
		If Validate_Renamed = False Then
			Exit Sub
		End If
		
		Dim Amount As Double
		Dim temp As String
		Dim EDCodeID As Short
		Dim EDCode As String
		Dim EDName As String
		Dim EmployerCont As Double
        Dim PercAmountCode As Short
        ' Code 3 means percentage and 2 means fixed amount; the same codes go to
        ' Pension.PercAmount and PERSONSUB.PercAmountID, and DisplayDataForEditing reads them
        ' back.
        If optPercent.Checked Then
            PercAmountCode = 3
        Else
            PercAmountCode = 2
        End If

		'===========================================================================================
		'=========SOCIAL SECURITY FUND EDCODEID WILL BE 13 ELSE PROVIDENT FUND ID = 18 ==============
		'===========================================================================================
		If cboPensionType.BoundText = 1 Then
			EDCodeID = 13
			EDCode = "088"
			EDName = "Pension Fund"
		Else
			EDCodeID = 18
			EDCode = "051"
			EDName = "Provident Fund"
		End If
		
		'starts here
		'the value to be stored in the naration field
		strNaration = txtEmployeeContr.Text & "% of " & cboBasedOn.CtlText
		
		' Fetches any existing row for this person and pension type; its RecordCount is how a
		' duplicate add is detected.
		rst = getRS("Select * from Pension Where PersonID =" & PersonID & " AND PensionTypeID = " & Val(cboPensionType.BoundText))
        With rst
            ' Example: percentage 5 on a salary base of 20000 gives Amount = 5 / 100 * 20000 =
            ' 1000; in amount mode the text is used as it stands.
            If optPercent.Checked = True Then
                'calculate
                Amount = (CDbl(txtAmount.Text) / 100) * GetSalary(CShort(cboBasedOn.BoundText))
            Else
                'else assign amount the variable
                Amount = CDbl(txtAmount.Text)
            End If
            If blnAdd = True Then
                If .RecordCount <> 0 Then
                    ' Yes jumps past AddNew, so the fields below overwrite the current existing
                    ' row; No leaves the form open with nothing written.
                    If MsgBox(" This benefit fund already exists in the list below. Would you like to update?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        GoTo UpdateAuth
                    Else
                        Exit Sub
                    End If
                End If
                .AddNew()
            End If
UpdateAuth:
            .Fields("PensionTypeID").Value = cboPensionType.BoundText
            If optPercent.Checked Then
                ' Percentage keeps the typed rate, while Amount below holds the computed value.
                .Fields("Percentage").Value = txtAmount.Text
                .Fields("BasedOnID").Value = cboBasedOn.BoundText
            Else
                ' In fixed-amount mode there is no salary basis, so both the rate and the basis
                ' are stored as 0.
                .Fields("Percentage").Value = 0
                .Fields("BasedOnID").Value = 0
            End If
            .Fields("Amount").Value = Amount
            .Fields("Naration").Value = strNaration
            .Fields("EmployerRate").Value = txtEmployerContr.Text
            .Fields("EmployeeRate").Value = txtEmployeeContr.Text
            .Fields("PercAmount").Value = IIf(optPercent.Checked = True, 3, 2)
            .Fields("PersonID").Value = PersonID
            ' Commits either the new row from AddNew or the edits to the existing row.
            .Update()
        End With

        Load_FundGrid()
        'generating and putting the subtraction for a new pension,annuity,etc.
        ' Delete-then-insert keeps one deduction row per subtraction ID for the person; a zero
        ' employee rate leaves none.
        getRS("DELETE FROM PERSONSUB WHERE PersonSub_SubtractionID =" & EDCodeID & " and PersonSub_PersonID= " & PersonID)
        ' The deduction row is written only when the employee rate is non-zero.
        If Val(txtEmployeeContr.Text) <> 0 Then
            ' Example: Amount 1000 with employee rate 40 gives 40 / 100 * 1000 = 400 as
            ' PersonSub_Amount.
            EmployerCont = (CDbl(txtEmployeeContr.Text) / 100) * Amount
            ' Single quotes in the narration are doubled so the text stays inside its SQL string
            ' literal.
            getRS("INSERT INTO PERSONSUB(PersonSub_PersonID,PersonSub_SubtractionID,PersonSub_SubtractionCode,PersonSub_SubtractionName," & _
            "PersonSub_Amount,Naration,PercAmountID) VALUES(" & PersonID & "," & EDCodeID & " ,'" & EDCode & "', '" & EDName & "' ," & EmployerCont & ",'" & Replace(strNaration, "'", "''") & "'," & PercAmountCode & ")")
            With frmEmployDet

                Call .Load_SubGrid(PersonID)

                Call .Load_EDetails(PersonID)
            End With
        End If

        ' The form closes after every save that gets past validation and the duplicate prompt,
        ' including when no deduction row is written.
        Me.Dispose()
	End Sub
	
	
	''' <summary>
	''' Reads the person's salary, then picks the base: 1 is the salary, 2 adds frmEmployDet's total
	''' additions, and 3 also takes away its total subtractions. Example: salary 20000, additions
	''' 3000, subtractions 1500 gives 20000, 23000 and 21500. Any other basis leaves the result at
	''' 0.
	''' </summary>
	Private Function GetSalary(ByRef BasedOnID As Short) As Double
		Dim Salary, TotAdd, TotSub As Double
		Dim rst As New ADODB.Recordset
		Dim strsql As String
		strsql = " SELECT * FROM PERSONDATA WHERE PERSONDATA_PERSONID = " & PersonID
		rst = getRS(strsql)
        ' Uses the current row of the PERSONDATA result for this person.
        Salary = rst.Fields("PersonData_Salary").Value
		If BasedOnID = 1 Then
			GetSalary = Salary
		ElseIf BasedOnID = 2 Then
            ' Depends on frmEmployDet's total text boxes holding numeric text, because CDbl
            ' converts them directly.
            TotAdd = Salary + CDbl(frmEmployDet.txtToTAdd.Text)
			GetSalary = TotAdd
        ElseIf BasedOnID = 3 Then
            TotAdd = Salary + CDbl(frmEmployDet.txtToTAdd.Text)
            TotSub = TotAdd - CDbl(frmEmployDet.txtToTSub.Text)
            GetSalary = TotSub
		End If
	End Function
	
	''' <summary>
	''' Checks run in order and stop at the first failure, which shows a message and moves focus;
	''' the result is True only when every check passes. A zero percentage is rejected, but a zero
	''' fixed amount is accepted. The employee contribution is checked only for empty text here,
	''' because its TextChanged handler already forces numeric values.
	''' </summary>
	Private Function Validate_Renamed() As Boolean
		Validate_Renamed = False
		
		If cboPensionType.defText = "" Then
			MsgBox("Please enter the type of the pension Scheme", MsgBoxStyle.Information)
			cboPensionType.Focus()
		ElseIf txtAmount.Text = "" Then 
			If optPercent.Checked = True Then
				MsgBox("Please enter the percentage of the Pension Scheme", MsgBoxStyle.Information)
			Else
				MsgBox("Please enter the amount of the Pension Scheme", MsgBoxStyle.Information)
			End If
			txtAmount.Focus()
		ElseIf Not IsNumeric(txtAmount.Text) Then 
			If optPercent.Checked = True Then
				MsgBox("Please enter  a valid numeric percentage of the Pension Scheme", MsgBoxStyle.Information)
			Else
				MsgBox("Please enter a valid amount of the Pension Scheme", MsgBoxStyle.Information)
			End If
			txtAmount.Focus()
		ElseIf txtEmployeeContr.Text = "" Then 
			MsgBox("Please enter the employee Contribution of the Medical Aid Scheme", MsgBoxStyle.Information)
			txtEmployeeContr.Focus()
		ElseIf optPercent.Checked Then 
			If CDbl(txtAmount.Text) = 0 Then
				MsgBox(" Please enter a percentage greater than 0", MsgBoxStyle.Information)
				txtAmount.Focus()
			Else
				Validate_Renamed = True
			End If
		Else
			Validate_Renamed = True
		End If
	End Function
	
	Private Sub frmPension_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The combos are bound before the basis is set to 1, so that BoundText has a list to
		' select from.
		Call LoadCombo()
		Call Load_FundGrid()
		blnAdd = True
		cboBasedOn.BoundText = 1
	End Sub
	
	''' <summary>
	''' Fills the controls from rst's current row. The basis comes from GetBasedOn, using the same
	''' subtraction ID, 13 or 18, that cmdSave chooses for the pension type.
	''' </summary>
	Private Sub DisplayDataForEditing()
		With rst
			'get the details and display
			cboPensionType.BoundText = .Fields("PensionTypeID").Value
			' Shows the stored computed amount, not the percentage, even when PercAmount is 3.
			txtAmount.Text = .Fields("Amount").Value
			txtEmployeeContr.Text = .Fields("EmployeeRate").Value
			txtEmployerContr.Text = .Fields("EmployerRate").Value
			If .Fields("PercAmount").Value = 3 Then
				optPercent.Checked = True
				optAmount.Checked = False
			Else
				optAmount.Checked = True
				optPercent.Checked = False
			End If
			If .Fields("PensionTypeID").Value = 1 Then
                cboBasedOn.BoundText = GetBasedOn(13)
            Else
                cboBasedOn.BoundText = GetBasedOn(18)
            End If
            
        End With
	End Sub
	
	''' <summary>
	''' Rebuilds the grid from a join of Pension and PensionTypes. The row count is the record count
	''' plus one header row. Columns 0 and 6 are zero width and carry the PensionID and
	''' PensionTypeID that cmdDelete reads.
	''' </summary>
	Public Sub Load_FundGrid()
		Dim intCount As Short
        Dim rs As New ADODB.Recordset
        rs = getRS("SELECT Pension.PensionID, PensionTypes.PensionType, Pension.PersonID, Pension.Amount, Pension.EmployeeRate, Pension.EmployerRate,Pension.Percentage, " & _
        " Pension.PensionTypeID FROM PensionTypes INNER JOIN Pension ON PensionTypes.PensionTypeID = Pension.PensionTypeID " & _
        "WHERE Pension.PersonID=" & PersonID)
        With grdBenefitFunds
            .Clear()
            .Rows = rs.RecordCount + 1
            .Cols = 7
            .set_TextMatrix(0, 0, "ID")
            .set_TextMatrix(0, 1, "Fund Type")
            .set_TextMatrix(0, 2, "Amount")
            .set_TextMatrix(0, 3, "Employee Rate %")
            .set_TextMatrix(0, 4, "Employer Rate %")
            .set_TextMatrix(0, 5, "Percentage %")
            .set_TextMatrix(0, 6, "FundTypeID")
            .set_ColWidth(0, 0)
            .set_ColWidth(1, 1500)
            .set_ColWidth(2, 1500)
            .set_ColWidth(3, 1500)
            .set_ColWidth(4, 1500)
            .set_ColWidth(5, 1500)
            .set_ColWidth(6, 0)
            intCount = 1
            ' With no records, the grid keeps only its header row.
            If rs.RecordCount = 0 Then Exit Sub
            rs.MoveFirst()
            Do While Not rs.EOF
                .set_ColAlignment(0, 0)
                .set_TextMatrix(CInt(intCount), 0, CStr(rs.Fields("PensionID").Value))
                .set_ColAlignment(1, 0)
                .set_TextMatrix(CInt(intCount), 1, CStr(rs.Fields("PensionType").Value))
                .set_ColAlignment(2, 0)
                ' The amount is shown as currency and the rates as numbers with two decimals.
                .set_TextMatrix(CInt(intCount), 2, FormatCurrency(rs.Fields("Amount").Value, 2, TriState.True, TriState.True, TriState.UseDefault))
                .set_ColAlignment(3, 0)
                .set_TextMatrix(CInt(intCount), 3, FormatNumber(rs.Fields("EmployeeRate").Value, 2, TriState.True, TriState.True, TriState.True))
                .set_ColAlignment(4, 0)
                .set_TextMatrix(CInt(intCount), 4, FormatNumber(rs.Fields("EmployerRate").Value, 2, TriState.True, TriState.True, TriState.True))
                .set_ColAlignment(5, 0)
                .set_TextMatrix(CInt(intCount), 5, FormatNumber(rs.Fields("Percentage").Value, 2, TriState.True, TriState.True, TriState.True))
                .set_ColAlignment(6, 0)
                .set_TextMatrix(CInt(intCount), 6, CStr(rs.Fields("PensionTypeID").Value))
                intCount = intCount + 1
                rs.MoveNext()
            Loop
        End With
	End Sub
	
	Private Sub optAmount_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAmount.CheckedChanged
		' Fixed-amount mode clears and disables the basis combo; the save then stores BasedOnID 0
		' for this mode.
		If eventSender.Checked Then
            cboBasedOn.CtlText = ""
            cboBasedOn.Enabled = False
		End If
	End Sub
	
	Private Sub optPercent_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPercent.CheckedChanged
		' Percentage mode only re-enables the combo, so the user must choose a basis again after
		' it was cleared.
		If eventSender.Checked Then
            cboBasedOn.Enabled = True
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtAmount.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.3.90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtAmount_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.TextChanged
		' Only percentage mode enforces the 0 to 100 range. Resetting the text to 0 raises this
		' handler again, and 0 then passes.
		If Val(txtAmount.Text) < 0 Or Val(txtAmount.Text) > 100 Then
			If optPercent.Checked Then
				MsgBox("Please note than the percentage value should be between 0 and 100 %", MsgBoxStyle.Information)
				Call HLText(txtAmount)
				txtAmount.Text = 0
				txtAmount.Focus()
			End If
		End If
	End Sub
	
	Private Sub txtAmount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.Enter
		' Errors are ignored, so text that CDec cannot convert skips the assignment and leaves the
		' text unchanged.
		On Error Resume Next
		With Me.txtAmount
			If optAmount.Checked Then
				If Not txtAmount.Text = "" Then
					' In amount mode the shown value is multiplied by 100 on entry; Leave passes
					' it through ImplyDecimal again.
					txtAmount.Text = CDec(txtAmount.Text) * 100
					Call HLText(txtAmount)
				End If
			End If
		End With
	End Sub
	
	Private Sub txtAmount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.Leave
		On Error Resume Next
		With Me.txtAmount
			If optAmount.Checked Then
				' Empty, zero or negative amounts are left unformatted.
				If Not (txtAmount.Text = "" Or CDec(txtAmount.Text) <= 0) Then
					Call ImplyDecimal(txtAmount.Text)
					' Takes the converted text from sNumber after ImplyDecimal runs, then formats
					' it as currency.
					txtAmount.Text = sNumber
					txtAmount.Text = FormatCurrency(txtAmount.Text)
				End If
			End If
		End With
	End Sub
	
	'UPGRADE_WARNING: Event txtEmployeeContr.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.3.90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtEmployeeContr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEmployeeContr.TextChanged
		' Empty text becomes 0, and non-numeric text is reset to 0. Each reset raises this handler
		' again with the new text.
		If Len(txtEmployeeContr.Text) > 0 Then
			If Not IsNumeric(txtEmployeeContr.Text) Then
				MsgBox("Please enter the a valid numeric Employee rate", MsgBoxStyle.Information)
				txtEmployeeContr.Text = 0
				txtEmployeeContr.Focus()
				Exit Sub
			End If
		Else
			txtEmployeeContr.Text = 0
		End If
		If CDbl(txtEmployeeContr.Text) >= 0 And CDbl(txtEmployeeContr.Text) <= 100 Then
			' Example: employee rate 30 sets the employer rate to 70.
			txtEmployerContr.Text = 100 - CDbl(txtEmployeeContr.Text)
		Else
			MsgBox("Employee rate has to be between 0 and 100 ", MsgBoxStyle.Information)
			txtEmployeeContr.Text = 0
			txtEmployeeContr.Focus()
		End If
	End Sub
	
	Private Sub txtEmployeeContr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEmployeeContr.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' Pressing Enter in the employee rate box runs the full save, the same as clicking
			' cmdSave.
			Case System.Windows.Forms.Keys.Return
                Call cmdSave_Click(cmdSave, New System.EventArgs())
		End Select
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Returns the CompanyEarnDeductID of the person's PersonEarnDeduct row for the given code with
	''' AddSubID 2, which the basis combo uses as its value.
	''' </summary>
	Private Function GetBasedOn(ByRef CodeID As Short) As Short
		'UPGRADE_NOTE: Declaration was modified. Click for more: 'ms-help://MS.VSCC.3.90/dv_commoner/local/redirect.htm?keyword="FAFA1EBD-FD31-479B-83D1-D87BC34FC402"'
		Dim rs As New ADODB.Recordset
		rs = getRS("Select * from PersonEarnDeduct WHERE CodeID= " & CodeID & " and PersonID = " & PersonID & " AND AddSubID = 2")
        GetBasedOn = rs.Fields("CompanyEarnDeductID").Value
	End Function
	
	Private Sub LoadCombo()
		'UPGRADE_NOTE: Declaration was modified. Click for more: 'ms-help://MS.VSCC.3.90/dv_commoner/local/redirect.htm?keyword="FAFA1EBD-FD31-479B-83D1-D87BC34FC402"'
		Dim rs As New ADODB.Recordset
		
		' Pension types are sorted by the second column of PENSIONTYPES.
		rs = getRS("SELECT * FROM PENSIONTYPES ORDER BY 2", False)
		cboPensionType.RowSource = rs
		'UPGRADE_NOTE: Object rs may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.3.90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		
		rs = getRS("SELECT * FROM COMPANYEARNDEDUCT WHERE AUTOID = 1", False)
		cboBasedOn.RowSource = rs
		'UPGRADE_NOTE: Object rs may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.3.90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
	End Sub
End Class
