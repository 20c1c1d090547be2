' Handles the login form's report, settings, help and wage menus, and writes clocked-hours CSV
' exports. Most menu handlers follow the same gate: CheckSerial must pass, then GetDB (or, for the
' summary reports, openPricingConnection and CheckClockDetails) before a dialog is set up and
' shown modally, with focusMdi called before and after it. Each Popup handler only forwards to its
' Click handler, so opening that menu runs the same action as clicking it. The weekly reports
' share frmReportCriteria, which learns which report to build from CallInt and has frames hidden
' or disabled per report. ExportF and ExportFL query hours worked, build a file name from
' serverPath and today's date, and write a quoted header line and one comma-separated line per row
' through file number 1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Management
Imports System.IO.Path
Imports System.Security.Cryptography

Partial Friend Class frmLogin1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the stock deductions report through frmdetail once both the serial check and the
    ''' database open have passed.
    ''' </summary>
    Public Sub mnuReportStockDeductions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportStockDeductions.Click

        On Error GoTo ErrorHandler

        If CheckSerial() = False Then Exit Sub

        If GetDB() = False Then Exit Sub

        frmdetail.StockDeductions()

' Control falls into this label on success as well, so the Err.Number test keeps a normal run from
' showing an empty message box.
ErrorHandler:
        If Err.Number Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If

    End Sub

    Public Sub mnuReportWeeklyHours_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportWeeklyHours.Popup
        mnuReportWeeklyHours_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Opens the shared criteria dialog as report 9; Frame1 and Frame3 are disabled rather than
    ''' hidden, so they stay on screen but cannot be changed.
    ''' </summary>
    Public Sub mnuReportWeeklyHours_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportWeeklyHours.Click

        On Error GoTo ErrorHandler

        If CheckSerial() = False Then Exit Sub

        If GetDB() = False Then Exit Sub

        ' focusMdi is called before and after the modal dialog, the same order every
        ' dialog-opening handler in this file keeps.
        focusMdi()

        With frmReportCriteria
            ' CallInt tells the shared criteria dialog which report to run, and the caption is
            ' built from the menu's own text plus " Report".
            .CallInt = 9
            .Text = mnuReportWeeklyHours.Text & " Report"
            .Frame3.Enabled = False
            .Frame1.Enabled = False
            .ShowDialog(Me)
        End With

        focusMdi()

ErrorHandler:

        If Err.Number Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If

    End Sub

    Public Sub mnuReportWeeklyTax_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportWeeklyTax.Popup
        mnuReportWeeklyTax_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Weekly tax is report 3 and hides Frame3 entirely; errors here show the assembly name as the
    ''' message box title.
    ''' </summary>
    Sub mnuReportWeeklyTax_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportWeeklyTax.Click

        On Error GoTo ErrorHandler

        If CheckSerial() = False Then Exit Sub

        If GetDB() = False Then Exit Sub

        focusMdi()

        With frmReportCriteria
            .CallInt = 3
            .Text = mnuReportWeeklyTax.Text & " Report"
            .Frame3.Visible = False
            .ShowDialog(Me)
        End With

        focusMdi()

ErrorHandler:

        If Err.Number Then
            MsgBox(Err.Description, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End If

    End Sub

    Public Sub mnuReportWeeklyTotals_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportWeeklyTotals.Popup
        mnuReportWeeklyTotals_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Weekly totals is report 4, with Frame3 hidden as for weekly tax.
    ''' </summary>
    Sub mnuReportWeeklyTotals_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportWeeklyTotals.Click

        On Error GoTo ErrorHandler

        If CheckSerial() = False Then Exit Sub

        If GetDB() = False Then Exit Sub

        focusMdi()

        With frmReportCriteria
            .CallInt = 4
            .Text = mnuReportWeeklyTotals.Text & " Report"
            .Frame3.Visible = False
            .ShowDialog(Me)
        End With

        focusMdi()

ErrorHandler:

        If Err.Number Then
            MsgBox(Err.Description, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End If

    End Sub

    Public Sub mnuReportWeeklyUif_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportWeeklyUif.Popup
        mnuReportWeeklyUif_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Weekly UIF is report 2; the dialog's properties are all set before focusMdi and ShowDialog,
    ''' so it opens already configured.
    ''' </summary>
    Sub mnuReportWeeklyUif_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportWeeklyUif.Click

        On Error GoTo ErrorHandler

        If CheckSerial() = False Then Exit Sub

        If GetDB() = False Then Exit Sub

        frmReportCriteria.CallInt = 2

        frmReportCriteria.Text = mnuReportWeeklyUif.Text & " Report"
        frmReportCriteria.Frame3.Visible = False
        focusMdi()
        frmReportCriteria.ShowDialog(Me)
        focusMdi()

ErrorHandler:

        If Err.Number Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If

    End Sub

    Public Sub mnuRunPeriodEnd_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRunPeriodEnd.Popup
        mnuRunPeriodEnd_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Runs period end through its progress dialog; only the serial check gates it, with no
    ''' database check and no error handler.
    ''' </summary>
    Public Sub mnuRunPeriodEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRunPeriodEnd.Click
        If CheckSerial() = False Then Exit Sub

        focusMdi()
        frmPeriodEndProgress.ShowDialog(Me)

        focusMdi()
    End Sub

    ''' <summary>
    ''' Carries no Handles clause; it shows the report selection dialog with the date option on,
    ''' passing an empty id and -1.
    ''' </summary>
    Private Sub mnuSummarisedReportForAll_Click()

        Dim frm As New frmReportSelection

        focusMdi()

        With frm
            .mblnShowDate = True

            If .ShowDialog_Renamed("", -1, Me) = True Then
            End If

        End With

        focusMdi()

    End Sub

    ''' <summary>
    ''' Shows the same selection dialog for the id held in lIDc, without turning on the date option,
    ''' and only when the serial check passes.
    ''' </summary>
    Private Sub mnuSummarisedReportperEmployee_Click()

        Dim frm As New frmReportSelection

        If CheckSerial() = True Then
            focusMdi()


            With frm
                If .ShowDialog_Renamed(lIDc, -1, Me) = True Then

                End If
            End With

            focusMdi()
        End If

    End Sub

    Public Sub mnuSettings_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettings.Popup
        mnuSettings_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Opens the company list, gated only by the serial check.
    ''' </summary>
    Public Sub mnuSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettings.Click
        If CheckSerial() = False Then Exit Sub

        focusMdi()

        frmCompanyList.ShowDialog(Me)

        focusMdi()

    End Sub

    Public Sub mnushowHelp_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnushowHelp.Popup
        mnushowHelp_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Opens the help file at its fixed path with the shell "open" verb in a maximised window when
    ''' it exists; otherwise it tells the user to copy it into that folder.
    ''' </summary>
    Public Sub mnushowHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnushowHelp.Click

        If IO.File.Exists("c:\4pay\4PAY4CleverDummies.chm") Then
            Dim p As New Process()
            Dim si As New ProcessStartInfo("c:\4pay\4PAY4CleverDummies.chm")

            si.Verb = "open"
            si.WindowStyle = ProcessWindowStyle.Maximized

            p.StartInfo = si
            p.Start()
        Else
            MsgBox("Please copy the 4PAY4CleverDummies.chm to the c:\4pay folder")
        End If

    End Sub

    Public Sub mnuSummaryReportForAll_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSummaryReportForAll.Popup
        mnuSummaryReportForAll_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' The summary for all staff needs, in order, the serial check, the pricing connection and some
    ''' clocking details; each failure ends the handler, the last two with a message.
    ''' </summary>
    Public Sub mnuSummaryReportForAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSummaryReportForAll.Click
        If CheckSerial() = False Then Exit Sub

        If openPricingConnection() = False Then
            MsgBox("You do not have 4POS Installed", MsgBoxStyle.Information)
            Exit Sub
        End If

        If CheckClockDetails() = False Then
            MsgBox("No Clocking Details Found", MsgBoxStyle.Information)
            Exit Sub
        End If


        Dim frm As New frmReportSelection
        With frm
            .mblnShowDate = True

            focusMdi()

            ' Only when the selection dialog returns True is frmdetail.intCall set to 1.
            If .ShowDialog_Renamed("", -1, Me) = True Then
                frmdetail.intCall = 1
            End If

            focusMdi()
        End With
    End Sub

    Public Sub mnuSummaryReportforSelectedEmployee_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSummaryReportforSelectedEmployee.Popup
        mnuSummaryReportforSelectedEmployee_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Uses the same three gates as the all-staff summary, then lets the user pick one person from
    ''' the staff list.
    ''' </summary>
    Public Sub mnuSummaryReportforSelectedEmployee_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSummaryReportforSelectedEmployee.Click

        If CheckSerial() = False Then Exit Sub

        If openPricingConnection() = False Then
            MsgBox("You do not have 4POS Installed", MsgBoxStyle.Information)
            Exit Sub
        End If

        If CheckClockDetails() = False Then
            MsgBox("No Clocking Details Found", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim sSQL As String

        ' Selects each distinct full name (first and last name joined by a space) with its
        ' Person_QuickAccess value; the staff list is loaded with this query, set to CallInt 3 and
        ' has its create-new button hidden before it is shown.
        sSQL = "SELECT DISTINCT Person_FirstName +' '+ person_LastName as FirstName,Person_QuickAccess FROM Person "

        focusMdi()

        With frmStaffList
            .CallInt = 3
            .LoadDataList(sSQL, 0)
            .Text = "Summary Report for Selected Employee"
            .cmdCreateNew.Visible = False

            .ShowDialog(Me)
        End With

        focusMdi()

    End Sub

    Public Sub mnuTax_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTax.Popup
        mnuTax_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Runs the weekly tax report directly through frmdetail, with no serial or database check
    ''' first.
    ''' </summary>
    Public Sub mnuTax_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTax.Click
        frmdetail.WeeklyTax(1, 0, False, 0, 0)

    End Sub

    ''' <summary>
    ''' Carries no Handles clause; shows the tax settings dialog between the usual focusMdi calls.
    ''' </summary>
    Private Sub mnuTaxSettings_Click()

        focusMdi()
        frmTaxSettings.ShowDialog(Me)
        focusMdi()

    End Sub

    Public Sub mnuTotals_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTotals.Popup
        mnuTotals_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Runs yearly totals through frmdetail with -1 and the other fixed arguments, again with no
    ''' checks first.
    ''' </summary>
    Public Sub mnuTotals_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTotals.Click

        frmdetail.YearlyTotals(-1, False, 0, 0)

    End Sub

    Public Sub mnuUIF_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUIF.Popup
        mnuUIF_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Runs weekly UIF through frmdetail with the same fixed arguments as weekly tax.
    ''' </summary>
    Public Sub mnuUIF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUIF.Click

        frmdetail.WeeklyUIF(1, 0, False, 0, 0)

    End Sub

    ''' <summary>
    ''' Carries no Handles clause; shows the UIF settings dialog between focusMdi calls.
    ''' </summary>
    Private Sub mnuUIFSettings_Click()

        focusMdi()
        frmUIFSettings.ShowDialog(Me)
        focusMdi()

    End Sub

    Public Sub mnuWageMaintenanceConfig_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWageMaintenanceConfig.Popup
        mnuWageMaintenanceConfig_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Opens configuration, gated only by the serial check.
    ''' </summary>
    Public Sub mnuWageMaintenanceConfig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWageMaintenanceConfig.Click

        If CheckSerial() = False Then Exit Sub

        focusMdi()
        frmConfigure.ShowDialog(Me)
        focusMdi()

    End Sub

    Public Sub mnuWagePeriodUpdate_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWagePeriodUpdate.Popup
        mnuWagePeriodUpdate_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Opens the wage period update progress dialog, gated only by the serial check.
    ''' </summary>
    Public Sub mnuWagePeriodUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWagePeriodUpdate.Click

        If CheckSerial() = False Then Exit Sub
        focusMdi()

        frmWageUpdateProgress.ShowDialog(Me)
        focusMdi()

    End Sub

    Private Sub txtaccesscode_LostFocus()
        On Error Resume Next
    End Sub

    Public Function OpenFormCon() As Object


    End Function

    Public Function RefreshRS() As Object
    End Function

    ''' <summary>
    ''' Exports each enabled person's hours from the Clock table, for rows whose total hours exceed
    ''' zero, to a CSV under serverPath; the query runs before the wait cursor is set.
    ''' </summary>
    Public Function ExportF() As Object

        Dim l_rs As New ADODB.Recordset
        Dim l_rs1 As New ADODB.Recordset
        Dim sOutput As String
        Dim Inc As Short
        Dim sFileName As String
        Dim strSearch As String

        l_rs = getRS("SELECT Person.Person_FirstName,Person.Person_LastName, Clock.Tina_HrsWorked FROM Person INNER JOIN Clock ON Person.PersonID = Clock.PersonID WHERE ((Clock.Tina_TotalHrsWorkeds > '" & 0 & "') and (Person.Person_Disabled=FALSE))", False)

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim day1 As String
        Dim Month1 As String

        ' Pads the day to two digits: on the 5th, Str gives " 5", whose trimmed length is 1, so
        ' day1 becomes "05"; on the 15th it stays "15".
        If Len(Trim(Str(Microsoft.VisualBasic.Day(Today)))) = 1 Then
            day1 = "0" & Trim(Microsoft.VisualBasic.Day(Today))

        Else
            day1 = Microsoft.VisualBasic.Day(Today)

        End If

        If Len(Trim(Str(Month(Today)))) = 1 Then
            Month1 = "0" & Trim(Microsoft.VisualBasic.Month(Today))

        Else
            ' Str of a two-digit month keeps a leading space, as in " 11", which the Trim in the
            ' file name strips.
            Month1 = Str(Microsoft.VisualBasic.Month(Today))

        End If


        ' With month 3 and day 5 the name is serverPath, then 4CLOCK, then the four-digit year,
        ' then 0305, and ".csv" is added when the file is opened.
        sFileName = serverPath & "4CLOCK" & Trim(Str(Microsoft.VisualBasic.Year(Today))) & Trim(Month1) & Trim(day1)

        ' The file is opened before the empty check, so even with no rows it is created and
        ' emptied before being closed.
        FileOpen(1, sFileName & ".csv", OpenMode.Output)

        If l_rs.BOF Or l_rs.EOF Then
            MsgBox("There are no recods to export.", MsgBoxStyle.Information, "Export 4PAY Wages")
            System.Windows.Forms.Cursor.Current = Cursors.Default
            FileClose(1)
            Exit Function
        End If
        ' Header line: each field name in double quotes followed by a comma, the last one
        ' included.
        For Inc = 0 To l_rs.Fields.Count - 1
            strSearch = strSearch & Chr(34) & l_rs.Fields.Item(Inc).Name & Chr(34) & ","
        Next
        PrintLine(1, strSearch)

        Do While l_rs.EOF = False
            strSearch = ""
            For Inc = 0 To l_rs.Fields.Count - 1
                If IsNothing(l_rs.Fields.Item(Inc).Type) = True Then
                    strSearch = strSearch & Chr(34) & l_rs.Fields.Item(Inc).Value & Chr(34) & ","
                Else
                    strSearch = strSearch & l_rs.Fields.Item(Inc).Value & ","
                End If
            Next
            ' Data rows drop their trailing comma by cutting the last character, so "a,b," is
            ' written as "a,b".
            strSearch = Microsoft.VisualBasic.Left(strSearch, Len(strSearch) - 1)
            PrintLine(1, strSearch)

            l_rs.MoveNext()

        Loop
        FileClose(1) '   close file
        MsgBox("4PAY CSV File was successfully exported to : " & sFileName & ".csv", MsgBoxStyle.Information)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Reads total hours from ClockSum over the pricing connection, optionally limited to logout
    ''' dates from Startdate to EndDate, with single quotes doubled in both values. Each row is
    ''' matched to a Person by POSPersonId; names come from that match and hours from ClockSum, and
    ''' rows with no match are left out.
    ''' </summary>
    Public Function ExportFL(Optional ByRef Startdate As Object = Nothing, Optional ByRef EndDate As Object = Nothing) As Object

        Dim l_rs As New ADODB.Recordset
        Dim l_rs1 As New ADODB.Recordset
        Dim sOutput As String
        Dim Inc As Short
        Dim sFileName As String
        Dim strSearch As String
        Dim sql As String

        On Error GoTo Error_Renamed


        openPricingConnection()

        ' With no Startdate every date is taken and EndDate is not used.
        If IsNothing(Startdate) Then
            sql = "SELECT Person.PersonId, Person.Person_FirstName,Person.Person_LastName, ClockSum.Tina_TotalHrsWorkeds FROM Person INNER JOIN ClockSum ON Person.PersonID = ClockSum.PersonID WHERE ((ClockSum.Tina_TotalHrsWorkeds > '" & 0 & "') AND (Person.Person_Disabled=0))"

            l_rs = getRS1(sql)

        Else
            sql = "SELECT Person.PersonId, Person.Person_FirstName,Person.Person_LastName, ClockSum.Tina_TotalHrsWorkeds FROM Person INNER JOIN ClockSum ON Person.PersonID = ClockSum.PersonID WHERE ((ClockSum.Tina_TotalHrsWorkeds > '" & 0 & "') AND (Person.Person_Disabled=0) and (Tina_LogoutDates >= '" & Replace(Startdate & "", "'", "''") & "') and (Tina_LogoutDates <= '" & Replace(EndDate & "", "'", "''") & "'))"

            l_rs = getRS1(sql)

        End If

        If l_rs.RecordCount > 0 Then
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim day1 As String
        Dim Month1 As String

        If Len(Trim(Str(Microsoft.VisualBasic.Day(Today)))) = 1 Then
            day1 = "0" & Trim(Microsoft.VisualBasic.Day(Today))

        Else
            day1 = Microsoft.VisualBasic.Day(Today)

        End If

        If Len(Trim(Str(Month(Today)))) = 1 Then
            Month1 = "0" & Trim(Microsoft.VisualBasic.Month(Today))

        Else
            Month1 = Str(Microsoft.VisualBasic.Month(Today))

        End If


        sFileName = serverPath & "4CLOCK" & Trim(Str(Microsoft.VisualBasic.Year(Today))) & Trim(Month1) & Trim(day1)


        ' Unlike ExportF, the file is only created when the query returned at least one row.
        If Not (l_rs.BOF Or l_rs.EOF) Then FileOpen(1, sFileName & ".csv", OpenMode.Output)
        Dim l_rs2 As New ADODB.Recordset

        If Not (l_rs.BOF Or l_rs.EOF) Then
            ' Starting at 1 leaves out PersonId, so the header holds the first name, last name and
            ' hours columns.
            For Inc = 1 To l_rs.Fields.Count - 1
                strSearch = strSearch & Chr(34) & l_rs.Fields.Item(Inc).Name & Chr(34) & ","
            Next
            PrintLine(1, strSearch)

            Do While l_rs.EOF = False
                strSearch = ""

                ' The index Inc works in both recordsets because this query and the ClockSum query
                ' select PersonId, first name and last name in the same order.
                l_rs2 = getRS("Select Person.PersonId, Person.Person_FirstName,Person.Person_LastName From Person Where POSPersonId=" & l_rs.Fields.Item("PersonId").Value & "", False)

                If l_rs2.RecordCount > 0 Then
                    For Inc = 1 To l_rs.Fields.Count - 1
                        ' Only the hours column is taken from the ClockSum row; the name columns
                        ' come from the matched Person row.
                        If l_rs.Fields.Item(Inc).Name <> "Tina_TotalHrsWorkeds" Then
                            If IsNothing(l_rs.Fields.Item(Inc).Type) = True Then
                                strSearch = strSearch & Chr(34) & l_rs2.Fields.Item(Inc).Value & Chr(34) & ","
                            Else
                                strSearch = strSearch & l_rs2.Fields.Item(Inc).Value & ","
                            End If
                        Else
                            If IsNothing(l_rs.Fields.Item(Inc).Type) = True Then
                                strSearch = strSearch & Chr(34) & l_rs.Fields.Item(Inc).Value & Chr(34) & ","
                            Else
                                strSearch = strSearch & l_rs.Fields.Item(Inc).Value & ","
                            End If

                        End If

                    Next
                    ' Drops the trailing comma left after the last field, as in ExportF.
                    strSearch = Microsoft.VisualBasic.Left(strSearch, Len(strSearch) - 1)
                    PrintLine(1, strSearch)
                End If

                l_rs.MoveNext()

            Loop
            MessageBox.Show(Me, "4PAY CSV File was successfully exported to : " & sFileName & ".csv", "Export", MessageBoxButtons.OK)
        Else
            MessageBox.Show(Me, "There are no records to export.", "Export", MessageBoxButtons.OK)
        End If

' Reached on success as well as on error, so closing file 1 and restoring the cursor happen on
' every path that gets here.
Error_Renamed:
        ' Error 70 is VB's "Permission denied", raised when the folder cannot be written to or the
        ' file is held open by another program; it gets a message naming both.
        If Err.Number = 70 Then
            MessageBox.Show(Me, "You don't have permission to write to the file." & vbCrLf & _
                "Ensure that you have permission to write to " & serverPath & "." & vbCrLf & _
                "And that the file " & sFileName & ".csv is not open by another program.", "Export", MessageBoxButtons.OK)
        ElseIf Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If
        FileClose(1) '   close file

        System.Windows.Forms.Cursor.Current = Cursors.Default


    End Function

End Class
