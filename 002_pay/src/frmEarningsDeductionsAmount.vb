' Dialog that enters or edits one amount for one earning or deduction code of a person and writes
' it to one of four tables chosen by CallInt: 3 PersonAdd, 4 PersonSub, 5 WageAdd, 6 WageSub,
' where the last two are also keyed by gWageID. CallInt, blnAdd, PersonID, CodeID, Code, CodeName
' and stroldAmount are public fields that are read here but only set from outside, except when
' editing reloads them. On Load an edit fills the boxes from the stored row. Saving builds an
' INSERT or UPDATE, runs it through getRS, records an AuditTrack entry, refreshes the grids on
' frmEmployDet or frmWages, and closes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmEarningsDeductionsAmount
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	''' <summary>
	''' Cached instance handed out by DefInstance; it is replaced whenever it is Nothing or
	''' disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmEarningsDeductionsAmount
	''' <summary>
	''' True only while the DefInstance getter is running the constructor.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmEarningsDeductionsAmount
		Get
			' FormClosed disposes the form, so the first read after a close builds a new form
			' whose public fields are back at their defaults and must be set again.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmEarningsDeductionsAmount()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmEarningsDeductionsAmount)
			' Assigning Nothing makes the next read construct a fresh form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Chooses the table in save and load; a value outside 3 to 6 saves nothing, yet the save
	''' handler still closes the form.
	''' </summary>
	Public CallInt As Short
	Public mlngCurrentID As Integer
	Public mstrCurrentCode As String
	''' <summary>
	''' Holds the SQL text for the CallInt 3 branch only; the other branches use strsql.
	''' </summary>
	Dim mstrName As String
	Public Code As String
	Public CodeID As Short
	Public CodeName As String
	Public PersonID As Integer
	''' <summary>
	''' Filled from the stored row when editing; inserts write the literal 2 to the PercAmountID
	''' column instead.
	''' </summary>
	Dim PercAmountID As Integer
	
	
	Public blnAdd As Boolean
	''' <summary>
	''' Overwritten on every save with the first and last name joined by a space, and used as the
	''' person name in audit messages.
	''' </summary>
	Public FirstName As String
	Public LastName As String
	''' <summary>
	''' Earlier amount, compared with the new one when editing so an audit entry is written only for
	''' a real change.
	''' </summary>
	Public stroldAmount As String
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		' Errors do not stop the handler, so each branch clears Err before its getRS call and
		' checks Err.Number right after it.
		On Error Resume Next
		
		Dim Amount As Double
		Dim rs As New ADODB.Recordset
		Dim strsql As String
		Dim dLoanRepayment As Double
        Dim dFinalBalance As Double
		
		' Runs before any validation, so it happens even when the amount is rejected below.
		DropWageUpdateTable()
		
		Amount = txtAmount.Text
		
        ' The second getRS argument is False for reads and True for the INSERT and UPDATE
        ' statements below.
        rs = getRS("SELECT * FROM Person WHere PersonID = " & PersonID, False)
        FirstName = rs.Fields("Person_FirstName").Value & " " & rs.Fields("Person_Lastname").Value
        '@@@@@@@@ Updating Additions/Earnings
        If CDbl(txtAmount.Text) = 0 Or txtAmount.Text = "" Or CDec(txtAmount.Text) = 0 Then
            ' Shown for a zero or empty amount; nothing is written and the form stays open.
            MsgBox("Please Enter a valid numeric value", MsgBoxStyle.Information)
            Exit Sub
        End If
        If CallInt = 3 Then
            Err.Clear()
            ' Naration stores the amount exactly as typed, with single quotes doubled, and
            ' PercAmountID is written as the literal 2.
            If blnAdd = True Then
                '@@@@@ Adding new earning
                mstrName = "Insert into PersonAdd (PersonAdd_PersonID, PersonAdd_AdditionID, PersonAdd_AdditionCode, PersonAdd_AdditionName, PersonAdd_Amount,Naration,PercAmountID) Values(" & PersonID & ", " & CodeID & ", '" & Replace(Code, "'", "''") & "', '" & Replace(CodeName, "'", "''") & "', " & CDec(txtAmount.Text) & ",'" & Replace(txtAmount.Text, "'", "''") & "',2)"
            Else

                ' Keyed only by person and addition ID, so every PersonAdd row for that pair gets
                ' the new amount.
                mstrName = "UPDATE PersonAdd set PersonAdd_Amount = " & CDec(txtAmount.Text) & " ,Naration = '" & Replace(txtAmount.Text, "'", "''") & "' Where PersonAdd_PersonID  = " & PersonID & " AND PersonAdd_AdditionID=  " & CodeID

            End If

            ' Err was cleared just before this call, so a non-zero Err.Number below comes from
            ' this statement alone.
            getRS(mstrName, True)
            If Err.Number <> 0 Then
                MsgBox("The amount could not be saved: " & Err.Description, MsgBoxStyle.Critical)
                Exit Sub
            End If
            If blnAdd = False Then
                ' With Option Strict Off this compares numerically, so an unchanged amount typed
                ' in another form writes no audit entry.
                If stroldAmount <> CDec(txtAmount.Text) Then
                    Call AuditTrack("has changed static Addition '" & txtcode.Text & "' from " & FormatCurrency(stroldAmount, 2) & " to " & FormatCurrency(txtAmount.Text, 2) & " for " & FirstName)
                End If
            Else
                Call AuditTrack("has entered static Addition '" & txtcode.Text & " -" & FormatCurrency(txtAmount.Text, 2) & "' for " & FirstName)
            End If

            ' Reloads the employee form's additions grid and details so the saved amount appears
            ' there right away.
            With frmEmployDet
                .Load_AddGrid((PersonID))
                .Load_EDetails(CStr(PersonID))
            End With

        ElseIf CallInt = 4 Then
            ' Remaining balance is the loan shown on frmEmployDet minus the entered amount; with
            ' 500 owed and 600 entered it comes to -100, so the message shows and nothing is
            ' saved.
            If CodeID = 2 Then 'Static Loan Repayment
                If Not frmEmployDet.txtLoan.Text = "" Or Not CDec(frmEmployDet.txtLoan.Text) = 0 Then
                    dFinalBalance = CDbl(CDec(frmEmployDet.txtLoan.Text)) - CDbl(txtAmount.Text)

                    If dFinalBalance < 0 Then
                        MsgBox("Amount entered is greater than the amount owed", MsgBoxStyle.Information)
                        ' Rewrites the box as a plain number and leaves the form open for another
                        ' try.
                        txtAmount.Text = CDbl(Me.txtAmount.Text)
                        Exit Sub

                    End If
                End If

            End If

            Err.Clear()
            If blnAdd = True Then
                ' Same column layout as the PersonAdd insert, with subtraction columns and the
                ' literal 2 for PercAmountID.
                strsql = "Insert into PersonSub (PersonSub_PersonID, PersonSub_SubtractionID, PersonSub_SubtractionCode, PersonSub_SubtractionName, PersonSub_Amount,Naration,PercAmountID) Values(" & PersonID & ", " & CodeID & ", '" & Replace(Code, "'", "''") & "','" & Replace(CodeName, "'", "''") & "', " & CDec(txtAmount.Text) & ",'" & Replace(txtAmount.Text, "'", "''") & "',2)"
            Else
                strsql = "Update PersonSub Set PersonSub_Amount = " & CDec(txtAmount.Text) & " ,Naration = '" & Replace(txtAmount.Text, "'", "''") & "' Where PersonSub_PersonID=" & PersonID & " AND PersonSub_SubtractionID =" & CodeID & ""
            End If

            getRS(strsql, True)
            If Err.Number <> 0 Then
                MsgBox("The amount could not be saved: " & Err.Description, MsgBoxStyle.Critical)
                Exit Sub
            End If
            If blnAdd = False Then
                If stroldAmount <> CDec(txtAmount.Text) Then
                    Call AuditTrack("has changed static deduction '" & txtcode.Text & "' from " & FormatCurrency(stroldAmount, 2) & " to " & FormatCurrency(txtAmount.Text, 2) & " for " & FirstName)
                End If
            Else
                Call AuditTrack("has entered static deduction '" & txtcode.Text & " -" & FormatCurrency(txtAmount.Text, 2) & "' for " & FirstName)
            End If

            With frmEmployDet
                ' Refreshes the deductions grid and details on the employee form.
                .Load_SubGrid((PersonID))
                .Load_EDetails(CStr(PersonID))
            End With
        ElseIf CallInt = 5 Then

            '@@@@@-----Updating Periodic Additions

            Err.Clear()
            ' Periodic rows also carry gWageID, which comes from outside this form and ties the
            ' row to the current wage.
            If blnAdd = True Then
                '@@@@@ Adding new periodic Earning
                strsql = "Insert into WageAdd (WageAdd_PersonID, WageAdd_WageID, WageAdd_AdditionID, WageAdd_AdditionCode, WageAdd_AdditionName, WageAdd_Amount,Naration,PercAmountID) Values(" & PersonID & ", " & gWageID & ", " & CodeID & ", '" & Replace(Code, "'", "''") & "', '" & Replace(CodeName, "'", "''") & "', " & CDec(txtAmount.Text) & ",'" & Replace(txtAmount.Text, "'", "''") & "',2)"
            Else

                '@@@@@ Updating a periodic earning
                strsql = "Update  WageAdd set WageAdd_Amount = " & CDec(txtAmount.Text) & ", Naration = '" & Replace(txtAmount.Text, "'", "''") & "' WHere  WageAdd_PersonID = " & PersonID & " AND WageAdd_WageID = " & gWageID & " AND WageAdd_AdditionID = " & CodeID & ""
            End If

            getRS(strsql, True)
            If Err.Number <> 0 Then
                MsgBox("The amount could not be saved: " & Err.Description, MsgBoxStyle.Critical)
                Exit Sub
            End If
            If blnAdd = False Then
                If stroldAmount <> CDec(txtAmount.Text) Then
                    Call AuditTrack("has changed periodic addition '" & txtcode.Text & "' from " & FormatCurrency(stroldAmount, 2) & " to " & FormatCurrency(txtAmount.Text, 2) & " for " & FirstName)
                End If
            Else
                Call AuditTrack("has entered periodic addition '" & txtcode.Text & " " & FormatCurrency(txtAmount.Text, 2) & "' for " & FirstName)
            End If

            ' Periodic saves refresh frmWages instead of frmEmployDet.
            With frmWages
                .Load_AddGrid((PersonID))
                .Load_WDetails((PersonID), True)
            End With

        ElseIf CallInt = 6 Then
            ' With 300 owed on frmWages and 250 entered, the result is 50, so the save goes ahead;
            ' an empty loan box is refused outright by the Else branch.
            If CodeID = 2 Then 'Static Loan Repayment
                If frmWages.txtLoan.Text <> "" Then
                    dLoanRepayment = CDec(frmWages.txtLoan.Text) - CDec(txtAmount.Text)
                    If dLoanRepayment < 0 Then
                        MsgBox("The Loan repayment is great than the Loan amount owed", MsgBoxStyle.Information)
                        txtAmount.Text = CDbl(txtAmount.Text)

                        Exit Sub
                    End If
                Else
                    ' An empty loan box counts as nothing owed, so any repayment is refused.
                    MsgBox(" The Loan repayment is great than the loan amount owed", MsgBoxStyle.Information)
                    txtAmount.Text = CDbl(txtAmount.Text)
                    Exit Sub
                End If
            End If

            '@@@@@-----Updating Periodic Subtractions

            Err.Clear()
            If blnAdd = True Then
                '@@@@@ Adding new periodic deduction
                strsql = "Insert into WageSub (WageSub_PersonID, WageSub_WageID, WageSub_SubtractionID, WageSub_SubtractionCode, WageSub_SubtractionName, WageSub_Amount,Naration,PercAmountID) Values(" & PersonID & ", " & gWageID & ", " & CodeID & ", '" & Replace(Code, "'", "''") & "', '" & Replace(CodeName, "'", "''") & "', " & CDec(txtAmount.Text) & ",'" & Replace(txtAmount.Text, "'", "''") & "',2)"
            Else

                '@@@@@ Updating a periodic deduction
                strsql = "Update WageSub set WageSub_Amount = " & CDec(txtAmount.Text) & " ,Naration = '" & Replace(txtAmount.Text, "'", "''") & "' Where WageSub_PersonID = " & PersonID & " AND WageSub_WageID=" & gWageID & " AND WageSub_SubtractionID= " & CodeID & ""
            End If

            getRS(strsql, True)
            If Err.Number <> 0 Then
                MsgBox("The amount could not be saved: " & Err.Description, MsgBoxStyle.Critical)
                Exit Sub
            End If
            If blnAdd = False Then
                If stroldAmount <> CDec(txtAmount.Text) Then
                    Call AuditTrack("has changed periodic deduction '" & txtcode.Text & "' from " & FormatCurrency(stroldAmount, 2) & " to " & FormatCurrency(txtAmount.Text, 2) & " for " & FirstName)
                End If
            Else
                Call AuditTrack("has entered a periodic deduction '" & txtcode.Text & " " & FormatCurrency(txtAmount.Text, 2) & "' for " & FirstName)
            End If

            With frmWages
                .Load_SubGrid((PersonID))
                .Load_WDetails((PersonID), True)
            End With

        End If

        '@@@@@ Goes back to Main Form

        frmLogin1.Activate()
        ' Hands focus back to frmLogin1 before this dialog closes.
        frmLogin1.Focus()

        ' Closing ends the dialog (under Mono, disposing it inside its own ShowDialog leaves the other
        ' forms disabled); FormClosed then disposes it, so the next access builds a fresh form.
        Me.Close()
	End Sub
	
	''' <summary>
	''' Reads the stored row with the same keys the save uses, copies its keys and names into the
	''' fields, and shows "Code-Name" with the amount in currency format.
	''' </summary>
	Private Sub DisplayForEditing()
		Dim rs As New ADODB.Recordset
		Dim strsql As String
		
		If CallInt = 5 Then
            strsql = "Select  * From WageAdd WHERE WageAdd_PersonID = " & PersonID & " AND WageAdd_WageID= " & gWageID & " AND  WageAdd_AdditionID = " & CodeID
        ElseIf CallInt = 6 Then
            strsql = "Select  * From WageSub WHERE WageSub_PersonID = " & PersonID & " AND WageSub_WageID= " & gWageID & " AND  WageSub_SubtractionID = " & CodeID
        ElseIf CallInt = 3 Then
            strsql = "Select  * From PersonAdd WHERE PersonAdd_PersonID = " & PersonID & " AND PersonAdd_AdditionID= " & CodeID
        ElseIf CallInt = 4 Then
            strsql = "Select  * From PersonSub WHERE PersonSub_PersonID = " & PersonID & " AND PersonSub_SubtractionID= " & CodeID
        End If
        
        rs = getRS(strsql, False)

        ' With no matching row, the fields set by the caller stay as they are and the amount box
        ' stays as it was.
        If rs.RecordCount = 0 Then Exit Sub

        ' Read before branching because all four tables carry this column.
        PercAmountID = rs.Fields("PercAmountID").Value

        If CallInt = 5 Then
            PersonID = rs.Fields("WageAdd_PersonID").Value
            CodeID = rs.Fields("WageAdd_AdditionID").Value
            Code = rs.Fields("WageAdd_AdditionCode").Value
            CodeName = rs.Fields("WageAdd_AdditionName").Value
            txtcode.Text = Code & "-" & CodeName
            ' Shows two decimals in the regional currency format; txtAmount_Enter strips that
            ' format again when the user enters the box.
            txtAmount.Text = FormatCurrency(rs.Fields("WageAdd_Amount").Value, 2)

        ElseIf CallInt = 6 Then '@@@@ Subtractions

            PersonID = rs.Fields("WageSub_PersonID").Value
            CodeID = rs.Fields("WageSub_SubtractionID").Value
            Code = rs.Fields("WageSub_SubtractionCode").Value
            CodeName = rs.Fields("WageSub_SubtractionName").Value
            txtcode.Text = Code & "-" & CodeName
            txtAmount.Text = FormatCurrency(rs.Fields("WageSub_Amount").Value, 2)

        ElseIf CallInt = 3 Then '@@@@ Static ADditions

            PersonID = rs.Fields("PersonAdd_PersonID").Value
            CodeID = rs.Fields("PersonAdd_AdditionID").Value
            Code = rs.Fields("PersonAdd_AdditionCode").Value
            CodeName = rs.Fields("PersonAdd_AdditionName").Value
            txtcode.Text = Code & "-" & CodeName
            txtAmount.Text = FormatCurrency(rs.Fields("PersonAdd_Amount").Value, 2)

        ElseIf CallInt = 4 Then '@@@@@ Static Deductions

            PersonID = rs.Fields("PersonSub_PersonID").Value
            CodeID = rs.Fields("PersonSub_SubtractionID").Value
            Code = rs.Fields("PersonSub_SubtractionCode").Value
            CodeName = rs.Fields("PersonSub_SubtractionName").Value
            txtcode.Text = Code & "-" & CodeName
            txtAmount.Text = FormatCurrency(rs.Fields("PersonSub_Amount").Value, 2)

        End If
	End Sub
	
	Private Sub frmEarningsDeductionsAmount_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Only edits preload from the database; an add starts from whatever the caller placed in
		' the boxes.
		If blnAdd = False Then
			DisplayForEditing()
		End If
	End Sub
	
	''' <summary>
	''' Turns the currency text back into a plain number so the user edits digits only; a value that
	''' cannot be converted is left as it is because errors are ignored.
	''' </summary>
	Private Sub txtAmount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.Enter
		On Error Resume Next
		If txtAmount.Text <> "" Then
			txtAmount.Text = CStr(CDec(txtAmount.Text))
			HLText(txtAmount)
		End If
	End Sub
	
	Private Sub txtAmount_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' Enter passes the text through ImplyDecimal, puts sNumber into the box, then saves by
			' the same path as the Save button.
			Case System.Windows.Forms.Keys.Return
				ImplyDecimal(txtAmount.Text)
				txtAmount.Text = sNumber
				Call cmdSave_Click(cmdSave, New System.EventArgs())
		End Select
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Applies ImplyDecimal, then currency format with two decimals for display; txtAmount_Enter
	''' reverses this on the next visit.
	''' </summary>
	Private Sub txtAmount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAmount.Leave
		On Error Resume Next
		If txtAmount.Text <> "" Then
			ImplyDecimal(txtAmount.Text)
			txtAmount.Text = sNumber
			txtAmount.Text = FormatCurrency(txtAmount.Text, 2)
		End If
	End Sub
	
	''' <summary>
	''' Disposing here is what makes DefInstance build a new form the next time it is read.
	''' </summary>
	Private Sub frmEarningsDeductionsAmount_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		frmLogin1.Activate()
		frmLogin1.Focus()
		
		Me.Dispose()
	End Sub
End Class
