' Fills the two deduction grids of the wage screen and handles the button, key and load events
' that act on them. Load_SubGrid shows the deductions stored against the current WageID, and
' Load_CurrSubGrid shows the standing deductions of one person. Both loaders add each row's amount
' into ToTSub, keep mblnLoading True while they run, and write a matching AllSub row when none
' exists. The delete buttons change the database first and then call Load_WDetails(PersonID,
' True), so the grids are rebuilt from the stored data. The form-level rsMaster that the Next and
' Previous buttons walk is separate from the local rsMaster each loader opens.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Friend Class frmWages

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds grdSub from the WageSub rows of the form's WageID, one grid row per record from row
    ''' 1. The columns hold ID, code, name, the word Perc or Amount, the shown value, PercAmountID
    ''' and SubtractionID. ToTSub is added to from whatever it already holds; Load_CurrSubGrid is
    ''' the method that sets it to zero.
    ''' </summary>
    Sub Load_SubGrid(ByRef PersonID As Integer)

        Dim i As Short
        Dim dtmStart As Date
        Dim dtmEnd As Date
        Dim rsMaster As New ADODB.Recordset
        Dim rsWageSub As New ADODB.Recordset
        Dim rsSub As New ADODB.Recordset
        Dim rsAllSub As New ADODB.Recordset
        Dim rsPerson As New ADODB.Recordset
        Dim PayPeriodNumber As Short

        'Responds on error
        On Error GoTo ErrHandler

        ' Stays True for the whole fill and is cleared on both the normal exit and the error exit.
        mblnLoading = True
        rsMaster = modRecordSet.getRS("Select * from WageSub where WageSub_WageID = " & WageID)


        MakeColumnHeadersForSubGrid()

        ' Row 0 is kept for the headers written by MakeColumnHeadersForSubGrid, so the grid needs
        ' one row more than the record count. With no records it holds only the header row.
        grdSub.Rows = rsMaster.RecordCount + 1

        i = 1
        Do While Not rsMaster.EOF
            grdSub.set_ColAlignment(0, flexAlignLeftTop)
            grdSub.set_TextMatrix(i, 0, CStr(rsMaster.Fields("WageSubID").Value))

            grdSub.set_ColAlignment(1, flexAlignLeftTop)
            grdSub.set_TextMatrix(i, 1, CStr(rsMaster.Fields("WageSub_SubtractionCode").Value))

            grdSub.set_ColAlignment(2, flexAlignLeftTop)
            grdSub.set_TextMatrix(i, 2, CStr(rsMaster.Fields("WageSub_SubtractionName").Value))


            grdSub.set_ColAlignment(3, flexAlignLeftTop)
            ' A positive Percentage marks a percentage deduction, and zero or a negative value
            ' falls back to the fixed WageSub_Amount. For example, Percentage 5 shows Perc and 5%,
            ' while Percentage 0 with an amount of 120 shows Amount and 120 as currency with two
            ' decimals.
            If rsMaster.Fields("Percentage").Value > 0 Then
                grdSub.set_TextMatrix(i, 3, "Perc")
            Else
                grdSub.set_TextMatrix(i, 3, "Amount")
            End If

            grdSub.set_ColAlignment(4, flexAlignLeftTop)
            If rsMaster.Fields("Percentage").Value > 0 Then
                grdSub.set_TextMatrix(i, 4, rsMaster.Fields("Percentage").Value & "%")
            Else
                grdSub.set_TextMatrix(i, 4, FormatCurrency(rsMaster.Fields("WageSub_Amount").Value, 2, TriState.True, TriState.True, TriState.True))
            End If


            grdSub.set_ColAlignment(5, flexAlignLeftTop)
            grdSub.set_TextMatrix(i, 5, CStr(rsMaster.Fields("PercAmountID").Value))

            grdSub.set_ColAlignment(6, flexAlignLeftTop)
            grdSub.set_TextMatrix(i, 6, CStr(rsMaster.Fields("WageSub_SubtractionID").Value))

            ' The total uses WageSub_Amount even for percentage rows, so a percentage deduction
            ' counts at its stored amount.
            ToTSub = ToTSub + CDec(rsMaster.Fields("WageSub_Amount").Value)

            ' Code 900 posts a loan transaction. The lookup for TranTypeID 2 with this person and
            ' WageID lets the insert below run only when no such transaction exists yet, however
            ' often the grid is reloaded.
            If rsMaster.Fields("WageSub_SubtractionCode").Value = "900" Then
                rsWageSub = modRecordSet.getRS("SELECT * FROM LOANTRAN " _
                                              & "WHERE PersonID=" & PersonID _
                                              & " AND WageID = " & WageID _
                                              & " AND TranTypeID = 2 ")
                If rsWageSub.RecordCount = 0 Then

                    ' Fills dtmStart and dtmEnd by reference from the person's pay interval. Only
                    ' dtmEnd is used, as the transaction date.
                    CalculateDates(dtmStart, dtmEnd, gstrPersonInterval)


                    ' The amount is stored negated, so a deduction of 150 becomes a TranAmt of
                    ' -150, dated at the period end and tagged with gintCompanyPeriod and WageID.
                    modRecordSet.getRS("Insert into LoanTran(PersonID,TranTypeID,TranAmt,Trandate,WagePeriodNumber,WageID) " _
                                      & "Values(" & CStr(PersonID) & ",2," & (rsMaster.Fields("WageSub_Amount").Value * -1) _
                                      & ",'" & Format(dtmEnd, "yyyy/MM/dd") & "', " & gintCompanyPeriod & "," & WageID & ")")

                    ' Adds the same positive amount to PersonData_Loan. When a 900 deduction is
                    ' removed, cmdSubRemove_Click subtracts the grid value again.
                    modRecordSet.getRS("UPDATE PERSONDATA set PersonData_Loan = PersonData_Loan + " _
                                      & rsMaster.Fields("WageSub_Amount").Value & " WHERE PersonData_PersonID  = " & PersonID)

                End If
            End If

            ' Check to see if current deduction exist in Person Data,Wage Sub, Staff List
            rsAllSub = modRecordSet.getRS("select SubID from allsub where Sub_WageID = " & gWageID _
                                         & " and Sub_SubCode = '" & Replace(rsMaster.Fields("WageSub_SubtractionCode").Value & "", "'", "''") _
                                         & "' and Sub_SubName = '" & Replace(rsMaster.Fields("WageSub_SubtractionName").Value & "", "'", "''") _
                                         & "' and Sub_SubAmount = " & rsMaster.Fields("WageSub_Amount").Value)

            ' AllSub is matched on gWageID, code, name and amount together, so a change to any of
            ' them adds a new AllSub row instead of matching the old one. Single quotes in code
            ' and name are doubled so they stay inside the SQL string literals.
            If rsAllSub.RecordCount = 0 Then
                rsPerson = modRecordSet.getRS("select PersonData_Interval From PersonData Where PersonData_PersonID = " & PersonID)


                ' Only Weekly and Monthly choose a period number. Any other interval leaves
                ' PayPeriodNumber at the value an earlier row gave it, or 0 on the first row.
                If rsPerson.Fields("PersonData_Interval").Value = "Weekly" Then
                    PayPeriodNumber = CShort(gintWeeklyPeriod)
                ElseIf rsPerson.Fields("PersonData_Interval").Value = "Monthly" Then
                    PayPeriodNumber = CShort(gintCompanyPeriod)
                End If

                rsAllSub = modRecordSet.getRS("Insert INTO AllSub (Sub_WageID, Sub_SubCode, Sub_SubName, Sub_SubAmount,Wage_PeriodNumber) VALUES (" _
                                            & gWageID & ", '" _
                                            & Replace(rsMaster.Fields("WageSub_SubtractionCode").Value & "", "'", "''") & "', '" _
                                            & Replace(rsMaster.Fields("WageSub_SubtractionName").Value & "", "'", "''") & "', " _
                                            & rsMaster.Fields("WageSub_Amount").Value & ", " _
                                            & PayPeriodNumber & ")")

            End If

            i = CShort(i + 1)
            rsMaster.MoveNext()
        Loop

        ' Shows the running total as currency with two decimals. The TriState flags ask for a
        ' leading zero, parentheses for negatives and digit grouping.
        lblDeduction.Text = "Tot Deduction: " & FormatCurrency(ToTSub, 2, TriState.True, TriState.True, TriState.True)

        mblnLoading = False

        Exit Sub

' Any error ends the sub with a message and clears mblnLoading; the grid may be partly filled.
ErrHandler:
        mblnLoading = False
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)

    End Sub
    ''' <summary>
    ''' Rebuilds grdCurrSub from one person's PersonSub rows, joined to PersonData so the pay
    ''' interval arrives with each row, using the same first five columns as grdSub. ToTSub is reset
    ''' to 0 first, so lblCurrSub shows only this person's deductions. During the fill it also links
    ''' the person's unassigned loan and stock transactions to the current WageID and adds any
    ''' missing AllSub rows.
    ''' </summary>
    Sub Load_CurrSubGrid(ByRef PersonID As Integer)

        Dim Total As Double
        Dim i As Short
        Dim rsMaster As New ADODB.Recordset
        Dim rsTemp As New ADODB.Recordset
        Dim rsAllSub As New ADODB.Recordset

        'Responds on error
        On Error GoTo ErrHandler

        mblnLoading = True
        rsMaster = modRecordSet.getRS("Select * from PersonSub INNER JOIN PersonData ON PersonSub.PersonSub_PersonID = PersonData.PersonData_PersonID where PersonSub_PersonID = " & PersonID)


        Total = 0
        MakeColumnHeadersForCurrSubGrid()

        ' Row 0 holds the headers from MakeColumnHeadersForCurrSubGrid, hence the extra row.
        grdCurrSub.Rows = rsMaster.RecordCount + 1
        i = 1
        ToTSub = 0
        Do While Not rsMaster.EOF
            grdCurrSub.set_ColAlignment(0, flexAlignLeftTop)
            grdCurrSub.set_TextMatrix(i, 0, CStr(rsMaster.Fields("PersonSubID").Value))

            grdCurrSub.set_ColAlignment(1, flexAlignLeftTop)
            grdCurrSub.set_TextMatrix(i, 1, CStr(rsMaster.Fields("PersonSub_SubtractionCode").Value))

            grdCurrSub.set_ColAlignment(2, flexAlignLeftTop)
            grdCurrSub.set_TextMatrix(i, 2, CStr(rsMaster.Fields("PersonSub_SubtractionName").Value))


            grdCurrSub.set_ColAlignment(3, flexAlignLeftTop)
            If rsMaster.Fields("Percentage").Value > 0 Then
                grdCurrSub.set_TextMatrix(i, 3, "Perc")
            Else
                grdCurrSub.set_TextMatrix(i, 3, "Amount")
            End If

            grdCurrSub.set_ColAlignment(4, flexAlignLeftTop)
            If rsMaster.Fields("Percentage").Value > 0 Then
                grdCurrSub.set_TextMatrix(i, 4, rsMaster.Fields("Percentage").Value & "%")
            Else
                grdCurrSub.set_TextMatrix(i, 4, FormatCurrency(rsMaster.Fields("PersonSub_Amount").Value, 2, TriState.True, TriState.True, TriState.True))
            End If

            ToTSub = ToTSub + CDec(rsMaster.Fields("PersonSub_Amount").Value)

            ' Loan (900) and stock (100) transactions saved with a WageID of 0 are claimed by the
            ' current WageID here, and rows that already carry a WageID are left alone. A second
            ' run finds nothing left at 0.
            If rsMaster.Fields("PersonSub_SubtractionCode").Value = "900" Then
                modRecordSet.getRS("UPDATE LOANTRAN SET WageID = " & WageID & " Where PersonID = " & PersonID & " AND WageID = 0 ")
            ElseIf rsMaster.Fields("PersonSub_SubtractionCode").Value = "100" Then
                modRecordSet.getRS("UPDATE StockTran SET  StockTran_WageID = " & WageID & " Where StockTran_PersonID = " & PersonID & " AND StockTran_WageID = 0 ")
            End If

            ' Check to see if current deduction exist in Person Data,Wage Sub, Staff List
            rsAllSub = modRecordSet.getRS("select SubID from allsub where Sub_WageID = " & gWageID _
                                        & " and Sub_SubCode = '" & Replace(rsMaster.Fields("PersonSub_SubtractionCode").Value & "", "'", "''") _
                                        & "' and Sub_SubName = '" & Replace(rsMaster.Fields("PersonSub_SubtractionName").Value & "", "'", "''") _
                                        & "' and Sub_SubAmount = " & rsMaster.Fields("PersonSub_Amount").Value)
            If rsAllSub.RecordCount = 0 Then
                ' The interval comes from the joined PersonData columns, so no extra query is
                ' needed. PayPeriodNumber is not declared in this method, so whatever value it
                ' keeps is shared with the rest of the form.
                If rsMaster.Fields("PersonData_Interval").Value = "Weekly" Then
                    PayPeriodNumber = CShort(gintWeeklyPeriod)
                ElseIf rsMaster.Fields("PersonData_Interval").Value = "Monthly" Then
                    PayPeriodNumber = CShort(gintCompanyPeriod)
                End If

                rsAllSub = modRecordSet.getRS("Insert INTO AllSub (Sub_WageID, Sub_SubCode, Sub_SubName, Sub_SubAmount,Wage_periodNumber) VALUES (" _
                                            & gWageID & ", '" _
                                            & Replace(rsMaster.Fields("PersonSub_SubtractionCode").Value & "", "'", "''") & "', '" _
                                            & Replace(rsMaster.Fields("PersonSub_SubtractionName").Value & "", "'", "''") & "', " _
                                            & rsMaster.Fields("PersonSub_Amount").Value & "," _
                                            & PayPeriodNumber & ")")
            End If

            Total = Total + rsMaster.Fields("PersonSub_Amount").Value
            i = CShort(i + 1)
            rsMaster.MoveNext()
        Loop

        lblCurrSub.Text = "Deductions: " & FormatCurrency(ToTSub, 2, TriState.True, TriState.True, TriState.True)

        mblnLoading = False

        Exit Sub

' Same handling as in Load_SubGrid: the message is shown, mblnLoading is cleared, and rows already
' written stay in the grid.
ErrHandler:
        mblnLoading = False
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)

    End Sub

    Private Sub cmd_Next_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Next.Click

        On Error Resume Next

        ' Stepping past either end closes the screen through cmdBM_Click. Otherwise the next
        ' record is loaded.
        rsMaster.MoveNext()
        If rsMaster.EOF Or rsMaster.BOF Then
            cmdBM_Click(cmdBM, New System.EventArgs())
        Else
            If rsMaster.EOF <> True Then
                ' Reads PersonID from the form-level rsMaster, which the grid loaders never move.
                Load_WDetails(rsMaster.Fields("PersonID").Value)
            End If
        End If

        Exit Sub

    End Sub

    Private Sub cmd_Previous_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Previous.Click

        On Error Resume Next

        ' PersonID is changed here and the screen is reloaded for that person.
        rsMaster.MovePrevious()
        ' If MovePrevious leaves no current record, reading the field raises. Resume Next then
        ' skips the assignment, and Load_WDetails reloads the person already shown.
        PersonID = rsMaster.Fields("PersonID").Value
        Load_WDetails(PersonID)

        Exit Sub

    End Sub

    Private Sub cmdAdd_Addition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd_Addition.Click

        txtLoan.Text = ""
        focusMdi()
        ' The list form is set up through its fields before the modal ShowDialog, with frmLogin1
        ' as owner. CInt raises if txtPersonID is empty or not numeric, and this handler has no
        ' error trap.
        With frmEarningsDeductionList
            .CallInt = 5
            .mlngCurrentID = 0
            .mstrCurrentCode = ""
            .PersonID = CInt(txtPersonID.Text)
            .blnAdd = True
            .Text = "Additions"
            .ShowDialog(frmLogin1)
        End With
        focusMdi()


        Exit Sub

    End Sub

    Private Sub cmdAdd_Subtraction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd_Subtraction.Click

        focusMdi()
        ' Same setup as the Additions button, but with CallInt 6, the Deductions caption, and
        ' mlngSubID reset instead of mlngCurrentID.
        With frmEarningsDeductionList
            .CallInt = 6
            .mlngSubID = 0
            .PersonID = CInt(txtPersonID.Text)
            .mstrCurrentCode = ""
            .blnAdd = True
            .Text = "Deductions"
            .ShowDialog(frmLogin1)
        End With
        focusMdi()

        Exit Sub

    End Sub

    Private Sub cmdAddDell_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddDell.Click

        Dim response As MsgBoxResult
        Dim Col As Integer
        Dim iHat As Integer
        Dim iHat1 As Integer

        'Responds on error
        On Error Resume Next

        Col = grdAdd.Row

        With grdAdd
            iHat = .Row
            ' A valid selection is a data row from 1 to Rows-1. Otherwise no prompt is shown,
            ' iHat1 stays 0, the Yes test below fails, and nothing is deleted.
            If iHat <= 0 Or iHat + 1 > .Rows Then

            ' Code 900 gets a loan warning because removing it also undoes the loan postings
            ' further down.
            ElseIf .get_TextMatrix(iHat, 1) = "900" Then

                response = MsgBox("Removing the " & .get_TextMatrix(iHat, 2) & " will affect the loan amount owed." & Chr(13) & Chr(10) & "Continue to delete the addition?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation)
                iHat1 = CInt(response)
            Else
                response = MsgBox("Are you sure you want to delete the selected addition: " & .get_TextMatrix(iHat, 2) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation)
                iHat1 = CInt(response)
            End If
        End With

        If iHat1 = MsgBoxResult.Yes Then

            txtLoan.Text = ""

            modRecordSet.getRS("delete from WageAdd where WageAddID = " & grdAdd.get_TextMatrix(iHat, 0))

            Dim strAudit As String

            ' For a 900 addition the delete cascades to every LoanTran of type 1 or 2 for this
            ' WageID, the 900 rows in WageSub for this wage, and the 900 rows in PersonSub for
            ' this person. PersonData_Loan then drops by grid column 3, which CDec must be able to
            ' read as a number.
            If Trim(grdAdd.get_TextMatrix(iHat, 1)) = "900" Then
                strAudit = "has deleted '" & grdAdd.get_TextMatrix(iHat, 1) & " -" & grdAdd.get_TextMatrix(iHat, 2) & " " & grdAdd.get_TextMatrix(iHat, 3) & "' for " & txtFirstName.Text
                AuditTrack(strAudit)

                modRecordSet.getRS("DELETE FROM LOANTRAN WHERE WageID = " & WageID & " AND TranTypeID IN ( 1,2)")

                modRecordSet.getRS("DELETE FROM WageSub WHERE WageSub_WageID = " & WageID & " AND WageSub_SubtractionCode = '" & Trim(grdAdd.get_TextMatrix(iHat, 1)) & "'")

                modRecordSet.getRS("DELETE FROM PersonSub WHERE PersonSub_PersonID  = " & PersonID & " AND PersonSub_SubtractionCode = '" & Trim(grdAdd.get_TextMatrix(iHat, 1)) & "'")

                modRecordSet.getRS("UPDATE PersonData SET PersonData_Loan = PersonData_Loan -" & CDec(grdAdd.get_TextMatrix(iHat, 3)) & " WHERE PersonData_PersonID =" & PersonID)

            Else
                strAudit = "has deleted periodic addition '" & grdAdd.get_TextMatrix(iHat, 1) & " -" & grdAdd.get_TextMatrix(iHat, 2) & " " & grdAdd.get_TextMatrix(iHat, 3) & "' for " & txtFirstName.Text
                AuditTrack(strAudit)
            End If



            ' NOTE: The perioic changes are actually done in the DropWageUpdateTable function 
            ' Therefore we need to call it here again to ensure that the change carries
            ' over to the rest of the tables correctly
            DropWageUpdateTable()


            Load_WDetails(PersonID, True)


        End If

    End Sub

    Private Sub cmdBM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBM.Click

        ' Hands focus back to frmLogin1 and disposes this form. The Next button also ends here
        ' when it runs off either end of the records.
        cmdBM.Focus()

        frmLogin1.Activate()
        frmLogin1.Focus()

        Me.Dispose()

        Exit Sub


    End Sub

    Private Sub cmdSubRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSubRemove.Click

        Dim iHat As Integer
        Dim response As MsgBoxResult

        iHat = grdSub.Row

        ' Same row check as for additions: only rows 1 to Rows-1 can be deleted.
        If iHat <= 0 Or iHat + 1 > grdSub.Rows Then
        Else

            response = MsgBox("Are you sure you want to delete the selected deduction: " & grdSub.get_TextMatrix(iHat, 2) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation)
            If response = MsgBoxResult.Yes Then

                ' Deletes by the WageSubID that Load_SubGrid placed in grid column 0.
                modRecordSet.getRS("delete from WageSub where WageSubID = " & grdSub.get_TextMatrix(iHat, 0))

                Dim strAudit As String
                strAudit = "has deleted periodic deduction '" & grdSub.get_TextMatrix(iHat, 1) & " -" & grdSub.get_TextMatrix(iHat, 2) & " " & grdSub.get_TextMatrix(iHat, 3) & "'  for " & PersonID
                AuditTrack(strAudit)

                ' Removing a 900 deduction reverses what Load_SubGrid posted. Column 4 is added
                ' back to the shown loan, the type 2 LoanTran for this WageID is removed, and
                ' PersonData_Loan is lowered by the same amount. With a loan of 1000 and a
                ' deduction of 150, txtLoan then shows 1150 with three decimals.
                If Trim(grdSub.get_TextMatrix(iHat, 1)) = "900" Then
                    txtLoan.Text = FormatCurrency(CDec(txtLoan.Text) + CDec(grdSub.get_TextMatrix(iHat, 4)), 3, TriState.True, TriState.True, TriState.UseDefault)
                    modRecordSet.getRS("DELETE FROM LOANTRAN WHERE WageID = " & WageID & " AND TranTypeID = 2")
                    modRecordSet.getRS("UPDATE PersonData SET PersonData_Loan = PersonData_Loan -" & CDec(grdSub.get_TextMatrix(iHat, 4)) & " WHERE PersonData_PersonID =" & PersonID)
                End If

                ' Reloads after the database changes so the grids and totals are rebuilt from the
                ' updated tables.
                Load_WDetails(PersonID, True)


            End If

        End If


    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        frmdetail.MyWPe(False, 1, False, 0, 0, 0)
    End Sub

    Private Sub Form_Initialize_Renamed()
        AskWLoad = True
    End Sub


    Private Sub frmWages_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries the modifier keys above the low 16 bits, so integer division by &H10000
        ' leaves 1 for Shift, 2 for Control and 4 for Alt, added together.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then PerformSearch(1, "Maintain Periodic Info", True)
        '**********************************************
        '** Description: Display context sensitive help
        '**********************************************
    End Sub


    Private Sub frmWages_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Character code 17 opens the same help search as F1. A zero character is marked handled
        ' so it goes no further.
        If KeyAscii = 17 Then PerformSearch(1, "Maintain Periodic Info", True)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub


    Private Sub frmWages_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' DropWageUpdateTable runs on every load of the form, and cmdAddDell_Click calls it again
        ' after a delete.
        DropWageUpdateTable()

    End Sub


End Class
