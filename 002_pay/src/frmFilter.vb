' Lets the user pick one employee (or all) and then produces the report, letter or form chosen by
' CallInt, which the caller must set before the form loads. On load the list is filled with the
' active people of the current CompanyID, and each item carries its PersonID as item data; every
' later query reads the selected employee through that item data. Preview, or a double-click,
' branches on CallInt. Some branches hand an all-or-one flag to frmdetail, while others gather
' leave, wage and person data and pass formatted values to print routines or the warning form.
' Button1 opens the text template for the same CallInt, and closing the form returns focus to
' frmLogin1, and in settlement mode also points the DSN back at the other database file.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmFilter
	Inherits System.Windows.Forms.Form
	Dim SelectAll As Boolean
	''' <summary>
	''' Selects the branch taken in cmdPreview_Click, Button1_Click and frmFilter_Closed, so it must
	''' be assigned before the form is shown or loaded.
	''' </summary>
	Public CallInt As Short
    Private Sub chkSelectAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSelectAll.CheckStateChanged
    End Sub

    Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click
        ' Any runtime error in a query or field read continues at the next statement, so a missing
        ' row or null value leaves a variable at its default or previous value instead of stopping
        ' the report.
        On Error Resume Next

        Dim rsLeaveTran As New ADODB.Recordset
        Dim strStartday As String
        Dim StrEndDay As String
        Dim DayIndex As Integer
        Dim NewDate As Date

        Dim rsRpt As ADODB.Recordset
        Dim strSql As String

        Dim tmpSalary As Single
        Dim tmpCurrency As String

        Dim dblBonus As Double
        Dim strBonus As String

        Dim strnote As String

        Dim dblGhlValue As Double

        Dim tmpSickLeave As Integer
        Dim tmpAnnualLeave As Single
        Dim tmpActLPermonth As Single
        Dim Duration As Integer
        Dim AnnualLeaveTaken As Integer
        Dim dblLeavePay As Double


        ' With an empty list nothing happens and no message is shown.
        If Me.lstFilter.Items.Count > 0 Then
            If CallInt = 1 Then 'Leave Report
                If Me.optAll.Checked Then
                    ' A first argument of 0 with id 0 asks for every employee; the single-employee
                    ' call below passes 1 and the selected PersonID.
                    frmdetail.LeaveReport(0, 0)
                Else
                    If lstFilter.SelectedItems.Count > 0 Then
                        If lstFilter.GetSelected(lstFilter.SelectedIndex) = True Then
                            frmdetail.LeaveReport(1, VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex))
                        End If
                    Else

                        MsgBox("Please select the employee to view the report", MsgBoxStyle.Information)
                        Exit Sub

                    End If
                End If
            ElseIf CallInt = 2 Then 'Print Agreement
                If lstFilter.SelectedItems.Count > 0 Then
                    rsLeaveTran = getRS("select * from Leavetypes Where LeaveTypeID = 1 ", False)
                    ' Yields the per-month accrual from leave type 1's yearly Duration, for
                    ' example 15 days / 12 = 1.25 days a month.
                    tmpActLPermonth = rsLeaveTran.Fields("Duration").Value / 12 'get days per month by dividing the leave days by 12


                    rsLeaveTran = getRS("select * from Leavetypes Where LeaveTypeID = 2 ", False)
                    tmpSickLeave = rsLeaveTran.Fields("Duration").Value


                    'Get Working starday and endday
                    Call GetWorkingDays(strStartday, StrEndDay)

                    'Get the total Bonus of the person
                    strBonus = "Select sum(PersonAdd_Amount) as Bonus from PersonAdd Where PersonAdd_PersonID = " & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex) & " AND Ltrim(rtrim(PersonAdd_AdditionName)) Like '%Bonus%'"
                    ' Sums every PersonAdd amount for the selected person whose trimmed addition
                    ' name contains "Bonus" anywhere.
                    rsLeaveTran = getRS(strBonus, False)
                    ' When the person has no matching rows the SUM is null, so the bonus falls
                    ' back to 0.
                    dblBonus = IIf(IsDBNull(rsLeaveTran.Fields("Bonus").Value), 0, rsLeaveTran.Fields("Bonus").Value)

                    strBonus = " SELECT Person.PersonID,[Person_FirstName]+' '+[Person_LastName] AS Employee, Person.Person_Position, " & _
                           " PersonData.PersonData_EmployDate, PersonData.PersonData_Department, PersonData.PersonData_Salary, " & _
                           " PersonData.PersonData_SickLeave, PersonData.PersonData_Leave, Company.Company_Name " & _
                            " FROM Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID " & _
                            " LEFT JOIN Company on Company.CompanyId=Person.CompanyID " & _
                            " WHERE PERSONID = " & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex)

                    ' The LEFT JOIN keeps the person even without a company row, in which case
                    ' Company_Name is null.
                    rsLeaveTran = getRS(strBonus, False)

                    If rsLeaveTran.RecordCount <> 0 Then

                        ' The last date argument is six months after the employment date, for
                        ' example 15 Jan becomes 15 Jul; salary and bonus are passed already
                        ' formatted as currency with two decimals.
                        Call PrintAgreement(rsLeaveTran.Fields("Employee").Value, rsLeaveTran.Fields("PersonData_Department").Value, rsLeaveTran.Fields("PersonData_EmployDate").Value, FormatCurrency(rsLeaveTran.Fields("PersonData_Salary").Value, 2), tmpActLPermonth, strStartday & " to " & StrEndDay, tmpSickLeave, rsLeaveTran.Fields("Person_Position").Value, DateAdd(DateInterval.Month, 6, rsLeaveTran.Fields("PersonData_EmployDate").Value), FormatCurrency(dblBonus, 2), rsLeaveTran.Fields("Company_Name").Value)

                    Else

                        ' An empty result means no PersonData row exists, since the INNER JOIN
                        ' drops people without one.
                        MsgBox("Static information were not updated for the selected employee.")
                        Exit Sub

                    End If
                Else

                    MsgBox("Please select the employee to view the report", MsgBoxStyle.Information)
                    Exit Sub
                End If
            ElseIf CallInt = 3 Then 'Print Settlement
                If lstFilter.SelectedItems.Count > 0 Then


                    'Get the NetPay of the last month of work 
                    rsLeaveTran = getRS("Select TotNetPay from Wages Where " & _
                                     " WageID = (SELECT max(wageID) FROM wages Where Wage_PersonID = " & _
                                     VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex) & " )", False)
                    ' The wage row with the highest WageID for the person is taken as the most
                    ' recent pay run.
                    dblGhlValue = rsLeaveTran.Fields("TotNetPay").Value

                    rsLeaveTran = getRS("Select PersonData_Salary,PersonData_interval,PersonData_EmployDate From PersonData Where" & _
                                        " PersonData_PersonID = " & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex), False)
                    'Get the hourly rate of the person to calculate Outstanding leave pay
                    If rsLeaveTran.Fields("PersonData_Interval").Value = "Monthly" Then

                        ' Hourly rate for monthly pay, for example 2000 / 160 normal hours = 12.5.
                        tmpSalary = rsLeaveTran.Fields("PersonData_Salary").Value / glngCompanyNormalHours
                    Else
                        ' Every interval other than "Monthly" divides by the weekly hours instead.
                        tmpSalary = rsLeaveTran.Fields("PersonData_Salary").Value / gintWeeklyHours
                    End If

                    'Get the Outstanding Leave of the Person
                    tmpAnnualLeave = rsLeaveTran.Fields("PersonData_Leave").Value
                    NewDate = rsLeaveTran.Fields("PersonData_EmployDate").Value

                    ' DateDiff counts month boundaries crossed, not whole months, so 31 Jan to 1
                    ' Feb gives 1; Math.Abs turns a future employment date into a positive count.
                    DayIndex = Math.Abs(DateDiff(DateInterval.Month, NewDate, Today))


                    'get the Total accrued leave of the person
                    rsLeaveTran = getRS("select * from Leavetypes Where LeaveTypeID = 1 ", False)
                    Duration = rsLeaveTran.Fields("Duration").Value
                    tmpActLPermonth = rsLeaveTran.Fields("Duration").Value / 12 'get days per month by dividing the accrued leave day by 12


                    'Get total no of leave day taken 
                    rsLeaveTran = getRS("select sum(Days) as Leavetaken from Leavetran Where PersonID =  " & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex) & " AND LeaveType = 1 ", False)
                    ' When the person has no leave rows the SUM is null, the assignment fails and
                    ' is skipped, and the count stays at 0.
                    AnnualLeaveTaken = rsLeaveTran.Fields("Leavetaken").Value

                    ' Over twelve months the full yearly Duration minus leave taken is owed, for
                    ' example 15 - 4 = 11 days.
                    If DayIndex > 12 Then
                        tmpAnnualLeave = Duration - AnnualLeaveTaken
                    ElseIf DayIndex > LeaveDaysAfter Then
                        ' Between LeaveDaysAfter and twelve months leave accrues per month, for
                        ' example 8 months * 1.25 - 3 taken = 7 days; the result can be negative
                        ' if more was taken than accrued.
                        tmpAnnualLeave = (DayIndex * tmpActLPermonth) - AnnualLeaveTaken
                    Else
                        ' At or below LeaveDaysAfter months nothing has accrued yet.
                        tmpAnnualLeave = 0
                    End If

                    ' Outstanding days times the hourly rate, for example 7 * 12.5 = 87.5.
                    dblLeavePay = tmpAnnualLeave * tmpSalary


                    strBonus = " SELECT Person.PersonID,[Person_FirstName]+' '+[Person_LastName] AS Employee," & _
                        "PersonData.PersonData_Salary, " & _
                        " PersonData.PersonData_Leave, Company.Company_Name, PersonData_EmployDate " & _
                        " FROM Person INNER JOIN PersonData ON Person.PersonID = PersonData.PersonData_PersonID " & _
                        " LEFT JOIN Company on Company.CompanyId=Person.CompanyId " & _
                        " WHERE PersonID = " & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex)

                    rsLeaveTran = getRS(strBonus, False)

                    If rsLeaveTran.RecordCount <> 0 Then
                        ' The leave days go out as text from a Single, so fractional accrual
                        ' prints as, for example, "6.75".
                        Call PrintSettlement(rsLeaveTran.Fields("Employee").Value, FormatCurrency(dblGhlValue, 2), FormatCurrency(dblLeavePay, 2), CStr(tmpAnnualLeave), rsLeaveTran.Fields("PersonData_EmployDate").Value, rsLeaveTran.Fields("Company_Name").Value)
                    Else
                        MsgBox("Static information were not updated for the selected employee.")
                        Exit Sub
                    End If
                Else
                    MsgBox("Please select the employee to view the report", MsgBoxStyle.Information)
                    Exit Sub
                End If
            ElseIf CallInt = 4 Then
                If Me.optAll.Checked Then
                    ' Same all-or-one convention as the leave report: 0 and 0 for everyone, 1 and
                    ' the PersonID for one employee.
                    frmdetail.LoanTransation(0, 0)
                Else
                    If lstFilter.SelectedItems.Count > 0 Then
                        If lstFilter.GetSelected(lstFilter.SelectedIndex) = True Then
                            frmdetail.LoanTransation(1, VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex))
                        End If
                    Else
                        MsgBox("Please select the employee to view the report", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                End If

            ElseIf CallInt = 5 Then 'Show Detail for the selected person
                If lstFilter.SelectedItems.Count > 0 Then
                    If lstFilter.GetSelected(lstFilter.SelectedIndex) = True Then

                    End If
                Else
                    MsgBox("Please select the employee to view the report", MsgBoxStyle.Information)
                    Exit Sub
                End If
            ElseIf CallInt = 7 Then 'Warning report
                If lstFilter.SelectedItems.Count > 0 Then
                    ' Looks up the person whose Person_QuickAccess equals the selected item's
                    ' data, compared as a quoted string.
                    strSql = " Select * from Person where Person_QuickAccess = '" & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex) & "' "
                    rsRpt = getRS(strSql, False)

                    If rsRpt.RecordCount <> 0 Then
                        With frm4PAYWarning
                            .lblName.Text = "Warning Letter for " & rsRpt.Fields("Person_FirstName").Value & " " & rsRpt.Fields("person_LastName").Value
                            .IsShow = False

                            ' The warning form receives the same item data as its key.
                            .strPassKey = VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex)
                            ' This form is hidden while the warning dialog is open and closes and
                            ' disposes itself after it: closed before, under Mono the quit message
                            ' that ends its own modal loop would end the dialog's at once.
                            Me.Hide()
                            Call focusMdi()
                            ' The dialog is owned by frmLogin1, because this form is hidden.
                            .ShowDialog(frmLogin1)
                            Me.Close()
                            Call focusMdi()

                        End With

                    End If
                Else
                    MsgBox("Please select the employee to view the report", MsgBoxStyle.Information)
                    Exit Sub
                End If

            ElseIf CallInt = 9 Then 'Print Leave Form
                If lstFilter.SelectedItems.Count > 0 Then
                    strSql = "Select PersonData_EmployDate, Company_Name FROM  PersonData " & _
                        " LEFT JOIN Person on Person.PersonId=PersonData.PersonData_PersonID " & _
                        " LEFT JOIN Company on Company.CompanyId=Person.CompanyId " & _
                        " where PersonData_PersonID = " & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex)
                    rsLeaveTran = getRS(strSql, False)

                    If rsLeaveTran.RecordCount <> 0 Then
                        ' The employment date and company name are read before the recordset
                        ' variable is reused for the leave query.
                        NewDate = rsLeaveTran.Fields("PersonData_EmployDate").Value
                        tmpCurrency = rsLeaveTran.Fields("Company_Name").Value

                        rsLeaveTran = getRS("SELECT sum(Days) as DaysTaken From LeaveTran where PersonID =" & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex) & " AND LEaveType = 1", False)

                        strnote = ""

                        ' A person with no leave rows gets a null SUM, which is passed as 0 days
                        ' taken; the note argument is always empty here.
                        Call PrintLeaveForm(strnote, NewDate, IIf(IsDBNull(rsLeaveTran.Fields("DaysTaken").Value), 0, rsLeaveTran.Fields("DaysTaken").Value), tmpCurrency)
                    Else
                        MsgBox("Static information were not updated for the selected employee.")
                        Exit Sub
                    End If

                Else
                    MsgBox("Please select the employee to view the report", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If

        End If

    End Sub
    Private Sub frmFilter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call LoadPersons()
    End Sub
    ''' <summary>
    ''' Fills the list with the non-disabled people of the current CompanyID, sorted by first and
    ''' last name, with nulls sorted as empty strings; each item shows "First-Last" and stores
    ''' PersonID as item data.
    ''' </summary>
    Private Sub LoadPersons()
        Dim rsDept As New ADODB.Recordset
        Dim rsFilter As New ADODB.Recordset
        rsDept = getRS("SELECT * FROM Person Where Person_Disabled =0 And CompanyID=" & CompanyID & "  ORDER BY IsNull(Person_FirstName,'') + '-' + IsNull(Person_Lastname,'')", False)

        ' Clearing first keeps a reload from duplicating entries.
        lstFilter.Items.Clear()

        If rsDept.RecordCount <> 0 Then

            rsDept.MoveFirst()

            Do Until rsDept.EOF
                lstFilter.Items.Add(New VB6.ListBoxItem(rsDept.Fields("Person_FirstName").Value & "-" & rsDept.Fields("Person_Lastname").Value, rsDept.Fields("PersonID").Value))
                rsDept.MoveNext()
            Loop
        End If

    End Sub


    Private Sub frmFilter_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        ' Only the settlement branch needs this database switch on close.
        If CallInt = 3 Then
            GetServerPath()
            ' Runs only when the configured server path ends in the alternate .mdb file name,
            ' compared case-insensitively.
            If LCase(Strings.Right(serverPath, 11)) = "4clock2.mdb" Then

                'Remove the File name
                serverPath = UCase(Split(LCase(serverPath), "4clock2.mdb")(0))

                ' The connection is closed before the DSN changes and reopened afterwards, so
                ' later queries use the re-registered source.
                closeConnection()

                If RemoveDSN("4CLOCK", "4PAY database File", serverPath & "4Clock2.mdb", True) Then

                    ' The DSN is added for the other file only if removing the current
                    ' registration reported success.
                    Call AddDSN("4CLOCK", "4PAY database File", serverPath & "4Clock.mdb", False)
                End If

                OpenConnection()
            End If
        End If
    End Sub

    Private Sub lstFilter_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFilter.DoubleClick
        ' A double-click behaves exactly like pressing Preview for the current CallInt.
        Call cmdPreview_Click(Me.cmdPreview, New System.EventArgs())
    End Sub

    Private Sub optAll_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAll.CheckedChanged
        ' Choosing "All" disables the list and clears any selection, so the single-employee
        ' branches cannot act on a leftover choice.
        If eventSender.Checked Then
            Me.lstFilter.Enabled = False

            If Me.lstFilter.SelectedItems.Count > 0 Then
                ' SelectedIndex is read only after checking that something is selected, because it
                ' is -1 otherwise.
                Me.lstFilter.SetSelected(Me.lstFilter.SelectedIndex, False)
            End If
        End If
    End Sub

    Private Sub optSelectEmployee_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSelectEmployee.CheckedChanged
        If eventSender.Checked Then
            Me.lstFilter.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns through its ByRef arguments the names of the first and last working days (Monday to
    ''' Sunday) in the selected person's Person_WorkingDays row, for example Mon to Fri set gives
    ''' "Monday" and "Friday"; with no row both arguments are left as the caller passed them.
    ''' </summary>
    Private Sub GetWorkingDays(ByRef Startday As String, ByRef EndDay As String)
        Dim rsWorkingDays As New ADODB.Recordset
        Dim strWorksheet() As String
        Dim WorkIndex As Short

        rsWorkingDays = getRS("SELECT Mon, Tue,Wed,Thur,Fri,Sat,Sun FROM Person_WorkingDays Where PersonID =" & VB6.GetItemData(Me.lstFilter, Me.lstFilter.SelectedIndex), False)

        If rsWorkingDays.RecordCount <> 0 Then

            ReDim strWorksheet(rsWorkingDays.Fields.Count - 1)

            For WorkIndex = 0 To UBound(strWorksheet)
                ' Each Boolean field is stored as its string form, so a set day reads "True".
                strWorksheet(WorkIndex) = rsWorkingDays.Fields(WorkIndex).Value
            Next

            Startday = ""
            EndDay = ""

            ' First pass walks Monday to Sunday, replacing each "True" entry with its day name and
            ' keeping the first one found as the start day.
            For WorkIndex = 0 To 6

                If WorkIndex = 0 Then
                    If strWorksheet(WorkIndex) = "True" Then

                        strWorksheet(WorkIndex) = "Monday"
                        If Startday = "" Then
                            Startday = strWorksheet(WorkIndex)
                        End If
                    End If
                ElseIf WorkIndex = 1 Then
                    If strWorksheet(WorkIndex) = "True" Then

                        strWorksheet(WorkIndex) = "Tuesday"
                        If Startday = "" Then
                            Startday = strWorksheet(WorkIndex)
                        End If
                    End If

                ElseIf WorkIndex = 2 Then
                    If strWorksheet(WorkIndex) = "True" Then

                        strWorksheet(WorkIndex) = "Wednesday"
                        If Startday = "" Then
                            Startday = strWorksheet(WorkIndex)
                        End If
                    End If

                ElseIf WorkIndex = 3 Then
                    If strWorksheet(WorkIndex) = "True" Then

                        strWorksheet(WorkIndex) = "Thursday"
                        If Startday = "" Then
                            Startday = strWorksheet(WorkIndex)
                        End If
                    End If

                ElseIf WorkIndex = 4 Then
                    If strWorksheet(WorkIndex) = "True" Then

                        strWorksheet(WorkIndex) = "Friday"
                        If Startday = "" Then
                            Startday = strWorksheet(WorkIndex)
                        End If
                    End If

                ElseIf WorkIndex = 5 Then
                    If strWorksheet(WorkIndex) = "True" Then
                        strWorksheet(WorkIndex) = "Saturday"
                        If Startday = "" Then
                            Startday = strWorksheet(WorkIndex)
                        End If
                    End If
                ElseIf WorkIndex = 6 Then
                    If strWorksheet(WorkIndex) = "True" Then

                        strWorksheet(WorkIndex) = "Sunday"
                        If Startday = "" Then
                            Startday = strWorksheet(WorkIndex)
                        End If
                    End If
                End If
            Next
            ' Second pass walks back from Sunday, testing the original field values because the
            ' array entries now hold day names, and keeps the first match as the end day.
            For WorkIndex = 6 To 0 Step -1
                If rsWorkingDays.Fields(WorkIndex).Value = True Then
                    If EndDay = "" Then
                        EndDay = strWorksheet(WorkIndex)
                    End If
                End If
            Next
        End If

    End Sub

    Private Sub frmFilter_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Hands focus back to frmLogin1 before the form disposes itself.
        frmLogin1.Activate()
        frmLogin1.Focus()
        Dispose()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim efsefilepath As String

        ' Picks the template text file matching CallInt; any other value leaves the path Nothing,
        ' File.Exists then returns False and the not-found message is shown.
        If CallInt = 2 Then
            frmReadWriteTextFile.Text = "Edit 4PAYAgreement.txt"
            efsefilepath = "C:\4PayServer\4PAYAgreement.txt"
        ElseIf CallInt = 3 Then
            frmReadWriteTextFile.Text = "Edit 4PAYSettlement.txt"
            efsefilepath = "C:\4PayServer\4PAYSettlement.txt"
        ElseIf CallInt = 7 Then
            frmReadWriteTextFile.Text = "Edit 4PAYWarning.txt"
            efsefilepath = "C:\4PayServer\4PAYWarning.txt"
        ElseIf CallInt = 9 Then
            frmReadWriteTextFile.Text = "Edit 4PAYLeave.txt"
            efsefilepath = "C:\4PayServer\4PAYLeave.txt"
        End If

        Call focusMdi()
        If System.IO.File.Exists(efsefilepath) = True Then
            frmReadWriteTextFile.TextFilePath = efsefilepath
            ' The editor opens modally, owned by this form, and only when the template file
            ' exists.
            frmReadWriteTextFile.ShowDialog(Me)
        Else
            MsgBox(efsefilepath & ", File not found.")
        End If
        Call focusMdi()
    End Sub
End Class
