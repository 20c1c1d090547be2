Imports Microsoft.Win32
Imports pay.modRecordSet

''' <summary>
''' Serves as both the About box and the startup splash. In splash mode, Load starts TimerAction,
''' and its Tick runs LicenseVerification, which closes the form when it completes.
''' </summary>
Public Class FrmAbout
    ''' <summary>
    ''' Set through SplashScreen before the form is shown. It decides whether Escape may close the
    ''' form and whether Load starts the verification timer.
    ''' </summary>
    Private IsSplash As Boolean
    ''' <summary>
    ''' When True, LicenseVerification ends with a message box confirming success and listing the
    ''' registration details, if they can be fetched.
    ''' </summary>
    Public ManualLicenseVerfiy As Boolean = False

    Public Property SplashScreen() As Boolean
        Get
            Return IsSplash
        End Get
        Set(ByVal Value As Boolean)
            IsSplash = Value
        End Set
    End Property

    Private Sub FrmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form only in About mode. A splash closes only through
        ' LicenseVerification or the marker-file check in TimerAction_Tick.
        If e.KeyCode = Keys.Escape And (IsSplash = False) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns the days left in a 30-day offline window that starts at the stored verification
    ''' date. Returns -1 if the date is missing from the database or registry, the two copies
    ''' differ, or anything throws.
    ''' </summary>
    Friend Function GetOfflineLicenseReVerifyDays() As Integer
        Dim myRs As ADODB.Recordset
        Dim OfflineLicenseVerifyTime As String = ""
        Dim RegKey As String = ""
        Dim diff As Integer = 0

        Try
            ' Only the CompanyID=1 row is consulted, and its VeriDt field holds the encrypted
            ' verification date.
            myRs = getRS("select * from CompanyExt where CompanyID=1 ", False)
            WriteLog("Detecting VerificationDate in DB")
            If myRs.RecordCount > 0 Then
                OfflineLicenseVerifyTime = myRs.Fields("VeriDt").Value
            Else
                'set Data not fount in db
                Return -1
            End If

            ' The trailing empty string is the default when the registry value is absent, so
            ' decryption still receives a string.
            RegKey = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "VerificationDate", "")
            WriteLog("Fetching Veri-dt from reg...")


            'decrypt the verification dates
            OfflineLicenseVerifyTime = Encryption64.decryptString(OfflineLicenseVerifyTime)

            RegKey = Encryption64.decryptString(RegKey)

            If IsNothing(RegKey) Then
                'set Data not fount in reg
                Return -1
            End If

            ' The database copy and the registry copy must decrypt to the same instant. Any
            ' difference returns -1.
            If DateTime.Compare(CDate(OfflineLicenseVerifyTime), CDate(RegKey)) = 0 Then
                ' For example, if both copies decrypt to a date 10 days before today's UTC date,
                ' the window ends 30 days after it, so diff is 20. A date 40 days back gives -10.
                diff = DateDiff(DateInterval.Day, DateTime.UtcNow.Date, DateAdd(DateInterval.Day, 30, CDate(OfflineLicenseVerifyTime)))
                Return diff
            Else
                Return -1
            End If

        Catch ex As Exception
            ' Unparsable dates from CDate and recordset or registry errors all end here as -1.
            Return -1
        End Try

    End Function
    Private Sub FrmAbout_Load(Sender As Object, E As EventArgs) Handles MyBase.Load
        ' Shows only Major.Minor.Build, for example 3.2.15. The revision number is dropped.
        LblApplicationVersionText.Text = "Application Version: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

        LinkLabel1.Text = "www.vendor.example/support"

        Dim CompanyName As String = ""
        Dim RegisteredEmail As String = ""
        Dim RegistrationDate As String = ""
        Dim NoOfMoves As Integer = 0
        Dim rsCompanyExt As ADODB.Recordset

        ' IsNull turns a NULL voucher into an empty string, so the comparison below never meets
        ' DBNull. If no row comes back, the voucher label keeps its designer visibility.
        rsCompanyExt = modRecordSet.getRS("SELECT IsNull(Company_VNO,'') AS Company_VNO FROM CompanyExt", False)
        If rsCompanyExt.RecordCount <> 0 Then

            If rsCompanyExt.Fields("Company_VNO").Value <> "" Then
                LblVoucherNo.Text = "Server Voucher No : " & rsCompanyExt.Fields("Company_VNO").Value


                ' The labels are extended only when the lookup reports success. Otherwise they
                ' keep their designer captions.
                Dim IsLicInfoSuccess As Boolean = frmRegister.GetVoucherEmailInfo(rsCompanyExt.Fields("Company_VNO").Value, CompanyName, RegisteredEmail, RegistrationDate, NoOfMoves)
                If IsLicInfoSuccess = True Then
                    LblCompany.Text &= " " & CompanyName
                    LblEMail.Text &= " " & RegisteredEmail
                    LblRegisterDate.Text &= " " & RegistrationDate
                    LblNoOfMoves.Text &= " " & NoOfMoves
                End If
            Else
                'Hide the voucher number if the key is missing
                LblVoucherNo.Visible = False

            End If
        End If


        ' The countdown is shown only in splash mode, and only when a voucher number was
        ' displayed.
        If IsSplash Then
            If LblVoucherNo.Visible Then
                LblValidationDate.Text = ""
                Dim validDays As Integer = 0
                validDays = GetOfflineLicenseReVerifyDays()
                ' Any negative result, whether the -1 failure code or a lapsed window, shows no
                ' countdown and leaves the label empty.
                If validDays > -1 And validDays <= 30 Then
                    LblValidationDate.Text = "License Validation required in " & validDays & " days"
                End If
            Else
                LblValidationDate.Visible = False
            End If

            ' Verification is deferred to the timer tick, so Load returns and the form appears
            ' before the blocking checks begin.
            TimerAction.Enabled = True
        End If


    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The link text itself is handed to the shell, so changing the caption changes the target.
        Dim psi As New ProcessStartInfo(LinkLabel1.Text)
        Process.Start(psi)
    End Sub
    ''' <summary>
    ''' An empty CompanyExt table only leaves the Try block. The one handled failure is the exact
    ''' ADO closed-object message, which ends the process.
    ''' </summary>
    Friend Function CompanyExtVerification() As Boolean
        Try
            Dim rs As ADODB.Recordset
            rs = modRecordSet.getRS("Select * from CompanyExt", False)
            If rs.RecordCount = 0 Then
                Exit Try
            End If
        Catch ex As Exception
            If ex.Message = "Operation is not allowed when the object is closed." Then
                MsgBox("It seems your database is not converted to latest version, 4Pay will close!")
                System.Environment.Exit(0)
            End If
        End Try
    End Function
    ''' <summary>
    ''' Runs once from the splash timer. Trial installs take the trial path. Registered installs
    ''' split into server handling, either offline or online, and terminal handling. The routine
    ''' then optionally reports success and closes the splash.
    ''' </summary>
    Friend Sub LicenseVerification()
        Dim VoucherNo As String
        Dim CompanyName As String = ""
        Dim RegisteredEmail As String = ""
        Dim RegistrationDate As String = ""
        Dim NoOfMoves As Integer = 0

        ' The license client is configured first because the online server branch calls
        ' licenseClient later in this routine.
        ConfigureLicenseClient()
        UpdateProgress("Verifying database..")
        'Check company ext verification 
        CompanyExtVerification()

        UpdateProgress("Verifying trial version..")
        'Check if this is a trial version
        IsApplicationTrial()
        ' IsTrial is read immediately after IsApplicationTrial has run.
        If IsTrial Then
            UpdateProgress("Verifying trial version validity..")
            CheckTrialValidity()
            If IsClinet() Then
                CheckBOTerminalPC()
                frmRegister.cmdRegisterLater_Click(Nothing, Nothing)
            Else
                UpdateProgress("Verifying system date..")
                'check date and show client or keep trying
                CheckDateAndShowDialouge()
            End If
        Else
            If IsServer() Then
                WriteLog("Server PC Detected..")
                CheckSuiteVersion()

                'check is online or offline
                If GetConnectionStatus(False) = False Then
                    WriteLog("ConnectionStatus(False),Internet connectivity not found..")

                    Dim rsCheck As ADODB.Recordset = New ADODB.Recordset()
                    'server pc is offline
                    WriteLog("Offline License verification started on server PC..")
                    'check data pos code is same  as of reg
                    Dim PosCodeDec As String
                    Dim EncByteArr As EncodingByteArray
                    Dim PosCodeEnc As String

                    ' The POS code is stored encrypted in the registry and decrypted with EncKey
                    ' into ASCII text.
                    PosCodeEnc = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "PosCode", "")
                    WriteLog("Detecting POS Code in Registry")
                    EncByteArr = New EncodingByteArray()
                    PosCodeDec = System.Text.Encoding.ASCII.GetString(EncByteArr.Decrypt(PosCodeEnc, EncKey))
                    ' A blank code is only logged. Execution continues, so the comparison below
                    ' decides the outcome.
                    If Trim(PosCodeDec) = "" Then
                        WriteLog("POS Code in Registry found blank..")
                    End If
                    Dim rsReg As ADODB.Recordset = New ADODB.Recordset()

                    ' The local machine's POS row is identified by the literal 'localhost'
                    ' address. If there is no row, both checks are skipped and the splash simply
                    ' closes.
                    rsCheck = modRecordSet.getRS("SELECT * From POS where POS_IPAddress='localhost'", False)
                    WriteLog("Detecting POS Code in DB..")
                    If rsCheck.RecordCount <> 0 Then
                        ' Exit Sub here skips the success message and Me.Close, so the splash form
                        ' stays open.
                        If IsDBNull(rsCheck.Fields("POS_Code").Value) Then
                            WriteLog("POS Code in DB found blank..")
                            Exit Sub
                        End If
                        UpdateProgress("Internet connectivity not found, offline verification in progress..")
                        ' Offline success needs the database code to equal the registry code and
                        ' OfflineLicenseReVerify to return True. Because And does not
                        ' short-circuit, OfflineLicenseReVerify runs even when the codes differ.
                        If rsCheck.Fields("POS_Code").Value = PosCodeDec And OfflineLicenseReVerify() Then
                            SecurityCheck = True
                            XPVer()
                        Else
                            ' Either mismatch shows PiracyMessage and ends the application.
                            MsgBox(PiracyMessage)
                            Application.Exit()
                        End If
                    End If

                Else
                    UpdateProgress("Internet connectivity found, verifying license..")
                    'server is online
                    frmRegister.CheckSecurityOnline()
                    XPVer()

                    UpdateProgress("Internet connectivity found, updating version detail on cloud..")
                    frmRegister.UpdateVersionDetailOnCloud()

                    Dim ComapnyName As String = ""
                    Dim rs As ADODB.Recordset
                    Dim rsVoucherNo As String = ""
                    Dim strReq As String = ""
                    Dim newCompName As String
                    ' The left join still returns the company name when there is no CompanyExt
                    ' row, with the voucher coalesced to an empty string.
                    rs = modRecordSet.getRS("Select C.Company_Name, IsNull(CE.Company_VNO,'') As Company_VNO from company C Left Join CompanyExt CE On C.CompanyId=Ce.CompanyId", False)
                    If rs.RecordCount > 0 Then
                        ComapnyName = rs.Fields("Company_Name").Value
                        rsVoucherNo = rs.Fields("Company_VNO").Value
                    End If
                    VoucherNo = rsVoucherNo
                    ' A non-empty registry value marks a pending company rename that has not yet
                    ' been applied to the database.
                    newCompName = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "NewCompanyName4Clock", "")

                    ' The rename proceeds only when a new name is stored and it differs from the
                    ' current name, ignoring case.
                    If Trim(newCompName) <> "" AndAlso newCompName.ToLower() <> ComapnyName.ToLower() Then
                        strReq = licenseClient.CompanyNameChangeStatus(rsVoucherNo)
                        ' On a confirmed request, the name is updated remotely first. Only an
                        ' "updated" reply clears the registry marker and rewrites the local name.
                        If strReq.ToLower() = "request confirmed" Then
                            Dim Result6 As String = String.Empty
                            Result6 = licenseClient.UpdateNewCompanyName(rsVoucherNo, newCompName)
                            If Result6.ToLower() = "updated" Then
                                Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "NewCompanyName4Clock", "")
                                ' Single quotes are doubled because the name is concatenated
                                ' directly into the SQL text.
                                cnnDB.Execute("Update company Set Company_Name='" & Replace(newCompName, "'", "''") & "' Where CompanyId=1 ")
                            End If
                        ElseIf strReq.ToLower() = "request initiated" Then
                            ' On an initiated request, nothing changes locally. The user is shown
                            ' the voucher details and asked to confirm by email.
                            Dim msg As String = vbNewLine & vbNewLine & "Server Voucher No : " & VoucherNo
                            Dim IsLicInfoSuccess As Boolean = frmRegister.GetVoucherEmailInfo(VoucherNo, CompanyName, RegisteredEmail, RegistrationDate, NoOfMoves)
                            If IsLicInfoSuccess = True Then
                                msg &= vbNewLine & "Company Name : " & CompanyName
                                msg &= vbNewLine & "Registered Email : " & RegisteredEmail
                                msg &= vbNewLine & "Registration Date : " & RegistrationDate
                                msg &= vbNewLine & "Number of License Moves : " & NoOfMoves
                            End If

                            MsgBox("There is a pending request for the company name change, please verify the request from your mail box for the change.Your registration details are as follows:" & msg)
                        End If
                    End If

                End If
            Else
                UpdateProgress("4PAY client verification in progress..")
                'Bo and terminal pc verification
                CheckBOTerminalPC()
                frmRegister.VerifyLicenseOfflineOnTerminal()
            End If
        End If

        If ManualLicenseVerfiy Then

            ' VoucherNo is assigned only in the online server branch. On every other path it is
            ' Nothing and concatenates as an empty string.
            Dim msg As String = vbNewLine & vbNewLine & "Server Voucher No : " & VoucherNo
            Dim IsLicInfoSuccess As Boolean = frmRegister.GetVoucherEmailInfo(VoucherNo, CompanyName, RegisteredEmail, RegistrationDate, NoOfMoves)
            If IsLicInfoSuccess = True Then
                msg &= vbNewLine & "Company Name : " & CompanyName
                msg &= vbNewLine & "Registered Email : " & RegisteredEmail
                msg &= vbNewLine & "Registration Date : " & RegistrationDate
                msg &= vbNewLine & "Number of License Moves : " & NoOfMoves

                MsgBox("4PAY License has been successfully verified. Your registration details are as follows:" & msg)
            Else
                MsgBox("4PAY License has been successfully verified.")
            End If

        End If
        Me.Close()
        Me.Close()
        Exit Sub
    End Sub
    Public Sub XPVer()
        ' The flag is cleared first, so an exception while reading the OS name leaves it False.
        IsRegisteredandXp = False

        Try
            Dim OsVer As String = My.Computer.Info.OSFullName

            ' The flag is set only when the full OS name contains "Windows XP".
            If OsVer.Contains("Windows XP") Then
                IsRegisteredandXp = True
            End If
        Catch ex As Exception
            IsRegisteredandXp = False
        End Try


    End Sub
    Private Sub TimerAction_Tick(sender As Object, e As EventArgs) Handles TimerAction.Tick
        If IsSplash = True Then
            ' The timer is disabled before the long-running checks. Otherwise, message boxes that
            ' pump messages could let another tick start verification again.
            TimerAction.Enabled = False
            ' When the marker file exists, verification is skipped and the splash just closes.
            If System.IO.File.Exists("C:\4PAYServer\debugmode.txt") = True Then
                Me.Close()
            Else
                LicenseVerification()
            End If
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            ' Failures, such as having no mail handler registered, are swallowed, so the click
            ' simply does nothing.
            Process.Start("mailto:support@vendor.example?subject=Support")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try
            ' Errors from starting the process are ignored, just like the mail link.
            Dim psi As New ProcessStartInfo("https://wa.me/27000000000")
            Process.Start(psi)
        Catch ex As Exception
        End Try
    End Sub
End Class
