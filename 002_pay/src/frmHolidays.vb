' Edits one holiday row: callers set HolidayID and blnAdd, Load fills the fields when HolidayID is
' positive, and saving writes an INSERT or UPDATE through getRS, then disposes the form.
Option Strict Off
Option Explicit On
Friend Class frmHolidays
	Inherits System.Windows.Forms.Form
    Public HolidayID As Integer
    ''' <summary>
    ''' True builds an INSERT tagged with CompanyID; False updates the row keyed by HolidayID.
    ''' </summary>
    Public blnAdd As Boolean

    ''' <summary>
    ''' Runs on cmdClose clicks; SQL is built only when both text boxes are non-empty.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Dim strSQL As String
        If txtHolidays.Text = "" Then
            MsgBox("Please enter the name of the holiday", MsgBoxStyle.Information)
            txtHolidays.Focus()
        ElseIf txtDate.Text = "" Then
            MsgBox("Please enter the date of the holiday", MsgBoxStyle.Information)
            ' The date text is filled from the picker, so focus goes there.
            DTPicker1.Focus()
        Else
            Try
                If blnAdd Then
                    strSQL = "INSERT INTO Holidays(Description, HolidayDate, CompanyID) Values ('" & ReplaceApostrophe(txtHolidays.Text) & "','" & txtDate.Text & "'," & CompanyID & ")"
                Else
                    strSQL = "UPDATE Holidays Set Description ='" & ReplaceApostrophe(txtHolidays.Text) & "' ,HolidayDate ='" & txtDate.Text & "'  WHERE HolidayID = " & HolidayID & ""
                End If

                getRS(strSQL, False)
                txtHolidays.Text = ""
                txtDate.Text = ""
                blnAdd = True
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' Runs after success or error alike, so one click past validation always closes
                ' the form.
                Me.Dispose()
            End Try
        End If
	End Sub

	Private Sub DTPicker1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DTPicker1.Change
		' Saved SQL uses this text as-is.
		txtDate.Text = CStr(DTPicker1.Value)
	End Sub

	Private Sub frmHolidays_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        txtHolidays.Text = ""
        txtDate.Text = ""
		Dim rsHolidays As New ADODB.Recordset
        If HolidayID > 0 Then
            rsHolidays = getRS("Select * From HoliDays Where HoliDayId=" & HolidayID & "", False)
            ' With Option Strict Off, any nonzero count acts as True.
            If rsHolidays.RecordCount Then
                txtHolidays.Text = rsHolidays.Fields("Description").Value
                txtDate.Text = CDate(rsHolidays.Fields("HoliDayDate").Value).Date
            End If
        End If

	End Sub

    Private Sub cmdUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUndo.Click
        ' Closes without writing anything.
        Me.Dispose()


    End Sub
End Class
