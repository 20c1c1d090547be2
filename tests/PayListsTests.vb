Imports System.Reflection
Imports pay

''' <summary>
''' The payroll catalogues under Wages Maintenance (additions, subtractions, holidays,
''' departments, positions) and the Employee Detail List report, behind the licence check.
''' </summary>
Public Class PayListsTests
    Implements IDisposable

    Public Sub New()
        Ui.Reset()
        Payroll.Reset()
        For Each t In {"Addition", "Subtraction", "Holidays", "Department", "Positions", "Person", "PersonData"}
            Db.Exec("4PAY", "DELETE FROM " & t)
        Next
        Payroll.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Payroll.Close()
    End Sub

    ' The texts of a grid's column, below the header row of a flex grid (from = 1) or all rows (0).
    Private Shared Function Column(g As DataGridView, col As Integer, Optional from As Integer = 1) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow).Skip(from).Select(Function(r) CStr(r.Cells(col).Value)).ToList()
    End Function

    ' A double click on the grid's row, as the user's.
    Private Shared Sub DoubleClick(g As DataGridView, row As Integer)
        g.CurrentCell = g.Rows(row).Cells(1)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(1, row)})
        Ui.Raise(g, "OnDoubleClick")
    End Sub

    Private Shared Function Rows(sql As String) As List(Of String)
        Return Db.Rows("4PAY", sql).Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToList()
    End Function

    <Fact>
    Public Sub AdditionListListsSearchesAddsAndEditsAndWarnsOfADuplicateCode()
        Db.Exec("4PAY", "INSERT INTO Addition (Addition_Code, Addition_Name, PercAmountID, EarningTypeID, Active, Visible, Editable, CompanyID) VALUES " &
                "('020','Bonus',3,4,0,1,1,1), ('010','Overtime',2,1,1,1,1,1), ('015','Elsewhere',2,1,1,1,1,2)")
        Dim list = CType(Payroll.Opens("Wages Maintenance", "Edit Addition List"), frmAdditionList)
        Dim shown As List(Of String) = Nothing, found As List(Of String) = Nothing
        Ui.Run(Sub()
                   shown = Enumerable.Range(1, 2).Select(Function(r) String.Join("|", Enumerable.Range(1, 5).Select(Function(c) list.grdAdd.get_TextMatrix(r, c)))).ToList()
                   list.txtSearch.Text = "bon"
                   found = Column(list.grdAdd, 2)
               End Sub)
        Assert.Equal({"010|Overtime|Amount|Earning|Active", "020|Bonus|Percentage|Fringe Benefit|Inactive"}, shown)
        Assert.Equal({"Bonus"}, found)

        ' New: a code already in use is warned of when the box is left; then a free one is saved.
        Ui.OnForm("frmAdditionEdit", Sub(f)
                                         Dim e = CType(f, frmAdditionEdit)
                                         e.txtCode.Text = "010"
                                         Ui.Raise(e.txtCode, "OnLeave")
                                         e.txtCode.Text = "030"
                                         e.txtName.Text = "Travel"
                                         e.cboPercAmount.BoundText = "2"
                                         e.cboEarningType.BoundText = "5"
                                         e.cmdExit.PerformClick()
                                     End Sub)
        Ui.Run(Sub()
                   list.txtSearch.Text = ""
                   list.cmdNew.PerformClick()
                   found = Column(list.grdAdd, 2)
               End Sub)
        Assert.Equal({"This code already exists"}, Ui.Messages)
        Assert.Equal({"Overtime", "Bonus", "Travel"}, found)

        ' Edit: a double click on Bonus opens it; renamed, made active, amount.
        Ui.OnForm("frmAdditionEdit", Sub(f)
                                         Dim e = CType(f, frmAdditionEdit)
                                         Assert.Equal("Bonus", e.txtName.Text)
                                         Assert.Equal("Percentage", e.cboPercAmount.Text)
                                         e.txtName.Text = "Year Bonus"
                                         e.cboPercAmount.BoundText = "2"
                                         e.chkActive.Checked = True
                                         e.cmdExit.PerformClick()
                                     End Sub)
        Ui.Run(Sub()
                   DoubleClick(list.grdAdd, 2)
                   list.Close()
               End Sub)
        Assert.Equal({"010|Overtime|2|1|True|1", "020|Year Bonus|2|4|True|1", "030|Travel|2|5|True|1"},
                     Rows("SELECT Addition_Code, Addition_Name, PercAmountID, EarningTypeID, Active, CompanyID FROM Addition WHERE CompanyID = 1 ORDER BY Addition_Code"))
    End Sub

    <Fact>
    Public Sub SubtractionListListsSearchesAddsAndEditsAndRefusesADuplicateCode()
        Db.Exec("4PAY", "INSERT INTO Subtraction (Subtraction_Code, Subtraction_Name, PercAmountID, DeductionTypeID, Active, Visible, Editable, CompanyID) VALUES " &
                "('060','Union',2,1,1,1,1,1), ('070','Pension',3,3,1,1,1,1)")
        Dim list = CType(Payroll.Opens("Wages Maintenance", "Edit Subtraction List"), frmSubtractionList)
        Dim shown As List(Of String) = Nothing, found As List(Of String) = Nothing
        Ui.Run(Sub()
                   shown = Enumerable.Range(1, 2).Select(Function(r) String.Join("|", Enumerable.Range(1, 5).Select(Function(c) list.grdSub.get_TextMatrix(r, c)))).ToList()
                   list.txtSearch.Text = "070"
                   found = Column(list.grdSub, 2)
               End Sub)
        Assert.Equal({"060|Union|Amount|Deduction|Active", "070|Pension|Percentage|Contribution|Active"}, shown)
        Assert.Equal({"Pension"}, found)

        ' New: saving under a code in use is refused with a warning, the dialog stays; a free code saves.
        Ui.OnForm("frmSubtractionEdit", Sub(f)
                                            Dim e = CType(f, frmSubtractionEdit)
                                            e.txtCode.Text = "060"
                                            e.txtName.Text = "Canteen"
                                            e.cboPercAmount.BoundText = "2"
                                            e.cboDeductionType.BoundText = "1"
                                            e.cmdExit.PerformClick()
                                            Assert.False(e.IsDisposed)
                                            e.txtCode.Text = "080"
                                            e.cmdExit.PerformClick()
                                        End Sub)
        Ui.Run(Sub()
                   list.txtSearch.Text = ""
                   list.cmdNew.PerformClick()
                   found = Column(list.grdSub, 2)
               End Sub)
        Assert.Equal({"This code already exists"}, Ui.Messages)
        Assert.Equal({"Union", "Pension", "Canteen"}, found)

        Ui.OnForm("frmSubtractionEdit", Sub(f)
                                            Dim e = CType(f, frmSubtractionEdit)
                                            Assert.Equal("Union", e.txtName.Text)
                                            e.txtName.Text = "Union Fees"
                                            e.chkActive.Checked = False
                                            e.cmdExit.PerformClick()
                                        End Sub)
        Ui.Run(Sub()
                   DoubleClick(list.grdSub, 1)
                   list.Close()
               End Sub)
        Assert.Equal({"060|Union Fees|2|1|False", "070|Pension|3|3|True", "080|Canteen|2|1|True"},
                     Rows("SELECT Subtraction_Code, Subtraction_Name, PercAmountID, DeductionTypeID, Active FROM Subtraction WHERE CompanyID = 1 ORDER BY Subtraction_Code"))
    End Sub

    <Fact>
    Public Sub HolidaysAreAddedEditedAndDeleted()
        Db.Exec("4PAY", "INSERT INTO Holidays (Description, HolidayDate, CompanyID) VALUES ('Christmas Day', '2026-12-25', 1), ('Elsewhere', '2026-01-02', 2)")
        Dim list = CType(Payroll.Opens("Wages Maintenance", "Edit Holidays"), frmHolidaysList)
        Dim shown As List(Of String) = Nothing
        Ui.OnForm("frmHolidays", Sub(f)
                                     Dim e = CType(f, frmHolidays)
                                     e.txtHolidays.Text = "New Year's Day"
                                     e.DTPicker1.Value = New Date(2026, 1, 1)
                                     e.cmdClose.PerformClick()
                                 End Sub)
        Ui.Run(Sub()
                   list.cmdNew.PerformClick()
                   shown = Column(list.lvwHoliday, 1, 0)
               End Sub)
        Assert.Equal({"New Year's Day", "Christmas Day"}, shown)

        ' Edit: a double click on Christmas Day opens it with its date; moved a day on.
        Dim dateShown = ""
        Ui.OnForm("frmHolidays", Sub(f)
                                     Dim e = CType(f, frmHolidays)
                                     dateShown = e.txtDate.Text
                                     e.txtHolidays.Text = "Boxing Day"
                                     e.DTPicker1.Value = New Date(2026, 12, 26)
                                     e.cmdClose.PerformClick()
                                 End Sub)
        Ui.Run(Sub() DoubleClick(list.lvwHoliday, 1))
        Assert.Equal("12/25/2026", dateShown)
        Assert.Equal({"New Year's Day|1/1/2026 12:00:00 AM", "Boxing Day|12/26/2026 12:00:00 AM"},
                     Rows("SELECT Description, HolidayDate FROM Holidays WHERE CompanyID = 1 ORDER BY HolidayDate"))

        ' Delete, once confirmed.
        Ui.Answers.Enqueue("Yes")
        Ui.Run(Sub()
                   list.lvwHoliday.CurrentCell = list.lvwHoliday.Rows(0).Cells(1)
                   list.cmdDelete.PerformClick()
                   shown = Column(list.lvwHoliday, 1, 0)
                   list.Close()
               End Sub)
        Assert.Equal({"Boxing Day"}, shown)
        Assert.Equal({"Boxing Day|12/26/2026 12:00:00 AM"}, Rows("SELECT Description, HolidayDate FROM Holidays WHERE CompanyID = 1"))
    End Sub

    <Fact>
    Public Sub DepartmentsAreAddedAndEdited()
        Db.Exec("4PAY", "INSERT INTO Department (Department_Name, CompanyID) VALUES ('Sales', 1), ('Elsewhere', 2)")
        Dim list = CType(Payroll.Opens("Wages Maintenance", "Edit Departments"), frmDepartments)
        Dim shown As List(Of String) = Nothing
        Ui.OnForm("frmdepartment", Sub(f)
                                       Dim e = CType(f, frmdepartment)
                                       e.txtDepartment.Text = "Accounts"
                                       e.cmdSave.PerformClick()
                                   End Sub)
        Ui.Run(Sub()
                   list.cmdNew.PerformClick()
                   shown = list.DataListDepartments.Items.Cast(Of String).ToList()
               End Sub)
        Assert.Equal({"Accounts", "Sales"}, shown)

        Ui.OnForm("frmdepartment", Sub(f)
                                       Dim e = CType(f, frmdepartment)
                                       Assert.Equal("Sales", e.txtDepartment.Text)
                                       e.txtDepartment.Text = "Sales & Marketing"
                                       e.cmdSave.PerformClick()
                                   End Sub)
        Ui.Run(Sub()
                   list.DataListDepartments.SelectedIndex = 1
                   Ui.Raise(list.DataListDepartments, "OnDoubleClick")
                   shown = list.DataListDepartments.Items.Cast(Of String).ToList()
                   list.Close()
               End Sub)
        Assert.Equal({"Accounts", "Sales & Marketing"}, shown)
        Assert.Equal({"Accounts|1", "Elsewhere|2", "Sales & Marketing|1"}, Rows("SELECT Department_Name, CompanyID FROM Department ORDER BY 1"))
    End Sub

    <Fact>
    Public Sub PositionsAreAddedAndEdited()
        Db.Exec("4PAY", "INSERT INTO Positions (Position, CompanyID) VALUES ('Clerk', 1), ('Driver', 1)")
        Dim list = CType(Payroll.Opens("Wages Maintenance", "Edit Positions"), frmPositionsEdit)
        Dim shown As List(Of String) = Nothing
        Ui.OnForm("frmPositions", Sub(f)
                                      Dim e = CType(f, frmPositions)
                                      e.txtPosition.Text = "Manager"
                                      e.cmdSave.PerformClick()
                                  End Sub)
        Ui.Run(Sub()
                   list.cmdNew.PerformClick()
                   shown = list.DataListPositions.Items.Cast(Of String).ToList()
               End Sub)
        Assert.Equal({"Clerk", "Driver", "Manager"}, shown)

        Ui.OnForm("frmPositions", Sub(f)
                                      Dim e = CType(f, frmPositions)
                                      Assert.Equal("Driver", e.txtPosition.Text)
                                      e.txtPosition.Text = "Senior Driver"
                                      e.cmdSave.PerformClick()
                                  End Sub)
        Ui.Run(Sub()
                   list.DataListPositions.SelectedIndex = 1
                   Ui.Raise(list.DataListPositions, "OnDoubleClick")
                   ' The search filters on Return.
                   list.txtSearchPosition.Text = "driv"
                   GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list.txtSearchPosition, {New KeyPressEventArgs(ChrW(13))})
                   shown = list.DataListPositions.Items.Cast(Of String).ToList()
                   list.Close()
               End Sub)
        Assert.Equal({"Senior Driver"}, shown)
        Assert.Equal({"Clerk|1", "Manager|1", "Senior Driver|1"}, Rows("SELECT Position, CompanyID FROM Positions ORDER BY 1"))
    End Sub

    <Fact>
    Public Sub EmployeeDetailListShowsTheActiveEmployeesWithTheirDetails()
        For Each p In {New Object() {1, "Ann", "Lee", 0, "E01", "Sales"}, New Object() {2, "Bob", "Roe", 1, "E02", "Stores"}, New Object() {3, "Cid", "Moe", 0, "E03", "Accounts"}}
            Db.Exec("4PAY", "INSERT INTO Person (CompanyID, Person_FirstName, Person_LastName, Person_Disabled) VALUES (1, @p0, @p1, @p2)", p(1), p(2), p(3))
            Db.Exec("4PAY", "INSERT INTO PersonData (PersonData_PersonID, EmployeeNo, PersonData_Department) SELECT Max(PersonID), @p0, @p1 FROM Person", p(4), p(5))
        Next
        Dim data As DataTable = Nothing, texts As New List(Of String)
        Ui.Answers.Enqueue("Yes")
        Dim viewer = CType(Payroll.Opens("Wages Maintenance", "Employee Detail List"), pay.frmdetail)
        Ui.Run(Sub()
                   Dim rpt = CType(viewer.CRViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                   data = rpt.Database.Tables(0).Data
                   For Each o In rpt.ReportDefinition.ReportObjects
                       texts.Add(o.Name & "=" & o.Text)
                   Next
                   viewer.Close()
               End Sub)
        Assert.Equal({"Do you wish to see the details of only Active Employee's."}, Ui.Messages)
        Assert.Equal({"txtCompanyName=" & Payroll.Company, "txtRepname=Employee Detail List"}, texts)
        Assert.Equal({"Ann Lee|E01|Sales", "Cid Moe|E03|Accounts"},
                     data.Rows.Cast(Of DataRow).Select(Function(r) r("Name") & "|" & r("EmployeeNo") & "|" & r("PersonData_Department")).OrderBy(Function(s) s))
    End Sub
End Class
