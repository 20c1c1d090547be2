' Imports hours-worked rows from a comma-separated text file into the Wages table. The file is
' split into lines, then each line into fields. A line is used only when its first field is
' numeric. For each such person, the PersonData interval decides whether the global monthly or
' weekly period number applies. The Wages row for that person and period is then updated if it
' exists, or inserted if not. Any exception stops the loop and is shown in a message box.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.IO
Friend Class frmImportWHours
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs when the import button is clicked; every SQL statement is built by string concatenation
	''' and sent through getRS.
	''' </summary>
	Private Sub cmdBackUpDB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdImport.Click
        Try
            openFD.InitialDirectory = "C:\"
            openFD.Title = "Open a Text File"
            openFD.FileName = "" 'initialize file name EACH time
            openFD.Filter = "Text Files|*.txt;*.csv"
            ' Clearing FileName first means a cancelled dialog leaves it empty, which the
            ' following check treats as no file chosen.
            openFD.ShowDialog()
            'short circuit if cancel button used in dialog
            If openFD.FileName <> "" Then
                Dim contents As String = File.ReadAllText(openFD.FileName)
                If Trim$(contents) <> "" Then
                    Dim sDelimitedFields() As String
                    Dim sDelimitedRow() As String
                    Const cDelimiter As String = ","
                    ' Rows end in CRLF or LF. Blank rows are skipped below.
                    sDelimitedFields = Split(contents.Replace(vbCrLf, vbLf), vbLf)
                    Dim FldCnt As Integer
                    ' Split always returns at least one element, so this holds for any non-blank
                    ' content.
                    If sDelimitedFields.Length() >= 1 Then
                        For FldCnt = 0 To sDelimitedFields.Length - 1
                            If Trim$(sDelimitedFields(FldCnt)) <> "" Then
                                ' Fields are expected in the order PersonId, RegHRS, HRS13, HRS15,
                                ' HRS20, NSHRS. A row with fewer than six fields gets the missing
                                ' ones as zero.
                                sDelimitedRow = Split(sDelimitedFields(FldCnt), cDelimiter)
                                If sDelimitedRow.Length() < 6 Then ReDim Preserve sDelimitedRow(5)
                                If sDelimitedRow.Length() >= 1 Then
                                    Dim rs As Recordset
                                    Dim sqlStr As String
                                    ' Rows whose first field is not numeric, such as a header
                                    ' line, are skipped silently without any database access.
                                    If IsNumeric(sDelimitedRow(0)) Then
                                        rs = New ADODB.Recordset
                                        Dim PayPeriodNo As Integer = 0
                                        Dim PayPeriodStr As String = ""
                                        ' Val keeps only the leading number, so a first field of
                                        ' "1025" gives 1025 in the query.
                                        rs = getRS("Select PersonData_Interval As Interval From PersonData Where PersonData_PersonId=" & Val(sDelimitedRow(0)) & "", False)
                                        ' With no PersonData row the period stays 0 with an empty
                                        ' name, and the hours are still written under period 0.
                                        If rs.RecordCount = 0 Then
                                        Else
                                            ' Example: an interval of "Monthly" and
                                            ' gintCompanyPeriod 3 give period 3 named
                                            ' MonthName(3); any other interval uses
                                            ' gintWeeklyPeriod, so 12 gives "Week 12".
                                            If rs.Fields("Interval").Value.ToString.ToLower() = "monthly" Then
                                                PayPeriodStr = MonthName(gintCompanyPeriod)
                                                PayPeriodNo = gintCompanyPeriod
                                            Else
                                                PayPeriodStr = "Week " + gintWeeklyPeriod.ToString
                                                PayPeriodNo = gintWeeklyPeriod
                                            End If
                                        End If

                                        sqlStr = "Select * from Wages where Wage_PersonID='" & Val(sDelimitedRow(0)) & "' AND Wage_PayPeriodNumber='" & PayPeriodNo & "'"
                                        rs = getRS(sqlStr, False)
                                        ' A nonzero record count means a row already exists for
                                        ' this person and period, so it is overwritten; otherwise
                                        ' a new row is inserted.
                                        If rs.RecordCount Then
                                            sqlStr = "Update Wages set RegHRS='" & Val(sDelimitedRow(1)) & "', HRS13='" & Val(sDelimitedRow(2)) & "', Wage_PayPeriod='" & PayPeriodStr & "',  HRS15='" & Val(sDelimitedRow(3)) & "', HRS20='" & Val(sDelimitedRow(4)) & "', NSHRS='" & Val(sDelimitedRow(5)) & "'  Where Wage_PersonID='" & Val(sDelimitedRow(0)) & "' AND Wage_PayPeriodNumber='" & PayPeriodNo & "'"
                                        Else
                                            sqlStr = "INSERT INTO Wages (Wage_PersonID, Wage_PayPeriod,  Wage_PayPeriodNumber, RegHRS, HRS13, HRS15, HRS20, NSHRS) " & _
                                            " VALUES ('" & Val(sDelimitedRow(0)) & "', '" & PayPeriodStr & "', '" & PayPeriodNo & "', '" & Val(sDelimitedRow(1)) & "', '" & Val(sDelimitedRow(2)) & "',  '" & Val(sDelimitedRow(3)) & "', '" & Val(sDelimitedRow(4)) & "', '" & Val(sDelimitedRow(5)) & "') "
                                        End If
                                        ' getRS executes the update or insert here, and its
                                        ' returned recordset is not used.
                                        getRS(sqlStr, False)
                                    End If
                                End If
                            End If
                        Next
                        ' Shown once after the whole file, whether or not any row was written.
                        MessageBox.Show(Me, "Import process completed.", "Import Hour", System.Windows.Forms.MessageBoxButtons.OK)
                    End If
                Else
                    MessageBox.Show(Me, "Please select a correct import file.", "Select a file", System.Windows.Forms.MessageBoxButtons.OK)
                End If
            Else
                MessageBox.Show(Me, "Please select a correct import file.", "Select a file", System.Windows.Forms.MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            ' An error ends the import at the current row, and rows before it are not processed
            ' again.
            MessageBox.Show(Me, ex.Message, "Import Error", System.Windows.Forms.MessageBoxButtons.OK)
        End Try

	End Sub
	
	Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
		' Disposing the form closes it.
		Me.Dispose()
	End Sub
End Class
