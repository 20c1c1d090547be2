''' <summary>
''' Lists the current company's holidays in a grid, sorted by date and optionally filtered by the
''' search box text. GetHolidays reloads the grid after loading, after a delete, and after the
''' frmHolidays dialog closes from New or a double-click. Before opening that dialog, the form sets
''' the dialog's blnAdd and HolidayID fields from its own fields.
''' </summary>
Friend Class frmHolidaysList
	Inherits System.Windows.Forms.Form
	Dim HolidayID As Integer
	Dim blnAdd As Boolean
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Dispose()
	End Sub
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		If lvwHoliday.CurrentCell Is Nothing Then Exit Sub
		If MsgBox("Are you sure you want to remove the selected Holiday?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Val reads the ID from the first cell of the current row. Val gives 0 when that cell
            ' is empty or not numeric.
            getRS("DELETE FROM HOLIDAYS WHERE HolidayID = " & Val(lvwHoliday.CurrentRow.Cells(0).Value), False)
            Call GetHolidays()
		End If
	End Sub
	Private Sub GetHolidays()
		Dim rst As New ADODB.Recordset
        Dim strSQL As String
        Dim strSearch As String
        If Trim(txtSearch.Text) <> "" Then
            ' Single quotes are doubled so the search text stays inside the SQL literal. For
            ' example, O'Day becomes O''Day.
            strSearch = " AND Description like '%" & Replace(Trim(txtSearch.Text), "'", "''") & "%'"
        End If
        strSQL = "SELECT * FROM HOLIDAYS Where CompanyID=" & CompanyID & " " & strSearch & " ORDER BY HolidayDate Asc"
        rst = getRS(strSQL, False)
        lvwHoliday.Rows.Clear()
        ' Any nonzero RecordCount counts as true, so Delete is enabled only when at least one row
        ' was loaded.
        If rst.RecordCount Then
            rst.MoveFirst()
            While rst.EOF = False
                ' The grid takes the first three fields in order, and the third is converted to a
                ' date.
                lvwHoliday.Rows.Add(rst.Fields(0).Value, rst.Fields(1).Value, CDate(rst.Fields(2).Value))
                rst.MoveNext()
            End While
            cmdDelete.Enabled = True
        Else
            cmdDelete.Enabled = False
        End If
    End Sub
    Private Sub frmHolidays_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        blnAdd = True
        Call GetHolidays()
    End Sub
    Private Sub lvwHoliday_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        blnAdd = True
        frmHolidays.blnAdd = blnAdd
        frmHolidays.HolidayID = 0
        Call focusMdi()
        frmHolidays.ShowDialog(frmLogin1)
        Call focusMdi()
        Call GetHolidays()

    End Sub

    Private Sub lvwHoliday_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles lvwHoliday.CellDoubleClick
        ' An error on any line is skipped and the next line runs, so the grid still reloads after
        ' a failed step.
        On Error Resume Next
        If lvwHoliday.CurrentCell Is Nothing Then Exit Sub
        If lvwHoliday.Rows.Count > 0 Then
            If Not lvwHoliday.CurrentCell Is Nothing Then
                HolidayID = CInt(Val(lvwHoliday.CurrentRow.Cells(0).Value))
                blnAdd = False
                frmHolidays.blnAdd = blnAdd
                frmHolidays.HolidayID = HolidayID
                Call focusMdi()
                frmHolidays.ShowDialog(frmLogin1)
                Call focusMdi()
                Call GetHolidays()
            End If
        End If

    End Sub
End Class
