' Checks a new company name typed on this form, reads the current name, voucher number and email
' from the first row of the company tables, and asks the license client to send a confirmation
' mail for the rename. Apostrophes are handled in three places: the keypress handler drops them,
' the OK handler rejects them, and GetCleanData strips them. When the cloud request succeeds, the
' typed name is written to a registry value and the registration details are shown. When it fails,
' the change button on the company parameters form is enabled again.
Option Strict Off
Option Explicit On
Imports System
Imports System.Threading
Imports Microsoft.Win32

Public Class FrmChangeCompanyName
    Inherits System.Windows.Forms.Form

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim rsTemp As ADODB.Recordset
        Dim clientEmailId As String = ""
        Dim vNo As String = ""
        Dim currentCompanyName As String = ""
        Dim newCompanyName As String = ""

        Try
            ' Pasted text can still bring in an apostrophe even though typed ones are blocked. The
            ' text box is stripped so the user sees the cleaned value, and the click ends without
            ' sending any request.
            If (Trim(TxtCompanyName.Text).Contains("'")) Then
                TxtCompanyName.Text = Replace(TxtCompanyName.Text, "'", "")
                MsgBox("Apostrophe is not allowed.", MsgBoxStyle.Information Or MsgBoxStyle.Critical)
                Exit Sub
            ElseIf Trim(Me.TxtCompanyName.Text) = "" Then
                MsgBox("Please provide the company name!")
                Exit Sub
            End If
            ' Only the first row of the joined result is read. The left join still returns the
            ' company when it has no extension row.
            rsTemp = getRS("Select C.Company_Name, CE.Company_VNO, C.Company_Email from company C Left Join CompanyExt CE On C.CompanyId=Ce.CompanyId", False)

            If rsTemp.RecordCount > 0 Then
                currentCompanyName = CStr(rsTemp.Fields("Company_Name").Value)
                newCompanyName = CStr(GetCleanData(TxtCompanyName.Text))

                vNo = CStr(rsTemp.Fields("Company_VNO").Value)
                clientEmailId = CStr(rsTemp.Fields("Company_Email").Value)

                ' Both names are trimmed and lowercased before comparing, so "Acme " and "acme"
                ' count as the same name and stop the request.
                If Trim(currentCompanyName).ToLower = Trim(newCompanyName).ToLower Then
                    MsgBox("It seems new company name is same, can not continue!...")
                    Exit Sub
                End If

                Dim retMsg As String = ""
                If (LicenseMgmt.CheckInternetConnection()) Then
                    ' The request is tried up to three times, with a 2-second pause after each
                    ' "failed" reply. Any other reply counts as success and ends the loop early.
                    For i As Integer = 1 To 3
                        retMsg = LicenseMgmt.licenseClient.SendMailtoCompanyNameChange(currentCompanyName, newCompanyName, vNo)
                        If retMsg.ToLower = "failed" Then
                            modRecordSet.WriteLog("Company Name change- cloud request failed attempt [" & i & "]")
                            Thread.Sleep(2000)
                        Else
                            Exit For
                        End If
                    Next
                    ' retMsg holds the reply from the last attempt, so this branch runs when any
                    ' attempt returned something other than "failed", ignoring case.
                    If retMsg.ToString.ToLower <> "failed" Then
                        ' The trimmed typed text is stored here, not newCompanyName, which is
                        ' untrimmed.
                        Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "NewCompanyName4Clock", Trim(TxtCompanyName.Text))

                        Dim sRegisterEmail As String = ""
                        Dim sCompanyName As String = ""
                        Dim noOfMoves As Integer = 0
                        Dim sRegisteredDate As String = ""
                        Dim strRegister As String = vbNewLine + vbNewLine + "Server Voucher No : " + vNo
                        Dim bRet As Boolean
                        ' When GetVoucherEmailInfo returns True, its details for the voucher are
                        ' added to the message. Otherwise the message shows only the voucher
                        ' number.
                        bRet = frmRegister.GetVoucherEmailInfo(vNo, sCompanyName, sRegisterEmail, sRegisteredDate, noOfMoves)
                        If bRet = True Then
                            strRegister = strRegister + vbNewLine + "Company Name : " + sCompanyName
                            strRegister = strRegister + vbNewLine + "Registered Email : " + sRegisterEmail
                            strRegister = strRegister + vbNewLine + "Registration Date : " + sRegisteredDate
                            strRegister = strRegister + vbNewLine + "Number of License Moves : " + noOfMoves.ToString
                        End If
                        MsgBox("A mail has been sent for Company Name change confirmation to your registered mail address. Please click on the link given in the mail to confirm. Your registration details are as follows:" + strRegister)
                    Else
                        ' Enabling the button on the parameters form lets the user try the rename
                        ' again.
                        frmCompanyParameters.cmdChangeCompanyName.Enabled = True
                        MsgBox("4PAY cloud system is unable to send verification mail, please try again!")
                        modRecordSet.WriteLog("Company Name change- cloud request failed...")
                    End If
                End If

            End If
                ' This line runs after success, after failure, and when no company row exists. The
                ' validation exits above return before reaching it, so the form stays open for
                ' correction.
                Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Returns "" for Nothing or empty input and otherwise removes every apostrophe, so "O'Neil's"
    ''' becomes "ONeils". The result is typed Object, so callers convert it with CStr.
    ''' </summary>
    Function GetCleanData(data As String) As Object
        If (Not String.IsNullOrEmpty(data)) Then
            If (data.Contains("'")) Then
                Return data.Replace("'", "")
            Else
                Return data
            End If
        Else
            Return ""
        End If
    End Function

    Private Sub TxtCompanyName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCompanyName.KeyPress
        ' Code 39 is the apostrophe; marking the event handled discards the keystroke.
        If Asc(e.KeyChar) = 39 Then
            e.Handled = True
        End If
    End Sub
End Class
