' Collects a date range and either one employee or all active employees of the current company,
' then calls frmdetail.PrintIPR5FORM once for each chosen PersonID. On load the employee combo is
' filled from a recordset converted to a DataTable. The check box switches between the
' single-employee and all-employees paths. Preview reads either the combo's selected value or
' every row of the bound table.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Friend Class frmReportIRP5
	Inherits System.Windows.Forms.Form
    Public CallInt As Integer
	Public WeeklyPeriod, MonthlyPeriod, gFrmInt As Integer

	Public loading As Boolean = True

    Private Sub chkIndividual_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIndividual.CheckStateChanged
        If CInt(chkIndividual.CheckState) <> 0 Then
            cboEmployee.Enabled = True
        Else
            ' Both the text and the index are cleared, so no earlier pick remains when the box is
            ' checked again.
            cboEmployee.Text = ""
            cboEmployee.SelectedIndex = -1
            cboEmployee.Enabled = False
        End If
    End Sub

    Private Sub cmdName_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdName.Click
        Dim X As Integer
        X = frmPersonList.getItem("Select Employee....")

        ' A zero result from the picker is written as the value "0" rather than clearing the
        ' selection.
        If X <> 0 Then
            cboEmployee.SelectedValue = CStr(X)
        Else
            cboEmployee.SelectedValue = CStr(0)
        End If
    End Sub

    Private Sub frmReportCriteria_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        loading = False

        WeeklyPeriod = gintWeeklyPeriod
        MonthlyPeriod = gintCompanyPeriod
        LoadDataControl()

        ' Binding a table selects its first row, so the selection is cleared here and the user
        ' must pick an employee.
        cboEmployee.SelectedIndex = -1
        cboEmployee.Text = ""

    End Sub

    Private Sub LoadDataControl()
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim ds As DataSet = New DataSet

        Try
            ' Unbinding first lets the member names be set before the new table is attached.
            cboEmployee.DataSource = Nothing
            ' Only rows with Person_Disabled = 0 for the current CompanyID are returned, sorted by
            ' the full name in column 2.
            rs = getRS("Select PersonID,Person_FirstName+' '+Person_LastName as EmployeeName FROM Person WHere Person_Disabled= 0 And Person.CompanyId=" & CompanyID & "  ORDER BY 2 ", False)
            cboEmployee.ValueMember = "PersonID"
            cboEmployee.DisplayMember = "EmployeeName"
            ds = RsToDataSet(rs)
            cboEmployee.DataSource = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(Me, "The employee list could not be loaded: " & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub frmReportCriteria_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click

        If chkIndividual.Checked Then
            If cboEmployee.SelectedIndex >= 0 Then
                frmdetail.PrintIPR5FORM(CStr(cboEmployee.SelectedValue), CStr(dtpFrom.Value.Date), CStr(dtpto.Value.Date), chkShowPeriod.Checked)
            Else
                MessageBox.Show(Me, "Please select from list.", "Please select", MessageBoxButtons.OK)

            End If
        Else
            ' DataSource stays Nothing when loading failed, so this path prints exactly the
            ' employees listed in the combo.
            Dim dt As DataTable = TryCast(cboEmployee.DataSource, DataTable)
            If dt Is Nothing Then
                MessageBox.Show(Me, "The employee list could not be loaded.", "Error", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Each row gets its own call with the same dates, so three rows mean three calls.
            For i As Integer = 0 To dt.Rows.Count - 1
                frmdetail.PrintIPR5FORM(CStr(dt.Rows(i)("PersonID")), CStr(dtpFrom.Value.Date), CStr(dtpto.Value.Date), chkShowPeriod.Checked)
            Next
        End If


    End Sub

End Class
