' Builds one of six wage-report queries from the caller's mode and period options, runs it, and
' hands the result to a report shown in the CRViewer1 viewer. myWP picks the SQL from CallInt and
' UsePeriod, loads the rows through getRS, and binds them to the report only when at least one row
' came back. It then either prints straight away or shows the form as a modal dialog. Every query
' reads the same columns, four of them computed per row: a running gross pay, the amount owed on
' loans, and this wage's code-900 additions and deductions. The six forms differ only in their
' WHERE filters and, in one case, in how Owed is computed. The company year and the period globals
' are read, never set, so they must hold their values before the call.
Imports ADODB
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmdetail
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' blnPrintreport chooses printing over previewing, and CallInt picks the filter set: 1, 2, or
	''' anything else, including the default 0. UsePeriod switches each set to its period-range
	''' form, and FromPeriod and ToPeriod are read only by the last set. No value is ever assigned
	''' to the function name, so the caller always gets Nothing back.
	''' </summary>
	Function myWP(Optional ByRef blnPrintreport As Boolean = False, Optional ByRef CallInt As Integer = 0, Optional ByRef UsePeriod As Boolean = False, Optional ByRef FromPeriod As Short = 0, Optional ByRef ToPeriod As Short = 0)
		'printreport => True if you want to print the report
        Dim crxApplication As Object
        Dim Report As Object

		' Sets the report engine's default printer to the device named by the compatibility
		' Printer object, so the later PrintReport call goes to that device.
		crxApplication.SetDefaultPrinter(Printer.DeviceName)

        ' The wait cursor covers the query work and is reset before the preview dialog opens and
        ' again at the end.
        Cursor.Current = Cursors.WaitCursor


        Dim sQuery As String

        If CallInt = 1 Then
            If UsePeriod Then
                ' Both bounds of each range are the same value, so this matches wages whose period
                ' number equals gintCompanyPeriod or gintWeeklyPeriod; with 4 and 17 it returns
                ' periods 4 and 17 only. SumTotGpay sums TotGpay for the same person over every
                ' period number up to this row's within the company year, so periods 1, 2 and 3
                ' paid 100, 200 and 300 give 600 on the period-3 row. Owed is the person's loan
                ' transaction total less this wage's code-900 deductions, and by SQL rules it is
                ' NULL when either sum is NULL.
                sQuery = "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], " &
                    "Wages.[hrs20], Wages.NSHRS, Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, Wages.WageType, Wages.TotHPay, " &
                    "Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                    "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                    " (select sum(a.TotGpay) from wages a where a.wage_personid = wages.wage_personid and a.wage_payPeriodNumber <= wages.Wage_PayPeriodNumber and (year(start_date) = " & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                    " (select sum(tranAmt) from Loantran where PersonID = wages.Wage_PersonID)  - (select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900)  AS Owed, " &
                    " (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = 900) AS TotPayment, " &
                    "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900) AS TotRepayment " &
                    " FROM PersonData INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON PersonData.PersonData_PersonID = Person.PersonID" &
                    " WHERE ((((wages.Wage_PayPeriodNumber) => " & gintCompanyPeriod & " AND (wages.Wage_PayPeriodNumber) <= " & gintCompanyPeriod &
                    ") or ((wages.Wage_PayPeriodNumber) => " & gintWeeklyPeriod & " AND (wages.Wage_PayPeriodNumber) <= " & gintWeeklyPeriod & ")) and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ")) "
            Else
                ' Same columns as the range form, but matches period number MonthlyPeriod or
                ' gintWeeklyPeriod exactly. Because either Start_Date or End_Date may fall in the
                ' company year, a wage whose period straddles the turn of the year is included.
                sQuery = "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], " &
                    "Wages.[hrs20], Wages.NSHRS, Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, Wages.WageType, Wages.TotHPay, " &
                    "Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                    "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                    " (select sum(a.TotGpay) from wages a where a.wage_personid = wages.wage_personid and a.wage_payPeriodNumber <= wages.Wage_PayPeriodNumber and (year(start_date) = " & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                    " (select sum(tranAmt) from Loantran where PersonID = wages.Wage_PersonID)  - (select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900)  AS Owed, " &
                    " (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = 900) AS TotPayment, " &
                    "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900) AS TotRepayment " &
                    " FROM PersonData INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON PersonData.PersonData_PersonID = Person.PersonID" &
                    " WHERE (((wages.Wage_PayPeriodNumber) = " & MonthlyPeriod & " or (wages.Wage_PayPeriodNumber) = " & gintWeeklyPeriod & ") and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ")) "
            End If
        ElseIf CallInt = 2 Then
            If UsePeriod Then
                ' Restricted to people whose PersonData_Interval is 'Weekly', over period numbers
                ' from WeeklyPeriod up to gintWeeklyPeriod inclusive. If WeeklyPeriod is larger
                ' than gintWeeklyPeriod, no rows match and the no-data path runs.
                sQuery = "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], " &
                    "Wages.[hrs20], Wages.NSHRS, Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, Wages.WageType, Wages.TotHPay, " &
                    "Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                    "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                    " (select sum(a.TotGpay) from wages a where a.wage_personid = wages.wage_personid and a.wage_payPeriodNumber <= wages.Wage_PayPeriodNumber and (year(start_date) = " & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                    " (select sum(tranAmt) from Loantran where PersonID = wages.Wage_PersonID)  - (select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900)  AS Owed, " &
                    " (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = 900) AS TotPayment, " &
                    "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900) AS TotRepayment " &
                    " FROM PersonData INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " &
                    " WHERE (((wages.Wage_PayPeriodNumber) => " & WeeklyPeriod & " and (wages.Wage_PayPeriodNumber) <= " & gintWeeklyPeriod &
                    ") AND (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") and PersonData_Interval = 'Weekly') "
            Else
                ' Weekly-interval people only, at the single period number MonthlyPeriod.
                sQuery = "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], " &
                    "Wages.[hrs20], Wages.NSHRS, Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, Wages.WageType, Wages.TotHPay, " &
                    "Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                    "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                    " (select sum(a.TotGpay) from wages a where a.wage_personid = wages.wage_personid and a.wage_payPeriodNumber <= wages.Wage_PayPeriodNumber and (year(start_date) = " & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                    " (select sum(tranAmt) from Loantran where PersonID = wages.Wage_PersonID)  - (select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900)  AS Owed, " &
                    " (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = 900) AS TotPayment, " &
                    "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900) AS TotRepayment " &
                    " FROM PersonData INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " &
                    " WHERE ((wages.Wage_PayPeriodNumber) = " & MonthlyPeriod & " and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ") and PersonData_Interval = 'Weekly') "
            End If
        Else
            If UsePeriod Then
                ' Caller-given inclusive range of period numbers over all people. FromPeriod 3 and
                ' ToPeriod 5 return periods 3, 4 and 5, while FromPeriod above ToPeriod returns
                ' nothing.
                sQuery = "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], " &
                    "Wages.[hrs20], Wages.NSHRS, Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, Wages.WageType, Wages.TotHPay, " &
                    "Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                    "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                    " (select sum(a.TotGpay) from wages a where a.wage_personid = wages.wage_personid and a.wage_payPeriodNumber <= wages.Wage_PayPeriodNumber and (year(start_date) = " & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                    " (select sum(tranAmt) from Loantran where PersonID = wages.Wage_PersonID)  - (select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900)  AS Owed, " &
                    " (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = 900) AS TotPayment, " &
                    "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900) AS TotRepayment " &
                    " FROM PersonData INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " &
                    " WHERE (((wages.Wage_PayPeriodNumber) >= " & FromPeriod & " AND (wages.Wage_PayPeriodNumber) <= " & ToPeriod & ") and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ")) "
            Else
                ' Single period MonthlyPeriod over all people. Unlike every other form, Owed here
                ' is the person's whole loan transaction total with no code-900 deductions
                ' subtracted, so a wage without such a deduction does not turn it NULL.
                sQuery = "SELECT Person.PersonID, Wages.WageID, Wages.Wage_PayPeriod, Wages.TotalHRS, Wages.RegHRS, Wages.[hrs13], Wages.[hrs15], " &
                    "Wages.[hrs20], Wages.NSHRS, Wages.TotNetPay, Wages.TotAdd, Wages.TotSub, Wages.PayDate, Wages.WageType, Wages.TotHPay, " &
                    "Wages.UIF, Wages.TAX, Wages.Processed, Wages.UIFTAX, Wages.HRSamount, Wages.[hrs13amount], Wages.[hrs15amount], " &
                    "Wages.[hrs20amount], Wages.NSHRSamount, Wages.TotGPay, " &
                    " (select sum(a.TotGpay) from wages a where a.wage_personid = wages.wage_personid and a.wage_payPeriodNumber <= wages.Wage_PayPeriodNumber and (year(start_date) = " & glngCompanyYear & " or year(end_date) = " & glngCompanyYear & ")) AS SumTotGpay, " &
                    " (select sum(tranAmt) from Loantran where PersonID = wages.Wage_PersonID)  AS Owed, " &
                    " (select Sum(Add_AddAmount) from AllAdd where AllAdd.Add_WageID = Wages.WageID and AllAdd.Add_AddCode = 900) AS TotPayment, " &
                    "(select sum(Sub_SubAmount) from AllSub where AllSub.Sub_WageID=Wages.WageId and AllSub.Sub_SubCode = 900) AS TotRepayment " &
                    " FROM PersonData INNER JOIN (Person INNER JOIN Wages ON Person.PersonID = Wages.Wage_PersonID) ON PersonData.PersonData_PersonID = Person.PersonID " &
                    " WHERE ((wages.Wage_PayPeriodNumber) = " & MonthlyPeriod & " and (year(Start_Date) = " & glngCompanyYear & " or year(End_date) = " & glngCompanyYear & ")) "
            End If
        End If

        ' All later work depends on at least one row. With none, nothing is bound to the report
        ' and the form is never shown.
        Dim rsReport As Recordset = getRS(sQuery, False)
        If rsReport.RecordCount > 0 Then

            ' These two full-table reads only feed the record-count tests below; their rows are
            ' not bound to the report.
            Dim rsAdd As Recordset = getRS("select * from AllAdd", False)
            Dim rsSub As Recordset = getRS("select * from AllSub", False)

            If rsAdd.RecordCount = 0 And rsSub.RecordCount = 0 Then
                ' Every branch binds the same wage recordset to the report's first table and to
                ' the report database, then sets the viewer source. The add and deduction counts
                ' do not change what gets bound.
                With Report
                    .Database.Tables(1).SetDataSource(rsReport, 3)
                    .Database.SetDataSource(rsReport, 3)
                    .VerifyOnEveryPrint = True
                End With
                ' The viewer must have its source before either the PrintReport or the ShowDialog
                ' call below.
                CRViewer1.ReportSource = Report
            ElseIf rsAdd.RecordCount = 0 Then
                With Report
                    .Database.Tables(1).SetDataSource(rsReport, 3)
                    .Database.SetDataSource(rsReport, 3)
                    .VerifyOnEveryPrint = True
                End With
                CRViewer1.ReportSource = Report
            ElseIf rsSub.RecordCount = 0 Then
                With Report
                    .Database.Tables(1).SetDataSource(rsReport, 3)
                    .Database.SetDataSource(rsReport, 3)
                    .VerifyOnEveryPrint = True
                End With
                CRViewer1.ReportSource = Report
            Else
                With Report
                    .Database.Tables(1).SetDataSource(rsReport, 3)
                    .Database.SetDataSource(rsReport, 3)
                    .VerifyOnEveryPrint = True
                End With
                CRViewer1.ReportSource = Report
            End If

            ' The title is set on both paths, before the form is shown or closed.
            Me.Text = "Wages Period Update"

            If blnPrintreport Then 'if you want to print the report then
                ' The pause of glngDelay, passed to SleepFor, comes after the viewer has its
                ' source and before the print call.
                Call SleepFor(glngDelay)
                CRViewer1.PrintReport()
                ' After printing, focus returns to frmLogin1 and this form closes without ever
                ' having been shown.
                frmLogin1.Activate()
                frmLogin1.Focus()
                Me.Close()

            Else
                ' The cursor is reset here because ShowDialog blocks until the user closes the
                ' form. focusMdi runs both before the modal preview opens and after it closes.
                Cursor.Current = Cursors.Default
                focusMdi()
                Me.ShowDialog()
                focusMdi()
            End If
        Else
            ' The empty-result message appears only when previewing, so a print run with no rows
            ' ends silently.
            If blnPrintreport = False Then
                MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
            End If
        End If
        ' Reached on every path that raises no exception, so the cursor is restored even when no
        ' data was found.
        Cursor.Current = Cursors.Default

    End Function
End Class
