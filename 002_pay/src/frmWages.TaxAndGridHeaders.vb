' Works out one employee's income tax and UIF deduction for a pay interval, and resets and lays
' out the wage form's text boxes and four grids. CalculateTaxAndUIF reads the form's DateOfBirth,
' CompanyID and the gdblCompanyUIFCeiling value. It also overwrites the shared rsUIFPerc and
' UIFPerc, and returns both amounts through its ByRef parameters. ClearControls zeroes the amount
' boxes and clears the grids, while the header routines write the row-0 captions, column counts
' and widths. The add and subtract grids carry two extra zero-width ID columns that the current
' grids lack.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class frmWages
    Inherits System.Windows.Forms.Form

    Function CalculateTaxAndUIF(ByRef dblTaxAmount As Double, ByRef dblUIF As Double, ByVal gintInterval As Integer, ByVal dblTaxableAmt As Double, ByVal blnCalcTax As Boolean, ByVal blnCalcUIF As Boolean)
        On Error Resume Next
        Dim strSQL As String
        Dim Age As Short
        Dim dblRebate As Double
        Dim rsITaxTable As New ADODB.Recordset
        Dim dblUIFCeiling As Double
        Dim dblUIFAmount As Double

        ' Both outputs start at zero, so a skipped branch or a statement skipped by Resume Next
        ' leaves zero rather than the caller's earlier value.
        dblTaxAmount = 0
        dblUIF = 0

        'Calculating tax amount ========================================================
        If modGlobals.CalculateTax = True Then ' Use this only if CalculateTax field in CompanyDetails = True
            ' The amount is rounded half-to-even before the inclusive Min/Max test, so 1234.5
            ' looks up as 1234 and 1235.5 as 1236.
            strSQL = "SELECT * FROM TaxTables WHERE (((Min)<=" & VB6.Format(System.Math.Round(dblTaxableAmt, 0)) & ") AND ((Max)>=" & VB6.Format(System.Math.Round(dblTaxableAmt, 0)) & ")) AND frequencyID=  " & gintInterval & " And CompanyId=" & CompanyID
            rsITaxTable = getRS(strSQL)

            ' if no tax available for tax amount which is greater then the highest range in tax table get highest tax available from tax table
            If rsITaxTable.RecordCount = 0 Then
                ' When no bracket matches, the row with the largest Max is used, with ties going
                ' to the highest TaxID.
                strSQL = "SELECT TOP 1 * FROM TaxTables WHERE frequencyID=  " & gintInterval & " And CompanyId=" & CompanyID & " ORDER BY [Max] DESC, TaxID DESC"
                rsITaxTable = getRS(strSQL)
            End If

            ' The bracket lookup runs even when blnCalcTax is False, but the tax then stays at
            ' zero.
            If blnCalcTax Then

                ' Get age for rebate purposes ========================================
                If Not IsDBNull(DateOfBirth) Then
                    ' DateDiff counts calendar-year boundaries, not birthdays, so someone born on
                    ' 31 December is counted as 1 on the next 1 January. Abs turns a future date
                    ' into a positive age.
                    Age = CShort(System.Math.Abs(DateDiff(Microsoft.VisualBasic.DateInterval.Year, DateOfBirth, Today)))
                Else
                    ' A missing birth date puts the employee in the under-65 column.
                    Age = 30
                End If

                'Get tax information ================================================
                If rsITaxTable.EOF And rsITaxTable.BOF Then
                    ' This branch is reached only when both lookups returned no rows. It takes the
                    ' midpoint of the bracket with the highest TaxID for this frequency and
                    ' company.
                    strSQL = "SELECT  (Min+Max)/2 as Av,U65,O65,O75 from Taxtables Where frequencyID=  " & gintInterval & " AND TaxID = (SELECT max(taxID) From taxTables WHere frequencyID= " & gintInterval & " And CompanyId=" & CompanyID & " ) And CompanyId=" & CompanyID & " "
                    rsITaxTable = getRS(strSQL)
                    If rsITaxTable.RecordCount <> 0 Then
                        dblRebate = CDbl(rsITaxTable.Fields("av").Value)
                        If Age < 65 Then
                            ' For example, a taxable amount of 1000 with U65 = 50 and Av = 300
                            ' gives 400 + 50 - 300 = 150.
                            dblTaxAmount = 0.4 * dblTaxableAmt + CDbl(rsITaxTable.Fields("U65").Value) - dblRebate

                        ElseIf Age >= 65 And Age <= 74 Then
                            dblTaxAmount = 0.4 * dblTaxableAmt + CDbl(rsITaxTable.Fields("O65").Value) - dblRebate
                        Else
                            dblTaxAmount = 0.4 * dblTaxableAmt + CDbl(rsITaxTable.Fields("O75").Value) - dblRebate
                        End If
                        ' Formatting as currency and converting back rounds the amount to the
                        ' regional currency decimals.
                        dblTaxAmount = CDbl(FormatCurrency(dblTaxAmount, , TriState.True, TriState.True, TriState.True))
                    Else
                        dblTaxAmount = CDbl(FormatCurrency(0, , TriState.True, TriState.True, TriState.True))
                    End If
                    rsITaxTable.Close()
                Else

                    ' Get tax information ================================================

                    If Age < 65 Then
                        ' With a matched bracket row, the tax is the age column's value itself and
                        ' is not scaled by the taxable amount.
                        dblTaxAmount = CDbl(FormatCurrency(rsITaxTable.Fields("U65").Value, , TriState.True, TriState.True, TriState.True))
                    ElseIf Age >= 65 And Age <= 74 Then
                        dblTaxAmount = CDbl(FormatCurrency(rsITaxTable.Fields("O65").Value, , TriState.True, TriState.True, TriState.True))
                    Else
                        dblTaxAmount = CDbl(FormatCurrency(rsITaxTable.Fields("O75").Value, , TriState.True, TriState.True, TriState.True))
                    End If
                End If
            End If
        End If

        'UIF Calculation ==========================================================================

        rsUIFPerc = modRecordSet.getRS("Select EmployeeUIFRate from CompanyContributions Where CompanyId=" & CompanyID & "") ' Getting UIF % from company contributions

        'Get UIF ceiling for payment
        dblUIFCeiling = gdblCompanyUIFCeiling

        ' The UIF base is capped at the ceiling. A taxable amount of 20000 with a ceiling of 15000
        ' and a 1% rate gives 150.
        If dblTaxableAmt < dblUIFCeiling Then
            dblUIFAmount = dblTaxableAmt
        Else
            dblUIFAmount = dblUIFCeiling
        End If

        ' UIF is worked out whether or not CalculateTax is set. A zero or negative company rate,
        ' or blnCalcUIF False, gives a UIF of zero.
        If rsUIFPerc.Fields("EmployeeUIFRate").Value > 0 Then
            If blnCalcUIF Then
                UIFPerc = rsUIFPerc.Fields("EmployeeUIFRate").Value / 100
            Else
                UIFPerc = 0
            End If
        Else
            UIFPerc = 0
        End If
        'calculate UIF amount
        dblUIF = CDbl(FormatCurrency(dblUIFAmount * UIFPerc, , TriState.True, TriState.True, TriState.True))

        'Return negative Tax as zero and negative UIF as a positive amount
        If dblTaxAmount < 0 Then
            ' Callers always receive non-negative amounts. A negative tax comes back as zero.
            dblTaxAmount = 0
        End If

        ' A negative UIF has its sign flipped rather than being zeroed.
        If dblUIF < 0 Then
            dblUIF = dblUIF * -1
        End If
    End Function
    '------------------------------------------------------------------------------------------------

    ' Clears all the controls 
    '------------------------------------------------------------------------------------------------

    Sub ClearControls()
        ' With Option Strict Off, the integer 0 is converted to the text "0" for each box.
        txtHrs.Text = 0
        txtHrs13.Text = 0
        txtHrs15.Text = 0
        txtHrs20.Text = 0
        txtNSHrsIncome.Text = 0
        txtHrsNS.Text = 0
        txtBankTransfer.Text = 0
        txtCash.Text = 0
        txtNetPay.Text = 0
        txt20HrsIncome.Text = 0
        txt15HrsIncome.Text = 0
        txt13HrsIncpme.Text = 0
        txtTax.Text = 0
        txtUIF.Text = 0
        txtToTAdd.Text = 0
        txtTotHRPay.Text = 0
        txtGPay.Text = 0
        txtToTSub.Text = 0
        txtHrsIncome.Text = 0
        txtTotGIncome.Text = 0
        ' Clearing the grids also wipes their heading rows, which the MakeColumn... routines write
        ' back.
        grdAdd.Clear()
        grdCurrAdd.Clear()
        grdCurrSub.Clear()
        grdSub.Clear()
    End Sub


    '*** grids Structure ***

    Sub MakeColumHeadersForAddGrid()
        ' The grid is cleared before it is resized, so cells from an earlier layout do not remain.
        grdAdd.Clear()

        grdAdd.Cols = 7
        grdAdd.TextMatrix(0, 0) = "ID"
        grdAdd.TextMatrix(0, 1) = "Code"
        grdAdd.TextMatrix(0, 2) = "Name"
        grdAdd.TextMatrix(0, 3) = "%/Amt"
        grdAdd.TextMatrix(0, 4) = "Value"
        grdAdd.TextMatrix(0, 5) = "PercAmountID"
        grdAdd.TextMatrix(0, 6) = "CodeID"
        ' A width of 1 keeps the ID column practically invisible while its cells stay readable.
        ' The zero-width PercAmountID and CodeID columns are hidden outright.
        grdAdd.ColWidth(0) = 1
        grdAdd.ColWidth(1) = 500
        grdAdd.ColWidth(2) = 2000
        grdAdd.ColWidth(3) = 1000
        grdAdd.ColWidth(4) = 1200
        grdAdd.ColWidth(5) = 0
        grdAdd.ColWidth(6) = 0
    End Sub

    Sub MakeColumnHeadersForCurrAddGrid()

        ' Unlike the add grid, there is no Clear here. Only row 0, the column count and the widths
        ' are set, and there are no hidden ID columns.
        grdCurrAdd.Cols = 5
        grdCurrAdd.TextMatrix(0, 0) = "ID"
        grdCurrAdd.TextMatrix(0, 1) = "Code"
        grdCurrAdd.TextMatrix(0, 2) = "Name"
        grdCurrAdd.TextMatrix(0, 3) = "%/Amt"
        grdCurrAdd.TextMatrix(0, 4) = "Value"
        grdCurrAdd.ColWidth(0) = 1
        grdCurrAdd.ColWidth(1) = 500
        grdCurrAdd.ColWidth(2) = 1200
        grdCurrAdd.ColWidth(3) = 700
        grdCurrAdd.ColWidth(4) = 800
    End Sub


    Sub MakeColumnHeadersForCurrSubGrid()
        ' Uses the same five-column layout and widths as the current additions grid.
        grdCurrSub.Cols = 5
        grdCurrSub.TextMatrix(0, 0) = "ID"
        grdCurrSub.TextMatrix(0, 1) = "Code"
        grdCurrSub.TextMatrix(0, 2) = "Name"
        grdCurrSub.TextMatrix(0, 3) = "%/Amt"
        grdCurrSub.TextMatrix(0, 4) = "Value"
        grdCurrSub.ColWidth(0) = 1
        grdCurrSub.ColWidth(1) = 500
        grdCurrSub.ColWidth(2) = 1200
        grdCurrSub.ColWidth(3) = 700
        grdCurrSub.ColWidth(4) = 800
    End Sub


    Sub MakeColumnHeadersForSubGrid()
        ' Uses the same seven-column layout as the add grid, including the two hidden ID columns,
        ' but does not clear the grid first.
        grdSub.Cols = 7
        grdSub.TextMatrix(0, 0) = "ID"
        grdSub.TextMatrix(0, 1) = "Code"
        grdSub.TextMatrix(0, 2) = "Name"
        grdSub.TextMatrix(0, 3) = "%/Amt"
        grdSub.TextMatrix(0, 4) = "Value"
        grdSub.TextMatrix(0, 5) = "PercAmountID"
        grdSub.TextMatrix(0, 6) = "CodeID"
        grdSub.ColWidth(0) = 1
        grdSub.ColWidth(1) = 500
        grdSub.ColWidth(2) = 2000
        grdSub.ColWidth(3) = 1000
        grdSub.ColWidth(4) = 1200
        grdSub.ColWidth(5) = 0
        grdSub.ColWidth(6) = 0
    End Sub

End Class
