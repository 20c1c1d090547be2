Imports pay

''' <summary>The payroll program's settings (company parameters, terminals, passwords) and its Help items.</summary>
Public Class PaySettingsTests
    Implements IDisposable

    Public Sub New()
        Ui.Reset()
        Payroll.Reset()
        For Each t In {"CompanyContributions", "TaxTables", "POS", "LeaveTypes", "Addition", "Subtraction", "CompanyAdditions", "CompanySubtractions", "EarnDeduct"}
            Db.Exec("4PAY", "DELETE FROM " & t)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Payroll.Close()
    End Sub

    ' Once a visible form that the test picks opens, the action gets it (on the UI thread); call inside Ui.Run.
    Private Failure As String
    Private Sub OnOpen(pick As Func(Of Form, Boolean), act As Action(Of Form))
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso pick(x))
                                If f Is Nothing Then Return
                                tm.Stop() : tm.Dispose()
                                Try
                                    act(f)
                                Catch ex As Exception
                                    Failure = ex.ToString() : f.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub
    Private Sub OnOpen(Of T As Form)(act As Action(Of T))
        OnOpen(Function(f) TypeOf f Is T, Sub(f) act(CType(f, T)))
    End Sub

    ' Company Parameters from frmCompanyList: the button (Add or Edit), the parameters form driven by act.
    Private Sub Parameters(button As String, act As Action(Of frmCompanyParameters), Optional row As Integer = 0)
        Dim list = Payroll.Opens("Utilities", "Company Parameters")
        Ui.Run(Sub()
                   Dim grid = Ui.Find(Of DataGridView)(list, "grdCompany")
                   grid.CurrentCell = grid.Rows(row).Cells(1)
                   OnOpen(Of frmCompanyParameters)(act)
                   Ui.Find(Of Button)(list, button).PerformClick()
               End Sub)
        Ui.Run(Sub()
                   Ui.Find(Of Button)(list, "Command2").PerformClick()
               End Sub)
        Assert.Null(Failure)
    End Sub

    <Fact>
    Public Sub CompanyParametersAddsACompanyThenEditsItsPeriodsAndContributions()
        Payroll.Open()
        Parameters("cmdAdd", Sub(p)
                                 p.txtCompanyName.Text = "Beta Foods" : p.txtCompanyAddress.Text = "1 Main Road" : p.txtEmailAddress.Text = "pay@beta.test"
                                 p.txtMonthlyWorkingHours.Text = "160" : p.txtMonthlyPeriodNo.Text = "3" : p.txtMonthlyPeriodsinYear.Text = "12"
                                 p.optUIFPerc.Checked = True : p.txtUIFEmployerRate.Text = "1"
                                 p.optEmployeeUIFAmount.Checked = True : p.txtUIFEmployeeRate.Text = "15"
                                 p.cmdExit.PerformClick()
                             End Sub)
        Dim c = Db.Rows("4PAY", "SELECT c.Company_Name, c.Company_Email, d.CompanyData_ID, d.CompanyData_NormalHours, d.CompanyData_Period, u.UIFPercAmount, u.UIFRate, u.EmployeeUIFPercAmount, u.EmployeeUIFRate FROM Company c JOIN CompanyData d ON d.CompanyID = c.CompanyID JOIN CompanyContributions u ON u.CompanyID = c.CompanyID WHERE c.CompanyID = 2")
        Assert.Equal({"Beta Foods", "pay@beta.test", "2", "160", "3", "1", "1", "2", "15"}, c(0).ItemArray.Select(Function(v) CStr(v)))
        ' Edit it (the second row of the list): period 4, the employee's UIF as a percentage.
        Parameters("cmdEdit", Sub(p)
                                  Assert.Equal("Beta Foods", p.txtCompanyName.Text)
                                  Assert.Equal("3", p.txtMonthlyPeriodNo.Text)
                                  p.txtMonthlyPeriodNo.Text = "4"
                                  p.optEmployeeUIFPerc.Checked = True : p.txtUIFEmployeeRate.Text = "1"
                                  p.cmdExit.PerformClick()
                              End Sub, 1)
        c = Db.Rows("4PAY", "SELECT d.CompanyData_Period, u.EmployeeUIFPercAmount, u.EmployeeUIFRate FROM CompanyData d JOIN CompanyContributions u ON u.CompanyID = d.CompanyID WHERE d.CompanyID = 2")
        Assert.Equal({"4", "1", "1"}, c(0).ItemArray.Select(Function(v) CStr(v)))
    End Sub

    <Fact>
    Public Sub CompanyParametersSavesEarningsDeductionsAndLeaveDurations()
        Db.Exec("4PAY", "INSERT INTO Addition (Addition_Code, Addition_Name, PercAmountID, CompanyID) VALUES ('601', 'Bonus', 2, 1), ('602', 'Overtime', 3, 1)")
        Db.Exec("4PAY", "INSERT INTO Subtraction (Subtraction_Code, Subtraction_Name, PercAmountID, CompanyID) VALUES ('100', 'Stock', 2, 1)")
        Db.Exec("4PAY", "INSERT INTO LeaveTypes (LeaveTypeID, LeaveType, Duration, CompanyID) VALUES (1, 'Annual', 15, 1)")
        Payroll.Open()
        ' Pick the code from the list, give its rate (a percentage, based on the bonus, or an amount) and save.
        Dim pick = Sub(code As String, rate As String, perc As Boolean)
                       OnOpen(Of frmEarningsDeductionList)(Sub(l)
                                                               Dim grid = l.Controls.OfType(Of DataGridView).First()
                                                               grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = code).Cells(1)
                                                               l.Controls.OfType(Of Button).First(Function(b) b.Text = "&Select").PerformClick()
                                                           End Sub)
                       OnOpen(Of frmCompanyEarnDeduct)(Sub(e)
                                                           e.txtRate.Text = rate : e.optAmt.Checked = Not perc : e.optPerc.Checked = perc
                                                           If perc Then e.cmdEarnDeduct.PerformClick()
                                                           e.cmdSave.PerformClick()
                                                       End Sub)
                   End Sub
        Dim grids As New List(Of String)
        Parameters("cmdEdit", Sub(p)
                                  p.txtCompanyAddress.Text = "1 Main Road" : p.txtEmailAddress.Text = "pay@acme.test"
                                  p.SSTab1.SelectedIndex = 2
                                  OnOpen(Of frmBaseEarnDeduct)(Sub(b)
                                                                   b.lstBaseEarnDeduct.SetItemChecked(b.lstBaseEarnDeduct.FindStringExact("601-Bonus"), True)
                                                                   b.cmdSave.PerformClick()
                                                               End Sub)
                                  pick("602", "10", True)
                                  p.cmdAdd.PerformClick()
                                  pick("100", "25", False)
                                  p.cmdAddSubs.PerformClick()
                                  ' A double-click on the listed addition opens it again: the rate is changed.
                                  OnOpen(Of frmCompanyEarnDeduct)(Sub(e)
                                                                      Assert.Equal("602-Overtime", e.txtCode.Text)
                                                                      e.txtRate.Text = "12"
                                                                      e.cmdSave.PerformClick()
                                                                  End Sub)
                                  p.grdAdd.Row = 1
                                  Ui.Raise(p.grdAdd, "OnDoubleClick")
                                  grids.Add(p.grdAdd.get_TextMatrix(1, 2) & " " & p.grdAdd.get_TextMatrix(1, 3))
                                  grids.Add(p.grdSubtract.get_TextMatrix(1, 2) & " " & p.grdSubtract.get_TextMatrix(1, 3))
                                  p.lvwLeaveTypes.Rows(0).Cells(2).Value = "21"
                                  p.cmdExit.PerformClick()
                              End Sub)
        Assert.Equal({"Overtime 12.0000", "Stock 25.0000"}, grids)
        Assert.Equal("602/12/1", CStr(Db.Rows("4PAY", "SELECT a.Addition_Code + '/' + CAST(CAST(c.Rate AS int) AS varchar) + '/' + CAST(c.PercAmt AS varchar) FROM CompanyAdditions c JOIN Addition a ON a.AdditionID = c.CodeID")(0)(0)))
        Assert.Equal("100/25/2", CStr(Db.Rows("4PAY", "SELECT s.Subtraction_Code + '/' + CAST(CAST(c.Rate AS int) AS varchar) + '/' + CAST(c.PercAmt AS varchar) FROM CompanySubtractions c JOIN Subtraction s ON s.SubtractionID = c.CodeID")(0)(0)))
        Assert.Equal("601/602/1", CStr(Db.Rows("4PAY", "SELECT b.Addition_Code + '/' + a.Addition_Code + '/' + CAST(e.AddSubID AS varchar) FROM EarnDeduct e JOIN Addition b ON b.AdditionID = e.EarnDeductID JOIN Addition a ON a.AdditionID = e.CodeID")(0)(0)))
        Assert.Equal("21", CStr(Db.Rows("4PAY", "SELECT Duration FROM LeaveTypes WHERE LeaveTypeID = 1")(0)(0)))
    End Sub

    <Fact>
    Public Sub CompanyParametersImportsATaxTableFromACsvFileAndListsItsRows()
        Dim csv = IO.Path.Combine(IO.Path.GetTempPath(), "paysettings-tax.csv")
        IO.File.WriteAllLines(csv, {"0,7000,0,0,0,0", "7000.01,12000,1260,18,0,0", "12000.01,99999,2160,26,0,0"})
        ' A file with a line cut short is imported first.
        Dim cut = IO.Path.Combine(IO.Path.GetTempPath(), "paysettings-tax-cut.csv")
        IO.File.WriteAllLines(cut, {"0,7000,0,0,0,0", "7000.01,12000"})
        Payroll.Open()
        Dim listed As List(Of String) = Nothing
        Parameters("cmdEdit", Sub(p)
                                  p.SSTab1.SelectedIndex = 2
                                  For Each file In {cut, csv}
                                      p.CommonDialogTax.FileName = file
                                      ' The open-file dialog comes up with the file already named: Return opens it.
                                      Dim key As New Threading.Thread(Sub()
                                                                          Threading.Thread.Sleep(3000)
                                                                          Process.Start(New ProcessStartInfo("xdotool", "key Return") With {.UseShellExecute = False}).WaitForExit()
                                                                      End Sub)
                                      key.Start()
                                      p.cmdImportTaxTable.PerformClick()
                                  Next
                                  listed = p.lvwTaxTables.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value) & "-" & CStr(r.Cells(2).Value)).ToList()
                                  p.cmdUndo.PerformClick()
                              End Sub)
        Assert.Equal({"0.00-7,000.00", "7,000.01-12,000.00", "12,000.01-99,999.00"}, listed)
        Assert.Contains(Ui.Messages, Function(m) m.Contains(" TaxTables could not all be imported: "))
        Assert.Contains(Ui.Messages, Function(m) m.EndsWith(" TaxTables have been imported successfully"))
        Dim rows = Db.Rows("4PAY", "SELECT [Min], [Anual], U65, FrequencyID, CompanyID FROM TaxTables ORDER BY [Min]")
        Assert.Equal({"7000.01", "1260", "18", "3", "1"}, rows(1).ItemArray.Select(Function(v) CStr(v)))
    End Sub
    <Fact>
    Public Sub CompanyNameChangeAsksTheLicenceServiceWhichRefuses()
        Db.Exec("4PAY", "INSERT INTO CompanyExt (CompanyID, Company_VNO) VALUES (1, 'V1001')")
        Db.Exec("4PAY", "UPDATE Company SET Company_Email = 'pay@acme.test' WHERE CompanyID = 1")
        Payroll.Open()
        Ui.Answers.Enqueue("Yes")
        Parameters("cmdEdit", Sub(p)
                                  OnOpen(Of FrmChangeCompanyName)(Sub(c)
                                                                      c.TxtCompanyName.Text = "Acme Payroll Holdings"
                                                                      c.cmdOK.PerformClick()
                                                                      c.cmdCancel.PerformClick()
                                                                  End Sub)
                                  p.cmdChangeCompanyName.PerformClick()
                                  p.cmdUndo.PerformClick()
                              End Sub)
        Assert.Equal("Are you sure to change the Company Name!", Ui.Messages(0))
        Assert.Equal("The licence server refuses SendMailtoCompanyNameChange.", Ui.Messages(1))
        Assert.Contains("SendMailtoCompanyNameChange: refused", IO.File.ReadAllText(Payroll.LicenceLog))
        Assert.Equal("Acme Payroll", Db.Rows("4PAY", "SELECT Company_Name FROM Company WHERE CompanyID = 1")(0)(0))
    End Sub

    <Fact>
    Public Sub MaintainTerminalsListsAndEditsTheTerminals()
        Db.Exec("4PAY", "INSERT INTO POS (POS_Name, POS_IPAddress) VALUES ('Server', 'localhost')")
        Payroll.Open()
        Dim f = Payroll.Opens("Utilities", "Maintain Terminals")
        Ui.Run(Sub()
                   Dim grid = f.Controls.OfType(Of DataGridView).First()
                   Assert.Equal("Server", grid.Rows(0).Cells(1).Value)
                   grid.Rows(0).Cells(2).Value = "127.0.0.1"
                   grid.Rows.Add(Nothing, "Till 2", "till2")
               End Sub)
        Ui.Run(Sub() f.Controls.OfType(Of Button).First(Function(b) b.Text = "&Save").PerformClick())
        Dim rows = Db.Rows("4PAY", "SELECT POS_Name, POS_IPAddress FROM POS ORDER BY POSID")
        Assert.Equal({"Server/127.0.0.1", "Till 2/till2"}, rows.Cast(Of DataRow).Select(Function(r) r(0) & "/" & r(1)))
        Ui.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub ACompanyAddedInParametersGetsItsFirstUserInMaintainPasswordsWhosePermissionsTheMenusFollow()
        Payroll.Open()
        Parameters("cmdAdd", Sub(p)
                                 p.txtCompanyName.Text = "Beta Foods" : p.txtCompanyAddress.Text = "1 Main Road" : p.txtEmailAddress.Text = "pay@beta.test"
                                 p.txtMonthlyWorkingHours.Text = "160" : p.txtMonthlyPeriodNo.Text = "1" : p.txtMonthlyPeriodsinYear.Text = "12"
                                 p.optUIFPerc.Checked = True : p.txtUIFEmployerRate.Text = "1" : p.optEmployeeUIFPerc.Checked = True : p.txtUIFEmployeeRate.Text = "1"
                                 p.cmdExit.PerformClick()
                             End Sub)
        Payroll.Close()
        ' No user yet: the menus open to Utilities, where Maintain Passwords is.
        Payroll.Open("Beta Foods")
        Assert.True(Payroll.Menu("Utilities").Enabled)
        Assert.False(Payroll.Menu("Help").Enabled)
        Dim list = Payroll.Opens("Utilities", "Mantain Passwords")
        Ui.Run(Sub()
                   OnOpen(Of frmUserPasswordsAE)(Sub(u)
                                                     u.txtUserName.Text = "sam" : u.txtFirstName.Text = "Sam" : u.txtLastName.Text = "Lee"
                                                     u.txtPassword.Text = "pw2" : u.txtconfirmPassword.Text = "pw2"
                                                     OnOpen(Of frmPermissions)(Sub(p)
                                                                                   Dim items = p.lstMenuItems.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("SecurityBit_Name"))).ToList()
                                                                                   p.lstMenuItems.SetItemChecked(items.IndexOf("Help"), True)
                                                                                   p.Close()
                                                                               End Sub)
                                                     u.cmdPermissions.PerformClick()
                                                     u.cmdSaveUser.PerformClick()
                                                 End Sub)
                   Ui.Find(Of Button)(list, "cmdAdd").PerformClick()
               End Sub)
        Dim names As New List(Of String)
        Ui.Run(Sub()
                   For Each i As ListViewItem In Ui.Find(Of ListView)(list, "lvwUserPasswords").Items
                       names.Add(i.SubItems(1).Text)
                   Next
                   list.Enabled = True
                   Ui.Find(Of Button)(list, "Command2").PerformClick()
               End Sub)
        Assert.Null(Failure)
        Assert.Equal({"sam"}, names)
        Assert.Equal("32", CStr(Db.Rows("4PAY", "SELECT SecurityBit FROM UserPasswords WHERE UserName = 'sam' AND CompanyID = 2")(0)(0)))
        ' Logged in again, the menus open to that user's permissions.
        Payroll.Close()
        Payroll.Open("Beta Foods")
        Assert.True(Payroll.Menu("Help").Enabled)
        Assert.False(Payroll.Menu("Utilities").Enabled)
    End Sub

    <Fact>
    Public Sub HelpItemsDoWhatTheirCodeSays()
        Payroll.Open()
        Payroll.Click("Help", "Show Help")
        Payroll.Click("Help", "Check For Update")
        Assert.Equal({"Please copy the 4PAY4CleverDummies.chm to the c:\4pay folder", "No Update is available!"}, Ui.Messages)
        Dim upgrade = Payroll.Opens("Help", "Download Latest 4PAY Upgrade")
        Ui.Run(Sub()
                   Assert.Equal("4PAY Upgrade", upgrade.Text)
                   Assert.Equal("New 4PAY Upgrade is available.", CType(upgrade, frmCheckforUpdate).Label2.Text)
                   upgrade.Close()
               End Sub)
        ' The EULA file is the product's and isn't here: the form shows without its text.
        Dim eula = Payroll.Opens("Help", "View EULA")
        Ui.Run(Sub()
                   Dim f = CType(eula, frmRegisterAgree)
                   Assert.Equal("4PAY EULA", f.Text)
                   Assert.Equal("", f.Text1.Text)
                   Assert.False(f.Command1.Visible)
                   f.Command2.PerformClick()
               End Sub)
    End Sub
End Class
