Imports pay

''' <summary>Employees and leave (002_pay): static information, leave inputs, leave types.</summary>
Public Class PayEmployeeTests
    Implements IDisposable

    Public Sub New()
        Ui.Reset()
        Payroll.Reset()
        For Each t In {"Person", "PersonData", "PersonAdd", "PersonSub", "Addition", "Subtraction", "Department", "Positions", "Loan", "Wages", "LeaveTypes", "LeaveTran", "Person_WorkingDays", "Holidays"}
            Db.Exec("4PAY", "DELETE FROM " & t)
        Next
        Db.Exec("4PAY", "INSERT INTO Person (PersonID, CompanyID, Person_FirstName, Person_LastName, Person_QuickAccess, Person_Disabled) VALUES (1, 1, 'Ann', 'Lee', '1', 0)")
        Db.Exec("4PAY", "INSERT INTO PersonData (PersonData_PersonID, PersonData_Salary, PersonData_Interval, PersonData_Sex, PersonData_EmployDate) VALUES (1, 5000, 'Monthly', 'Female', @p0)", Today.AddYears(-3))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Exit disposes the staff list, which the tests close instead (a modal form disposing itself leaves its owner disabled under Mono).
        If Payroll.Main IsNot Nothing Then Ui.Run(Sub() Global.pay.My.MyProject.Forms.frmStaffList.Dispose())
        Payroll.Close()
    End Sub

    Private Function PersonData(column As String) As Object
        Return Db.Rows("4PAY", "SELECT " & column & " FROM PersonData WHERE PersonData_PersonID = 1")(0)(0)
    End Function

    ' Double-clicks the named row of the staff list.
    Private Sub Pick(list As Form, name As String)
        Dim grid = Ui.Find(Of DataGridView)(list, "DataList3")
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = name)
        grid.CurrentCell = row.Cells(0)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row.Index)})
    End Sub

    Private Sub Leave(f As Form, box As String, text As String)
        Dim c = Ui.Find(Of Control)(f, box)
        c.Text = text
        Ui.Raise(c, "OnLeave")
    End Sub

    <Fact>
    Public Sub StaticInformationEditsAnEmployeeAddsStaticAdditionAndDeductionAndCreatesANewOne()
        Db.Exec("4PAY", "INSERT INTO Department (Department_Name, CompanyID) VALUES ('Sales', 1)")
        Db.Exec("4PAY", "INSERT INTO Addition (Addition_Code, Addition_Name) VALUES ('601', 'Bonus')")
        Db.Exec("4PAY", "SET IDENTITY_INSERT Subtraction ON") ' not 2, the static loan repayment
        Db.Exec("4PAY", "INSERT INTO Subtraction (SubtractionID, Subtraction_Code, Subtraction_Name) VALUES (10, '100', 'Stock')")
        Payroll.Open()
        Dim listed As List(Of String) = Nothing, relisted As List(Of String) = Nothing, colours = 0
        Ui.OnForm("frmStaffList", Sub(list)
                                      Dim grid = Ui.Find(Of DataGridView)(list, "DataList3")
                                      listed = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
                                      ' The colours in the first name's cell as drawn: its background and border, and the name's.
                                      Dim cell = grid.GetCellDisplayRectangle(0, 0, True)
                                      Using bmp As New Drawing.Bitmap(grid.Width, grid.Height)
                                          grid.DrawToBitmap(bmp, New Drawing.Rectangle(Drawing.Point.Empty, grid.Size))
                                          colours = (From x In Enumerable.Range(cell.Left, cell.Width) From y In Enumerable.Range(cell.Top, cell.Height) Select bmp.GetPixel(x, y)).Distinct().Count()
                                      End Using
                                      Ui.OnForm("frmEmployDet", Sub(f)
                                                                    Leave(f, "txtAddress01", "12 Main Rd")
                                                                    Leave(f, "txtBankName", "First Bank")
                                                                    Leave(f, "txtPay", "6500.00")
                                                                    Leave(f, "txtInterval", "Weekly")
                                                                    Ui.Find(Of ComboBox)(f, "cboDepartment").SelectedIndex = 0
                                                                    Ui.Find(Of DateTimePicker)(f, "dtpDateEmployed").Value = #3/2/2020#
                                                                    Ui.OnForm("frm_Subtraction", Sub(a)
                                                                                                     Ui.Find(Of ComboBox)(a, "cboSubList").SelectedIndex = 0
                                                                                                     Ui.Find(Of TextBox)(a, "txtAmount").Text = "40.00"
                                                                                                     Ui.Find(Of Button)(a, "cmdSave").PerformClick()
                                                                                                 End Sub)
                                                                    Ui.Find(Of Button)(f, "cmdAdd_Subtraction").PerformClick()
                                                                    Ui.OnForm("frm_Addition", Sub(a)
                                                                                                  ' Save without an amount (the dialog, closed before, keeps its last): the error dialog, Continue, and the dialog goes on.
                                                                                                  Ui.Find(Of TextBox)(a, "txtAmount").Text = ""
                                                                                                  Ui.AsUser(AddressOf Ui.Find(Of Button)(a, "cmdSave").PerformClick)
                                                                                                  Ui.Find(Of ComboBox)(a, "cboAddList").SelectedIndex = 0
                                                                                                  Ui.Find(Of TextBox)(a, "txtAmount").Text = "250.00"
                                                                                                  Ui.Find(Of Button)(a, "cmdSave").PerformClick()
                                                                                              End Sub)
                                                                    Ui.Find(Of Button)(f, "cmdAdd_Addition").PerformClick()
                                                                    f.Close()
                                                                End Sub)
                                      Pick(list, "Ann Lee")
                                      ' Back To Main disposes the form (a new one for Create New); closed by the test, it is disposed here.
                                      Global.pay.My.MyProject.Forms.frmEmployDet.Dispose()
                                      Ui.OnForm("frmEmployDet", Sub(f)
                                                                    Leave(f, "txtFirstName", "Bob")
                                                                    Leave(f, "txtLastName", "Ray")
                                                                    f.Close()
                                                                End Sub)
                                      Ui.Find(Of Button)(list, "cmdCreateNew").PerformClick()
                                      Ui.Find(Of Button)(list, "cmdSearch").PerformClick()
                                      relisted = Ui.Find(Of DataGridView)(list, "DataList3").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
                                      list.Close()
                                  End Sub)
        Payroll.Click("Wages Maintenance", "Maintain Static Information")
        Assert.Equal({"Ann Lee"}, listed)
        Assert.True(colours > 2, "the name is not drawn")
        Assert.Contains("Conversion from string """" to type 'Double' is not valid.", Ui.Messages)
        Assert.Equal("12 Main Rd", PersonData("PersonData_Address1"))
        Assert.Equal("First Bank", PersonData("PersonData_BankName"))
        Assert.Equal(6500D, CDec(PersonData("PersonData_Salary")))
        Assert.Equal("Weekly", PersonData("PersonData_Interval"))
        Assert.Equal("Sales", PersonData("PersonData_Department"))
        Assert.Equal(#3/2/2020#, CDate(PersonData("PersonData_EmployDate")).Date)
        Assert.Equal(250D, CDec(Db.Rows("4PAY", "SELECT PersonAdd_Amount FROM PersonAdd WHERE PersonAdd_PersonID = 1 AND PersonAdd_AdditionCode = '601'")(0)(0)))
        Assert.Equal(40D, CDec(Db.Rows("4PAY", "SELECT PersonSub_Amount FROM PersonSub WHERE PersonSub_PersonID = 1 AND PersonSub_SubtractionCode = '100'")(0)(0)))
        Assert.Equal({"Ann Lee", "Bob Ray"}, relisted)
    End Sub
    <Fact>
    Public Sub LeaveInputsCountWorkingDaysRefuseLeaveBeyondWhatIsDueAndRemoveUnprocessedLeave()
        ' The company's leave type is all that the employee's entitlement (PersonAllowedLeave) takes.
        Db.Exec("4PAY", "INSERT INTO LeaveTypes (LeaveTypeID, LeaveType, Duration, CompanyID) VALUES (1, 'Annual', 15, 1)")
        Db.Exec("4PAY", "INSERT INTO Person_WorkingDays (PersonID, Mon, Tue, Wed, Thur, Fri, Sat, Sun) VALUES (1, 1, 1, 1, 1, 1, 0, 0)")
        Db.Exec("4PAY", "INSERT INTO LeaveTran (LeaveTranID, PersonID, WagePeriodNumber, LeaveType, Days, DateStarted, DateEnded, Processed) VALUES (1, 1, 1, 1, 4, '2025-01-06', '2025-01-09', 1), (2, 1, 1, 1, 3, '2025-02-03', '2025-02-05', 0)")
        Payroll.Open()
        ' Monday 2 March 2026 to Friday 13 March: ten weekdays, one of them a holiday added in Edit Holidays,
        ' its day picked in the calendar (which keeps the picker's time of day).
        Dim holidays = CType(Payroll.Opens("Wages Maintenance", "Edit Holidays"), frmHolidaysList)
        Ui.OnForm("frmHolidays", Sub(f)
                                     Dim e = CType(f, frmHolidays)
                                     e.txtHolidays.Text = "Fair"
                                     e.DTPicker1.Value = #3/4/2026#.Add(CDate(e.DTPicker1.Value).TimeOfDay)
                                     e.cmdClose.PerformClick()
                                 End Sub)
        Ui.Run(Sub()
                   holidays.cmdNew.PerformClick()
                   holidays.Close()
               End Sub)
        Dim days = "", due = "", left As List(Of Object) = Nothing
        Ui.OnForm("frmStaffList", Sub(list)
                                      Ui.OnForm("frmLeavemanagement", Sub(f)
                                                                          Dim grid = Ui.Find(Of DataGridView)(f, "lvwLeavemenagement")
                                                                          ' The processed entry stays, the unprocessed one goes.
                                                                          For Each id In {1, 2}
                                                                              grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = id).Cells(1)
                                                                              Ui.Answers.Enqueue("Yes")
                                                                              Ui.Find(Of Button)(f, "cmdDelete").PerformClick()
                                                                          Next
                                                                          left = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value).ToList()
                                                                          CType(Ui.Find(Of Control)(f, "cboLeaveTypes"), AxMSDataListLib.AxDataCombo).BoundText = "1"
                                                                          due = Ui.Find(Of TextBox)(f, "txtDaysDue").Text
                                                                          Ui.Find(Of DateTimePicker)(f, "DTPicker1").Value = #3/2/2026#
                                                                          Ui.Find(Of DateTimePicker)(f, "DTPicker2").Value = #3/31/2026#
                                                                          ' Exit saves only what passes its checks: 20 days are more than the 8 due (15 a year less the 7 taken when the form opened).
                                                                          Ui.Find(Of Button)(f, "cmdClose").PerformClick()
                                                                          Ui.Find(Of DateTimePicker)(f, "DTPicker2").Value = #3/13/2026#
                                                                          days = Ui.Find(Of TextBox)(f, "txtDays").Text
                                                                          f.Close()
                                                                      End Sub)
                                      Pick(list, "Ann Lee")
                                      list.Close()
                                  End Sub)
        Payroll.Click("Wages Maintenance", "Leave Inputs")
        Assert.Equal({CObj(1)}, left)
        Assert.Contains(Ui.Messages, Function(m) m.Contains("already ended therefore can't be deleted"))
        Assert.Equal("8", due)
        Assert.Contains(Ui.Messages, Function(m) m.Contains("greater than the days due"))
        Assert.Equal("9", days)
        Assert.Equal(1, Db.Rows("4PAY", "SELECT * FROM LeaveTran").Count)
    End Sub
    <Fact>
    Public Sub LeaveTypesAddsAndEditsALeaveType()
        Payroll.Open()
        Dim listed As List(Of String) = Nothing
        Ui.OnForm("frmLeaveTypes", Sub(list)
                                       Ui.OnForm("frmLeaveTypesAE", Sub(f)
                                                                        Ui.Find(Of TextBox)(f, "txtLeaveDescription").Text = "Study"
                                                                        Ui.Find(Of TextBox)(f, "txtDuration").Text = "5"
                                                                        Ui.Find(Of Button)(f, "cmdExit").PerformClick()
                                                                    End Sub)
                                       Ui.Find(Of Button)(list, "cmdNew").PerformClick()
                                       Ui.OnForm("frmLeaveTypesAE", Sub(f)
                                                                        Ui.Find(Of TextBox)(f, "txtDuration").Text = "7"
                                                                        Ui.Find(Of Button)(f, "cmdExit").PerformClick()
                                                                    End Sub)
                                       Dim grid = Ui.Find(Of DataGridView)(list, "lvwLeaveTypes")
                                       grid.CurrentCell = grid.Rows(0).Cells(1)
                                       GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, 0)})
                                       listed = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value & " " & r.Cells(2).Value)).ToList()
                                       list.Close()
                                   End Sub)
        Payroll.Click("Utilities", "Leave Types")
        Assert.Equal({"Study 7"}, listed)
        Assert.Equal(7, CInt(Db.Rows("4PAY", "SELECT Duration FROM LeaveTypes WHERE LeaveType = 'Study' AND CompanyID = 1")(0)(0)))
    End Sub
End Class
