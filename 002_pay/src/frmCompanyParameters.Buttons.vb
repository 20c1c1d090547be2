' Restores serial-port and pole-display settings from the registry into the form's controls, and
' handles closing the form, picking a backup folder, changing the pay interval and starting a
' company-name change. Each setting is read by opening the key, querying one value and closing the
' key again, with an empty result replaced by "0" before it is applied. Undo and closing both
' activate and focus frmLogin1, then dispose this form. A company-name change is offered only when
' IsBORegistered is True and no request is already stored in the registry.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Friend Class frmCompanyParameters
	Inherits System.Windows.Forms.Form
	
    Private Sub reset_Renamed()
        ' A failed registry call, an out-of-range index or text that will not convert is skipped
        ' here, so the remaining settings are still loaded.
        On Error Resume Next
        Dim sReturnString As String
        Dim hKey As Object, lResult As Integer
        Dim sTemp As String
        sReturnString = ""
        lResult = RegOpenKeyEx(-2147483646, "Software\4POS\pos", 0, 1, hKey)
        lResult = QueryValueEx(hKey, "4CLOCKserialPort", sReturnString)
        RegCloseKey(hKey)

        If sReturnString = "" Then
            sTemp = "0"
        Else
            sTemp = sReturnString
        End If
        ' The stored text is implicitly converted to an index; for example "2" selects the third
        ' entry, and a missing value, turned into "0", selects the first.
        cmbCommPort.SelectedIndex = sTemp
        sReturnString = ""
        lResult = RegOpenKeyEx(-2147483646, "Software\4POS\pos", 0, 1, hKey)
        lResult = QueryValueEx(hKey, "4CLOCKserialDataBits", sReturnString)
        RegCloseKey(hKey)
        If sReturnString = "" Then
            sTemp = "0"
        Else
            sTemp = sReturnString
        End If
        cmbDataBits.SelectedIndex = sTemp
        sReturnString = ""
        lResult = RegOpenKeyEx(-2147483646, "Software\4POS\pos", 0, 1, hKey)
        lResult = QueryValueEx(hKey, "4CLOCKserialStopBits", sReturnString)
        RegCloseKey(hKey)
        If sReturnString = "" Then
            sTemp = "0"
        Else
            sTemp = sReturnString
        End If
        cmbStopBits.SelectedIndex = sTemp

        sReturnString = ""
        lResult = RegOpenKeyEx(-2147483646, "Software\4POS\pos", 0, 1, hKey)
        lResult = QueryValueEx(hKey, "4CLOCKserialParity", sReturnString)
        RegCloseKey(hKey)
        If sReturnString = "" Then
            sTemp = "0"
        Else
            sTemp = sReturnString
        End If
        cmbParity.SelectedIndex = sTemp
        sReturnString = ""
        lResult = RegOpenKeyEx(-2147483646, "Software\4POS\pos", 0, 1, hKey)
        lResult = QueryValueEx(hKey, "4CLOCKserialBaudRate", sReturnString)
        RegCloseKey(hKey)
        If sReturnString = "" Then
            sTemp = "0"
        Else
            sTemp = sReturnString
        End If
        cmbBaudRate.SelectedIndex = sTemp
        sReturnString = ""
        lResult = RegOpenKeyEx(-2147483646, "Software\4POS\pos", 0, 1, hKey)
        lResult = QueryValueEx(hKey, "4CLOCKPolePlainText", sReturnString)
        RegCloseKey(hKey)
        If sReturnString = "" Then
            sReturnString = "0"
        End If
        ' CShort turns the stored text into a CheckState value, so "1" checks the box and a
        ' missing value leaves it unchecked.
        chkPolePlainText.CheckState = CShort(sReturnString)
        sReturnString = ""
        lResult = RegOpenKeyEx(-2147483646, "Software\4POS\pos", 0, 1, hKey)
        lResult = QueryValueEx(hKey, "4CLOCKPoleDelay", sReturnString)
        RegCloseKey(hKey)
        ' A missing or non-numeric delay leaves the text box as it was instead of clearing it.
        If IsNumeric(sReturnString) = True Then
            txtPoleDisplayDelay.Text = sReturnString
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cmdUndo.Click
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()

    End Sub

    Private Sub frmCompanyParameters_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        frmLogin1.Activate()
        frmLogin1.Focus()
        Me.Dispose()
    End Sub

    Private Sub cmdLocate_Click(sender As Object, e As EventArgs) Handles cmdLocate.Click
        FolderBrowserDialog1.ShowDialog(frmLogin1)
        ' An empty selection leaves the current backup path unchanged.
        If FolderBrowserDialog1.SelectedPath = "" Then
            Exit Sub
        Else
            TxtBackupPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub cboPayInterval_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cboPayInterval.SelectedIndexChanged
        ' PayInterval is set before ManageParameters runs, so that call works with the newly
        ' chosen interval.
        PayInterval = cboPayInterval.Text
        ManageParameters()
    End Sub

    Private Sub cmdChangeCompanyName_Click(sender As Object, e As EventArgs) Handles cmdChangeCompanyName.Click
        Dim strRequest As String

        If IsBORegistered = True Then
            strRequest = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "NewCompanyName4Clock", ""))
            ' An empty NewCompanyName4Clock value means no name-change request is pending.
            If strRequest = "" Then

                If MsgBox("Are you sure to change the Company Name!", vbYesNo) = vbYes Then
                    ' The button is disabled before the change dialog opens modally over frmLogin1
                    ' with the current name prefilled.
                    cmdChangeCompanyName.Enabled = False
                    FrmChangeCompanyName.TxtCompanyName.Text = txtCompanyName.Text
                    FrmChangeCompanyName.ShowDialog(frmLogin1)


                Else
                    cmdChangeCompanyName.Enabled = True
                End If

            Else

                ' With a request already pending, the user is only told to confirm it; nothing
                ' else on the form changes.
                strRequest = "You have already initiated a request for the company name change." & vbCrLf & "Please verify the request from your mailbox and then re-open 4PAY."
                MsgBox(strRequest)

            End If
        End If
    End Sub
End Class
