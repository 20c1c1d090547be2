' Records one percentage-based earning or deduction for an employee. The user enters a rate and
' picks a basis, and the form turns them into an amount: that percentage of a base built from the
' employee's stored salary and the totals shown on frmWages. The amount is written to one of four
' tables, chosen by CallInt. The public fields CallInt, blnAdd, PersonID, CodeID, Code and
' CodeName must be set before the form loads, because Load, Save and GetSalary all read them.
' After a save it reloads the matching grids on frmEmployDet or frmWages and closes, and
' FormClosed then disposes the form.
Imports VB = Microsoft.VisualBasic
Friend Partial Class frmEarningsDeductionPercentage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the target table: 3 PersonAdd, 4 PersonSub, 5 WageAdd, 6 WageSub. Any other value
    ''' saves and refreshes nothing, though the form still closes.
    ''' </summary>
    Public CallInt As Short
    Public mlngCurrentID As Integer 'id Of the current Record
    Public mstrCurrentCode As String
    'holds the current caption name...Used in the field
    Private mstrName As String 'holds the coA.name of Earnings Eg Transport, House Allowance

    ''' <summary>
    ''' These fields identify the row. In edit mode DisplayForEditing overwrites all four with the
    ''' values stored in that row.
    ''' </summary>
    Public Code As String
    Public CodeID As Short
    Public CodeName As String
    Public PersonID As Integer

    ''' <summary>
    ''' Holds the rate text with a percent sign appended, e.g. "12.5" becomes "12.5%".
    ''' </summary>
    Private strNaration As String
    ''' <summary>
    ''' True inserts a new row. False updates the existing row and makes Load prefill the controls
    ''' from it.
    ''' </summary>
    Public blnAdd As Boolean
    ''' <summary>
    ''' Filled from the stored row when editing but never written back. Inserts and person-table
    ''' updates always store the literal 3 instead.
    ''' </summary>
    Private PercAmountID As Integer


    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim Amount As Double
        Dim strSQL As String
        Dim Rate As Double
        Dim BasedOnID As Short

        ' IsNumeric must pass before CDbl below, otherwise the conversion would throw.
        If Not (IsNumeric(txtEmployeeRate.Text)) Then
            MsgBox("Please enter a valid Percentage", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Val returns 0 both for an empty selection and for non-numeric bound text, so either case
        ' stops here.
        If Val(cboBasedOn.BoundText) = 0 Then
            MsgBox("Please select option from dropdown list", MsgBoxStyle.Information)
            Exit Sub
        End If


        Rate = CDbl(txtEmployeeRate.Text)
        BasedOnID = CShort(cboBasedOn.BoundText)
        ' Example: rate 10 with basis 1 and a stored salary of 50000 gives 0.10 * 50000 = 5000.
        Amount = (Rate / 100) * GetSalary(BasedOnID)
        ' A zero rate is only caught after GetSalary has already queried the database. It leaves
        ' the sub without saving and without closing the form.
        If Val(txtEmployeeRate.Text) = 0 Then
            Exit Sub
        Else
            strNaration = txtEmployeeRate.Text & "%"
        End If


        If CallInt = 3 Then
            If blnAdd = True Then
                ' Text values have single quotes doubled so they stay inside their SQL literals.
                ' Numbers are concatenated as they are.
                strSQL = "Insert into PersonAdd (PersonAdd_PersonID, PersonAdd_AdditionID, PersonAdd_AdditionCode, PersonAdd_AdditionName, " & _
                         "PersonAdd_Amount,Naration,PercAmountID,Percentage,BasedOnID) Values(" & PersonID & ", " & CodeID & ", '" & Replace(Code, "'", "''") & "', '" & Replace(CodeName, "'", "''") & "', " & Amount & ",'" & Replace(strNaration, "'", "''") & "',3," & Rate & "," & BasedOnID & "  )"
                getRS(strSQL, False)

            Else
                ' The update is keyed only by person and code ID, so it changes every PersonAdd
                ' row that matches that pair.
                strSQL = "UPDATE PersonAdd set PersonAdd_AdditionCode='" & Replace(Code, "'", "''") & "' , PersonAdd_AdditionName= '" & Replace(CodeName, "'", "''") & "' , PersonAdd_Amount = " & Amount & " ," & _
                "Naration = '" & Replace(strNaration, "'", "''") & "',  PercAmountID=3, Percentage=" & Rate & ", BasedOnID=" & BasedOnID & "  Where PersonAdd_PersonID  = " & PersonID & " AND PersonAdd_AdditionID=  " & CodeID
                getRS(strSQL, False)

            End If
        ElseIf CallInt = 4 Then
            If blnAdd = True Then
                strSQL = "Insert into PersonSub (PersonSub_PersonID, PersonSub_SubtractionID, PersonSub_SubtractionCode, PersonSub_SubtractionName, PersonSub_Amount,Naration,PercAmountID,Percentage,BasedOnID) Values(" _
                     & PersonID & ", " & CodeID & ",'" & Replace(Code, "'", "''") & "', '" & Replace(CodeName, "'", "''") & "', " & Amount & ",'" & Replace(strNaration, "'", "''") & "',3," & Rate & "," & BasedOnID & " )"
                getRS(strSQL, False)
            Else
                strSQL = "Update PersonSub Set PersonSub_SubtractionCode='" & Replace(Code, "'", "''") & "', PersonSub_SubtractionName='" & Replace(CodeName, "'", "''") & "', PersonSub_Amount = " & Amount & " ," & _
                        "Naration = '" & Replace(strNaration, "'", "''") & "', PercAmountID=3, Percentage=" & Rate & ", BasedOnID=" & BasedOnID & " Where PersonSub_PersonID=" & PersonID & " AND PersonSub_SubtractionID =" & CodeID & ""
                getRS(strSQL, False)
            End If

        ElseIf CallInt = 5 Then
            If blnAdd = True Then
                ' Wage rows are also keyed by the global gWageID, tying the entry to one wage run
                ' as well as one person and code.
                strSQL = "Insert into WageAdd (WageAdd_PersonID, WageAdd_WageID, WageAdd_AdditionID, WageAdd_AdditionCode, WageAdd_AdditionName, WageAdd_Amount,Naration,PercAmountID,Percentage,BasedOnID) " & _
                         "Values(" & PersonID & ", " & gWageID & ", " & CodeID & ", '" & Replace(Code, "'", "''") & "', '" & Replace(CodeName, "'", "''") & "', " & Amount & ",'" & Replace(strNaration, "'", "''") & "',3 ," & Rate & "," & BasedOnID & " )"
            Else
                ' Wage updates change only amount, narration, percentage and basis, leaving code,
                ' name and PercAmountID as stored.
                strSQL = "Update  WageAdd  SET WageAdd_Amount  = " & Amount & ",Naration = '" & Replace(strNaration, "'", "''") & "',Percentage = " & Rate & " , BasedOnID = " & BasedOnID & _
                         " Where WageAdd_PersonID =" & PersonID & " AND WageAdd_WageID =" & gWageID & " AND " & _
                         "WageAdd_AdditionID = " & CodeID & " "
            End If
            ' One shared call runs whichever wage statement was built above.
            getRS(strSQL, False)
        ElseIf CallInt = 6 Then
            If blnAdd = True Then
                strSQL = "Insert into WageSub (WageSub_PersonID, WageSub_WageID, WageSub_SubtractionID, WageSub_SubtractionCode, WageSub_SubtractionName, WageSub_Amount,Naration,PercAmountID,Percentage,BasedOnID) " & _
                         "Values(" & PersonID & ", " & gWageID & ", " & CodeID & ", '" & Replace(Code, "'", "''") & "', '" & Replace(CodeName, "'", "''") & "', " & Amount & ",'" & Replace(strNaration, "'", "''") & "',3," & Rate & "," & BasedOnID & " )"
            Else
                strSQL = "UPDATE WageSub set WageSub_Amount = " & Amount & "  ,Naration ='" & Replace(strNaration, "'", "''") & "' ,Percentage = " & Rate & " , BasedOnID = " & BasedOnID & "  Where WageSub_PersonID= " & PersonID & _
                " AND WageSub_WageID= " & gWageID & " AND WageSub_SubtractionID= " & CodeID & ""
            End If
            getRS(strSQL, False)
        End If

        ' Refreshes the caller's grid and detail totals so the new amount appears without
        ' reopening them.
        If CallInt = 3 Then
            With frmEmployDet
                .Load_AddGrid(PersonID)
                .Load_EDetails(PersonID)
            End With
        ElseIf CallInt = 4 Then
            With frmEmployDet
                .Load_SubGrid(PersonID)
                .Load_EDetails(PersonID)
            End With
        ElseIf CallInt = 5 Then
            'WageAdd
            With frmWages
                .Load_AddGrid(PersonID)
                .Load_WDetails(PersonID, True)
            End With
        ElseIf CallInt = 6 Then
            With frmWages
                .Load_SubGrid(PersonID)
                .Load_WDetails(PersonID, True)
            End With
        End If

        'Close the Forms

        frmLogin1.Activate()
        frmLogin1.Focus()
        Close() ' FormClosed disposes it (disposing inside ShowDialog leaves Mono's other forms disabled)

    End Sub

    ''' <summary>
    ''' Builds the base amount from the first row of PERSONDATA for PersonID. Basis 1 is the salary
    ''' alone, basis 2 adds frmWages' total additions, and basis 3 also subtracts its total
    ''' deductions. Any other basis returns 0. Example: salary 40000, additions 5000, deductions
    ''' 2000, basis 3, CallInt 3 gives 43000. The wage-addition case adds the three hour-income
    ''' boxes as well.
    ''' </summary>
    Private Function GetSalary(ByRef BasedOnID As Short) As Double
        Dim Salary As Double
        Dim rsEmployee As ADODB.Recordset

        rsEmployee = New ADODB.Recordset
        Dim StrSQL As String

        StrSQL = " SELECT * FROM PERSONDATA WHERE PERSONDATA_PERSONID = " & PersonID

        rsEmployee = getRS(StrSQL, False)

        ' Reads frmWages' text boxes even for person-level codes (3 and 4). CDec throws if any of
        ' them holds non-numeric text.
        Salary = rsEmployee.Fields("PersonData_Salary").Value

        'Based On is Basic Salary
        If BasedOnID = 1 Then 'Basic Salary
            GetSalary = Salary
        ElseIf BasedOnID = 2 Then 'Basic + Additions
            ' Only wage additions (5) include the 1.3, 1.5 and 2.0 hour incomes. For the others
            ' the base leaves them out, as with basis 3.
            If CallInt = 5 Then
                GetSalary = Salary + CDec(frmWages.txtToTAdd.Text) + CDec(frmWages.txt13HrsIncpme.Text) + _
                CDec(frmWages.txt15HrsIncome.Text) + CDec(frmWages.txt20HrsIncome.Text)
            Else
                GetSalary = Salary + CDec(frmWages.txtToTAdd.Text)
            End If
        ElseIf BasedOnID = 3 Then
            If CallInt = 5 Then
                GetSalary = Salary + CDec(frmWages.txtToTAdd.Text) - CDec(frmWages.txtToTSub.Text) + CDec(frmWages.txt13HrsIncpme.Text) + _
                CDec(frmWages.txt15HrsIncome.Text) + CDec(frmWages.txt20HrsIncome.Text)
            Else
                GetSalary = Salary + CDec(frmWages.txtToTAdd.Text) - CDec(frmWages.txtToTSub.Text)
            End If
        End If

    End Function

    ''' <summary>
    ''' The combo is loaded first so that the BoundText values set in DisplayForEditing can match an
    ''' item.
    ''' </summary>
    Private Sub frmEarningsDeductionPercentage_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadCombo()
        If blnAdd = False Then
            DisplayForEditing()
        End If
    End Sub


    Private Sub txtEmployeeRate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEmployeeRate.TextChanged
    End Sub

    ''' <summary>
    ''' Finds the existing row for the same key that Save will update, and copies its identity, rate
    ''' and basis into the fields and controls.
    ''' </summary>
    Private Sub DisplayForEditing()


        Dim rsPersonAdd As ADODB.Recordset
        rsPersonAdd = New ADODB.Recordset
        Dim strSQL As String

        If CallInt = 5 Then
            strSQL = "Select  * From WageAdd WHERE WageAdd_PersonID = " & PersonID & " AND WageAdd_WageID= " & gWageID & " AND  WageAdd_AdditionID = " & CodeID
        ElseIf CallInt = 6 Then
            strSQL = "Select  * From WageSub WHERE WageSub_PersonID = " & PersonID & " AND WageSub_WageID= " & gWageID & " AND  WageSub_SubtractionID = " & CodeID
        ElseIf CallInt = 3 Then
            strSQL = "Select  * From PersonAdd WHERE PersonAdd_PersonID = " & PersonID & " AND PersonAdd_AdditionID= " & CodeID
        ElseIf CallInt = 4 Then
            strSQL = "Select  * From PersonSub WHERE PersonSub_PersonID = " & PersonID & " AND PersonSub_SubtractionID= " & CodeID
        End If

        rsPersonAdd = getRS(strSQL, False)
        ' A nonzero RecordCount counts as True. With no matching row the controls stay empty and
        ' the caller's identity fields are kept.
        If rsPersonAdd.RecordCount Then
            PercAmountID = CInt(rsPersonAdd.Fields("PercAmountID").Value)


            If CallInt = 5 Then
                ' Reloading the identity fields from the row means a later update uses exactly the
                ' stored keys, code and name.
                PersonID = CInt(rsPersonAdd.Fields("WageAdd_PersonID").Value)
                CodeID = CShort(rsPersonAdd.Fields("WageAdd_AdditionID").Value)
                Code = CStr(rsPersonAdd.Fields("WageAdd_AdditionCode").Value)
                CodeName = CStr(rsPersonAdd.Fields("WageAdd_AdditionName").Value)
                ' Shown as code and name joined by a hyphen, e.g. code "HA" and name "Housing"
                ' become "HA-Housing".
                txtCode.Text = Code & "-" & CodeName
                txtEmployeeRate.Text = CStr(rsPersonAdd.Fields("Percentage").Value)
                cboBasedOn.BoundText = CStr(rsPersonAdd.Fields("BasedOnID").Value)

            ElseIf CallInt = 6 Then
                PersonID = CInt(rsPersonAdd.Fields("WageSub_PersonID").Value)
                CodeID = CShort(rsPersonAdd.Fields("WageSub_SubtractionID").Value)
                Code = CStr(rsPersonAdd.Fields("WageSub_SubtractionCode").Value)
                CodeName = CStr(rsPersonAdd.Fields("WageSub_SubtractionName").Value)
                txtCode.Text = Code & "-" & CodeName
                txtEmployeeRate.Text = CStr(rsPersonAdd.Fields("Percentage").Value)
                cboBasedOn.BoundText = CStr(rsPersonAdd.Fields("BasedOnID").Value)
            ElseIf CallInt = 3 Then
                PersonID = CInt(rsPersonAdd.Fields("PersonAdd_PersonID").Value)
                CodeID = CShort(rsPersonAdd.Fields("PersonAdd_AdditionID").Value)
                Code = CStr(rsPersonAdd.Fields("PersonAdd_AdditionCode").Value)
                CodeName = CStr(rsPersonAdd.Fields("PersonAdd_AdditionName").Value)
                txtCode.Text = Code & "-" & CodeName
                txtEmployeeRate.Text = CStr(rsPersonAdd.Fields("Percentage").Value)
                cboBasedOn.BoundText = CStr(rsPersonAdd.Fields("BasedOnID").Value)
            ElseIf CallInt = 4 Then
                PersonID = CInt(rsPersonAdd.Fields("PersonSub_PersonID").Value)
                CodeID = CShort(rsPersonAdd.Fields("PersonSub_SubtractionID").Value)
                Code = CStr(rsPersonAdd.Fields("PersonSub_SubtractionCode").Value)
                CodeName = CStr(rsPersonAdd.Fields("PersonSub_SubtractionName").Value)
                txtCode.Text = Code & "-" & CodeName
                txtEmployeeRate.Text = CStr(rsPersonAdd.Fields("Percentage").Value)
                cboBasedOn.BoundText = CStr(rsPersonAdd.Fields("BasedOnID").Value)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Binds every CompanyEarnDeduct row to the basis dropdown. Its bound value is read as the
    ''' numeric basis ID that GetSalary expects (1, 2 or 3).
    ''' </summary>
    Public Sub LoadCombo()
        Dim rsCombo As ADODB.Recordset
        rsCombo = New ADODB.Recordset
        rsCombo = getRS("SELECT * FROM CompanyEarnDeduct", False)
        cboBasedOn.RowSource = rsCombo
    End Sub

   
    ''' <summary>
    ''' Runs for every close, including the Close at the end of a save. It returns focus to
    ''' frmLogin1 and then disposes this form, so no instance is reused after it closes.
    ''' </summary>
    Private Sub frmEarningsDeductionPercentage_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
        Dispose()

    End Sub
End Class
