Option Strict Off
Option Explicit On

Imports ADODB
Friend Class frmImportEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the import button is clicked. It reads the chosen text file and treats the first
    ''' line as a header. Each remaining non-blank line becomes one employee: a Person row first,
    ''' then a PersonData row linked to it through the new PersonId.
    ''' </summary>
    Private Sub cmdBackUpDB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdImport.Click

        ' Holds the single-column result with the new Person's id, which both the follow-up update
        ' and the PersonData insert read.
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        Dim mystr As String
        Dim mystr2() As String
        Dim mystr3() As String
        Dim strSql As String
        Dim strSex As String
        Dim strEmployed, strBirth As String

        Try
            openFD.InitialDirectory = "C:\"
            openFD.Title = "Open a Text File"
            openFD.FileName = ""
            openFD.Filter = "Text Files|*.txt;*.csv"
            ' If the dialog is cancelled, FileName stays empty and control falls through to the
            ' message near the end.
            openFD.ShowDialog()
            If openFD.FileName <> "" Then
                mystr = System.IO.File.ReadAllText(openFD.FileName)

                If Trim(mystr) <> "" Then
                    ' Converting CRLF to LF first lets Windows and Unix line endings split the
                    ' same way, so "a\r\nb\nc" gives three lines.
                    mystr2 = Split(mystr.Replace(vbCrLf, vbLf), vbLf)
                    If mystr2.Length() > 0 Then
                        ' Starting at 1 skips the header line, so a file with only one line
                        ' imports nothing.
                        For i = 1 To mystr2.Length() - 1
                            If Trim(mystr2(i)) <> "" Then
                                'split .....
                                mystr3 = Split(mystr2(i), ",")
                                ' A row that leaves off its last columns gets them empty.
                                If mystr3.Length() < 13 Then ReDim Preserve mystr3(12)
                                ' Split on plain commas does not honour quotes, so a value
                                ' containing a comma shifts every later column. The columns are
                                ' expected in this order: first name, last name, cell, email, ID
                                ' number, salary, interval, hours, sex, employ date, marital
                                ' status, children, date of birth.
                                If mystr3.Length() >= 1 Then

                                    ' A row without a first name is reported and skipped, and the
                                    ' loop carries on with the next row.
                                    If (LTrim(RTrim(mystr3(0)))) <> "" Then
                                        'add employee....

                                        strSql = "INSERT INTO Person(Person_FirstName, Person_LastName, Person_Cell, Person_Email,Person_IDNo, Person_Disabled, CompanyID) " & _
                                " VALUES ('" & Convert.ToString(mystr3(0)).Replace("'", "''") & "', '" & Convert.ToString(mystr3(1)).Replace("'", "''") & "', '" & Convert.ToString(mystr3(2)).Replace("'", "''") & "',  '" & Convert.ToString(mystr3(3)).Replace("'", "''") & "', '" & Convert.ToString(mystr3(4)).Replace("'", "''") & "', " & "0" & ", " & CompanyID & ")"

                                        ' Single quotes in the text columns are doubled so they
                                        ' survive inside the SQL literals. Disabled is fixed at 0,
                                        ' and CompanyID is appended unquoted.
                                        getRS(strSql, False)

                                        ' The highest PersonId is taken as the id of the row just
                                        ' inserted.
                                        rs = getRS("Select Max(PersonId) As Id From Person", False)

                                        ' UserID, password and quick-access code all start out as
                                        ' that numeric id.
                                        strSql = "Update Person Set Person_UserID=PersonId, Person_Password=PersonId, Person_QuickAccess=PersonId Where PersonId=" & rs.Fields("Id").Value & ""

                                        getRS(strSql, False)

                                        If (LTrim(RTrim(mystr3(8)))) <> "" Then
                                            ' Only the first letter counts, case-insensitively:
                                            ' "F" or "female" gives Female, while "m", "x" or
                                            ' anything else gives Male.
                                            strSex = IIf(Microsoft.VisualBasic.Left(LTrim(RTrim(mystr3(8))), 1).ToLower() = "f", "Female", "Male")
                                        Else
                                            strSex = "Male"
                                        End If

                                        'date employed
                                        If (LTrim(RTrim(mystr3(9)))) <> "" Then
                                            ' The trimmed text is kept as written once IsDate
                                            ' accepts it; otherwise the current date and time are
                                            ' used.
                                            If IsDate(LTrim(RTrim(mystr3(9)))) Then
                                                strEmployed = LTrim(RTrim(mystr3(9)))
                                            Else
                                                strEmployed = Now.ToString()
                                            End If
                                        Else
                                            strEmployed = Now.ToString()
                                        End If

                                        'date employed
                                        If (LTrim(RTrim(mystr3(9)))) <> "" Then
                                            If IsDate(LTrim(RTrim(mystr3(9)))) Then
                                                strEmployed = LTrim(RTrim(mystr3(9)))
                                            Else
                                                strEmployed = Now.ToString()
                                            End If
                                        Else
                                            strEmployed = Now.ToString()
                                        End If

                                        'date birth
                                        If (LTrim(RTrim(mystr3(12)))) <> "" Then
                                            ' A blank or unparseable birth date defaults to ten
                                            ' days before now.
                                            If IsDate(LTrim(RTrim(mystr3(12)))) Then
                                                strBirth = LTrim(RTrim(mystr3(12)))
                                            Else
                                                strBirth = Now.AddDays(-10).ToString()
                                            End If
                                        Else
                                            strBirth = Now.AddDays(-10).ToString()
                                        End If


                                        ' Val reads the leading number and ignores the rest, so
                                        ' "1500abc" becomes 1500 and a blank becomes 0. Salary,
                                        ' hours and children are still sent as quoted strings.
                                        strSql = "INSERT INTO PersonData(PersonData_PersonID, PersonData_Salary, PersonData_Interval, PersonHours, PersonData_Sex, PersonData_EmployDate, PersonData_MStatus, PersonData_Children, PersonData_DOB) " & _
                                     " VALUES (" & rs.Fields("Id").Value & ", '" & Val(mystr3(5)) & "', '" & Convert.ToString(mystr3(6)).Replace("'", "''") & "', '" & Val(mystr3(7)) & "', " & " '" & strSex & "', '" & strEmployed.Replace("'", "''") & "', '" & Convert.ToString(mystr3(10)).Replace("'", "''") & "', '" & Val(mystr3(11)) & "', '" & strBirth.Replace("'", "''") & "')"

                                        getRS(strSql, False)
                                    Else
                                        ' Reports i + 1, so the second line of the file (i = 1) is
                                        ' shown as row 2.
                                        MessageBox.Show(Me, "First Name is blank at row no : " & i + 1, "Import Employee", MessageBoxButtons.OK)
                                    End If
                                End If
                            End If
                        Next
                        ' Shown after the loop even when some rows were skipped for a blank first
                        ' name.
                        MessageBox.Show(Me, "Import process completed.", "Import Employee", MessageBoxButtons.OK)
                    Else
                        MessageBox.Show(Me, "Please select a correct import file.", "Select a file", MessageBoxButtons.OK)
                    End If
                Else
                    MessageBox.Show(Me, "Please select a correct import file.", "Select a file", MessageBoxButtons.OK)
                End If
            Else
                MessageBox.Show(Me, "Please select a correct import file.", "Select a file", MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            ' Any exception stops the remaining rows, and rows already inserted stay, since
            ' nothing here rolls them back.
            MessageBox.Show(Me, ex.Message(), "Import Employee Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub
End Class
