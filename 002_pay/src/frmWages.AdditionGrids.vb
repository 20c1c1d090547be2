' Fills the wage form's two addition grids and writes the matching payroll records while doing so.
' Load_AddGrid puts the current wage's WageAdd rows into grdAdd. Load_CurrAddGrid puts the
' person's PersonAdd rows into grdCurrAdd. In both, an addition coded "900" is booked as a loan: a
' LoanTran entry and a PersonData_Loan increase, once per person and wage. Other additions are
' added to the shared ToTAdd and copied into AllAdd unless an identical row exists. Neither method
' resets ToTAdd, so the totals shown depend on what ran before.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Partial Friend Class frmWages
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Writes one grid row per WageAdd record of the form's WageID, then either books a loan or
	''' records the addition in AllAdd.
	''' </summary>
	Public Sub Load_AddGrid(ByRef PersonID As Integer)
		
		Dim rsLoadAdd As Recordset
		Dim rsWageAdd As Recordset
		Dim rsPer As Recordset
		Dim rsLoanTran As Recordset
		Dim DateEmployed As Date
		Dim strDateRenew As Date
		Dim mintRow As Short
		
		rsLoadAdd = New ADODB.Recordset
		rsWageAdd = New ADODB.Recordset
		rsPer = New ADODB.Recordset
		rsLoanTran = New ADODB.Recordset
		
		
		' Stays raised for the whole fill and is lowered only after the total label is set.
		mblnLoading = True
		
		rsLoadAdd = getRS("Select * from WageAdd where WageAdd_WageID = " & WageID, False)
		
		MakeColumHeadersForAddGrid()
		' Adds one row for the header at row 0, so record n lands on row n: three records give
		' four rows.
		grdAdd.Rows = rsLoadAdd.RecordCount + 1
		mintRow = 1
		Do While Not rsLoadAdd.EOF
			grdAdd.set_ColAlignment(0, flexAlignLeftTop)
			grdAdd.set_TextMatrix(mintRow, 0, rsLoadAdd.Fields("WageAddID").Value)
			grdAdd.set_ColAlignment(1, flexAlignLeftTop)
			grdAdd.set_TextMatrix(mintRow, 1, rsLoadAdd.Fields("WageAdd_AdditionCode").Value)
			grdAdd.set_ColAlignment(2, flexAlignLeftTop)
			grdAdd.set_TextMatrix(mintRow, 2, rsLoadAdd.Fields("WageAdd_AdditionName").Value)
			grdAdd.set_ColAlignment(3, flexAlignLeftTop)
			' A positive Percentage shows "Perc". Zero or a negative value shows "Amount".
			If rsLoadAdd.Fields("Percentage").Value > 0 Then
				grdAdd.set_TextMatrix(mintRow, 3, "Perc")
			Else
				grdAdd.set_TextMatrix(mintRow, 3, "Amount")
			End If
			grdAdd.set_ColAlignment(4, flexAlignLeftTop)
			grdAdd.set_TextMatrix(mintRow, 4, rsLoadAdd.Fields("Naration").Value)
			grdAdd.set_ColAlignment(5, flexAlignLeftTop)
			grdAdd.set_TextMatrix(mintRow, 5, rsLoadAdd.Fields("PercAmountID").Value)
			grdAdd.set_ColAlignment(6, flexAlignLeftTop)
			grdAdd.set_TextMatrix(mintRow, 6, rsLoadAdd.Fields("WageAdd_AdditionID").Value)
			
			If rsLoadAdd.Fields("WageAdd_AdditionCode").Value = "900" Then
				rsLoanTran = getRS("SELECT * FROM LOANTRAN WHERE PersonID=" & PersonID & " AND WageID = " & WageID & " AND TranTypeID = 1 ", False)
				' An existing TranTypeID 1 entry means the loan is already booked, so reloading
				' adds no second entry and no second PersonData_Loan increase. A second "900" row
				' finds the first row's entry and is skipped.
				If rsLoanTran.RecordCount = 0 Then
					' TranDate is whatever strDateRenew holds after this call, and Balance starts
					' equal to the amount.
					Call CalculateDates(DateEmployed, strDateRenew, gstrPersonInterval)
					Call getRS("Insert into LoanTran(PersonID,TranTypeID,TranAmt,Trandate,Balance,WagePeriodNumber,WageID) " & "Values(" & PersonID & ",1," & rsLoadAdd.Fields("WageAdd_Amount").Value & ",'" & VB6.Format(strDateRenew, "yyyy/MM/dd") & "', " & rsLoadAdd.Fields("WageAdd_Amount").Value & ", " & gintCompanyPeriod & "," & WageID & ")", False)
					Call getRS("UPDATE PERSONDATA set PersonData_Loan = PersonData_Loan + " & rsLoadAdd.Fields("WageAdd_Amount").Value & " WHERE PersonData_PersonID  = " & PersonID, False)
				End If
			Else
				' Loan rows are left out, so only ordinary additions are added on top of whatever
				' ToTAdd already held.
				ToTAdd = ToTAdd + rsLoadAdd.Fields("WageAdd_Amount").Value
				
				' Single quotes are doubled, so Driver's allowance is sent as Driver''s allowance
				' inside the SQL literal.
				rsWageAdd = getRS("Select * from alladd where Add_WageID = " & gWageID & " and Add_AddCode = '" & Replace(rsLoadAdd.Fields("WageAdd_AdditionCode").Value & "", "'", "''") & "' and Add_AddName = '" & Replace(rsLoadAdd.Fields("WageAdd_AdditionName").Value & "", "'", "''") & "' and Add_AddAmount = " & rsLoadAdd.Fields("WageAdd_Amount").Value, False)
				
				' The amount is part of the match, so if an amount changes from 100 to 120, no row
				' matches and a new AllAdd record is inserted rather than updated.
				If rsWageAdd.RecordCount = 0 Then
					
					rsPer = getRS("select PersonData_Interval From PersonData Where PersonData_PersonID = " & PersonID, False)
					
					' Any other interval leaves PayPeriodNumber at the value it already held,
					' because it is not declared in this method.
					If rsPer.Fields("PersonData_Interval").Value = "Weekly" Then
						PayPeriodNumber = gintWeeklyPeriod
					ElseIf rsPer.Fields("PersonData_Interval").Value = "Monthly" Then 
						PayPeriodNumber = gintCompanyPeriod
					End If
					
					rsWageAdd = getRS("Insert INTO AllAdd (Add_WageID, Add_AddCode, Add_AddName, Add_AddAmount,Wage_PeriodNumber) " & _
						"VALUES (" & _
						gWageID & _
						", '" & Replace(rsLoadAdd.Fields("WageAdd_AdditionCode").Value & "", "'", "''") & "', '" & Replace(rsLoadAdd.Fields("WageAdd_AdditionName").Value & "", "'", "''") & "', " & rsLoadAdd.Fields("WageAdd_Amount").Value & "," & PayPeriodNumber & ")", False)
				End If
			End If
			mintRow = mintRow + 1
			rsLoadAdd.MoveNext()
		Loop 
		
		lblAddition.Text = "Tot Addition: " & FormatCurrency(ToTAdd, 2, TriState.True, TriState.True, TriState.True)
		mblnLoading = False
	End Sub
	
	''' <summary>
	''' Follows the same pattern as Load_AddGrid for the person's PersonAdd rows, reading the
	''' interval from the joined PersonData row. Loan rows also add to the txtLoan box.
	''' </summary>
	Public Sub Load_CurrAddGrid(ByRef PersonID As Integer)
		Dim rsCurrAdd As Recordset
		Dim rsAddCode As Recordset
		Dim rsLoanTran As Recordset
		Dim mintRow As Short
		Dim DateEmployed As Date
		Dim strDateRenew As Date
		Dim PayPeriodNumber As Short
		Dim ToTAdd1 As Double
		
		rsCurrAdd = New ADODB.Recordset
		rsAddCode = New ADODB.Recordset
		rsLoanTran = New ADODB.Recordset
		
		mblnLoading = True
		ToTAdd1 = 0
		rsCurrAdd = getRS("Select * from PersonAdd INNER JOIN PersonData ON PersonAdd.PersonAdd_PersonID = PersonData.PersonData_PersonID where PersonAdd_PersonID = " & PersonID & "", False)
		
		MakeColumnHeadersForCurrAddGrid()
		grdCurrAdd.Rows = rsCurrAdd.RecordCount + 1
		mintRow = 1
		Do While Not rsCurrAdd.EOF
			grdCurrAdd.set_ColAlignment(0, flexAlignLeftTop)
			grdCurrAdd.set_TextMatrix(mintRow, 0, rsCurrAdd.Fields("PersonAddID").Value)
			grdCurrAdd.set_ColAlignment(1, flexAlignLeftTop)
			grdCurrAdd.set_TextMatrix(mintRow, 1, rsCurrAdd.Fields("PersonAdd_AdditionCode").Value)
			grdCurrAdd.set_ColAlignment(2, flexAlignLeftTop)
			grdCurrAdd.set_TextMatrix(mintRow, 2, rsCurrAdd.Fields("PersonAdd_AdditionName").Value)
			grdCurrAdd.set_ColAlignment(3, flexAlignLeftTop)
			If rsCurrAdd.Fields("Percentage").Value > 0 Then
				grdCurrAdd.set_TextMatrix(mintRow, 3, "Perc")
			Else
				grdCurrAdd.set_TextMatrix(mintRow, 3, "Amount")
			End If
			grdCurrAdd.set_ColAlignment(4, flexAlignLeftTop)
			grdCurrAdd.set_TextMatrix(mintRow, 4, rsCurrAdd.Fields("Naration").Value)
			
			If rsCurrAdd.Fields("PersonAdd_AdditionCode").Value = "900" Then
				' An empty box counts as 0.00, so a first loan of 500 shows 500.00 as currency.
				' Each further "900" row adds to the value already shown.
				txtLoan.Text = FormatCurrency(CDec(IIf(txtLoan.Text = "", "0.00", txtLoan.Text)) + rsCurrAdd.Fields("PersonAdd_Amount").Value, 2, TriState.True, TriState.True, TriState.UseDefault)
				' Uses the same once-per-person-and-wage guard as Load_AddGrid, keyed on WageID.
				' The AllAdd rows below use gWageID.
				rsLoanTran = getRS("SELECT * FROM LOANTRAN WHERE PersonID=" & PersonID & " AND WageID = " & WageID & " AND TranTypeID = 1 ", False)
				If rsLoanTran.RecordCount = 0 Then
					Call CalculateDates(DateEmployed, strDateRenew, gstrPersonInterval)
					Call getRS("Insert into LoanTran(PersonID,TranTypeID,TranAmt,Trandate,Balance,WagePeriodNumber,WageID) " & "Values(" & PersonID & ",1," & rsCurrAdd.Fields("PersonAdd_Amount").Value & ",'" & VB6.Format(strDateRenew, "yyyy/MM/dd") & "', " & rsCurrAdd.Fields("PersonAdd_Amount").Value & ", " & gintCompanyPeriod & "," & WageID & ")", False)
					Call getRS("UPDATE PERSONDATA set PersonData_Loan = PersonData_Loan + " & rsCurrAdd.Fields("PersonAdd_Amount").Value & "  WHERE PersonData_PersonID  = " & PersonID, False)
				End If
			Else
				' A row already copied by Load_AddGrid or by an earlier load matches here and is
				' not copied again.
				rsAddCode = getRS("Select * from alladd where Add_WageID = " & gWageID & " and Add_AddCode = '" & Replace(rsCurrAdd.Fields("PersonAdd_AdditionCode").Value & "", "'", "''") & "' and Add_AddName = '" & Replace(rsCurrAdd.Fields("PersonAdd_AdditionName").Value & "", "'", "''") & "' and Add_AddAmount = " & rsCurrAdd.Fields("PersonAdd_Amount").Value, False)
				ToTAdd = ToTAdd + rsCurrAdd.Fields("PersonAdd_Amount").Value
				
				ToTAdd1 = ToTAdd1 + rsCurrAdd.Fields("PersonAdd_Amount").Value
				If rsAddCode.RecordCount = 0 Then
					' PayPeriodNumber is local here, so an interval other than "Weekly" or
					' "Monthly" writes 0 as Wage_PeriodNumber.
					If rsCurrAdd.Fields("PersonData_Interval").Value = "Weekly" Then
						PayPeriodNumber = gintWeeklyPeriod
					ElseIf rsCurrAdd.Fields("PersonData_Interval").Value = "Monthly" Then 
						PayPeriodNumber = gintCompanyPeriod
					End If
					
					rsAddCode = getRS("Insert INTO AllAdd (Add_WageID, Add_AddCode, Add_AddName, Add_AddAmount,Wage_PeriodNumber) " & _
						"VALUES (" & _
						gWageID & _
						", '" & Replace(rsCurrAdd.Fields("PersonAdd_AdditionCode").Value & "", "'", "''") & "', '" & Replace(rsCurrAdd.Fields("PersonAdd_AdditionName").Value & "", "'", "''") & "', " & rsCurrAdd.Fields("PersonAdd_Amount").Value & "," & PayPeriodNumber & ")", False)
				End If
			End If
			
			mintRow = mintRow + 1
			rsCurrAdd.MoveNext()
		Loop 
		
		' ToTAdd is not reset, so this shows the running total, including any additions counted by
		' an earlier Load_AddGrid call.
		lblCurrAdd.Text = "Additions: " & FormatCurrency(ToTAdd, 2, TriState.True, TriState.True, TriState.True)
	End Sub
	
End Class
