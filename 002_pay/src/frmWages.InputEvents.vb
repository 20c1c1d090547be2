' Event handlers for the wages form that write each edited figure straight into the Wages row for
' the current wage, identified by gWageID. Double-clicking a line in the additions or subtractions
' grid opens either the amount editor or the percentage editor in edit mode, preset from that
' row's cells. Each money box's TextChanged handler runs an UPDATE through getRS, so the table
' changes on every keystroke and on every programmatic assignment, not on a separate save. The
' hours boxes instead call CalculateNewHours, but only once mblnLoading is false, so filling the
' form during load does not trigger recalculation.
Imports ADODB
Partial Friend Class frmWages
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Column 5 selects the editor: a value of 2 opens the amount dialog and anything else opens
	''' the percentage dialog. Columns 1, 2 and 6 supply the code, the name and CodeID. CallInt is 5
	''' here and 6 in grdSub.
	''' </summary>
	Private Sub grdAdd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdAdd.DblClick
        FocusMdi()
        Dim row As Integer
        With grdAdd
            row = .Row

            ' Row 0 is the header, so only data rows open an editor. For example, with Rows = 4
            ' only rows 1 to 3 pass this check.
            If row > 0 And row + 1 <= .Rows Then
                If .get_TextMatrix(row, 5) = 2 Then
                    ' Rows whose code is "900" are refused with a message. Exit Sub then skips the
                    ' closing FocusMdi call below.
                    If .get_TextMatrix(row, 1) = "900" Then
                        MsgBox(" Loan Payment can not be edited" & vbNewLine & "HINT: Please delete and enter the correct amount", MsgBoxStyle.Information)
                        Exit Sub
                    Else
                        ' Every preset property is assigned before ShowDialog, which blocks until
                        ' the editor closes.
                        frmEarningsDeductionsAmount.blnAdd = False
                        frmEarningsDeductionsAmount.CodeID = .get_TextMatrix(row, 6)
                        frmEarningsDeductionsAmount.CodeName = .get_TextMatrix(row, 2)
                        frmEarningsDeductionsAmount.Code = .get_TextMatrix(row, 1)
                        frmEarningsDeductionsAmount.FirstName = txtFirstName.Text
                        frmEarningsDeductionsAmount.PersonID = CInt(txtPersonID.Text)
                        frmEarningsDeductionsAmount.CallInt = 5
                        frmEarningsDeductionsAmount.ShowDialog()
                    End If
                Else
                    frmEarningsDeductionPercentage.blnAdd = False
                    frmEarningsDeductionPercentage.CodeID = .get_TextMatrix(row, 6)
                    frmEarningsDeductionPercentage.CodeName = .get_TextMatrix(row, 2)
                    frmEarningsDeductionPercentage.Code = .get_TextMatrix(row, 1)
                    frmEarningsDeductionPercentage.PersonID = CInt(txtPersonID.Text)
                    frmEarningsDeductionPercentage.CallInt = 5
                    frmEarningsDeductionPercentage.ShowDialog()
                End If
            End If
        End With
        FocusMdi()
    End Sub
	
	''' <summary>
	''' Mirrors grdAdd_DblClick. The differences are that the amount dialog receives the row's
	''' column 3 as stroldAmount, FirstName is not set, and CallInt is 6.
	''' </summary>
	Private Sub grdSub_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdSub.DblClick
        FocusMdi()
        Dim row As Integer
        With grdSub
            row = .Row

            If row > 0 And row + 1 <= .Rows Then
                If .get_TextMatrix(row, 5) = 2 Then
                    If .get_TextMatrix(row, 1) = "900" Then
                        MsgBox(" Loan Repayment can not be edited" & vbNewLine & "HINT: Please delete and enter the correct amount", MsgBoxStyle.Information)
                        Exit Sub
                    Else
                        frmEarningsDeductionsAmount.blnAdd = False
                        frmEarningsDeductionsAmount.CodeID = .get_TextMatrix(row, 6)
                        frmEarningsDeductionsAmount.CodeName = .get_TextMatrix(row, 2)
                        frmEarningsDeductionsAmount.Code = .get_TextMatrix(row, 1)
                        ' Only this grid passes the row's current amount to the dialog.
                        frmEarningsDeductionsAmount.stroldAmount = .get_TextMatrix(row, 3)
                        frmEarningsDeductionsAmount.PersonID = CInt(txtPersonID.Text)
                        frmEarningsDeductionsAmount.CallInt = 6
                        frmEarningsDeductionsAmount.ShowDialog()
                    End If
                Else
                    frmEarningsDeductionPercentage.blnAdd = False
                    frmEarningsDeductionPercentage.CodeID = .get_TextMatrix(row, 6)
                    frmEarningsDeductionPercentage.CodeName = .get_TextMatrix(row, 2)
                    frmEarningsDeductionPercentage.Code = .get_TextMatrix(row, 1)
                    frmEarningsDeductionPercentage.PersonID = CInt(txtPersonID.Text)
                    frmEarningsDeductionPercentage.CallInt = 6
                    frmEarningsDeductionPercentage.ShowDialog()
                End If
            End If
        End With
        FocusMdi()
    End Sub
	
	Private Sub txt13HrsIncpme_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt13HrsIncpme.TextChanged
		' Non-numeric text makes CDec fail, and Resume Next then skips the update silently.
		On Error Resume Next
		
		' Empty text is ignored, so clearing the box leaves the last stored value in the table.
		If txt13HrsIncpme.Text = "" Then Exit Sub
		rs = getRS("Update Wages set hrs13amount = '" & CDec(txt13HrsIncpme.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txt15HrsIncome_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt15HrsIncome.TextChanged
		On Error Resume Next
		
		If txt15HrsIncome.Text = "" Then Exit Sub
		rs = getRS("Update Wages set hrs15amount = '" & CDec(txt15HrsIncome.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txt20HrsIncome_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt20HrsIncome.TextChanged
		On Error Resume Next
		
		If txt20HrsIncome.Text = "" Then Exit Sub
		rs = getRS("Update Wages set hrs20amount = '" & CDec(txt20HrsIncome.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtBankTransfer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBankTransfer.TextChanged
		On Error Resume Next


        ' Unlike the hours-income boxes, this update filters on both PersonID and gWageID.
        If txtBankTransfer.Text <> "" Then
            Dim strSQL As String
			' IIf evaluates both CDec calls, and the number is written unquoted. For example,
			' "0.00" is stored as 0 and "12.5" as 12.5.
			strSQL = "UPDATE WAGES Set BankTransfer = " & IIf(CDec(txtBankTransfer.Text) = 0, 0, CDec(txtBankTransfer.Text)) & " Where  Wage_PersonID = " & PersonID & " AND WAgeID = " & gWageID
			getRS(strSQL, False)
		End If
	End Sub
	
	Private Sub txtCash_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCash.TextChanged
		On Error Resume Next
		
		' Same pattern as BankTransfer, writing CashPaid for the same person and wage.
		If txtCash.Text <> "" Then
			Dim strSQL As String
			strSQL = "UPDATE WAGES Set CashPaid = " & IIf(CDec(txtCash.Text) = 0, 0, CDec(txtCash.Text)) & " Where  Wage_PersonID = " & PersonID & " AND WAgeID = " & gWageID
			getRS(strSQL, False)
		End If
	End Sub
	
	''' <summary>
	''' Every hours box shares this guard, so values set while loading do not recalculate.
	''' </summary>
	Private Sub txtHrs_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs.TextChanged
		If Not mblnLoading Then
			CalculateNewHours()
		End If
	End Sub
	
	Private Sub txtHrs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs.Enter
		HLStringText(txtHrs)
	End Sub
	
	Private Sub txtHrs_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHrs.KeyPress
		' Only a NUL character gives 0. It is marked handled so it never reaches the box, and
		' every other key passes through unchanged.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
			Exit Sub
		End If
	End Sub
	
	Private Sub txtHrs_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs.Leave
		
	End Sub
	
	Private Sub txtHrs13_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs13.TextChanged
		If Not mblnLoading Then
			CalculateNewHours()
		End If
	End Sub
	
	Private Sub txtHrs13_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs13.Enter
		HLStringText(txtHrs13)
	End Sub
	
	Private Sub txtHrs13_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs13.Leave
		
	End Sub
	
	Private Sub txtHrs15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs15.TextChanged
		If Not mblnLoading Then
			CalculateNewHours()
		End If
	End Sub
	
	Private Sub UpdateHours()
	End Sub
	
	Private Sub txtHrs15_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs15.Enter
		HLStringText(txtHrs15)
	End Sub
	
	Private Sub txtHrs15_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs15.Leave
		
	End Sub
	
	Private Sub txtHrs20_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs20.TextChanged
		If Not mblnLoading Then
			CalculateNewHours()
		End If
	End Sub
	
	Private Sub txtHrs20_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs20.Enter
		HLStringText(txtHrs20)
	End Sub
	
	Private Sub txtHrs20_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrs20.Leave
		
	End Sub
	
	''' <summary>
	''' This handler has no On Error statement, unlike the overtime-income boxes. A non-numeric
	''' entry therefore makes CDec raise out of the handler instead of being skipped.
	''' </summary>
	Private Sub txtHrsIncome_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrsIncome.TextChanged
		If txtHrsIncome.Text = "" Then Exit Sub
		rs = getRS("Update Wages set HRSamount = '" & CDec(txtHrsIncome.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtHrsNS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrsNS.TextChanged
		If Not mblnLoading Then
			CalculateNewHours()
		End If
	End Sub
	
	Private Sub txtHrsNS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrsNS.Enter
		HLStringText(txtHrsNS)
	End Sub
	
	Private Sub txtHrsNS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHrsNS.Leave
		
	End Sub
	
	Private Sub txtNetPay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNetPay.TextChanged
		If txtNetPay.Text = "" Then Exit Sub
		rs = getRS("Update Wages set TotNetPay = '" & CDec(txtNetPay.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtNSHrsIncome_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNSHrsIncome.TextChanged
		' An empty box does nothing. Unlike the other totals, this box also skips the write while
		' mblnLoading is true.
		If txtNSHrsIncome.Text = "" Then
        ElseIf Not mblnLoading Then
			rs = getRS("Update Wages set NSHRSamount = '" & CDec(txtNSHrsIncome.Text) & "' where WageID = " & gWageID, False)
		End If
	End Sub
	
	Private Sub txtPayPeriod_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPayPeriod.TextChanged
        If txtPayPeriod.Text = "" Then Exit Sub
        ' Apostrophes are doubled so the text stays inside the SQL literal. The second UPDATE
        ' stores PayPeriodNumber, so both columns change together on every edit.
        rs = getRS("Update Wages set Wage_PayPeriod = '" & Replace(txtPayPeriod.Text, "'", "''") & "' where WageID = " & gWageID, False)
        rs = getRS("Update Wages set Wage_PayPeriodNumber = '" & PayPeriodNumber & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtTax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTax.TextChanged
		If txtTax.Text = "" Then Exit Sub
		rs = getRS("Update Wages set TAX = '" & CDec(txtTax.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtToTAdd_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtToTAdd.TextChanged
		If txtToTAdd.Text = "" Then Exit Sub
		rs = getRS("Update Wages set TotAdd = '" & CDec(txtToTAdd.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtTotGIncome_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotGIncome.TextChanged
		If txtTotGIncome.Text = "" Then Exit Sub
		rs = getRS("Update Wages set TotGPay = '" & CDec(txtTotGIncome.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtTotHRPay_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotHRPay.TextChanged
		If txtTotHRPay.Text = "" Then Exit Sub
		' Error trapping starts after the empty check, so it covers both the path handling and the
		' update.
		On Error Resume Next
		Dim fso As Object
		
		' The database folder comes from the connection string: the text after ";DBQ=" up to the
		' next ";" is the file path. Splitting on the file name then keeps the part before it, so
		' "DBQ=C:\pay\4Clock.mdb;..." yields "C:\pay\".
		serverPath = Split(Split(cnnDB.ConnectionString, ";DBQ=")(1), ";")(0)
        serverPath = Split(serverPath, "4Clock.mdb")(0)
        ' A companion file in the same folder is deleted if it exists, before the total is
        ' written.
        If fso.FileExists(serverPath & "4Clock2.mdb") Then fso.DeleteFile(serverPath & "4Clock2.mdb", True)
        rs = getRS("Update Wages set TotHPay = '" & CDec(txtTotHRPay.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtToTSub_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtToTSub.TextChanged
		' Same write pattern as the other totals, with no error trapping.
		If txtToTSub.Text = "" Then Exit Sub
		rs = getRS("Update Wages set TotSub = '" & CDec(txtToTSub.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtUIF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUIF.TextChanged
		' Empty text is skipped, and any other text must convert with CDec.
		If txtUIF.Text = "" Then Exit Sub
		rs = getRS("Update Wages set UIF = '" & CDec(txtUIF.Text) & "' where WageID = " & gWageID, False)
	End Sub
	
	Private Sub txtUIFTAX_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUIFTAX.TextChanged
		If txtUIFTAX.Text = "" Then Exit Sub
		rs = getRS("Update Wages set UIFTAX = '" & CDec(txtUIFTAX.Text) & "' where WageID = " & gWageID, False)
	End Sub
End Class
