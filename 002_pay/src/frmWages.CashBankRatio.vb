' Splits a wage's net pay between cash and bank transfer, shows both amounts on the form, and
' breaks the cash part into counts of notes and coins from 200 down to 0.01. Both variants read
' and write the same form-level fields (NetPay, Paymentmethod, TransferPercAmountID, WageID and
' the c-prefixed counts), so whichever runs last decides the counts. Each works greedily from the
' largest denomination, adds the counts back up, and, when the whole-unit total matches the cash
' amount, writes them into the coin row for WageID, inserting that row first if absent. A negative
' cash amount deletes the coin row instead.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Friend Class frmWages
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TranValue is passed by reference but only read: it is a percentage when TransferPercAmountID
    ''' is 1 and a fixed amount otherwise.
    ''' </summary>
    Private Sub GetCashBankRatioOld(ByRef TranValue As Double)
        ' A runtime error, such as a failing query, skips to the next statement, so text boxes and
        ' counts can be left partly updated.
        On Error Resume Next
        Dim Cash, Bank, CashCheck As Double
        If Paymentmethod = "Bank" Then
            If TransferPercAmountID = 1 Then 'Percentages
                ' TranValue is the bank share; e.g. NetPay 1000 and TranValue 30 give Cash
                ' 1000*70/100 = 700 and Bank 300.
                Cash = (NetPay * (100 - TranValue)) / 100
                Bank = NetPay - Cash
            Else 'Amounts
                ' E.g. TranValue 250 with NetPay 1000 gives Bank 250 and Cash 750.
                Bank = TranValue
                Cash = NetPay - TranValue
            End If
        Else
            Cash = NetPay
            Bank = 0
        End If
        ' A transfer above the pay, e.g. 1200 against 1000, falls back to all cash: Cash 1000,
        ' Bank 0. With a negative NetPay this also yields negative cash.
        If Bank > NetPay Then
            Cash = NetPay
            Bank = 0
        End If
        txtCash.Text = FormatCurrency(Cash, 3, TriState.True, TriState.True)
        txtBankTransfer.Text = FormatCurrency(Bank, 3, TriState.True, TriState.True)
        ' cTotal is the running remainder eaten by the bands below; cTotalCheck keeps the starting
        ' cash for the final comparison.
        cTotal = Cash
        cTotalCheck = Cash
        ca = 1
        ' Reset so any denomination whose band is skipped is stored as zero.
        c20000 = 0 : c10000 = 0 : c05000 = 0 : c02000 = 0 : c01000 = 0 : c00500 = 0 : c00200 = 0 : c00100 = 0
        c00050 = 0 : c00020 = 0 : c00010 = 0 : c00005 = 0 : c00002 = 0 : c00001 = 0
        ' Each band rounds the quotient to the nearest whole with CInt, then steps down by one if
        ' that overshoots. E.g. 370: 370/200 = 1.85 rounds to 2, 400 > 370 so one, leaving 170.
        ' Thresholds sit just under each denomination to absorb floating-point error.
        If cTotal > 199.994 Then
            c20000 = CInt(cTotal / 200)
            ' Only CashCheck is stepped down here; the re-added total and the stored [200] count
            ' use CashCheck, not c20000.
            CashCheck = CInt(cTotal / 200)
            If 200 * CashCheck > cTotal Then CashCheck = CashCheck - 1
            cTotal = cTotal - (200 * CashCheck)
        End If
        ' Continuing 170: 1.7 rounds to 2, 200 > 170 so one 100, leaving 70; the 50 band then
        ' takes one (1.4 rounds to 1), leaving 20, and the 20 band takes one, leaving 0.
        If cTotal > 99.994 And cTotal < 199.995 Then
            c10000 = CInt(cTotal / 100)
            If (100 * c10000) > cTotal Then c10000 = c10000 - 1
            cTotal = cTotal - (100 * c10000)
        End If
        If cTotal > 49.994 And cTotal < 99.995 Then
            c05000 = CInt(cTotal / 50)
            If (50 * c05000) > cTotal Then c05000 = c05000 - 1
            cTotal = cTotal - (50 * c05000)
        End If
        If cTotal > 19.994 And cTotal < 49.995 Then
            c02000 = CInt(cTotal / 20)
            If (20 * c02000) > cTotal Then c02000 = c02000 - 1
            cTotal = cTotal - (20 * c02000)
        End If
        If cTotal > 9.994 And cTotal < 19.995 Then
            c01000 = CInt(cTotal / 10)
            If (10 * c01000) > cTotal Then c01000 = c01000 - 1
            cTotal = cTotal - (10 * c01000)
        End If
        If cTotal > 4.994 And cTotal < 9.995 Then
            c00500 = CInt(cTotal / 5)
            If (5 * c00500) > cTotal Then c00500 = c00500 - 1
            cTotal = cTotal - (5 * c00500)
        End If
        If cTotal > 1.994 And cTotal < 4.995 Then
            c00200 = CInt(cTotal / 2)
            If (2 * c00200) > cTotal Then c00200 = c00200 - 1
            cTotal = cTotal - (2 * c00200)
        End If
        If cTotal > 0.994 And cTotal < 1.995 Then
            c00100 = CInt(cTotal / 1)
            If (1 * c00100) > cTotal Then c00100 = c00100 - 1
            cTotal = cTotal - (1 * c00100)
        End If
        If cTotal > 0.494 And cTotal < 0.995 Then
            c00050 = CInt(cTotal / 0.5)
            If (0.5 * c00050) > cTotal Then c00050 = c00050 - 1
            cTotal = cTotal - (0.5 * c00050)
        End If
        If cTotal > 0.194 And cTotal < 0.495 Then
            c00020 = CInt(cTotal / 0.2)
            If (0.2 * c00020) > cTotal Then c00020 = c00020 - 1
            cTotal = cTotal - (0.2 * c00020)
        End If
        If cTotal > 0.094 And cTotal < 0.195 Then
            c00010 = CInt(cTotal / 0.1)
            If (0.1 * c00010) > cTotal Then c00010 = c00010 - 1
            cTotal = cTotal - (0.1 * c00010)
        End If
        If cTotal > 0.044 And cTotal < 0.095 Then
            c00005 = CInt(cTotal / 0.05)
            If (0.05 * c00005) > cTotal Then c00005 = c00005 - 1
            cTotal = cTotal - (0.05 * c00005)
        End If
        If cTotal > 0.014 And cTotal < 0.045 Then
            c00002 = CInt(cTotal / 0.02)
            If (0.02 * c00002) > cTotal Then c00002 = c00002 - 1
            cTotal = cTotal - (0.02 * c00002)
        End If
        ' The last band rounds to the nearest cent with no step-down, so 0.006 becomes one cent
        ' and the remainder can end slightly negative.
        If cTotal < 0.015 And cTotal > 0 Then
            c00001 = CInt(cTotal / 0.01)
            cTotal = cTotal - (0.01 * c00001)
        End If
        ca += 1
        ' Sums the counts so the check below compares what would be paid out against the cash
        ' amount.
        cTotal = ((200 * CashCheck) + (100 * c10000) + (50 * c05000) + (20 * c02000) + (10 * c01000) + (5 * c00500) + (2 * c00200) + (1 * c00100)) + (0.5 * c00050) + _
        (0.2 * c00020) + (0.1 * c00010) + (0.05 * c00005) + (0.02 * c00002) + (0.01 * c00001)
        ' FormatNumber with no decimals compares whole-unit strings, so cent-level differences
        ' pass; e.g. 700.004 and 700 both give "700".
        If FormatNumber(cTotal, 0) = FormatNumber(cTotalCheck, 0) Then
            rs = getRS("Select * from coin where WageID = " & WageID, False)
            ' EOF and BOF together mean no coin row exists for WageID, so one is inserted for the
            ' update below to fill.
            If rs.EOF And rs.BOF Then
                rs = getRS("Insert into coin (WageID) VALUES (" & WageID & ")", False)
                rs = getRS("Select * from Wages where Wage_PersonID = " & PersonID, False)
            End If
            ' Writes the re-added total and every count into the coin row keyed by WageID.
            rs = getRS("Update coin Set CoinTotal = " & cTotal & ", [200] = " & CashCheck & ", [100] = " & c10000 & ", [50] = " & c05000 & ", [20] = " & c02000 & ", " & _
            "[10] = " & c01000 & ", [5] = " & c00500 & ", [2] = " & c00200 & ", [1] = " & c00100 & ", [050] = " & c00050 & ", [020] = " & c00020 & ", [010] = " & c00010 & ", " & _
            "[005] = " & c00005 & ", [002] = " & c00002 & ", [001] = " & c00001 & " where WageID = " & WageID, False)
        ElseIf cTotalCheck < 0 Then
            ' Negative cash stores no breakdown: the coin row for this wage is removed.
            getRS("delete from coin where WageID = " & WageID, False)
        ElseIf cTotalCheck > 0 Then
            ' A positive cash amount whose breakdown does not match leaves the coin row unchanged
            ' and only shows a message.
            MsgBox("Your coinage is incorrect, please have a look at your script", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Same split and breakdown as GetCashBankRatioOld. Each quotient is kept in a CM field and
    ''' converted to the integer count by implicit rounding. Counts are cleared first.
    ''' </summary>
    Private Sub GetCashBankRatio(ByRef TranValue As Double)
        ' Errors are skipped the same way as in GetCashBankRatioOld, so a failed query does not
        ' stop the remaining steps.
        On Error Resume Next
        Dim Cash, Bank As Double
        ' Cash and bank split, including the fallback to all cash when the transfer exceeds
        ' NetPay, matches GetCashBankRatioOld.
        If Paymentmethod = "Bank" Then
            If TransferPercAmountID = 1 Then 'Percentages
                Cash = (NetPay * (100 - TranValue)) / 100
                Bank = NetPay - Cash
            Else 'Amounts
                Bank = TranValue
                Cash = NetPay - TranValue
            End If
        Else
            Cash = NetPay
            Bank = 0
        End If
        If Bank > NetPay Then
            Cash = NetPay
            Bank = 0
        End If
        txtCash.Text = FormatCurrency(Cash, 3, TriState.True, TriState.True)
        txtBankTransfer.Text = FormatCurrency(Bank, 3, TriState.True, TriState.True)
        cTotal = Cash
        cTotalCheck = Cash
        c20000 = 0 : c10000 = 0 : c05000 = 0 : c02000 = 0 : c01000 = 0 : c00500 = 0 : c00200 = 0 : c00100 = 0
        c00050 = 0 : c00020 = 0 : c00010 = 0 : c00005 = 0 : c00002 = 0 : c00001 = 0
        If cTotal > 199.994 Then
            ' Unlike the older variant, c20000 itself is stepped down, and the sum and update read
            ' c20000. E.g. 370 gives one 200 here too.
            CM20000 = CInt(cTotal / 200)
            c20000 = CM20000
            If 200 * c20000 > cTotal Then c20000 = c20000 - 1
            cTotal = cTotal - (200 * c20000)
        End If
        If cTotal > 99.994 And cTotal < 199.995 Then
            CM10000 = (cTotal / 100)
            c10000 = CM10000
            If (100 * c10000) > cTotal Then c10000 = c10000 - 1
            cTotal = cTotal - (100 * c10000)
        End If
        If cTotal > 49.994 And cTotal < 99.995 Then
            CM05000 = (cTotal / 50)
            c05000 = CM05000
            If (50 * c05000) > cTotal Then c05000 = c05000 - 1
            cTotal = cTotal - (50 * c05000)
        End If
        If cTotal > 19.994 And cTotal < 49.995 Then
            CM02000 = (cTotal / 20)
            c02000 = CM02000
            If (20 * c02000) > cTotal Then c02000 = c02000 - 1
            cTotal = cTotal - (20 * c02000)
        End If
        If cTotal > 9.994 And cTotal < 19.995 Then
            CM01000 = (cTotal / 10)
            c01000 = CM01000
            If (10 * c01000) > cTotal Then c01000 = c01000 - 1
            cTotal = cTotal - (10 * c01000)
        End If
        If cTotal > 4.994 And cTotal < 9.995 Then
            CM00500 = (cTotal / 5)
            c00500 = CM00500
            If (5 * c00500) > cTotal Then c00500 = c00500 - 1
            cTotal = cTotal - (5 * c00500)
        End If
        If cTotal > 1.994 And cTotal < 4.995 Then
            CM00200 = (cTotal / 2)
            c00200 = CM00200
            If (2 * c00200) > cTotal Then c00200 = c00200 - 1
            cTotal = cTotal - (2 * c00200)
        End If
        If cTotal > 0.994 And cTotal < 1.995 Then
            CM00100 = (cTotal / 1)
            c00100 = CM00100
            If (1 * c00100) > cTotal Then c00100 = c00100 - 1
            cTotal = cTotal - (1 * c00100)
        End If
        If cTotal > 0.494 And cTotal < 0.995 Then
            CM00050 = (cTotal / 0.5)
            c00050 = CM00050
            If (0.5 * c00050) > cTotal Then c00050 = c00050 - 1
            cTotal = cTotal - (0.5 * c00050)
        End If
        If cTotal > 0.194 And cTotal < 0.495 Then
            CM00020 = (cTotal / 0.2)
            c00020 = CM00020
            If (0.2 * c00020) > cTotal Then c00020 = c00020 - 1
            cTotal = cTotal - (0.2 * c00020)
        End If
        If cTotal > 0.094 And cTotal < 0.195 Then
            CM00010 = (cTotal / 0.1)
            c00010 = CM00010
            ' Half a cent of slack keeps a remainder just under 0.1 as one 0.1 coin.
            If (0.1 * c00010) > cTotal + 0.005 Then c00010 = c00010 - 1
            ' E.g. remainder 0.0996: 0.996 rounds to 1, and 0.1 is not above 0.1046, so one 0.1
            ' coin is kept and the remainder becomes -0.0004.
            cTotal = cTotal - (0.1 * c00010)
        End If
        If cTotal > 0.044 And cTotal < 0.095 Then
            CM00005 = (cTotal / 0.05)
            c00005 = CM00005
            If (0.05 * c00005) > cTotal Then c00005 = c00005 - 1
            cTotal = cTotal - (0.05 * c00005)
        End If
        If cTotal > 0.014 And cTotal < 0.045 Then
            CM00002 = (cTotal / 0.02)
            c00002 = CM00002
            If (0.02 * c00002) > cTotal Then c00002 = c00002 - 1
            cTotal = cTotal - (0.02 * c00002)
        End If
        ' Rounds to the nearest cent with no step-down, as in the older variant.
        If cTotal < 0.015 And cTotal > 0 Then
            CM00001 = (cTotal / 0.01)
            c00001 = CM00001
            cTotal = cTotal - (0.01 * c00001)
        End If
        CMca += 1
        cTotal = ((200 * c20000) + (100 * c10000) + (50 * c05000) + (20 * c02000) + (10 * c01000) + (5 * c00500) + (2 * c00200) + (1 * c00100)) + (0.5 * c00050) + _
        (0.2 * c00020) + (0.1 * c00010) + (0.05 * c00005) + (0.02 * c00002) + (0.01 * c00001)
        ' Same whole-unit comparison and coin-row insert or update as GetCashBankRatioOld.
        If FormatNumber(cTotal, 0) = FormatNumber(cTotalCheck, 0) Then
            rs = getRS("Select * from coin where WageID = " & WageID, False)
            If rs.EOF And rs.BOF Then
                rs = getRS("Insert into coin (WageID) VALUES (" & WageID & ")", False)
                rs = getRS("Select * from Wages where Wage_PersonID = " & PersonID, False)
            End If
            rs = getRS("Update coin Set CoinTotal = " & cTotal & ", [200] = " & c20000 & ", [100] = " & c10000 & ", [50] = " & c05000 & ", [20] = " & c02000 & ", " & _
            "[10] = " & c01000 & ", [5] = " & c00500 & ", [2] = " & c00200 & ", [1] = " & c00100 & ", [050] = " & c00050 & ", [020] = " & c00020 & ", [010] = " & c00010 & ", " & _
            "[005] = " & c00005 & ",[002] = " & c00002 & ", [001] = " & c00001 & " where WageID = " & WageID, False)
        ElseIf cTotalCheck < 0 Then
            ' Negative cash deletes the coin row; a mismatch with positive cash falls into the
            ' empty branch below, with no message and no write.
            getRS("delete from coin where WageID = " & WageID, False)
        ElseIf cTotalCheck > 0 Then
        End If
    End Sub
End Class
