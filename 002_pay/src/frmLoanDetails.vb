' Records a new loan for one person and keeps a running repayment figure up to date while the user
' types. Every input handler runs the same emptiness and interval checks, then calls
' CalculateRepayment, which writes the per-instalment amount into txtRepayment; cmdSave later
' stores that text as it stands. PersonID, FirstName and LastName are public and read here but
' never assigned, so they must be set before saving or opening the history. Saving writes a loan
' detail row, then a loan transaction row, then raises the person's stored loan total, and finally
' disposes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class frmLoanDetails
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmLoanDetails
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a fresh form when none exists or the previous one was disposed, which happens after
	''' close, save or history.
	''' </summary>
	Public Shared Property DefInstance() As frmLoanDetails
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLoanDetails()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Public PersonID As Integer
	''' <summary>
	''' These hold the results of the last CalculateRepayment run and are overwritten on each
	''' recalculation.
	''' </summary>
	Dim interestperanum, Maturedvalue, Repayment As Double
	Public FirstName, LastName As String
	Public CurrentLoan, NewLoan As Double
	
	''' <summary>
	''' Val of an empty BoundText is 0, which converts to False, so nothing is recalculated until an
	''' interval with a nonzero value is selected.
	''' </summary>
	Private Sub cboInterval_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboInterval.Change
		If txtDuration.Text = "" Or txtNewLoan.Text = "" Then
		ElseIf Val(cboInterval.BoundText) Then 
			CalculateRepayment()
		End If
	End Sub

    ''' <summary>
    ''' This handler also requires interest text, and it tests and calculates from cboInterval's
    ''' value rather than this combo's.
    ''' </summary>
    Private Sub cboRepaymentInterval_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRepaymentInterval.Change
        If txtDuration.Text = "" Or txtInterest.Text = "" Or txtNewLoan.Text = "" Then
        ElseIf Val(cboInterval.BoundText) Then 
            CalculateRepayment()
        End If
    End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Dispose()
	End Sub
	
	''' <summary>
	''' Every value is copied into frmLoanAcc before this form is disposed, and only then is the
	''' history dialog shown modally.
	''' </summary>
	Private Sub cmdHistory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHistory.Click
		With frmLoanAcc
            .PersonID = PersonID
            .txtCurrentBalance.Text = txtCurrentBalance.Text
            .txtFirstName.Text = FirstName
            .txtLastName.Text = LastName
            .txtEmpNo.Text = PersonID
            Me.Dispose()
            focusMdi()
            .ShowDialog()
            focusMdi()
		End With
	End Sub
	
	''' <summary>
	''' Example: a balance of 1000 and a new loan of 500 give a transaction Balance of 1500, and the
	''' employee form then shows 1,500.00.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim rs, rs1, rsIns As New ADODB.Recordset

		If Validate_Renamed Then
            rs = getRS("SELECT * FROM LoanAccDetails ")
			With rs
				.AddNew()
				.Fields("PersonID").Value = PersonID
				.Fields("LoanAmount").Value = txtNewLoan.Text
                .Fields("DateTaken").Value = dtDateTaken._Value
				.Fields("Interest").Value = Val(txtInterest.Text)
				.Fields("Duration").Value = txtDuration.Text
				.Fields("IntervalID").Value = cboInterval.BoundText
				.Fields("RepaymentValue").Value = txtRepayment.Text
				.Update()
			End With
            rs1 = getRS("SELECT * FROM  LOANTRAN WHERE PERSONID = " & PersonID)
            With rs1
                .AddNew()
                .Fields("PersonID").Value = PersonID
                .Fields("TranTypeID").Value = 1 'loan
                .Fields("TranAmt").Value = txtNewLoan.Text
                .Fields("TranDate").Value = dtDateTaken._Value
                .Fields("Balance").Value = CDec(txtCurrentBalance.Text) + CDec(txtNewLoan.Text)
                .Update()
            End With
            ' getRS runs the UPDATE here. Str always writes a period as the decimal point, so the
            ' SQL text does not depend on the locale.
            rs = getRS("Update PersonData set PersonData_Loan =  PersonData_Loan + " & Str(CDbl(txtNewLoan.Text)) & " where PersonData_PersonID = " & PersonID)

            txtCurrentBalance.Text = CDec(txtCurrentBalance.Text) + CDec(txtNewLoan.Text)
            frmEmployDet.txtLoan.Text = FormatNumber(txtCurrentBalance.Text, 2, TriState.True, TriState.True, TriState.UseDefault)
            Me.Dispose()
        End If
    End Sub

    Private Sub frmLoanDetails_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadCombo()
    End Sub
	
	''' <summary>
	''' The Val test comes first to catch empty or zero input. IsNumeric then rejects text such as
	''' "12abc", where Val would return 12. Interest is not checked here.
	''' </summary>
	Private Function Validate_Renamed() As Boolean
		Validate_Renamed = False
		
		If Val(txtNewLoan.Text) = 0 Then
			MsgBox("Please enter the loan amount", MsgBoxStyle.Information)
            txtNewLoan.Focus()
		ElseIf Not IsNumeric(txtNewLoan.Text) Then 
			MsgBox("Please enter a valid loan amount", MsgBoxStyle.Information)
            txtNewLoan.Focus()
		ElseIf Val(txtDuration.Text) = 0 Then 
			MsgBox("Please enter a Duration of the loan", MsgBoxStyle.Information)
            txtDuration.Focus()
        ElseIf Not IsNumeric(txtDuration.Text) Then
            MsgBox("Please enter a valid Duration of the loan", MsgBoxStyle.Information)
            txtDuration.Focus()
        Else
            Validate_Renamed = True
		End If
	End Function
	
	Private Sub LoadCombo()
		Dim rs As New ADODB.Recordset

        rs = getRS("Select * from RepaymentIntervals")

		' The same recordset feeds both combos.
		cboInterval.RowSource = rs
		cboRepaymentInterval.RowSource = rs
	End Sub
	
	Private Sub txtDuration_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDuration.TextChanged
		If txtDuration.Text = "" Or txtNewLoan.Text = "" Then
		ElseIf Val(cboInterval.BoundText) Then 
			CalculateRepayment()
		End If
	End Sub
	
	''' <summary>
	''' Example: a loan of 12000 at 10 percent over 12 with interval 1 gives 1200 per annum. 1200 ×
	''' 12 / 48 = 300, which matures to 12300, so each repayment is 1025.00. With interval 2 the
	''' divisor is 12, giving 13200 and 1100.00 per repayment. Any other interval value leaves the
	''' interest at 0.
	''' </summary>
	Private Sub CalculateRepayment()
		Dim RepaymentPeriodInterest As Double
        ' Empty interest passes this check and counts as zero through Val.
        If Not IsNumeric(txtNewLoan.Text) Or Not IsNumeric(txtDuration.Text) Or (txtInterest.Text <> "" And Not IsNumeric(txtInterest.Text)) Then Exit Sub
        If Val(txtInterest.Text) > 0 Then
            interestperanum = (CDbl(txtInterest.Text) / 100) * CDbl(txtNewLoan.Text)
            If CDbl(cboInterval.BoundText) = 1 Then
                RepaymentPeriodInterest = (interestperanum * CDbl(txtDuration.Text)) / 48
            ElseIf CDbl(cboInterval.BoundText) = 2 Then 
                RepaymentPeriodInterest = (interestperanum * CDbl(txtDuration.Text)) / 12
            End If

            Maturedvalue = RepaymentPeriodInterest + CDbl(txtNewLoan.Text)
        Else
            Maturedvalue = CDbl(txtNewLoan.Text)
        End If

        Repayment = Maturedvalue / CDbl(txtDuration.Text)

        ' The formatted text becomes the saved RepaymentValue.
        txtRepayment.Text = FormatNumber(Repayment, 2, TriState.True, TriState.True, TriState.UseDefault)
	End Sub
	
	Private Sub txtInterest_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInterest.TextChanged
		' An empty, zero or positive rate triggers a recalculation here.
		If Val(txtInterest.Text) >= 0 Then
            ' A negative rate never reaches this point, so txtRepayment keeps its previous value.
            If txtDuration.Text = "" Or txtNewLoan.Text = "" Then
                Exit Sub
            ElseIf Val(cboInterval.BoundText) Then 
                CalculateRepayment()
            End If
		End If
	End Sub
	
	''' <summary>
	''' Uses the same gate as the duration handler, so interest text is not required here.
	''' </summary>
	Private Sub txtNewLoan_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNewLoan.TextChanged
		If txtDuration.Text = "" Or txtNewLoan.Text = "" Then
		ElseIf Val(cboInterval.BoundText) Then 
			CalculateRepayment()
		End If
	End Sub
End Class
