' Shows Crystal reports in the CRViewer1 viewer on this form, prints them, and reassigns clock
' rows to week-based ClockSum rows. Each report method follows the same steps: it reads the
' current company row with CompanyID, fills report text objects and data from ADODB recordsets,
' binds the report to CRViewer1, stores it in mReport, and shows the form modally. cmdPrint_Click
' prints whatever mReport holds, so a report method must run before printing. Cursor changes and
' focusMdi calls around each modal dialog keep the UI state consistent before and after it.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ADODB
Imports Microsoft.VisualBasic.PowerPacks

Partial Friend Class frmdetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Print dialog whose page range and copy count drive cmdPrint_Click; Copies is set back to 1
    ''' after every completed print.
    ''' </summary>
    Public cdbPrinterPrint As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' Read by cmdRefresh_Click to choose a branch.
    ''' </summary>
    Public intCall As Short
    ''' <summary>
    ''' Its DeviceName is passed to SetDefaultPrinter in the agreement and settlement report
    ''' methods.
    ''' </summary>
    Private Printer As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
    ''' <summary>
    ''' Enabled by CRViewer1_DownloadFinished once the viewer has its report.
    ''' </summary>
    Public WithEvents tmrZoom As System.Windows.Forms.Timer
    Public WithEvents cmdPrint As System.Windows.Forms.Button

    ''' <summary>
    ''' strWhere is pasted directly into each ClockSum query, so it must be a valid SQL condition;
    ''' an empty string skips all work.
    ''' </summary>
    Private Sub CheckClockSum(ByRef strWhere As String)
        If Len(strWhere) > 0 Then
            Dim rs, rs1 As Recordset
            ' Finds summary rows that have no year or no week yet.
            rs = getRS("Select TinaSum_TinaID from ClockSum where " & strWhere & " And (Tina_Year = 0 or Tina_WeekofYear =0)", False)
            If TestRs(rs) Then
                While Not rs.EOF
                    ' Only clock1 rows with a login or logout date are fetched, and only the first
                    ' row's date is read below.
                    rs1 = getRS("Select * from clock1 where (Tina_LoginDate1 <> '' or Tina_LogoutDate1 <> '') and Tina1_TinaID = " & GetFieldValueString(rs, "TinaSum_TinaID"), False)

                    Dim FromDate As Date
                    Dim blnOK As Boolean
                    blnOK = False
                    ' The login date wins; the logout date is used only when the login value is
                    ' not a valid date, and with neither the summary is left untouched.
                    If IsDate(GetFieldValueString(rs1, "Tina_LoginDate1")) = True Then
                        FromDate = GetFieldValueString(rs1, "Tina_LoginDate1")
                        blnOK = True
                    ElseIf IsDate(GetFieldValueString(rs1, "Tina_LogoutDate1")) = True Then
                        FromDate = GetFieldValueString(rs1, "Tina_LogoutDate1")
                        blnOK = True
                    End If
                    If blnOK = True Then
                        Dim intDay As Integer
                        Dim intMonth As Integer
                        Dim intYear As Integer
                        Dim WeekOfYear As Integer
                        ' For example, a login date in week 12 of its year gives intYear as that
                        ' year and WeekOfYear as 12, which selects the matching summary row below.
                        GetDateParts(FromDate, intYear, intMonth, 0, 0, WeekOfYear)
                        Dim rs2 As Object
                        ' Looks for a summary that matches the same strWhere and has the computed
                        ' year and week.
                        rs2 = getRS("Select TinaSum_TinaID from ClockSum where " & strWhere & " and Tina_Year = " & intYear & " and Tina_WeekOfYear = " & WeekOfYear, False)
                        Dim rs3 As Recordset = rs2
                        If TestRs(rs3) Then
                            ' Moves every clock1 row of the undated summary to the first matching
                            ' dated summary; when no match exists, the rows stay where they are.
                            getRS("update Clock1 set Tina1_TinaID = " & GetFieldValueString(rs3, "TinaSum_TinaID") & " where Tina1_TinaID = " & GetFieldValueString(rs, "TinaSum_TinaID"), False)
                        End If
                    End If
                    rs.MoveNext()
                End While
            End If
        End If
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        On Error GoTo DiaErr1
        System.Windows.Forms.Application.DoEvents()
        ' Finds the page count by jumping the viewer to its last page and reading the page number,
        ' then returns to page 1; a 7-page report gives MaximumPage 7, ToPage 7 and FromPage 1.
        With cdbPrinterPrint
            .PrinterSettings.MinimumPage = 1
            CRViewer1.ShowLastPage()
            System.Windows.Forms.Application.DoEvents()
            .PrinterSettings.MaximumPage = CRViewer1.GetCurrentPageNumber
            System.Windows.Forms.Application.DoEvents()
            .PrinterSettings.ToPage = CRViewer1.GetCurrentPageNumber
            CRViewer1.ShowFirstPage()
            .PrinterSettings.FromPage = CRViewer1.GetCurrentPageNumber
            System.Windows.Forms.Application.DoEvents()
            focusMdi()
            ' Closing the dialog without OK prints nothing.
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                focusMdi()
                Exit Sub
            End If
            focusMdi()
        End With
        System.Windows.Forms.Application.DoEvents()

        mReport.PrintOptions.PrinterName = cdbPrinterPrint.PrinterSettings.PrinterName
        Dim i As Integer
        ' Prints one job for each copy requested in the dialog, always over the chosen FromPage to
        ' ToPage range.
        For i = 1 To cdbPrinterPrint.PrinterSettings.Copies Step 1
            If i > 1 Then
                ' From the second copy on, the report title gets the copy number appended, such as
                ' the form text followed by "_2", so each job carries its own title.
                mReport.SummaryInfo.ReportTitle = Me.Text & "_" & i
            End If
            mReport.PrintToPrinter(0, False, cdbPrinterPrint.PrinterSettings.FromPage, cdbPrinterPrint.PrinterSettings.ToPage)
        Next

        System.Windows.Forms.Application.DoEvents()
        cdbPrinterPrint.PrinterSettings.Copies = 1
        cmdPrint.Focus()
        Exit Sub
DiaErr1:
        ' Error numbers 2 and 32755, and any error whose description contains "Cancel", end the
        ' handler without a message.
        If Err.Number = 2 Then
            Exit Sub
        ElseIf Err.Number = 32755 Then
            Exit Sub
        ElseIf InStr(1, Err.Description, "Cancel") <> 0 Then
            Exit Sub
        Else
            MsgBox(Err.Description)
        End If
        ' Any other error is shown, and execution continues with the statement after the one that
        ' failed.
        Resume Next
    End Sub

    Private Sub PrintCall(ByRef CallInt As Object)

        ' Only a CallInt of 1 does any work.
        If CallInt = 1 Then
            MyWPe(True, 0, False, 0, 0, 0)
        ElseIf CallInt = 2 Then

        End If

    End Sub

    Private Sub cmdRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim ReportSelection As frmReportSelection

        With ReportSelection
            If intCall = 1 Then

            ElseIf intCall = 2 Then

            ElseIf intCall = 3 Then

            End If
        End With

    End Sub

    Private Sub CRViewer1_DownloadFinished(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        tmrZoom.Enabled = True
    End Sub

    Private Sub frmdetail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Hands activation and focus back to frmLogin1 whenever this form closes.
        frmLogin1.Activate()
        frmLogin1.Focus()
    End Sub

    Private Sub frmdetail_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

    End Sub

    Private Sub frmdetail_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape moves focus back to frmLogin1 and then closes this form.
        If KeyAscii = 27 Then 'Close Form
            frmLogin1.Activate()
            frmLogin1.Focus()
            Me.Close()
        End If
        ' A key code of 0 is marked handled so the form does not process it further.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    Public Sub PrintAgreementReport(ByRef strDetails As String)
        Dim MyPrinter As Object
        Dim rs As Object
        rs = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)

        MyPrinter.SetDefaultPrinter(Printer.DeviceName)

    End Sub

    Public Sub PrintSettlementReport(ByRef strDetails As String)
        Dim MyPrinter As Object
        Dim rs As Object

        MyPrinter.SetDefaultPrinter(Printer.DeviceName)
        rs = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)


        ' Fills the report's company name and physical address from the CompanyID row through
        ' late-bound calls on MyPrinter.
        MyPrinter.txtCompany.SetText(rs!Company_Name)
        MyPrinter.txtAddress.SetText(rs!Company_PhysicalAddress)

        ' Storing the report in mReport lets cmdPrint_Click print the same report the viewer
        ' shows.
        mReport = MyPrinter
        CRViewer1.ReportSource = MyPrinter
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' VerifyOnEveryPrint is switched on before the report is shown.
        MyPrinter.VerifyOnEveryPrint = True

        focusMdi()
        ShowDialog()
        focusMdi()
    End Sub

    Public Sub EmployeeDetailReport()

        Dim Report As ReportDocument = New ReportDocument()
        Report = New cryEmployeeDetails
        Dim dr As ADODB.Recordset = New ADODB.Recordset
        Dim rs As ADODB.Recordset = New ADODB.Recordset

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try

            Dim strSQL As String
            Dim strwhere As String
            dr = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
            'Asking if only active employees are to be printed
            If MessageBox.Show(frmLogin1, "Do you wish to see the details of only Active Employee's.", "Employee Details", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                strwhere = " Where Person_Disabled=0 "
            End If

            ' IsNull replaces a missing first or last name with an empty string, so Name is never
            ' null when only one part exists.
            strSQL = "SELECT P.*, PD.*, IsNull(Person_FirstName,'') + ' ' + IsNull(Person_LastName,'') AS Name " & " FROM Person P INNER JOIN PersonData PD ON P.PersonID=PD.PersonData_PersonID " & strwhere
            rs = getRS(strSQL, False)
            ' An empty result shows a message instead of an empty report.
            If rs.RecordCount <> 0 Then
                CType(Report.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dr.Fields("Company_Name").Value
                CType(Report.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Employee Detail List"
                ' The report's first table is fed from the recordset, converted to a DataSet
                ' through RsToDataSet.
                Report.Database.Tables(0).SetDataSource(RsToDataSet(rs).Tables(0))
                CRViewer1.ReportSource = Report
                CRViewer1.Refresh()
                mReport = Report
                focusMdi()
                ' Shown modally with frmLogin1 as owner, so the call returns only after the viewer
                ' closes.
                ShowDialog(frmLogin1)
                focusMdi()
            Else
                MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
            End If
        Catch e As Exception 'Catch any other exception that is not interested in.
            MsgBox(e.Message)
        Finally
            ' The Finally block restores the default cursor on success, on an empty result and on
            ' error.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Public Sub LeaveReport(ByRef Loadint As Integer, Optional ByRef PersonID As Integer = 0)
        Dim Report As ReportDocument = New ReportDocument()
        Report = New cryLeaveTran
        Dim rs As ADODB.Recordset
        Dim dr As ADODB.Recordset = New ADODB.Recordset
        Dim strSQL As String
        Dim rsrpt As ADODB.Recordset = New ADODB.Recordset
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            dr = getRS("SELECT * FROM Company where CompanyID=" & CompanyID & "", False)
            ' A Loadint of 0 lists active employees of the current company; any other value lists
            ' every leave row for PersonID alone, without the disabled or company filter.
            If Loadint = 0 Then
                ' Both queries sort by LeaveTranID descending, so the newest leave entries come
                ' first.
                strSQL = " SELECT Person.Person_FirstName+' '+Person.Person_LastName AS name," & _
                    " LeaveTypes.LeaveType, LeaveTran.Days, LeaveTran.DateStarted, LeaveTran.DateEnded, LeaveTran.PersonID " & _
                    " FROM LeaveTypes INNER JOIN (Person INNER JOIN LeaveTran ON Person.PersonID = LeaveTran.PersonID) ON LeaveTypes.LeaveTypeID = LeaveTran.LeaveType" & _
                    "   WHERE Person_Disabled = 0 And Person.CompanyId= " & CompanyID & " ORDER BY LeaveTran.LeaveTranID DESC;"
            Else
                strSQL = " SELECT Person.Person_FirstName+' '+Person.Person_LastName AS name," & _
                    " LeaveTypes.LeaveType, LeaveTran.Days, LeaveTran.DateStarted, LeaveTran.DateEnded, LeaveTran.PersonID " & _
                    " FROM LeaveTypes INNER JOIN (Person INNER JOIN LeaveTran ON Person.PersonID = LeaveTran.PersonID) ON LeaveTypes.LeaveTypeID = LeaveTran.LeaveType " & _
                    " WHERE LeaveTran.PersonID= " & PersonID & "  ORDER BY LeaveTran.LeaveTranID DESC;"

            End If
            rs = getRS(strSQL, False)

            If rs.RecordCount <> 0 Then
                CType(Report.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dr.Fields("Company_Name").Value
                If Loadint = 0 Then
                    CType(Report.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Leave Report : All Employees"
                Else
                    ' The title uses the person's name from a separate Person lookup, because the
                    ' report heading is set before data binding.
                    rsrpt = getRS("SELECT * FROM Person WHERE PersonID = " & PersonID, False)
                    CType(Report.ReportDefinition.Sections("Section1").ReportObjects("txtRepname"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Leave Report : " & GetFieldValueString(rsrpt, "Person_FirstName") & " " & GetFieldValueString(rsrpt, "Person_LastName")
                End If

                Report.Database.Tables(0).SetDataSource(RsToDataSet(rs).Tables(0))
                CRViewer1.ReportSource = Report
                CRViewer1.Refresh()
                ' Without a Finally block, each branch resets the cursor itself: here before the
                ' modal dialog, and in the empty and error branches below.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                mReport = Report
                focusMdi()
                ShowDialog(frmLogin1)
                focusMdi()
            Else
                MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information)
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End If
        Catch e As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(e.Message)
        End Try
    End Sub

End Class
