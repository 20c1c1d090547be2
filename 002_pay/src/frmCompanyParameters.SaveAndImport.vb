' Saves the company parameters form to the database and imports a tax table from a CSV file.
' SaveCompanyData turns the form's inputs into SQL literals, then either updates the Company,
' companydata, LeaveTypes and COMPANYContributions rows for the current CompanyID or, when
' CompanyID is zero, allocates a new id and inserts them, ending with Load_CompanyData to refresh
' the form. The import handler calls SaveCompanyData first, so the tax rows attach to a saved
' company id. It then deletes that company's tax rows for the selected pay frequency and inserts
' one row per CSV line, drawing a percentage over the progress bar. Both methods share CompanyID,
' cnnDB and fields such as Is4ClockInstalled, PercAmt and PercAmtEmp.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmCompanyParameters
    Inherits System.Windows.Forms.Form

     ''' <summary>
     ''' Writes every parameter on the form back to the database for CompanyID, choosing update or
     ''' insert by whether CompanyID is already non-zero.
     ''' </summary>
     Private Sub SaveCompanyData()
         Dim sSQL As String
         Dim RS As ADODB.Recordset
         Dim lngPayFrequency As Integer
         Dim strUIFCeiling As String
         Dim strNormalHours As String
         Dim strPeriod As String
         Dim strPeriodsInYear As String
         Dim strStart_of_week_from_sunday As String
         Dim strYear As String

         ' Each optional number becomes either a SqlNumber literal or the bare word NULL, so blank
         ' or non-numeric text clears the column instead of breaking the statement.
         If IsNumeric(Me.txtMonthlyWorkingHours.Text) Then
             strNormalHours = SqlNumber(Me.txtMonthlyWorkingHours.Text)
         Else
             strNormalHours = "NULL"
         End If


         If IsNumeric(Me.txtMonthlyPeriodNo.Text) Then
             strPeriod = SqlNumber(Me.txtMonthlyPeriodNo.Text)
         Else
             strPeriod = "NULL"
         End If


         If IsNumeric(Me.txtMonthlyPeriodsinYear.Text) Then
             strPeriodsInYear = SqlNumber(Me.txtMonthlyPeriodsinYear.Text)
         Else
             strPeriodsInYear = "NULL"
         End If


         If IsNumeric(Me.txtSundayDelta.Text) Then
             strStart_of_week_from_sunday = SqlNumber(Me.txtSundayDelta.Text)
         Else
             strStart_of_week_from_sunday = "NULL"
         End If


         ' Unlike the other numeric fields, a missing UIF ceiling is stored as 0 rather than NULL.
         If IsNumeric(Me.txtUIFCeiling.Text) Then
             strUIFCeiling = SqlNumber(Me.txtUIFCeiling.Text)
         Else
             strUIFCeiling = "0"
         End If


         If IsNumeric(Me.txtYear.Text) Then
             strYear = SqlNumber(Me.txtYear.Text)
         Else
             strYear = "NULL"
         End If


        ' Kept in a shared field and written to SQL below as 1 or 0.
        Is4ClockInstalled = IIf(Me.chk4ClockInstalled.CheckState = CheckState.Checked, True, False)

         If IsNumeric(Me.txtAnnualLeaveDueAfter.Text) Then
             ' Non-numeric text gives 0 leave days, so the unquoted LeaveDueAfter value in the
             ' update is always a number.
             LeaveDaysAfter = txtAnnualLeaveDueAfter.Text
         Else
             LeaveDaysAfter = 0
         End If

         ' A CheckState of 1 is Checked; the result is written as 1 or 0.
         blnUsePersonHours = IIf(Me.chkUsePersonHours.CheckState = 1, True, False)
        
         ' Val reads the leading number of the bound value, so "3" gives 3 and an empty selection
         ' gives 0.
         lngPayFrequency = Val(Me.cboPayFrequency.BoundText)

         ' A non-zero CompanyID means the company already exists, so its rows are updated in
         ' place.
         If CompanyID <> 0 Then
             ' The companydata key is fetched first so the update below touches only that
             ' company's matching row.
             RS = getRS("select CompanyData_ID from companydata Where CompanyId=" & CompanyID & "", False)
             ' Single quotes are doubled so text such as O'Brien becomes 'O''Brien' inside the SQL
             ' literal.
             getRS("Update Company Set " & "Company_BackupPath='" & Replace(Trim(Me.TxtBackupPath.Text), "'", "''") _
                              & "', Company_PhysicalAddress = '" & Replace(Trim(Me.txtCompanyAddress.Text), "'", "''") _
                              & "', Company_Name = '" & Replace(Me.txtCompanyName.Text, "'", "''") _
                              & "', Company_Email = '" & Replace(Me.txtEmailAddress.Text, "'", "''") _
                              & "', Company_TaxNumber = '" & Replace(Me.txtTaxNumber.Text, "'", "''") _
                              & "', Company_Fax = '" & Replace(Me.txtFax.Text, "'", "''") _
                              & "',  Company_Telephone = '" & Replace(Me.txtTelephone.Text, "'", "''") _
                              & "' Where CompanyId=" & CompanyID & "", False)

             ' Checkbox states concatenate as their numeric values, 0 unchecked and 1 checked; the
             ' weekly fields go through Val, so blank text stores 0 rather than NULL.
             getRS("Update companydata set YearTo = '" & Replace(Me.txtYearTo.Text, "'", "''") _
                  & "', YearFrom = '" & Replace(Me.txtYearFrom.Text, "'", "''") _
                  & "', PayInterval = '" & Replace(Me.cboPayInterval.Text, "'", "''") _
                  & "', CarryOverLeaveDays  = " & Me.chkCarryOver.CheckState _
                  & ", CalculateUIF = " & Me.chkCalculateUIF.CheckState _
                  & ", CalculateTax = " & Me.chkCalculatetax.CheckState _
                  & ", WeeklyPayDay ='" & Replace(Me.cboWeekPayDay.CtlText, "'", "''") _
                  & "', Fri  = " & Me.chkFriday.CheckState _
                  & ", Mon = " & Me.chkMonday.CheckState _
                  & ", Sat  = " & Me.ChkSaturday.CheckState _
                  & ", Sun = " & Me.chkSunday.CheckState _
                  & ", Thurs = " & Me.chkThursday.CheckState _
                  & ", Tues= " & Me.chkTuesday.CheckState _
                  & ", Wed = " & Me.chkWednesday.CheckState _
                  & ", LeaveDueAfter = " & LeaveDaysAfter _
                  & ", Is4ClockInstalled = " & (IIf(Is4ClockInstalled, 1, 0)) _
                  & " , CompanyData_NormalHours = " & strNormalHours _
                  & ",PayFrequencyID = " & lngPayFrequency _
                  & ", CompanyData_Period = " & strPeriod _
                  & ", CompanyData_PeriodsinYear = " & strPeriodsInYear _
                  & ", CompanyData_Start_of_week_from_sunday = " & strStart_of_week_from_sunday _
                  & ", Company_UIF_Ceiling = " & strUIFCeiling _
                  & ", CompanyData_Year = " & strYear _
                 & " ,WeeklyHours = " & Val(txtWeeklyWorkingHours.Text) _
                 & ",WeeklyPeriodsInAYear = " & Val(txtWeeklyPeriodsInAYear.Text) _
                 & ",WeeklyPeriodNo = " & Val(txtWeeklyPeriodNo.Text) _
                 & " , UsePersonHours  = " & (IIf(blnUsePersonHours, 1, 0)) & "  where CompanyId=" & CompanyID _
                & " And CompanyData_ID = " & GetFieldValueDouble(RS, "CompanyData_ID"), False)

             ' Grid column 0 holds the leave type id and column 2 its duration; the first failing
             ' row ends the loop, and rows already written stay saved.
             Try
                 For i = 0 To Me.lvwLeaveTypes.Rows.Count - 1
                     sSQL = "Update LeaveTypes Set Duration =" & Val(Me.lvwLeaveTypes.Rows(i).Cells(2).Value) _
                                     & "  Where LeaveTypeId=" & Val(Me.lvwLeaveTypes.Rows(i).Cells(0).Value) _
                                     & " And CompanyId=" & CompanyID & ""
                     getRS(sSQL, False)
                 Next
             Catch ex As Exception
                 MsgBox("Leave durations could not all be saved: " & ex.Message, MsgBoxStyle.Exclamation)

             End Try

             Call DropWageUpdateTable()
             ' Whether a contributions row already exists decides between updating it and
             ' inserting a new one.
             RS = getRS("select * from COMPANYContributions Where CompanyId=" & CompanyID & "", False)
             If RS.RecordCount Then
                '----------- UPDATE Employee Rates and % / Amount for UIF Contribution ------------
                 If Me.optEmployeeUIFPerc.Checked Then
                     ' 1 marks the UIF contribution as a percentage and 2 as an amount; the same
                     ' coding is used for the employer option below.
                     PercAmtEmp = 1
                 Else
                     PercAmtEmp = 2
                 End If
                 sSQL = "UPDATE COMPANYContributions" _
                                      & " SET EmployeeUIFPercAmount = " & PercAmtEmp _
                                      & " , EmployeeUIFRate = " & Val(Me.txtUIFEmployeeRate.Text) & " Where CompanyId=" & CompanyID & ""
                  getRS(sSQL, False)

                '----------- UPDATE Employer Rates and % / Amount for UIF Contribution ------------
                 If Me.optUIFPerc.Checked Then
                     PercAmt = 1
                 Else
                     PercAmt = 2
                 End If
                 sSQL = " UPDATE COMPANYContributions" _
                  & " SET UIFPercAmount = " & PercAmt _
                  & " , UIFRate = " & Val(Me.txtUIFEmployerRate.Text) _
                  & " Where CompanyId=" & CompanyID & ""
                 getRS(sSQL, False)
             Else
                 If Me.optEmployeeUIFPerc.Checked Then
                     PercAmtEmp = 1
                 Else
                     PercAmtEmp = 2
                 End If
                 If Me.optUIFPerc.Checked Then
                     PercAmt = 1
                 Else
                     PercAmt = 2
                 End If
                      sSQL = "Insert InTo COMPANYContributions(UIFPercAmount, UIFRate, EmployeeUIFPercAmount, EmployeeUIFRate, CompanyID)" _
                         & " Values(" & PercAmt & ", " & Val(Me.txtUIFEmployerRate.Text) _
                          & ", " & PercAmtEmp & ", " & Val(Me.txtUIFEmployeeRate.Text) _
                         & ", " & CompanyID & " ) "
                         getRS(sSQL, False)
             End If
         Else
             ' A new company takes one more than the highest existing id: with ids 1, 2 and 5 it
             ' gets 6, and an empty table yields NULL, so the new id is 1.
             RS = getRS("Select Max(CompanyID) + 1 as Id from Company ", False)
             ' CompanyID is set here, so every following statement, and later calls such as the
             ' tax import, use the new id.
             CompanyID = IIf(IsDBNull(RS.Fields("Id").Value), 1, RS.Fields("Id").Value)

             getRS("Insert InTo Company(CompanyId, Company_BackupPath, Company_PhysicalAddress, Company_Name, Company_Email, Company_TaxNumber, Company_Fax, Company_Telephone) Values(" _
                          & CompanyID & ", '" & Replace(Trim(Me.TxtBackupPath.Text), "'", "''") & "', '" & Replace(Trim(Me.txtCompanyAddress.Text), "'", "''") _
                          & "', '" & Replace(Me.txtCompanyName.Text, "'", "''") _
                          & "', '" & Replace(Me.txtEmailAddress.Text, "'", "''") _
                          & "', '" & Replace(Me.txtTaxNumber.Text, "'", "''") _
                          & "', '" & Replace(Me.txtFax.Text, "'", "''") _
                          & "',  '" & Replace(Me.txtTelephone.Text, "'", "''") & "')", False)
             ' The new companydata row reuses CompanyID as its CompanyData_ID, which is the key
             ' the update branch looks up next time.
             getRS("insert into companydata (CompanyId, YearTo, YearFrom, PayInterval, CarryOverLeaveDays, CalculateUIF, CalculateTax, WeeklyPayDay, Fri, Mon, Sat, Sun, Thurs, Tues, Wed, CompanyData_ID,PayFrequencyID,Is4ClockInstalled, CompanyData_NormalHours, CompanyData_Period, CompanyData_PeriodsinYear, CompanyData_Start_of_week_from_sunday, Company_UIF_Ceiling, CompanyData_Year,WeeklyHours,WeeklyPeriodsInAYear,WeeklyPeriodNo) values (" & CompanyID & ",'" & Replace(Me.txtYearTo.Text, "'", "''") _
                & "', '" & Replace(Me.txtYearFrom.Text, "'", "''") & "', '" & Replace(Me.cboPayInterval.Text, "'", "''") & "', " & Me.chkCarryOver.CheckState & ", " & Me.chkCalculateUIF.CheckState & ", " & Me.chkCalculatetax.CheckState & ", '" & Replace(Me.cboWeekPayDay.CtlText, "'", "''") & "', " & Me.chkFriday.CheckState _
                 & ", " & Me.chkMonday.CheckState & ", " & Me.ChkSaturday.CheckState & ", " & Me.chkSunday.CheckState & ", " & Me.chkThursday.CheckState & ", " & Me.chkTuesday.CheckState & ", " & Me.chkWednesday.CheckState _
                 & ", " & CompanyID & "," & lngPayFrequency & "," & (IIf(Is4ClockInstalled, 1, 0)) & "," & strNormalHours & ", " & strPeriod & ", " & strPeriodsInYear & ", " & strStart_of_week_from_sunday _
                          & ", " & strUIFCeiling & ", " & strYear _
             & "," & Val(txtWeeklyWorkingHours.Text) & "," & Val(txtWeeklyPeriodsInAYear.Text) & "," & Val(txtWeeklyPeriodNo.Text) & " )", False)


             ' Same leave-duration update as above, but here any failure ends the loop without a
             ' message.
             Try
                 For i = 0 To Me.lvwLeaveTypes.Rows.Count - 1
                     sSQL = "Update LeaveTypes Set Duration =" & Val(Me.lvwLeaveTypes.Rows(i).Cells(2).Value) _
                      & "  Where LeaveTypeId=" & Val(Me.lvwLeaveTypes.Rows(i).Cells(0).Value) _
                      & " And CompanyId=" & CompanyID & ""
                     getRS(sSQL, False)
                 Next
             Catch ex As Exception

             End Try


             Call DropWageUpdateTable()
            '----------- INSERT Employee Rates and % / Amount for UIF Contribution ------------
             If Me.optEmployeeUIFPerc.Checked Then
                 PercAmtEmp = 1
             Else
                 PercAmtEmp = 2
             End If
             '----------- INSERT Employer Rates and % / Amount for UIF Contribution ------------
             If Me.optUIFPerc.Checked Then
                 PercAmt = 1
             Else
                 PercAmt = 2
             End If
             ' A new company always gets exactly one contributions row.
             sSQL = "Insert InTo COMPANYContributions(UIFPercAmount, UIFRate, EmployeeUIFPercAmount, EmployeeUIFRate, CompanyID)" _
                 & " Values(" & PercAmt & ", " & Val(Me.txtUIFEmployerRate.Text) _
                  & ", " & PercAmtEmp & ", " & Val(Me.txtUIFEmployeeRate.Text) _
                 & ", " & CompanyID & " ) "
                 getRS(sSQL, False)

         End If
         ' Reloads the form from the database so it shows the values just stored, including a
         ' newly assigned CompanyID.
         Load_CompanyData()
     End Sub


    ''' <summary>
    ''' Saves the company, asks for a CSV file and replaces this company's tax table for the
    ''' selected pay frequency with the file's rows.
    ''' </summary>
    Private Sub cmdImportTaxTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportTaxTable.Click
        Dim MyFile As Scripting.FileSystemObject
        Dim MyTextStream As Scripting.TextStream
        MyFile = New Scripting.FileSystemObject
        Dim lngPercent As Integer
        Dim lngXPos As Single
        Dim lngYPos As Single
        Dim objFont As Font
        Dim objFontFamily As FontFamily
        Dim objBrush As SolidBrush
        Dim G As System.Drawing.Graphics
        Dim lngScaleTop As Integer
        Dim objSize As SizeF
        Dim lne As String
        Dim STRInsert As String
        Dim strImportError As String = ""

        ' From here on, a failing statement is skipped and execution carries on. For example, a
        ' line with fewer than six fields fails at the parameter step, and the loop goes on to the
        ' next line; a failed delete or insert is reported at the end instead of success.
        On Error Resume Next

        ' Only an error raised while saving jumps to ImportFailed, which shows its number and
        ' description and ends the import.
        On Error GoTo ImportFailed
        Call SaveCompanyData()
        ' Back to skipping failed statements for the rest of the import.
        On Error Resume Next
        With Me.CommonDialogTax
            .DialogTitle = "Open File"
            .Filter = "(*.csv)|*.csv"
            .FilterIndex = 1
            .ShowOpen()
        End With

        Me.StatusBar1.Visible = True
        ' An empty FileName means no file was chosen; the import is then skipped and only the
        ' status bar and cursor are reset.
        If Not CommonDialogTax.FileName = vbNullString Then  ' If a file was selected
            Me.cmdImportTaxTable.Enabled = False
            ' First delete the existing Tax Tables data
            Call DropWageUpdateTable()

            ' Only rows for this company and pay frequency are deleted, so tax tables for other
            ' frequencies stay untouched.
            cnnDB.Execute("DELETE FROM TaxTables Where CompanyId=" & CompanyID _
                                 & " And FrequencyID = " & Val(Me.cboPayFrequency.BoundText))
            ' Only the last error is kept; a later failure overwrites an earlier message.
            If Err.Number <> 0 Then strImportError = Err.Description


            ' The list view is reloaded here and again after the import, so it shows the emptied
            ' table while the file is read.
            Call LoadListView()

            Me.StatusBar1.Visible = True
            Cursor.Current = Cursors.WaitCursor
            Me.StatusBar1.Panels.Item(1).Text = "Please wait while system imports " & Me.cboPayFrequency.CtlText & " Taxtables....."


            If MyFile.FileExists(CommonDialogTax.FileName) Then
                MyTextStream = MyFile.OpenTextFile(CommonDialogTax.FileName, Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateUseDefault)

                'Get number of lines in a file - for progress bar
                lngScaleTop = System.IO.File.ReadAllLines(CommonDialogTax.FileName).Length

                ' Font properties 
                objFontFamily = New System.Drawing.FontFamily("Arial")
                objFont = New System.Drawing.Font(objFontFamily, 12, FontStyle.Regular, GraphicsUnit.Pixel)

                'Create a new SolidBrush object.
                objBrush = New SolidBrush(Color.Black)

                ' Create a graphics object to measure the text's width and height.
                G = Me.ProgressBar1.CreateGraphics()

                '   Measure string.
                objSize = G.MeasureString(lngPercent, Me.ProgressBar1.Font, Me.ProgressBar1.Width)
                Me.ProgressBar1.Minimum = 0
                Me.ProgressBar1.Maximum = lngScaleTop
                ' Start from first line in a file
                Me.ProgressBar1.Value = 0
                ' Each line advances the progress bar by one, whether or not it was inserted.
                Do While Not MyTextStream.AtEndOfStream
                    lne = MyTextStream.ReadLine()
                    ' In Visual Basic an empty string equals Nothing, so blank lines are skipped
                    ' but still counted for progress.
                    If Not lne = Nothing Then
                        ' A plain comma split with no quote handling; a quoted value containing a
                        ' comma would shift every later field.
                        Dim words() As String = Split(lne, ",")
                        ' The six placeholders take the first six fields in order: Min, Max,
                        ' Anual, U65, O65, then O75. Frequency and company go in as literals. For
                        ' example, "1,2,3,4,5,6" stores Min 1, Max 2 and O75 6.
                        STRInsert = " INSERT INTO Taxtables([Min],[Max],[Anual],[U65],[O65],[FrequencyID],[O75],CompanyId) Values(?,? ,?,?,?, " & Val(cboPayFrequency.BoundText) & ",?, " & CompanyID & ")"
                        Dim cmdInsert As ADODB.Command = New ADODB.Command
                        cmdInsert.ActiveConnection = cnnDB
                        cmdInsert.CommandText = STRInsert
                        ' Fields past the sixth are ignored; a line with fewer than six fields
                        ' fails here and inserts nothing.
                        For Each intWord As Integer In New Integer() {0, 1, 2, 3, 4, 5}
                            cmdInsert.Parameters.Append(cmdInsert.CreateParameter("", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , words(intWord)))
                        Next
                        cmdInsert.Execute()
                        ' The error text is kept so the final message reports a partial import
                        ' instead of success.
                        If Err.Number <> 0 Then strImportError = Err.Description
                    End If
                    'update progress bar percentage
                    Me.ProgressBar1.Value += 1

                    lngPercent = CInt(((Me.ProgressBar1.Value * 100) / Me.ProgressBar1.Maximum))

                    'Find center position
                    lngXPos = CSng((Me.ProgressBar1.Width / 2) - (objSize.Width / 2))
                    lngYPos = CSng((Me.ProgressBar1.Height / 2) - (objSize.Height / 2))

                    'Display text in the center
                    G.DrawString(CStr(lngPercent.ToString & " %"), objFont, objBrush, lngXPos, lngYPos)
                Loop
                ' Closes the stream and releases the drawing objects only after the last line,
                ' since the loop uses all of them.
                MyTextStream.Close()
                G.Dispose()
                objFont.Dispose()
                objBrush.Dispose()
                objFontFamily.Dispose()

            End If

            ' Reloaded so the list shows the newly imported rows.
            Call LoadListView()

            Me.StatusBar1.Panels.Item(1).Text = " Done"
            ' The message depends on whether any delete or insert error was recorded during the
            ' import.
            If strImportError = "" Then
                MsgBox(Me.cboPayFrequency.CtlText & " TaxTables have been imported successfully", MsgBoxStyle.Information)
            Else
                MsgBox(Me.cboPayFrequency.CtlText & " TaxTables could not all be imported: " & strImportError, MsgBoxStyle.Exclamation)
            End If
        End If

        ' Re-enables the import button and restores the status bar and cursor whether or not a
        ' file was chosen.
        Me.cmdImportTaxTable.Enabled = True
        Me.StatusBar1.Visible = False
        Cursor.Current = Cursors.Default
        Exit Sub

' Reached only from a failure in SaveCompanyData; the button and status bar are left as they were
' before the save.
ImportFailed:
        MsgBox(Err.Number & "-" & Err.Description)
    End Sub

   
End Class
