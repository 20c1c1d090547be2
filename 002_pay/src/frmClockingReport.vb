''' <summary>
''' Lets the user pick one employee or "All" and a date range, then passes them to frmdetail for a
''' summary or detailed clocking report. On load, the employee combo is filled with active people of
''' the current company plus an "All" row whose PersonID is 0, and then it is left with nothing
''' selected. Closing the form brings frmLogin1 back to the front and disposes the form.
''' </summary>
Friend Class frmClockingReport
	Inherits System.Windows.Forms.Form
	
	Public CallInt As Integer
	Public loading As Boolean = True
	Public WeeklyPeriod As Integer
	Public MonthlyPeriod As Integer
	Public gFrmInt As Integer
	Private Sub cmdName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdName.Click
        Dim lngPersonID As Integer
        lngPersonID = frmPersonList.getItem("Select Employee....")
        If lngPersonID <> 0 Then
            ' A zero result selects the "All" row, because its PersonID is 0.
            cboEmployee.SelectedValue = CStr(lngPersonID)
        Else
            cboEmployee.SelectedValue = CStr(0)
        End If

	End Sub
	
	Private Sub frmReportCriteria_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		loading = False
		WeeklyPeriod = gintWeeklyPeriod
		MonthlyPeriod = gintCompanyPeriod
		Call LoadDataControl()
        ' With no selection, Preview runs the all-staff reports until an employee is picked.
        cboEmployee.SelectedIndex = -1
        cboEmployee.Text = ""
    End Sub
    Private Sub LoadDataControl()
        Dim rs As New ADODB.Recordset()
        Dim ds As New DataSet()
        Try
            ' The combo is cleared first, so a failed query leaves it empty; the exception is
            ' swallowed below.
            cboEmployee.DataSource = Nothing
            Dim sSql As String
            sSql = "Select PersonID, Person_FirstName + ' ' + Person_LastName as EmployeeName " & _
                    " FROM Person WHere Person_Disabled= 0 And Person.CompanyId=" & CompanyID & _
                    " Union All " & _
                    " Select 0 As PersonID, 'All' As EmployeeName "
            ' The CASE puts the "All" row (PersonID 0) first, then sorts names alphabetically,
            ' with null names sorted as empty.
            sSql = "Select * from (" & sSql & ") A Order By Case When PersonID = 0 Then 0 Else 1 End, IsNull(EmployeeName,'')"
            rs = getRS(sSql, False)
            cboEmployee.ValueMember = "PersonID"
            cboEmployee.DisplayMember = "EmployeeName"
            ds = RsToDataSet(rs)
            cboEmployee.DataSource = ds.Tables(0)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmReportCriteria_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
        Dispose()
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        ' Index 0 is "All" and -1 is no selection, so both of these run the all-staff reports.
        If cboEmployee.SelectedIndex > 0 Then
            If chkSummary.Checked Then
                frmdetail.CSumary(CStr(cboEmployee.SelectedValue), CStr(dtpFrom.Value.Date), CStr(dtpto.Value.Date))
            Else
                frmdetail.DisplayOneRec(CStr(cboEmployee.SelectedValue), CStr(dtpFrom.Value.Date), CStr(dtpto.Value.Date))
            End If
        Else
            If chkSummary.Checked Then
                frmdetail.Csums(CStr(dtpFrom.Value.Date), CStr(dtpto.Value.Date))
            Else
                frmdetail.ForallStaff(CStr(dtpFrom.Value.Date), CStr(dtpto.Value.Date))
            End If
        End If
    End Sub
End Class
