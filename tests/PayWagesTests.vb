Imports pay

''' <summary>Periodic inputs (frmWages) and clock hours into wages (frmDetailClock) of 002_pay.</summary>
Public Class PayWagesTests
    Implements IDisposable

    ' Ann Lee: 17300 a month over the company's 173 hours, so 100 an hour; under 65.
    Public Sub New()
        Ui.Reset()
        Payroll.Reset()
        For Each t In {"Person", "PersonData", "PersonAdd", "PersonSub", "Addition", "Subtraction", "Wages", "WageAdd", "WageSub", "AllAdd", "AllSub", "LoanTran", "Coin", "TaxTables", "CompanyContributions", "WageUpdated"}
            Db.Exec("4PAY", "DELETE FROM " & t)
        Next
        Db.Exec("4PAY", "INSERT INTO Person (PersonID, CompanyID, Person_FirstName, Person_LastName, Person_QuickAccess, Person_Disabled, POSPersonID) VALUES (1, 1, 'Ann', 'Lee', '1', 0, 7)")
        Db.Exec("4PAY", "INSERT INTO PersonData (PersonData_PersonID, EmployeeNo, PersonData_Salary, PersonData_Interval, PersonData_DOB) VALUES (1, 'E1', 17300, 'Monthly', @p0)", Today.AddYears(-40))
        Db.Exec("4PAY", "INSERT INTO CompanyContributions (CompanyID, EmployeeUIFRate) VALUES (1, 1)")
        ' Monthly (3) brackets: 15000-20000 pays 2000 (U65); weekly (1): 3000-5000 pays 400.
        Db.Exec("4PAY", "INSERT INTO TaxTables (FrequencyID, CompanyID, [Min], [Max], U65, O65, O75) VALUES (3, 1, 0, 14999, 0, 0, 0), (3, 1, 15000, 20000, 2000, 1800, 1600), (1, 1, 3000, 5000, 400, 300, 200)")
        ' IDs of their own: Subtraction 2 is the static loan repayment to frmEarningsDeductionsAmount.
        Db.Exec("4PAY", "SET IDENTITY_INSERT Addition ON")
        Db.Exec("4PAY", "INSERT INTO Addition (AdditionID, Addition_Code, Addition_Name, PercAmountID, EarningTypeID, CompanyID) VALUES (10, '601', 'Bonus', 2, 1, 1)")
        Db.Exec("4PAY", "SET IDENTITY_INSERT Subtraction ON")
        Db.Exec("4PAY", "INSERT INTO Subtraction (SubtractionID, Subtraction_Code, Subtraction_Name, PercAmountID, DeductionTypeID, CompanyID) VALUES (10, '100', 'Stock', 2, 1, 1)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Payroll.Close()
    End Sub

    Private Function Wage(column As String) As Decimal
        Return CDec(Db.Rows("4PAY", "SELECT " & column & " FROM Wages WHERE Wage_PersonID = 1")(0)(0))
    End Function

    ' Opens Periodic Inputs and double-clicks Ann in the staff list: frmWages, left open.
    Private Function OpenWages() As frmWages
        Ui.OnForm("frmStaffList", Sub(list)
                                      Dim grid = Ui.Find(Of DataGridView)(list, "DataList3")
                                      grid.CurrentCell = grid.Rows(0).Cells(0)
                                      GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, 0)})
                                      list.Close()
                                  End Sub)
        Payroll.Click("Wages Maintenance", "Maintain Periodic Inputs")
        Dim w As frmWages = Nothing
        Ui.Run(Sub() w = Global.pay.My.MyProject.Forms.frmWages)
        Return w
    End Function

    ' The dialog that the button opens: frmEarningsDeductionList picks the first item, then the amount dialog saves.
    Private Sub AddItem(button As Button, amount As String)
        Ui.OnForm("frmEarningsDeductionList", Sub(list)
                                                  Dim grid = list.Controls.OfType(Of DataGridView).First()
                                                  grid.CurrentCell = grid.Rows(0).Cells(1)
                                                  Ui.OnForm("frmEarningsDeductionsAmount", Sub(f) Save(f, amount))
                                                  list.Controls.OfType(Of Button).First(Function(b) b.Text = "&Select").PerformClick()
                                              End Sub)
        Ui.Run(Sub() Ui.Raise(button, "OnClick"))
    End Sub

    Private Sub Save(f As Form, amount As String)
        Ui.Find(Of TextBox)(f, "txtAmount").Text = amount
        Ui.Find(Of Button)(f, "cmdSave").PerformClick()
    End Sub

    ' Double-clicks row 1 of the grid; the amount dialog saves the new amount.
    Private Sub EditItem(grid As AxMSFlexGridLib.AxMSFlexGrid, amount As String)
        Ui.OnForm("frmEarningsDeductionsAmount", Sub(f) Save(f, amount))
        Ui.Run(Sub()
                   grid.Row = 1
                   Ui.Raise(grid, "OnDoubleClick")
               End Sub)
    End Sub

    Private Sub DeleteItem(grid As AxMSFlexGridLib.AxMSFlexGrid, button As Button)
        Ui.Answers.Enqueue("Yes")
        Ui.Run(Sub()
                   grid.Row = 1
                   Ui.Raise(button, "OnClick")
               End Sub)
    End Sub

    <Fact>
    Public Sub PeriodicInputsLoadTheWageRecalculateOnHoursAndTakeAdditionsDeductionsAndAPayslip()
        Payroll.Open()
        Dim w = OpenWages()
        Ui.Run(Sub()
                   w.txtHrs.Text = "160"
                   w.txtHrs15.Text = "10"
               End Sub)
        ' 160 h at 100 and 10 h at 150: gross 17500, in the 15000-20000 bracket (2000); UIF 1% of 17500.
        Assert.Equal({16000D, 1500D, 2000D, 175D, 15325D}, {Wage("HRSamount"), Wage("HRS15amount"), Wage("Tax"), Wage("UIF"), Wage("TotNetPay")})
        AddItem(w.cmdAdd_Addition, "500")
        ' Gross 18000: tax 2000; UIF 1% of the ceiling 17712.
        Assert.Equal({500D, 18000D, 177.12D, 15822.88D}, {Wage("TotAdd"), Wage("TotGPay"), Wage("UIF"), Wage("TotNetPay")})
        EditItem(w.grdAdd, "800")
        ' frmWages takes clicks again after the edit dialog and after the payslip.
        Dim enabled As New List(Of Boolean)
        Ui.Run(Sub() enabled.Add(w.Enabled))
        Assert.Equal({800D, 18300D, 177.12D, 16122.88D}, {Wage("TotAdd"), Wage("TotGPay"), Wage("UIF"), Wage("TotNetPay")})
        DeleteItem(w.grdAdd, w.cmdAddDell)
        Assert.Equal({0D, 17500D, 15325D}, {Wage("TotAdd"), Wage("TotGPay"), Wage("TotNetPay")})
        AddItem(w.cmdAdd_Subtraction, "300")
        Assert.Equal({2475D, 15025D}, {Wage("TotSub"), Wage("TotNetPay")})
        EditItem(w.grdSub, "250")
        Assert.Equal({2425D, 15075D}, {Wage("TotSub"), Wage("TotNetPay")})
        ' The payslip (frmdetail, a modal viewer with no form name) is read and closed by a timer.
        Dim slip As DataTable = Nothing
        Ui.Run(Sub()
                   Dim t As New Timer With {.Interval = 100}
                   AddHandler t.Tick, Sub()
                                          Dim f = Application.OpenForms.OfType(Of frmdetail).FirstOrDefault(Function(x) x.Visible)
                                          If f Is Nothing Then Return
                                          t.Stop()
                                          slip = CType(f.CRViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).Database.Tables(0).Data
                                          f.Close()
                                      End Sub
                   t.Start()
                   Ui.Raise(w.Command1, "OnClick")
               End Sub)
        Ui.Run(Sub() enabled.Add(w.Enabled))
        DeleteItem(w.grdSub, w.cmdSubRemove)
        Assert.Equal({2175D, 15325D}, {Wage("TotSub"), Wage("TotNetPay")})
        Assert.Equal(0, Db.Rows("4PAY", "SELECT * FROM WageAdd").Count + Db.Rows("4PAY", "SELECT * FROM WageSub").Count)
        Assert.Equal(15075D, CDec(slip.Rows(0)("TotNetPay")))
        Assert.Equal({True, True}, enabled)
        ' A cleared overtime box pays no overtime.
        Ui.Run(Sub() w.txtHrs15.Text = "")
        Assert.Equal({0D, 16000D}, {Wage("HRS15amount"), Wage("TotHPay")})
        Assert.Empty(Ui.Messages.Where(Function(m) m.Contains("error")))
        Ui.Run(Sub() Ui.Raise(w.cmdBM, "OnClick"))
    End Sub
    <Fact>
    Public Sub StaticAdditionOfTheEmployeeFormCountsInTheWage()
        Payroll.Open()
        ' Maintain Static Information: Ann's form, Add Addition (frm_Addition): 500 of the Bonus.
        Ui.OnForm("frmStaffList", Sub(list)
                                      Ui.OnForm("frmEmployDet", Sub(f)
                                                                    Ui.OnForm("frm_Addition", Sub(a)
                                                                                                  Ui.Find(Of ComboBox)(a, "cboAddList").SelectedIndex = 0
                                                                                                  Ui.Find(Of TextBox)(a, "txtAmount").Text = "500.00"
                                                                                                  Ui.Find(Of Button)(a, "cmdSave").PerformClick()
                                                                                              End Sub)
                                                                    Ui.Find(Of Button)(f, "cmdAdd_Addition").PerformClick()
                                                                    f.Close()
                                                                End Sub)
                                      Dim grid = Ui.Find(Of DataGridView)(list, "DataList3")
                                      grid.CurrentCell = grid.Rows(0).Cells(0)
                                      GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, 0)})
                                      Global.pay.My.MyProject.Forms.frmEmployDet.Dispose()
                                      list.Close()
                                  End Sub)
        Payroll.Click("Wages Maintenance", "Maintain Static Information")
        Dim w = OpenWages()
        Dim shown = ""
        Ui.Run(Sub()
                   shown = w.grdCurrAdd.get_TextMatrix(1, 2)
                   w.txtHrs.Text = "173"
               End Sub)
        ' 173 h at 100 and the 500: gross 17800, tax 2000, UIF 1% of the ceiling 17712.
        Assert.Equal("Bonus", shown)
        Assert.Equal({17800D, 15622.88D}, {Wage("TotGPay"), Wage("TotNetPay")})
        Ui.Run(Sub() Ui.Raise(w.cmdBM, "OnClick"))
    End Sub

    <Fact>
    Public Sub AFortnightlyWageIsPaidOnTwoWeeksOfHoursLessItsContributionsPastWageId32767()
        ' Ann: 9000 a fortnight over 2 x 45 weekly hours; a pension (contribution) of 1000; wage IDs past 32767.
        Db.Exec("4PAY", "UPDATE PersonData SET PersonData_Salary = 9000, PersonData_Interval = 'Fortnightly'")
        Db.Exec("4PAY", "INSERT INTO TaxTables (FrequencyID, CompanyID, [Min], [Max], U65, O65, O75) VALUES (2, 1, 0, 8500, 100, 0, 0), (2, 1, 8501, 20000, 900, 0, 0)")
        Db.Exec("4PAY", "INSERT INTO Subtraction (SubtractionID, Subtraction_Code, Subtraction_Name, PercAmountID, DeductionTypeID, CompanyID) VALUES (11, '200', 'Pension', 2, 3, 1)")
        Db.Exec("4PAY", "INSERT INTO PersonSub (PersonSub_PersonID, PersonSub_SubtractionID, PersonSub_SubtractionCode, PersonSub_SubtractionName, PersonSub_Amount) VALUES (1, 11, '200', 'Pension', 1000)")
        Db.Exec("4PAY", "SET IDENTITY_INSERT Wages ON")
        Db.Exec("4PAY", "INSERT INTO Wages (WageID, Wage_PersonID, Wage_PayPeriodNumber, Interval) VALUES (40000, 9, 0, 0)")
        Payroll.Open()
        Dim w = OpenWages()
        Ui.Run(Sub() w.txtHrs.Text = "90")
        ' 90 h at 100 less the 1000: taxable 8000, tax 100, UIF 1% of 8000.
        Assert.Equal({9000D, 100D, 80D}, {Wage("HRSamount"), Wage("Tax"), Wage("UIF")})
        Ui.Run(Sub() Ui.Raise(w.cmdBM, "OnClick"))
    End Sub

    ' Tax and UIF as frmWages works them out (CalculateTaxAndUIF) for a taxable amount and interval.
    Private Function TaxAndUif(taxable As Double, interval As Integer) As Double()
        Dim tax, uif As Double
        Ui.Run(Sub()
                   Dim f As New frmWages
                   f.CalculateTaxAndUIF(tax, uif, interval, taxable, True, True)
                   f.Dispose()
               End Sub)
        Return {tax, uif}
    End Function

    <Fact>
    Public Sub TaxComesFromTheIntervalsBracketAndUifStopsAtTheCeiling()
        Payroll.Open()
        ' A form with no employee loaded has no date of birth (0001): the 75-and-over column (O75).
        ' Monthly 17500: bracket 15000-20000, UIF 1%; weekly 4000: the weekly bracket.
        Assert.Equal({1600.0, 175.0}, TaxAndUif(17500, 3))
        Assert.Equal({200.0, 40.0}, TaxAndUif(4000, 1))
        ' Above the ceiling (17712) UIF stays at 1% of it.
        Assert.Equal({1600.0, 177.12}, TaxAndUif(19000, 3))
        ' No bracket holds 30000: the interval's highest bracket is taken.
        Assert.Equal({1600.0, 177.12}, TaxAndUif(30000, 3))
    End Sub

    <Fact>
    Public Sub ClockSummaryShowsTheClockHoursAndWritesThemIntoThePeriodsWages()
        For Each t In {"Clock1", "ClockSum"}
            Db.Exec("cyretia", "DELETE FROM " & t)
        Next
        Db.Exec("cyretia", "INSERT INTO Clock1 (Tina1_TinaID, PersonID, Tina_LoginDate1) VALUES (1, 7, '1/5/2026 8:00:00 AM')")
        Db.Exec("cyretia", "INSERT INTO ClockSum (PersonID, Tina_TotalHrsWorkeds) VALUES (7, '150:30:00')")
        ' Bob, listed after Ann, pays no tax.
        Db.Exec("4PAY", "INSERT INTO Person (PersonID, CompanyID, Person_FirstName, Person_LastName, Person_QuickAccess, Person_Disabled, POSPersonID) VALUES (2, 1, 'Bob', 'Roe', '2', 0, 8)")
        Db.Exec("4PAY", "INSERT INTO PersonData (PersonData_PersonID, EmployeeNo, PersonData_Salary, PersonData_Interval, PersonData_DOB, CalcTax) VALUES (2, 'E2', 17300, 'Monthly', @p0, 0)", Today.AddYears(-40))
        Db.Exec("cyretia", "INSERT INTO Clock1 (Tina1_TinaID, PersonID, Tina_LoginDate1) VALUES (2, 8, '1/5/2026 8:00:00 AM')")
        Db.Exec("cyretia", "INSERT INTO ClockSum (PersonID, Tina_TotalHrsWorkeds) VALUES (8, '160:00:00')")
        Dim shown As String = Nothing
        Ui.OnForm("frmDetailClock", Sub(f)
                                        Dim grid = Ui.Find(Of DataGridView)(f, "grdDetail")
                                        shown = CStr(grid.Rows(0).Cells(1).Value) & " " & CStr(grid.Rows(0).Cells(2).Value)
                                        grid.Rows(0).Cells(3).Value = "10:00"
                                        Ui.Find(Of Button)(f, "cmdUpdate").PerformClick()
                                    End Sub)
        Payroll.Open()
        Payroll.Click("Wages Maintenance", "Clock Summary")
        Assert.StartsWith("Ann 150:30", shown)
        ' 150.5 h at 100 and 10 h at 150: 16550, bracket 15000-20000; UIF 1%.
        Assert.Equal({150.5D, 15050D, 1500D, 16550D, 2000D, 165.5D}, {Wage("RegHRS"), Wage("HRSamount"), Wage("HRS15amount"), Wage("TotHPay"), Wage("Tax"), Wage("UIF")})
        Assert.Equal({160D, 0D}, Db.Rows("4PAY", "SELECT RegHRS, Tax FROM Wages WHERE Wage_PersonID = 2")(0).ItemArray.Select(Function(v) CDec(v)))
    End Sub
End Class
