' Keeps one person's medical aid scheme, either as a percentage of a salary basis picked in
' cboBasedOn or as a fixed amount, and splits it into employee and employer rates that always add
' to 100. Load reads the person's MedicalAIDSchemes row to choose add or edit mode and fills the
' controls. Save validates, works out the employee share, writes the scheme row, then rebuilds the
' person's Medical Aid deduction in PERSONSUB and refreshes frmEmployDet. PersonID must be set
' before the form loads, and the rst recordset is shared by load, LoadCombo, DisplayDataForEditing
' and save.
Option Strict Off
Option Explicit On

Friend Class frmMedicalAid
    Inherits System.Windows.Forms.Form
    Public PersonID As Short

    ''' <summary>
    ''' Set in Load: True when the person has no scheme row, so save calls AddNew and leaving the
    ''' name box writes nothing.
    ''' </summary>
    Dim blnAdd As Boolean
    ''' <summary>
    ''' Built at save time from the employee rate and the combo text, and stored on both the scheme
    ''' row and the deduction row.
    ''' </summary>
    Dim strNaration As String
    Dim rst As New ADODB.Recordset
    ''' <summary>
    ''' 3 marks a percentage scheme and 2 a fixed amount; DisplayDataForEditing treats only 3 as a
    ''' percentage.
    ''' </summary>
    Dim PercAmountID As Short

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmMedicalAid
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates a new form when none exists or the last one was disposed, so reopening after save or
    ''' undo gives fresh state.
    ''' </summary>
    Public Shared Property DefInstance() As frmMedicalAid
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMedicalAid()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmMedicalAid)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Exit runs the full save, so a failed validation keeps the form open instead of closing
        ' it.
        cmdSave_Click(cmdSave, New System.EventArgs())
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim SubAmount As Double
        Dim EmployerSubAmount As Double

        ' Runs before validation, so it happens even when the save is rejected.
        DropWageUpdateTable()

        If optPercent.Checked = True Then
            PercAmountID = 3
        Else
            PercAmountID = 2
        End If

        ' Validate_Renamed shows the first problem and focuses its control; False skips all
        ' writes.
        If Validate_Renamed = True Then
            rst = getRS("Select * from MedicalAIDSchemes Where PersonID =" & CStr(PersonID) & "", False)
            With rst
                '============================================
                'Deduct medical Aid from Personnel automatically
                '============================================
                strNaration = txtEmployeeContr.Text & "% of " & cboBasedOn.CtlText
                If optPercent.Checked = True Then
                    ' EmployerSubAmount is the full subscription before the split. Example: 10
                    ' percent, employee rate 40, basis 5000 gives 500 here and 10/100*40/100*5000
                    ' = 200 as the employee share.
                    EmployerSubAmount = CDbl(txtSubscriptionAmount.Text) / 100 * GetSalary(CInt(cboBasedOn.BoundText))
                    SubAmount = CDbl(txtSubscriptionAmount.Text) / 100 * CDbl(txtEmployeeContr.Text) / 100 * GetSalary(CInt(cboBasedOn.BoundText))
                Else
                    EmployerSubAmount = CDbl(txtSubscriptionAmount.Text)
                    ' Fixed amount example: 800 with employee rate 25 gives a share of 200; a zero
                    ' rate stores the full 800.
                    If Val(txtEmployeeContr.Text) > 0 Then
                        SubAmount = CDbl(txtSubscriptionAmount.Text) * CDbl(txtEmployeeContr.Text) / 100
                    Else
                        SubAmount = CDbl(txtSubscriptionAmount.Text)
                    End If

                End If
                '============================================
                If blnAdd = True Then .AddNew()

                .Fields("Scheme").Value = txtMedicalAidScheme.Text
                .Fields("SubscriptionAmount").Value = SubAmount
                .Fields("EmployeeRate").Value = txtEmployeeContr.Text
                .Fields("EmployerRate").Value = txtEmployerContr.Text
                If optPercent.Checked = True Then
                    .Fields("Percentage").Value = txtSubscriptionAmount.Text
                    ' BasedOnID is written only in percentage mode, so an edited amount scheme
                    ' keeps whatever basis it had.
                    .Fields("BasedOnID").Value = cboBasedOn.BoundText
                Else
                    .Fields("Percentage").Value = 0
                End If
                .Fields("PercAmountID").Value = PercAmountID
                .Fields("Naration").Value = strNaration
                .Fields("PersonID").Value = PersonID
                ' Commits either the new row or the changes to the row found by the query at the
                ' top of save.
                .Update()
            End With

            '==============AUTO DEDUCT MEDICAL AID FROM EMPLOYEE SUB ==========================
            ' Deleting first keeps one Medical Aid deduction row (subtraction 12) per person.
            ' This runs for every rate, so a zero rate leaves no deduction row.
            getRS("DELETE FROM PERSONSUB WHERE PersonSub_SubtractionID = 12 AND PersonSub_PersonID = " & CStr(PersonID), False)
            ' Val yields 0 for a blank box, and the TextChanged handler already forces this box to
            ' a number.
            If Val(txtEmployeeContr.Text) <> 0 Then

                ' The deduction amount is the employee share, not the full subscription; single
                ' quotes in the narration are doubled for the SQL literal.
                getRS("INSERT INTO PERSONSUB(PersonSub_PersonID,PersonSub_SubtractionID,PersonSub_SubtractionCode,PersonSub_SubtractionName,PersonSub_Amount,Naration,PercAmountID) VALUES(" & CStr(PersonID) & ",12,'051', 'Medical Aid' ," & CStr(SubAmount) & ",'" & Replace(strNaration, "'", "''") & "'," & CStr(PercAmountID) & ")", False)
                ' frmEmployDet is refreshed only when a deduction row was inserted, so with a zero
                ' rate its grid and labels are left as they were.
                frmEmployDet.Load_SubGrid((PersonID))
                frmEmployDet.Load_EDetails(CStr(PersonID))
                frmEmployDet.txtSubAmount.Text = FormatCurrency(EmployerSubAmount, 2, TriState.True, TriState.True)
                frmEmployDet.txtEmployeeContr.Text = txtEmployeeContr.Text
                frmEmployDet.txtEmployerContr.Text = txtEmployerContr.Text
                frmEmployDet.lblmedicalAid.Text = txtMedicalAidScheme.Text
            End If
            '==================================================================================
            Me.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Reads the salary from the first PERSONDATA row. Basis 1 uses salary alone, 2 adds
    ''' frmEmployDet's total additions, and 3 also subtracts its total subtractions; any other ID
    ''' returns 0. Example: salary 5000, additions 1000, subtractions 400 gives 5600 for basis 3.
    ''' </summary>
    Private Function GetSalary(ByRef BasedOnID As Integer) As Double
        Dim Salary As Double
        Dim AmountBasedOn As Double
        Dim rsCheck As New ADODB.Recordset
        Dim sSQL As String
        sSQL = " SELECT * FROM PERSONDATA WHERE PERSONDATA_PERSONID = " & CStr(PersonID)
        rsCheck = getRS(sSQL, False)
        Salary = rsCheck.Fields("PersonData_Salary").Value
        '=====================================================================
        If BasedOnID = 1 Then
            AmountBasedOn = Salary
        ElseIf BasedOnID = 2 Then
            AmountBasedOn = Salary + CDbl(frmEmployDet.txtToTAdd.Text)
        ElseIf BasedOnID = 3 Then
            AmountBasedOn = Salary + CDbl(frmEmployDet.txtToTAdd.Text) - CDbl(frmEmployDet.txtToTSub.Text)
        End If
        GetSalary = AmountBasedOn
    End Function
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message, moves focus and
    ''' returns False; True is set only after every check passes.
    ''' </summary>
    Private Function Validate_Renamed() As Boolean
        On Error Resume Next
        Validate_Renamed = False
        'This Validates the form
        If txtMedicalAidScheme.Text = "" Then
            MsgBox("Please enter the name of the Medical Aid Scheme", MsgBoxStyle.Information)
            txtMedicalAidScheme.Focus()
            Exit Function
        End If

        If (optAmount.Checked = True) And (txtSubscriptionAmount.Text = "") Then
            MsgBox("Please enter the Amount of the Medical Aid Scheme", MsgBoxStyle.Information)
            txtSubscriptionAmount.Focus()
            Exit Function
        End If

        If IsNumeric(txtSubscriptionAmount.Text) = False Then
            MsgBox("Please enter the a valid numeric Amount of the Medical Aid Scheme", MsgBoxStyle.Information)
            txtSubscriptionAmount.Focus()
            Exit Function
        End If

        If txtEmployeeContr.Text = "" Then
            MsgBox("Please enter the employee Contribution of the Medical Aid Scheme", MsgBoxStyle.Information)
            txtEmployeeContr.Focus()
            Exit Function
        End If

        If (optPercent.Checked = True) And (cboBasedOn.CtlText = "") Then
            MsgBox("Please select one category from the drop down list below", MsgBoxStyle.Information)
            cboBasedOn.Focus()
            Exit Function
        End If

        ' The range 0 to 100, with 0 excluded, is enforced only in percentage mode; an amount such
        ' as 1500 passes here and is checked below.
        If Val(txtSubscriptionAmount.Text) <= 0 Or Val(txtSubscriptionAmount.Text) > 100 Then
            If optPercent.Checked = True Then
                MsgBox("Please note than the percentage value should be between 0 and 100 %", MsgBoxStyle.Information)
                HLText(txtSubscriptionAmount)
                txtSubscriptionAmount.Focus()
                Exit Function
            End If

        End If

        ' IsNumeric above has already passed, so CDbl here gets numeric text.
        If (optAmount.Checked = True) And (CDbl(txtSubscriptionAmount.Text) <= 0) Then
            MsgBox("Please enter an Amount greater than zero for the Medical Aid Scheme", MsgBoxStyle.Information)
            HLText(txtSubscriptionAmount)
            txtSubscriptionAmount.Focus()
            Exit Function
        End If

        Validate_Renamed = True

    End Function

    ''' <summary>
    ''' Closes without saving, but in edit mode a scheme name typed earlier may already have been
    ''' written by txtMedicalAidScheme_Leave.
    ''' </summary>
    Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
        txtMedicalAidScheme.Text = ""
        txtSubscriptionAmount.Text = ""
        Me.Dispose()
    End Sub


    Private Sub frmMedicalAid_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The combo is loaded first because both steps assign rst, and DisplayDataForEditing must
        ' read the scheme recordset.
        LoadCombo()
        rst = getRS("SELECT * FROM MEDICALAIDSCHEMES WHERE PersonID = " & CStr(PersonID) & "", False)
        ' BOF and EOF both true means the query returned no rows.
        If (rst.BOF = True) And (rst.EOF = True) Then
            'It is in "Add Mode ", so set blnAdd true
            blnAdd = True

        Else
            ' in edit mode
            blnAdd = False
            DisplayDataForEditing()
        End If
    End Sub

    Private Sub LoadCombo()
        ' Sorted by the first column; the bound value becomes BasedOnID, which GetSalary reads as
        ' 1, 2 or 3.
        rst = getRS("SELECT * FROM COMPANYEARNDEDUCT ORDER BY 1", False)
        cboBasedOn.RowSource = rst
    End Sub

    ''' <summary>
    ''' Reads the current row of rst, so Load must have just opened the scheme query.
    ''' </summary>
    Private Sub DisplayDataForEditing()
        With rst
            txtMedicalAidScheme.Text = .Fields("Scheme").Value
            txtEmployeeContr.Text = .Fields("EmployeeRate").Value
            txtEmployerContr.Text = .Fields("EmployerRate").Value
            If .Fields("PercAmountID").Value = 3 Then
                optPercent.Checked = True
                txtSubscriptionAmount.Text = .Fields("Percentage").Value
            Else 'This is done to get the amount and employeeRate from amout because
                ' Reverses the save formula: the stored amount is full*rate/100, so a stored 200
                ' at rate 25 shows 200/0.25 = 800 as currency. A zero rate means the stored value
                ' is already the full amount.
                optAmount.Checked = True 'the medicalAid amount is stored as amount*employerate
                If .Fields("EmployeeRate").Value > 0 Then
                    txtSubscriptionAmount.Text = FormatCurrency(.Fields("SubscriptionAmount").Value / (.Fields("EmployeeRate").Value / 100), 2, TriState.True, TriState.True)
                Else
                    txtSubscriptionAmount.Text = FormatCurrency(.Fields("SubscriptionAmount").Value, 2, TriState.True, TriState.True)
                End If
            End If
            ' Runs after the option is set, so in amount mode the basis is restored into a combo
            ' that optAmount has already disabled and cleared.
            cboBasedOn.BoundText = .Fields("BasedOnID").Value
        End With
    End Sub

    Private Sub optAmount_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAmount.CheckedChanged
        ' Clears the basis so the narration and validation in amount mode see no combo text.
        If eventSender.Checked Then
            cboBasedOn.Enabled = False
            cboBasedOn.CtlText = vbNullString
        End If
    End Sub

    Private Sub optPercent_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPercent.CheckedChanged
        If eventSender.Checked Then
            cboBasedOn.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Setting Text inside this handler raises it again. A blank box becomes 0, and non-numeric
    ''' text or text outside 0 to 100 is reset to 0 with a message. Valid input sets the employer
    ''' rate to the remainder, so 35 gives 65.
    ''' </summary>
    Private Sub txtEmployeeContr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEmployeeContr.TextChanged
        If Len(txtEmployeeContr.Text) > 0 Then
            If (IsNumeric(txtEmployeeContr.Text) = False) Then
                MsgBox("Please enter the a valid numeric Employee rate", MsgBoxStyle.Information)
                txtEmployeeContr.Text = CStr(0)
                txtEmployeeContr.Focus()
                Exit Sub
            End If
        Else
            txtEmployeeContr.Text = CStr(0)
        End If


        If (CDbl(txtEmployeeContr.Text) >= 0) And (CDbl(txtEmployeeContr.Text) <= 100) Then
            txtEmployerContr.Text = CStr(100 - CDbl(txtEmployeeContr.Text))
        Else
            MsgBox("Employee rate has to be between 0 and 100 ", MsgBoxStyle.Information)
            txtEmployeeContr.Text = CStr(0)
            txtEmployeeContr.Focus()
        End If
    End Sub

    Private Sub txtEmployeeContr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEmployeeContr.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter in the employee rate box saves, just like the Save button.
        If KeyAscii = 13 Then
            cmdSave_Click(cmdSave, New System.EventArgs())
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtMedicalAidScheme_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMedicalAidScheme.Leave
        Dim sSQL As String
        ' In edit mode the new name is written to the database as soon as focus leaves, before any
        ' save.
        If (blnAdd = False) And (PersonID <> 0) Then
            'Save the name of the MedicalAidScheme ------------------------------------------------
            sSQL = "UPDATE MedicalAidSchemes Set Scheme = '" & Replace(txtMedicalAidScheme.Text, "'", "''") & "' WHERE PersonID = " & CStr(PersonID)
            getRS(sSQL, False)
        End If
    End Sub

    Private Sub txtSubscriptionAmount_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSubscriptionAmount.TextChanged

    End Sub


    Private Sub txtSubscriptionAmount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSubscriptionAmount.Enter
        On Error Resume Next
        ' In amount mode the currency text is turned back into a plain number and selected for
        ' editing; conversion errors are ignored.
        If optAmount.Checked = True Then
            If txtSubscriptionAmount.Text <> "" Then
                txtSubscriptionAmount.Text = CStr(CDec(txtSubscriptionAmount.Text))
                HLText(txtSubscriptionAmount)
            End If
        End If
    End Sub


    Private Sub txtSubscriptionAmount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSubscriptionAmount.Leave
        On Error Resume Next
        If optAmount.Checked = True Then
            ' Any non-empty text is enough to reformat. The text goes through ImplyDecimal, the
            ' result is read back from sNumber, and it is shown as currency with two decimals.
            If txtSubscriptionAmount.Text <> "" Or CDec(txtSubscriptionAmount.Text) > 0 Then
                ImplyDecimal(txtSubscriptionAmount.Text)
                txtSubscriptionAmount.Text = sNumber
                txtSubscriptionAmount.Text = FormatCurrency(txtSubscriptionAmount.Text, 2, TriState.True, TriState.True)
            End If
        End If
    End Sub
End Class
