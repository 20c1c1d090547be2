' Menu handlers for frmLogin1 that run a backup, show the restore, import, report, leave-type,
' licence and EULA dialogs, and check for updates. Most handlers call focusMdi before and after a
' modal ShowDialog, so the main window is handled the same way around each dialog. The update
' check reads a dotted version string from GetApplicationVersionOnCloud and compares it with the
' running assembly's version. If a newer version is found, it opens frmCheckforUpdate. GetDB looks
' for WageUpdated rows for the current company before it hands the period globals to
' frmReportCriteria.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Management
Imports System.Deployment.Application

Partial Friend Class frmLogin1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Returns True only when WageUpdated has at least one row for CompanyID. OpenConnection runs
    ''' first so that getRS has a connection to query.
    ''' </summary>
    Private Function GetDB() As Boolean

        OpenConnection()

        GetDB = False

        Dim rsTemp As New ADODB.Recordset

        rsTemp = getRS("select * from WageUpdated " & "Where CompanyId=" & CompanyID & "", False)

        If rsTemp.RecordCount <> 0 Then

            ' The weekly and company periods are copied into the report criteria form from
            ' globals, and gFrmInt is set to 1, before any report runs.
            With frmReportCriteria
                .WeeklyPeriod = gintWeeklyPeriod
                .MonthlyPeriod = gintCompanyPeriod
                .gFrmInt = 1
            End With
        Else
            ' The function returns early with its False result, and frmReportCriteria is left
            ' unchanged.
            MsgBox("No records found for the current Company/Period " & vbNewLine & _
            " HINT: Run period Wage update")
            Exit Function
        End If

        GetDB = True
    End Function

    ''' <summary>
    ''' Returns False with a message when the backup executable is missing or cannot be started.
    ''' </summary>
    Function TakeBackup() As Boolean
        Try
            If Not System.IO.File.Exists("c:\4Pay\4Paybackup.exe") Then
                MsgBox("4PayBackup.exe could not be found, backup can not continue!")
                TakeBackup = False
                Exit Function
            End If
            ' With Wait set to True, the call blocks until the backup process exits. True is then
            ' returned whatever that process reported.
            Shell("c:\4Pay\4Paybackup.exe", AppWinStyle.NormalFocus, True)
            TakeBackup = True
        Catch ex As Exception
            MsgBox(ex.Message)
            TakeBackup = False
        End Try
    End Function

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        focusMdi()
        frmPOSlist.ShowDialog(Me)
        focusMdi()
    End Sub

    Private Sub mnurestorebackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnurestorebackup.Click
        focusMdi()
        FrmRestoreProgress.ShowDialog(Me)
        focusMdi()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        focusMdi()
        frmImportWHours.ShowDialog(Me)
        focusMdi()

    End Sub

    ''' <summary>
    ''' frmDetail builds the report itself. Any exception it throws is shown as a message instead of
    ''' reaching the menu loop.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim rsDetails As New ADODB.Recordset


        Try

            frmDetail.EmployeeDetailReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        focusMdi()
        openPricingConnection() ' the clock data (getRS1), as the other clock reports open it
        frmClockingReport.ShowDialog(Me)
        focusMdi()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        focusMdi()
        frmImportEmployee.ShowDialog(Me)
        focusMdi()
    End Sub

    ''' <summary>
    ''' Section 1 compares versions and tells the user the result. Any other value opens the upgrade
    ''' dialog in download mode with no version comparison.
    ''' </summary>
    Function CheckApplicationVersionOnCloud(ByVal Section As Integer)
        Dim intFolderMajor As Integer
        Dim intFolderMinor As Integer
        Dim intFolderBuild As Integer

        intFolderMajor = My.Application.Info.Version.Major
        intFolderMinor = My.Application.Info.Version.Minor
        intFolderBuild = My.Application.Info.Version.Build

        Dim IsAvailable As Boolean = False
        Dim IsAvailableWithRevision As Boolean = False
        Dim IsRevision As Boolean = False
        If Section = 1 Then
            Try
                Dim VerisionDetail As String = GetApplicationVersionOnCloud("4PAY")
                IsRevision = False
                If VerisionDetail <> "" Then
                    ' Only a four-part version string is compared. Strings with any other number
                    ' of parts end the check with no message shown.
                    If VerisionDetail.Split(".").Length = 4 Then
                        Dim VersionSplitUp() As String = VerisionDetail.Split(".")
                        ' A nonzero fourth part means the release is a revision, so the build
                        ' number is also compared.
                        IsRevision = IIf(VersionSplitUp(3) = 0, False, True)
                        ' When the third part is 0, no comparison is made and no message is shown.
                        If VersionSplitUp(2) <> 0 Then
                            If IsRevision = True Then
                                ' Under Option Strict Off each string part is converted to a
                                ' number here. A non-numeric part throws, and the Catch
                                ' below reports that error.
                                If intFolderMajor < VersionSplitUp(0) Then
                                    IsAvailable = True
                                ElseIf intFolderMajor <= VersionSplitUp(0) And intFolderMinor < VersionSplitUp(1) Then
                                    IsAvailable = True
                                ElseIf intFolderMajor <= VersionSplitUp(0) And intFolderMinor <= VersionSplitUp(1) And intFolderBuild < VersionSplitUp(2) Then
                                    IsAvailable = True
                                End If
                            Else
                                If intFolderMajor < VersionSplitUp(0) Then
                                    IsAvailable = True
                                ElseIf intFolderMajor <= VersionSplitUp(0) And intFolderMinor < VersionSplitUp(1) Then
                                    IsAvailable = True
                                End If
                            End If

                            If IsAvailable = True Then
                                frmCheckforUpdate.ShowIcon = False
                                frmCheckforUpdate.ShowInTaskbar = False
                                focusMdi()

                                frmCheckforUpdate.ShowDialog(Me)
                                focusMdi()

                            Else
                                MsgBox("No Update is available!", MsgBoxStyle.Information)
                            End If
                        End If
                    End If
                Else
                    MsgBox("No Update is available!", MsgBoxStyle.Information)
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            ' The update dialog is relabelled and intDownloadUpdate is set to 1 so that its button
            ' downloads the upgrade.
            frmCheckforUpdate.Text = "4PAY Upgrade"
            frmCheckforUpdate.Label2.Text = "New 4PAY Upgrade is available."
            frmCheckforUpdate.btnInstall.Text = "Download New Upgrade"
            frmCheckforUpdate.intDownloadUpdate = 1
            frmCheckforUpdate.ShowIcon = False
            frmCheckforUpdate.ShowInTaskbar = False
            frmCheckforUpdate.ShowDialog(Me)
        End If
    End Function

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        CheckApplicationVersionOnCloud(1)
    End Sub

    Private Sub MnuBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBackup.Click
        'Take backup 
        If IsServer() Then
            ' The Boolean result is not used here. A failure has already been reported to the user
            ' inside TakeBackup.
            TakeBackup()
        End If

    End Sub

    Private Sub MnuAbout4PAY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAbout4PAY.Click

        Try
            ' The default instance is disposed so that the next access to FrmAbout creates a new
            ' form. Errors, such as those from a form that is already disposed, are ignored.
            FrmAbout.Dispose()
        Catch ex As Exception

        End Try

        FrmAbout.ShowInTaskbar = False
        FrmAbout.ShowIcon = False
        FrmAbout.SplashScreen = False
        FrmAbout.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog ' Prevent user from resizing
        FrmAbout.ControlBox = True ' Enable the control box
        FrmAbout.MaximizeBox = False ' Disable Maximize box 
        FrmAbout.MinimizeBox = False ' Disable minimize box
        ' The About form is reused for other purposes, so its progress label and splash mode are
        ' turned off for a plain About view.
        FrmAbout.lblShowProgress.Visible = False
        FrmAbout.ShowDialog(Me)

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        focusMdi()
        frmLeaveTypes.ShowDialog(Me)
        focusMdi()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        CheckApplicationVersionOnCloud(2)
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' The flag is set before LicenseVerification runs, and the form is disposed afterwards so
        ' that a later About view starts clean.
        FrmAbout.ManualLicenseVerfiy = True
        FrmAbout.LicenseVerification()
        FrmAbout.Dispose()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        ' If the EULA file is missing, the dialog shows whatever text Text1 already holds.
        If System.IO.File.Exists("C:\4PAY\4PAYEULA.txt") Then
            frmRegisterAgree.Text1.Text = ""
            frmRegisterAgree.Text1.Text = System.IO.File.ReadAllText("C:\4PAY\4PAYEULA.txt")

        End If

        ' Command1 is hidden and Command2 becomes Exit, so the registration dialog only displays
        ' the agreement.
        frmRegisterAgree.Command1.Visible = False
        frmRegisterAgree.Command2.Text = "Exit"
        frmRegisterAgree.Text = "4PAY EULA"
        frmRegisterAgree.ShowDialog(Me)
        Exit Sub

    End Sub

End Class
