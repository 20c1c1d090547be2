' Menu event handlers for the frmLogin1 form, each opening a modal screen or running a payroll
' job. Every Popup handler calls the matching Click handler, so both events do the same work. Most
' Click handlers first require CheckSerial to return True. Report handlers then also require
' GetDB, and clock handlers require openPricingConnection and CheckClockDetails, before anything
' is shown. Several menus share one form instance (frmFilter, frmReportCriteria, frmStaffList) and
' set its job through CallInt, plus its title and control states, just before ShowDialog(Me);
' focusMdi is usually called on both sides of the dialog.
#Region "Imports"

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Management
Imports System.Runtime.InteropServices
#End Region

Partial Friend Class frmLogin1
    Inherits System.Windows.Forms.Form

    '**********************************************************************************************

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Opens the shared frmFilter for the leave form without a CheckSerial gate; otherwise it
    ''' differs from the settlement and warning handlers only in CallInt 9 and the title.
    ''' </summary>
    Public Sub mnu4PAYLeaveform_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu4PAYLeaveform.Click
#Enable Warning IDE1006 ' Naming Styles
        ' focusMdi runs before the dialog and again after it returns, the pattern most handlers
        ' here follow around a modal form.
        focusMdi()
        With frmFilter
            ' The shared frmFilter instance is told its job through CallInt; among the handlers
            ' here the values 1, 3, 4, 7 and 9 are in use.
            .CallInt = 9
            .Text = " 4PAY Leave Form"
            ' Employee selection is preselected here, while the leave report and loan handlers
            ' leave this option as it stands on the shared form.
            .optSelectEmployee.Checked = True
            ' ShowDialog(Me) blocks until the filter form closes, so the second focusMdi only runs
            ' afterwards.
            .ShowDialog(Me)
        End With
        focusMdi()
    End Sub
    '*********************************************************************************************

    'Routine opens the settlement form
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnu4PaySettlement_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu4PaySettlement.Popup
#Enable Warning IDE1006 ' Naming Styles
        ' Popup and Click share one body, so opening the submenu runs the same action as clicking,
        ' including the CheckSerial gate.
        Call mnu4PaySettlement_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnu4PaySettlement_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu4PaySettlement.Click
#Enable Warning IDE1006 ' Naming Styles
        focusMdi()
        ' When CheckSerial returns False nothing opens, but focusMdi still runs on both sides.
        If CheckSerial() Then
            With frmFilter
                ' Same form and option as the leave form handler; only CallInt 3 and the title
                ' differ.
                .CallInt = 3
                .Text = "4PAY Settlement"
                .optSelectEmployee.Checked = True
                .ShowDialog(Me)
            End With
        End If
        focusMdi()
    End Sub
    '********************************************************************************************

    'Routine opens the warning notice
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnu4PAYWarning_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu4PAYWarning.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnu4PAYWarning_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnu4PAYWarning_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu4PAYWarning.Click
#Enable Warning IDE1006 ' Naming Styles
        focusMdi()
        ' The form opens only when CheckSerial returns True on both the outer and the inner call.
        If CheckSerial() Then
            If CheckSerial() = True Then
                With frmFilter
                    ' CallInt 7 selects the warning job in frmFilter; the title and employee
                    ' option are set the same way as for settlement.
                    .CallInt = 7
                    .Text = " 4PAY Warning"
                    .optSelectEmployee.Checked = True
                    .ShowDialog(Me)
                End With
            End If
        End If
        focusMdi()
    End Sub


    '********************************************************************************************
    'Routine displays the reports criteria form for the additions report
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuAdditionsReport_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAdditionsReport.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuAdditionsReport_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuAdditionsReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAdditionsReport.Click
#Enable Warning IDE1006 ' Naming Styles
        ' The serial check comes first and exits early. GetDB is tried only after it passes, and a
        ' False from GetDB leaves without showing anything or calling focusMdi.
        If Not CheckSerial() Then Exit Sub
        If GetDB() Then
            focusMdi()
            With frmReportCriteria
                .CallInt = 5
                ' The title is copied from mnuAdditions, a different menu item from the one
                ' handled here, so renaming that item changes this dialog's caption.
                .Text = mnuAdditions.Text
                ' Frame3 is enabled here, but no handler here sets Frame3.Visible back to True
                ' after the coinage, wage-slip or bank handlers hide it on the same shared
                ' frmReportCriteria.
                .Frame3.Enabled = True
                .ShowDialog(Me)

            End With
            focusMdi()
        End If

    End Sub
    '********************************************************************************************
    'Creates a backup database
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuBackUpDB_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBackUpDB.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuBackUpDB_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Opens the backup dialog with no CheckSerial or GetDB gate.
    ''' </summary>
    Public Sub mnuBackUpDB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBackUpDB.Click
#Enable Warning IDE1006 ' Naming Styles
        focusMdi()
        frm_BackUDB.ShowDialog(Me)
        focusMdi()

    End Sub
    '*****************************************************************************************
    'Checks the time of the staff clocked in.


#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuCheckStaffStatus_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCheckStaffStatus.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuCheckStaffStatus_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuCheckStaffStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCheckStaffStatus.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim rec As Boolean

        ' Three gates run in order: CheckSerial, then openPricingConnection, then
        ' CheckClockDetails. Each failure after the first shows its own message, while a failed
        ' serial check exits silently.
        If CheckSerial() Then
            ' The Boolean from openPricingConnection decides between continuing and the
            ' 4POS-not-installed message.
            rec = openPricingConnection()
            If rec = True Then
                ' CheckClockDetails is called only after the connection succeeds; False gives the
                ' no-clocking-details message and no form.
                If CheckClockDetails() = True Then
                    focusMdi()
                    ' frmshow is shown as a modal child of this form.
                    frmshow.ShowDialog(Me)
                    focusMdi()
                Else
                    Dim answer As Short
                    answer = MsgBox("No Clocking Details Found", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Else
                MsgBox("You do not have 4POS Installed", MsgBoxStyle.Information)
            End If
        Else : Exit Sub
        End If



    End Sub
    '*******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuClockSummary_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClockSummary.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuClockSummary_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuClockSummary_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClockSummary.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim rec As Boolean
        ' Any run-time error jumps straight to LocalError at the end, so failures inside the gates
        ' or the dialog end the handler with no message.
        On Error GoTo LocalError
        If CheckSerial() Then
            rec = openPricingConnection()
            If rec = True Then
                If CheckClockDetails() = True Then
                    focusMdi()
                    ' Same gating as the staff-status handler, but this opens frmDetailClock
                    ' instead of frmshow.
                    frmDetailClock.ShowDialog(Me)
                    focusMdi()
                Else
                    Dim answer As Short
                    answer = MsgBox("No Clocking Details Found", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Else
                Dim answer As Short
                answer = MsgBox("You don't have 4POS Installed", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
' Normal flow also falls through to this label, which simply ends the handler.
LocalError:
    End Sub

    '*******************************************************************************************
    Private Sub mnuDetailedReportForAll_Click()
        ' Builds a fresh frmReportSelection for this call rather than using a shared instance, and
        ' passes its chosen year and week to frmdetail.ForallStaff only when ShowDialog_Renamed
        ' returns True.
        Dim frm As frmReportSelection
        frm = New frmReportSelection
        focusMdi()

        With frm
            ' The arguments "" and -1 are passed as they stand; mnuDetailReportForAll_Click below
            ' makes the same call but sets frmdetail.intCall to 2 first.
            If .ShowDialog_Renamed("", -1, Me) Then
                frmdetail.ForallStaff(.mlngYear, .mlngWeek)
            End If
        End With

        ' Releases the local reference, so the next call builds a new selection form.
        frm = Nothing
        focusMdi()
    End Sub
    ''' <summary>
    ''' Same as the routine above but passes lIDc as the first argument; the dialog's result leads
    ''' to no further call here.
    ''' </summary>
    Private Sub mnuDetailedReportperEmployee_Click()
        Dim frm As frmReportSelection
        frm = New frmReportSelection
        focusMdi()

        With frm
            If .ShowDialog_Renamed(lIDc, -1, Me) Then
            End If
        End With

        frm = Nothing
        focusMdi()
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuContributions_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContributions.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuContributions_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Uses frmPrintreport rather than frmReportCriteria, with CallInt 4. focusMdi is called inside
    ''' the With block just before the dialog, and there is no GetDB check.
    ''' </summary>
    Public Sub mnuContributions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContributions.Click
#Enable Warning IDE1006 ' Naming Styles
        If CheckSerial() Then
            With frmPrintreport
                .CallInt = 4
                .Text = "Contributions Yearly Report"
                focusMdi()
                .ShowDialog(Me)
            End With
            focusMdi()
        End If
    End Sub
    '******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuContributionsRpt_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContributionsRpt.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuContributionsRpt_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuContributionsRpt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContributionsRpt.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Errors jump to LocalError, which exits quietly without any message.
        On Error GoTo LocalError
        If CheckSerial() Then
            ' Unlike the additions and deductions handlers, the GetDB check here sits inside the
            ' serial check and returns early.
            If Not GetDB() Then Exit Sub
            focusMdi()
            With frmReportCriteria
                ' CallInt 10 is set with Frame3 enabled and Frame1 and the pay-period checkbox
                ' disabled. The additions and deductions handlers do not re-enable Frame1 or
                ' chkPayPeriod on this shared form.
                .CallInt = 10
                .Text = "Contributions Report"
                .Frame3.Enabled = True
                .Frame1.Enabled = False
                .chkPayPeriod.Enabled = False
                .ShowDialog(Me)
            End With
            focusMdi()
        End If
' Both the normal path and the error path arrive here and leave the sub.
LocalError:
Exit Sub

    End Sub
    '******************************************************************************************
    'Routine displays the reports criteria form for the deductions report
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuDeductionsrpt_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeductionsrpt.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuDeductionsrpt_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuDeductionsrpt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeductionsrpt.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Mirrors the additions report, with CallInt 6 and a caption taken from
        ' mnuDeductions.Text.
        If Not CheckSerial() Then Exit Sub
        If GetDB() Then
            focusMdi()
            With frmReportCriteria
                .CallInt = 6
                .Text = mnuDeductions.Text
                .Frame3.Enabled = True
                .ShowDialog(Me)

            End With
            focusMdi()
        End If
    End Sub
    '******************************************************************************************

#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuDepartments_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDepartments.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuDepartments_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuDepartments_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDepartments.Click
#Enable Warning IDE1006 ' Naming Styles
        ' The departments form opens with CallInt 1 only when CheckSerial passes.
        If CheckSerial() Then
            focusMdi()
            With frmDepartments
                .CallInt = 1
                .ShowDialog(Me)
            End With
            focusMdi()
        End If
    End Sub
    '*****************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuDetailReportForAll_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDetailReportForAll.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuDetailReportForAll_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuDetailReportForAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDetailReportForAll.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim rec As Boolean
        ' Same gating as the clock handlers above: serial, then connection, then clock details,
        ' with the same two messages on failure.
        If CheckSerial() Then
            rec = openPricingConnection()
            If rec Then
                If CheckClockDetails() = True Then
                    Dim frm As frmReportSelection
                    ' A new frmReportSelection is created per click, so this object carries over
                    ' no earlier year and week choices.
                    frm = New frmReportSelection

                    focusMdi()

                    With frm
                        ' Only a True result from ShowDialog_Renamed runs the report.
                        If .ShowDialog_Renamed("", -1, Me) Then
                            ' intCall is set to 2 before ForallStaff runs, whereas the private
                            ' mnuDetailedReportForAll_Click calls ForallStaff without setting it.
                            frmdetail.intCall = 2
                            ' mlngYear and mlngWeek are read from the selection form after its
                            ' dialog closes, while frm still refers to it.
                            frmdetail.ForallStaff(.mlngYear, .mlngWeek)
                        End If
                    End With
                    focusMdi()

                    frm = Nothing
                Else
                    Dim answer As Short
                    answer = MsgBox("No Clocking Details Found", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Else
                Dim answer As Short
                answer = MsgBox("You do not have 4POS Installed", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else : Exit Sub

        End If
    End Sub
    '*******************************************************************************************
    'Routine prints the employee detail report
    Private Sub mnuDetailReportforEmployee_Click()
        ' Same steps as mnuDetailedReportperEmployee_Click: a new frmReportSelection is shown with
        ' lIDc and -1, and its result triggers nothing further.
        Dim frm As frmReportSelection

        frm = New frmReportSelection
        focusMdi()

        With frm
            If .ShowDialog_Renamed(lIDc, -1, Me) Then
            End If
        End With

        frm = Nothing
        focusMdi()
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuDetailReportforSelectedEmployee_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDetailReportforSelectedEmployee.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuDetailReportforSelectedEmployee_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuDetailReportforSelectedEmployee_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDetailReportforSelectedEmployee.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim rec As Boolean
        If CheckSerial() Then
            rec = openPricingConnection()
            If rec Then
                If CheckClockDetails() = True Then
                    Dim strSql As String
                    ' Each row gives the first and last name joined by one space as FirstName,
                    ' plus Person_QuickAccess, and DISTINCT drops rows where both columns repeat.
                    ' The other staff-list handlers use the same text apart from trailing spaces.
                    strSql = "SELECT DISTINCT Person_FirstName +' '+ person_LastName as FirstName,Person_QuickAccess FROM Person "
                    focusMdi()
                    With frmStaffList
                        ' CallInt is set before LoadDataList here and in every other handler that
                        ' loads frmStaffList, so the job is already chosen when the list loads.
                        .CallInt = 4
                        .LoadDataList(strSql, 0)
                        .Text = "Detail Report for Selected Employee"
                        ' The create-new button is hidden. mnuMaintainStaticInformation_Click does
                        ' not set it, so on the shared frmStaffList its state there depends on
                        ' earlier handlers or the form itself.
                        .cmdCreateNew.Visible = False
                        .ShowDialog(Me)
                    End With
                    focusMdi()
                Else
                    Dim answer As Short
                    answer = MsgBox("No Clocking Details Found", MsgBoxStyle.Information)
                    Exit Sub
                End If
            Else
                Dim answer As Short
                answer = MsgBox("You do not have 4POS Installed", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else : Exit Sub

        End If
    End Sub
    '*****************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuEditAdditionList_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditAdditionList.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuEditAdditionList_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' CallInt 0 is set on frmAdditionList before showing it, matching the subtraction-list
    ''' handler's use of frmSubtractionList.
    ''' </summary>
    Public Sub mnuEditAdditionList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditAdditionList.Click
#Enable Warning IDE1006 ' Naming Styles
        If CheckSerial() Then
            focusMdi()
            frmAdditionList.CallInt = 0
            frmAdditionList.ShowDialog(Me)
            focusMdi()
        End If
    End Sub
    ' ******************************************************************************************
    Private Sub mnuEditLogOutreasons_Click()

        ' Shows frmmaintainLreason directly, without the focusMdi calls that mnuEditreasons_Click
        ' wraps around the same form.
        frmmaintainLreason.ShowDialog(Me)

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuEditreasons_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditreasons.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuEditreasons_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuEditreasons_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditreasons.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Unlike most handlers here, the reasons form opens without a CheckSerial gate.
        focusMdi()
        frmmaintainLreason.ShowDialog(Me)
        focusMdi()

    End Sub
    '******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuEditSubtractionList_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditSubtractionList.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuEditSubtractionList_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuEditSubtractionList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditSubtractionList.Click
#Enable Warning IDE1006 ' Naming Styles
        If CheckSerial() Then
            focusMdi()
            frmSubtractionList.CallInt = 0
            frmSubtractionList.ShowDialog(Me)
            focusMdi()
        End If
    End Sub
    '***************************************************************************************
    'This routine exports all the information relevant to a first line company
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuExportCSV_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportCSV.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuExportCSV_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Export flow: the same gates as the clock handlers, then a date range from frmDateRange
    ''' widened to whole days, then ExportFL under a wait cursor.
    ''' </summary>
    Public Sub mnuExportCSV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportCSV.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim rec As Boolean
        Dim dtstart As Date
        Dim dtend As Date

        If CheckSerial() Then
            rec = openPricingConnection()
            If rec = True Then
                If CheckClockDetails() = True Then
                    focusMdi()
                    ' frmDateRange is the shared default instance; its pickers are read after
                    ' ShowDialog returns and before it is disposed below.
                    frmDateRange.ShowDialog(Me)

                    focusMdi()

                    ' DialogResult_Renamed is used as a Boolean, and only a True value runs the
                    ' export.
                    If frmDateRange.DialogResult_Renamed Then
                        ' DateSerial rebuilds the start from year, month and day and drops any
                        ' time of day, so the range starts at midnight.
                        dtstart = DateSerial(Year(frmDateRange.dtpStart.Value), Month(frmDateRange.dtpStart.Value), DateAndTime.Day(frmDateRange.dtpStart.Value))
                        ' The end becomes midnight after the chosen end day, so the whole last day
                        ' falls inside the range. DateSerial rolls day overflow forward: the 31st
                        ' of a 31-day month plus 1 gives the 1st of the next month.
                        dtend = DateSerial(Year(frmDateRange.dtpEnd.Value), Month(frmDateRange.dtpEnd.Value), DateAndTime.Day(frmDateRange.dtpEnd.Value) + 1)
                        ' The wait cursor is shown only while ExportFL runs and is set back to
                        ' Default right after it.
                        Me.Cursor = Cursors.WaitCursor
                        ExportFL(dtstart, dtend)
                        Me.Cursor = Cursors.Default
                    End If
                Else
                    Dim answer As Short
                    answer = MsgBox("No Clocking Details Found", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' Disposal happens only on the path where the dialog was shown. The next reference
                ' to frmDateRange gets a new default instance, so earlier dates are not kept.
                frmDateRange.Dispose()
            Else
                MsgBox("You do not have 4POS installed", MsgBoxStyle.Information)
            End If
        Else : Exit Sub
        End If
    End Sub
    '************************************************************************************************
    'Opens the screen setting up public holidays
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuHolidaySetup_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHolidaySetup.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuHolidaySetup_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuHolidaySetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHolidaySetup.Click
#Enable Warning IDE1006 ' Naming Styles
        ' The holiday list opens only when CheckSerial passes.
        If CheckSerial() Then
            focusMdi()

            frmHolidaysList.ShowDialog(Me)
            focusMdi()
        End If
    End Sub
    '*****************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuHours_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHours.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuHours_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuHours_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHours.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Calls frmdetail.WeeklyHours with 1 straight away, with no serial, connection or focusMdi
        ' steps.
        frmdetail.WeeklyHours(1)
    End Sub
    '*******************************************************************************************
    Private Sub mnuIPR5_Click()
        ' Sets up frmStaffList for CallInt 8 with the Person query, disabling chkActiveOnly before
        ' the list loads. mnuIRP5_Click, which handles the menu, shows frmReportIRP5 instead of
        ' this list.
        Dim strSql As String
        strSql = "SELECT DISTINCT Person_FirstName +' '+ person_LastName as FirstName,Person_QuickAccess FROM Person  "
        focusMdi()
        With frmStaffList
            .CallInt = 8
            .Text = "Print IRP 5"
            .cmdCreateNew.Visible = False
            .chkActiveOnly.Enabled = False
            .LoadDataList(strSql, 0)
            .ShowDialog(Me)
        End With
        focusMdi()
    End Sub
    '******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuIRP5_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuIRP5.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuIRP5_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuIRP5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuIRP5.Click
#Enable Warning IDE1006 ' Naming Styles

        ' frmReportIRP5 opens without a CheckSerial gate.
        focusMdi()
        frmReportIRP5.ShowDialog(Me)
        focusMdi()
    End Sub
    '******************************************************************************************
    'Routine opens the data enter form
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuLeavemanagement_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLeavemanagement.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuLeavemanagement_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuLeavemanagement_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLeavemanagement.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim strSql As String
        ' Only after CheckSerial passes is frmStaffList loaded for leave inputs with CallInt 5.
        If CheckSerial() Then


            strSql = "SELECT DISTINCT Person_FirstName +' '+ person_LastName as FirstName,Person_QuickAccess FROM Person "
            focusMdi()
            With frmStaffList
                .CallInt = 5
                .Text = "Leave Inputs"
                .cmdCreateNew.Visible = False
                ' chkActiveOnly is disabled here and no handler here enables it again, so its
                ' later state on the shared frmStaffList depends on frmStaffList itself.
                .chkActiveOnly.Enabled = False
                .LoadDataList(strSql, 0)
                .ShowDialog(Me)
            End With
            focusMdi()
        Else : Exit Sub

        End If
    End Sub
    '**************************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuLeaverpt_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLeaverpt.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuLeaverpt_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuLeaverpt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLeaverpt.Click
#Enable Warning IDE1006 ' Naming Styles
        If Not CheckSerial() Then Exit Sub
        focusMdi()
        ' Leave report uses frmFilter with CallInt 1. Button1 is hidden, and neither this nor the
        ' loan handler shows it again.
        With frmFilter
            .CallInt = 1
            .Text = "Leave Report"
            .Button1.Visible = False
            .ShowDialog(Me)
        End With
        focusMdi()
    End Sub
    '*************************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuLeaverptforselectedemployee_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLeaverptforselectedemployee.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuLeaverptforselectedemployee_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuLeaverptforselectedemployee_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLeaverptforselectedemployee.Click
#Enable Warning IDE1006 ' Naming Styles
        ' frmStaffList opens with CallInt 6 but no LoadDataList, title or button settings, and
        ' without a CheckSerial gate. It shows whatever state the shared instance already holds or
        ' sets up itself.
        focusMdi()
        With frmStaffList
            .CallInt = 6
            .ShowDialog(Me)
        End With
        focusMdi()
    End Sub
    '******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuLoanTranReport_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLoanTranReport.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuLoanTranReport_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuLoanTranReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLoanTranReport.Click
#Enable Warning IDE1006 ' Naming Styles
        If CheckSerial() Then
            ' The loan transaction report uses CallInt 4 on frmFilter; the title and employee
            ' option are not set here, so earlier values stay.
            With frmFilter
                .CallInt = 4
                .Button1.Visible = False
            End With
            focusMdi()
            frmFilter.ShowDialog(Me)
            focusMdi()
            ' The cursor is reset to Default after the dialog closes.
            Me.Cursor = Cursors.Default
        Else : Exit Sub
        End If
    End Sub
    '******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnumaintainPasswords_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnumaintainPasswords.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnumaintainPasswords_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnumaintainPasswords_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnumaintainPasswords.Click
#Enable Warning IDE1006 ' Naming Styles
        ' The password maintenance form opens only when CheckSerial passes.
        If CheckSerial() Then
            focusMdi()
            frmUserPasswords.ShowDialog(Me)
            focusMdi()
        End If
    End Sub
    '******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuMaintainStaticInformation_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMaintainStaticInformation.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuMaintainStaticInformation_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuMaintainStaticInformation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMaintainStaticInformation.Click
#Enable Warning IDE1006 ' Naming Styles

        ' Static information list with CallInt 1 and the Person query, without CheckSerial.
        ' cmdCreateNew and chkActiveOnly are left as they are on the shared form.
        Dim strSql As String

        strSql = "SELECT DISTINCT Person_FirstName +' '+ person_LastName as FirstName,Person_QuickAccess FROM Person  "
        focusMdi()
        With frmStaffList
            .CallInt = 1
            .LoadDataList(strSql, 0)
            .Text = "Static Information"
            .ShowDialog(Me)
        End With
        focusMdi()


    End Sub
    '******************************************************************************************
    'Routine opens the data enter form
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuMaintainWeeklyInputs_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMaintainWeeklyInputs.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuMaintainWeeklyInputs_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuMaintainWeeklyInputs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMaintainWeeklyInputs.Click
#Enable Warning IDE1006 ' Naming Styles
        Dim strSql As String
        ' From here on errors are skipped and execution continues with the next statement, so a
        ' failure in loading or showing the list still reaches the final focusMdi.
        On Error Resume Next
        strSql = "SELECT DISTINCT Person_FirstName +' '+ person_LastName as FirstName,Person_QuickAccess FROM Person  "
        focusMdi()
        With frmStaffList
            .CallInt = 2
            .LoadDataList(strSql, 0)
            .Text = "Maintain Inputs"
            .chkActiveOnly.Enabled = False
            .cmdCreateNew.Visible = False
            .ShowDialog(Me)
        End With
        focusMdi()


    End Sub
    '*************************************************************************************************
    Private Sub mnuMedicalAid_Click()
        ' Medical aid settings open without a CheckSerial gate, wrapped in focusMdi calls.
        focusMdi()
        frmMedicalAid.ShowDialog(Me)
        focusMdi()

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuMonthendRun_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMonthendRun.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuMonthendRun_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuMonthendRun_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMonthendRun.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Month-end: after a Yes it exports via ExportFL, clears the clock fields in every Clock
        ' row, then runs the period-end handler. No and Cancel both leave without changes.
        Dim rsTemp As Recordset
        Dim answer As Short

        ' This new Recordset is replaced by getRS1's result below.
        rsTemp = New Recordset

        ' The prompt is YesNoCancel. Only Yes continues, and Cancel falls through to End Sub just
        ' like No.
        answer = MsgBox("Are you sure you wish to Run Month End!", MsgBoxStyle.YesNoCancel)

        If answer = MsgBoxResult.Yes Then

            ' Nothing is passed for both range arguments, so each arrives as its type's default
            ' value. The export runs before the Clock update, so whatever ExportFL reads from
            ' Clock is still unchanged.
            ExportFL(Nothing, Nothing)

            ' The UPDATE has no WHERE clause, so every Clock row gets blank login, logout and
            ' reason fields, LoginCheck 0, LogoutCheck 1 and '0' in both hour columns.
            ' Concatenating 0 produces the literal '0'.
            rsTemp = getRS1("UPDATE Clock SET Tina_LoginDate=' ',Tina_LogoutDate =' ',Tina_LoginCheck =0,Tina_LogoutCheck=1,Tina_Reason=' ',Tina_HrsWorked='" & 0 & "',Tina_TotalHrsWorked='" & 0 & "' ")
            ' Period-end runs by calling its Click handler directly, with mnuRunPeriodEnd as
            ' sender, after the Clock reset.
            mnuRunPeriodEnd_Click(mnuRunPeriodEnd, New System.EventArgs())

            Exit Sub
        ElseIf answer = MsgBoxResult.No Then
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' Pension settings open without a CheckSerial gate.
    ''' </summary>
    Private Sub mnuPensionSettings_Click()
        focusMdi()

        frmPension.ShowDialog(Me)
        focusMdi()
    End Sub
    '*******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuPermissions_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPermissions.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuPermissions_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuPermissions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPermissions.Click
#Enable Warning IDE1006 ' Naming Styles
        ' Permissions open without a CheckSerial gate.
        focusMdi()
        frmPermissions.ShowDialog(Me)
        focusMdi()

    End Sub
    '*******************************************************************************************
    'routine opens the positions management form
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuPositions_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPositions.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuPositions_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuPositions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPositions.Click
#Enable Warning IDE1006 ' Naming Styles
        ' The positions form opens with CallInt 1 after CheckSerial, without the focusMdi calls
        ' most handlers use.
        If CheckSerial() Then
            With frmPositionsEdit
                .CallInt = 1
                .ShowDialog(Me)
            End With
        End If
    End Sub
    '*******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuPrintCoinage_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintCoinage.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuPrintCoinage_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuPrintCoinage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintCoinage.Click
#Enable Warning IDE1006 ' Naming Styles
        If CheckSerial() Then
            focusMdi()
            ' Here focusMdi runs before GetDB, and again afterwards even if GetDB fails.
            If GetDB() Then

                With frmReportCriteria
                    .CallInt = 7
                    ' Frame3 is hidden rather than disabled, and the pay-period checkbox is
                    ' disabled, on the shared frmReportCriteria.
                    .Frame3.Visible = False
                    .Text = "Print/ Show Coinage Analysis Report"
                    .chkPayPeriod.Enabled = False
                    .ShowDialog(Me)

                End With
            End If
            focusMdi()
        End If
    End Sub
    '*******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuPrintWageSlips_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintWageSlips.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuPrintWageSlips_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuPrintWageSlips_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintWageSlips.Click
#Enable Warning IDE1006 ' Naming Styles
        If CheckSerial() Then
            focusMdi()
            If GetDB() Then


                With frmReportCriteria
                    ' CallInt 1 is set with Frame4 enabled and Frame3 both disabled and hidden.
                    .CallInt = 1
                    .Frame4.Enabled = True
                    .Text = "Show /Print Wage Slips"
                    .Frame3.Enabled = False
                    .Frame3.Visible = False
                    .ShowDialog(Me)
                End With
            End If
            focusMdi()
        End If
    End Sub
    '******************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuReportsPrintBanks_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportsPrintBanks.Popup
#Enable Warning IDE1006 ' Naming Styles
        Call mnuReportsPrintBanks_Click(eventSender, eventArgs)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuReportsPrintBanks_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportsPrintBanks.Click
#Enable Warning IDE1006 ' Naming Styles
        If Not CheckSerial() Then Exit Sub
        If GetDB() Then
            focusMdi()
            With frmReportCriteria
                .CallInt = 8
                ' The caption comes from this menu item's own text, unlike the additions and
                ' deductions handlers.
                .Text = mnuReportsPrintBanks.Text
                ' Frame3 is hidden and Frame1 and chkPayPeriod are disabled, matching the
                ' contributions report apart from Frame3.
                .Frame3.Visible = False
                .Frame1.Enabled = False
                .chkPayPeriod.Enabled = False
                .ShowDialog(Me)

            End With
            focusMdi()
        End If
    End Sub
    '*****************************************************************************************
#Disable Warning IDE1006 ' Naming Styles
    Public Sub mnuReportStockDeductions_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReportStockDeductions.Popup
#Enable Warning IDE1006 ' Naming Styles
        ' Forwards to mnuReportStockDeductions_Click, like every other Popup handler here.
        Call mnuReportStockDeductions_Click(eventSender, eventArgs)
    End Sub
End Class
