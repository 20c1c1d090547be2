' Runs the company-parameters form's event logic. It rebuilds the tax-table grid when the pay
' frequency changes, loads leave types into a grid and limits duration edits to digits. It copies
' check box and combo values into shared variables (CalculateTax, blnMonday, PayInterval and
' others) as each control changes, not at save time. It opens the additions and subtractions list
' and deletes their rows. The exit button checks the required text fields, writes serial-port and
' pole display settings to the local machine registry, then calls SaveCompanyData, and disposes
' the form only when that call raises no error.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class frmCompanyParameters
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Any text change in the pay frequency combo rebuilds the tax-table grid for the frequency now
	''' shown.
	''' </summary>
	Private Sub cboPayFrequency_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPayFrequency.Change
		LoadListView()
	End Sub


    ''' <summary>
    ''' The grid reuses one editing TextBox across columns, so the digit filter is detached every
    ''' time and reattached only while a cell in column 2 is being edited; other columns accept any
    ''' key.
    ''' </summary>
    Private Sub lvwLeaveTypes_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles lvwLeaveTypes.EditingControlShowing
        ' Remove an existing event-handler, if present, to avoid 
        ' adding multiple handlers when the editing control is reused.
        RemoveHandler e.Control.KeyPress, AddressOf Column1_KeyPress

        ' Add the event handler. 
        If lvwLeaveTypes.CurrentCell.ColumnIndex = 2 Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If (tb IsNot Nothing) Then
                AddHandler tb.KeyPress, AddressOf Column1_KeyPress
            End If
        End If
    End Sub

    Private Sub Column1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim allowedChars As String
        ' Chr(8) is backspace, kept so the user can still delete digits.
        allowedChars = "0123456789" & Chr(8)

        ' Setting Handled drops the key: for example "5" is found at index 5 and passes, while "."
        ' or "-" returns -1 and is discarded, so only whole non-negative numbers can be typed.
        If allowedChars.IndexOf(e.KeyChar) = -1 Then
            ' Invalid Character
            e.Handled = True
        End If
    End Sub

    Public Sub LoadLeaveTypeListView()

        On Error GoTo ErrorHandler

        Dim rsData As New ADODB.Recordset

        ' ORDER BY 2 sorts by the table's second column by position, so the order follows the
        ' column layout of LEAVETYPES.
        Dim sSQL As String = "SELECT * FROM LEAVETYPES Where CompanyID=" & CompanyID & "  ORDER BY 2"

        rsData = getRS(sSQL, False)

        ' The grid is cleared only after the query runs; if getRS raises, the handler reports it
        ' and the old rows stay.
        lvwLeaveTypes.Rows.Clear()

        ' RecordCount is checked first because MoveFirst on an empty recordset would raise.
        If rsData.RecordCount <> 0 Then

            rsData.MoveFirst()


            Do While Not rsData.EOF

                With lvwLeaveTypes.Rows
                    ' Cells are filled by position (ID, leave type, duration), so the duration
                    ' lands in column 2, the one the digit filter guards.
                    .Add(rsData.Fields("LeaveTypeID").Value, rsData.Fields("LeaveType").Value, rsData.Fields("Duration").Value)
                End With
                rsData.MoveNext()
            Loop

        End If

ExitSub:
        Exit Sub

ErrorHandler:
        ' Errors are shown as "number-description" and the method exits without retrying.
        MsgBox(Err.Number & "-" & Err.Description)
        Resume ExitSub

    End Sub

	Private Sub LoadListView()
		On Error GoTo ErrorHandler
		Dim rsData As New Recordset

        Cursor.Current = Cursors.WaitCursor


        lvwTaxTables.Rows.Clear()

        ' Val of BoundText is 0 when no frequency is selected, so the query then matches only rows
        ' with FrequencyID 0. Rows come back ascending by Min, lowest bracket first.
        Dim sqlCmd As String = "SELECT  * FROM TaxTables Where FrequencyID = " & Val(cboPayFrequency.BoundText) & " and CompanyId=" & CompanyID & "   ORDER by Min"
		
		
		rsData = getRS(sqlCmd, False)
		
		If rsData.RecordCount <> 0 Then
			
			
			rsData.MoveFirst()
			
			
			Do While Not rsData.EOF
				With lvwTaxTables.Rows
					' Each amount gets two decimals, a leading zero and parentheses for negatives.
					' For example 0.5 becomes "0.50" and -3 becomes "(3.00)", with grouping left
					' to regional settings.
					.Add(rsData.Fields("TaxID").Value, FormatNumber(rsData.Fields("Min").Value, 2, TriState.True, TriState.True, TriState.UseDefault), FormatNumber(rsData.Fields("Max").Value, 2, TriState.True, TriState.True, TriState.UseDefault), FormatNumber(rsData.Fields("Anual").Value, 2, TriState.True, TriState.True, TriState.UseDefault), FormatNumber(rsData.Fields("U65").Value, 2, TriState.True, TriState.True, TriState.UseDefault), FormatNumber(rsData.Fields("O65").Value, 2, TriState.True, TriState.True, TriState.UseDefault), FormatNumber(rsData.Fields("O75").Value, 2, TriState.True, TriState.True, TriState.UseDefault))
				End With
				rsData.MoveNext()
			Loop 

		End If
		
		
ExitSub: 
		Cursor.Current = Cursors.Default
		Exit Sub
				
' Errors are swallowed without a message, but control still passes through ExitSub so the wait
' cursor is restored.
ErrorHandler: 
		Resume ExitSub
	End Sub
	
	Private Sub cboPayInterval_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
	End Sub
	
	
    Private Sub cboPayInterval_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPayInterval.Leave

        ' The value is stored only when focus leaves the combo, not on each selection change.
        PayInterval = cboPayInterval.Text

    End Sub

    Private Sub cboWeekPayDay_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboWeekPayDay.Leave
        ' When nothing is bound Val gives 0 and the shared paydate keeps its previous value
        ' instead of being cleared.
        If Val(cboWeekPayDay.BoundText) <> 0 Then strWeeklyPaydate = cboWeekPayDay.CtlText
    End Sub
	
	Private Sub chkCalculatetax_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCalculatetax.CheckStateChanged
		' DropWageUpdateTable runs on every toggle, in both directions, before the flag is
		' updated.
		DropWageUpdateTable()
		CalculateTax = IIf(chkCalculatetax.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
	End Sub
	
	Private Sub chkCalculateUIF_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCalculateUIF.CheckStateChanged
		CalculateUIF = IIf(chkCalculateUIF.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
	End Sub
	
	Private Sub chkCarryOver_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCarryOver.CheckStateChanged
		' The CheckState value is assigned directly under Option Strict Off; each weekday box
		' below follows the same pattern.
		blnCarryOver = chkCarryOver.CheckState
	End Sub
	
	Private Sub chkFriday_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFriday.CheckStateChanged
		blnFriday = chkFriday.CheckState
	End Sub
	
	Private Sub chkMonday_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMonday.CheckStateChanged
		blnMonday = chkMonday.CheckState
	End Sub
	
	Private Sub ChkSaturday_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkSaturday.CheckStateChanged
		blnSaturday = ChkSaturday.CheckState
	End Sub
	
	Private Sub chkSunday_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSunday.CheckStateChanged
		blnSunday = chkSunday.CheckState
	End Sub
	
	Private Sub chkThursday_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkThursday.CheckStateChanged
		blnThursday = chkThursday.CheckState
	End Sub
	
	Private Sub chkTuesday_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTuesday.CheckStateChanged
		blnTuesday = chkTuesday.CheckState
	End Sub
	
	Private Sub chkWednesday_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWednesday.CheckStateChanged
		blnWednesday = chkWednesday.CheckState
	End Sub
	
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		' The list form is shown modally with frmLogin1 as owner, so this handler waits until it
		' closes. cmdAddSubs opens the same form with CallInt 2.
		frmEarningsDeductionList.CallInt = 1
		frmEarningsDeductionList.Text = "Company Additions"
		frmEarningsDeductionList.blnAdd = True
		focusMdi()
		frmEarningsDeductionList.ShowDialog(frmLogin1)
		focusMdi()
	End Sub
	
	Private Sub cmdAddSubs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddSubs.Click
		frmEarningsDeductionList.CallInt = 2
		frmEarningsDeductionList.Text = "Company Subtractions"
		frmEarningsDeductionList.blnAdd = True
		
		focusMdi()
		frmEarningsDeductionList.ShowDialog(frmLogin1)
		focusMdi()
	End Sub
	
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		Dim lngRow As Integer
		Dim strSQL As String
		' Column 0 of the selected row holds the CodeID; Val turns a blank or non-numeric cell
		' into 0.
		lngRow = grdAdd.Row
		Dim rsData As Recordset
		strSQL = "delete  from CompanyAdditions where CodeID = " & Val(Me.grdAdd.get_TextMatrix(lngRow, 0))
		rsData = getRS(strSQL, False)
		
		' The second delete is limited to AddSubID 1, so an EarnDeduct row with the same CodeID
		' but AddSubID 2 is left alone.
		strSQL = "delete  from EarnDeduct where CodeID = " & Val(Me.grdAdd.get_TextMatrix(lngRow, 0)) & " AND AddSubID= 1 "
		rsData = getRS(strSQL, False)
		
		LoadCompanyAddsSubs()
	End Sub
	
	Private Sub cmdDelSubs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelSubs.Click
		Dim lngRow As Integer
		Dim strSQL As String
		lngRow = grdSubtract.Row
		Dim rsData As Recordset
		strSQL = "delete  from CompanySubtractions where CodeID = " & Val(Me.grdSubtract.get_TextMatrix(lngRow, 0))
		rsData = getRS(strSQL, False)
		
		' This is the same two-step delete as cmdDelete, limited to AddSubID 2.
		strSQL = "delete  from EarnDeduct where CodeID = " & Val(Me.grdSubtract.get_TextMatrix(lngRow, 0)) & " AND AddSubID= 2 "
		rsData = getRS(strSQL, False)
		
		LoadCompanyAddsSubs()
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Dim hKey As Integer
        'UPGRADE_WARNING: Couldn't resolve default property of object lData. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        Dim lData As Object
		
		' Until the save, any failing statement is skipped. A registry write that fails does not stop
		' SaveCompanyData or the form closing.
		On Error Resume Next
		' Checks stop at the first blank field and focus it, before anything is written to the
		' registry or database.
		If Trim(Me.txtCompanyName.Text) = "" Then
			MsgBox("Company Name can not be blank!", MsgBoxStyle.Information)
			Me.txtCompanyName.Focus()
			Exit Sub
		End If
		
		If Trim(Me.txtCompanyAddress.Text) = "" Then
			MsgBox("Company Address can not be blank!", MsgBoxStyle.Information)
			Me.txtCompanyAddress.Focus()
			Exit Sub
		End If
		
		If Trim(Me.txtEmailAddress.Text) = "" Then
			MsgBox("Email Address can not be blank!", MsgBoxStyle.Information)
			Me.txtEmailAddress.Focus()
			Exit Sub
		End If
		
		' Each setting opens the key, writes one value and closes it. Under Resume Next a failing
		' write is skipped and the next one still runs.
		hKey = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, &H3F, lData)
		' The combo's index position is stored, not its text, so the number has meaning only
		' against the list order; with no selection it is -1.
		Call SetValueEx(lData, "4CLOCKserialPort", 1, CInt(Me.cmbCommPort.SelectedIndex))
		
		Call RegCloseKey(lData)
		
		hKey = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, &H3F, lData)
		Call SetValueEx(lData, "4CLOCKserialDataBits", 1, CInt(Me.cmbDataBits.SelectedIndex))
		
		Call RegCloseKey(lData)
		
		hKey = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, &H3F, lData)
		Call SetValueEx(lData, "4CLOCKserialStopBits", 1, CInt(Me.cmbStopBits.SelectedIndex))
		
		Call RegCloseKey(lData)
		
		hKey = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, &H3F, lData)
		Call SetValueEx(lData, "4CLOCKserialParity", 1, CInt(Me.cmbParity.SelectedIndex))
		
		Call RegCloseKey(lData)
		
		hKey = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, &H3F, lData)
		Call SetValueEx(lData, "4CLOCKserialBaudRate", 1, CInt(Me.cmbBaudRate.SelectedIndex))
		
		Call RegCloseKey(lData)
		
		hKey = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, &H3F, lData)
		' Any state other than Unchecked, including Indeterminate, stores 1.
		If Me.chkPolePlainText.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            Call SetValueEx(lData, "4CLOCKPolePlainText", 1, CInt("1"))
		Else
            Call SetValueEx(lData, "4CLOCKPolePlainText", 1, CInt("0"))
		End If
		
		Call RegCloseKey(lData)
		
		hKey = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\CYRETIA\pos", 0, &H3F, lData)
		' A non-numeric delay stores 0. IsNumeric also accepts text like "2.7", which CInt rounds
		' to 3. A value beyond Integer range makes CInt fail, and that write is skipped.
		If IsNumeric(Me.txtPoleDisplayDelay.Text) = True Then
            Call SetValueEx(lData, "4CLOCKPoleDelay", 1, CInt(Me.txtPoleDisplayDelay.Text))
		Else
            Call SetValueEx(lData, "4CLOCKPoleDelay", 1, CInt("0"))
		End If
		
		Call RegCloseKey(lData)
		
		
		
		' Only the save has a reporting handler: a failure shows its error and leaves the form
		' open with the edits intact.
		On Error GoTo SaveFailed
		SaveCompanyData()
		' Errors are skipped again so the focus calls cannot stop the form being disposed.
		On Error Resume Next
		
		frmLogin1.Activate()
		frmLogin1.Focus()
		Me.Dispose()
		Exit Sub
		
SaveFailed: 
		MsgBox(Err.Number & "-" & Err.Description)
		
	End Sub
End Class
