Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Text
Imports System.Windows.Forms
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Net
Imports System.ServiceModel
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports ADODB

Module LicenseMgmt
    Public LoginSucceeded As Boolean
    ''' <summary>
    ''' Built by ConfigureLicenseClient; VerifyVoucherNumber, CheckTrialValidity and
    ''' CheckDateAndShowDialouge call through it, so ConfigureLicenseClient must run before any of
    ''' them.
    ''' </summary>
    Public licenseClient As LicensingServicereference.LicensingClient
    ''' <summary>
    ''' Host part of the license service URL, set by ConfigureLicenseClient; CheckInternetConnection
    ''' resolves this name, so it stays Nothing and that check fails until the client has been
    ''' configured.
    ''' </summary>
    Public serviceHostAddress As String
    ''' <summary>
    ''' Declared WithEvents so the two handlers below receive progress and completion from the
    ''' asynchronous download started in Download4PAYUpgradeEXE; DownloadNewVersion uses the same
    ''' client synchronously.
    ''' </summary>
    Private WithEvents objWebClient As New WebClient
    ''' <summary>
    ''' Paired with EncKey to encrypt and decrypt the HDT registry value, which holds the date the
    ''' trial started.
    ''' </summary>
    Private encryptObj As New EncodingByteArray
    ''' <summary>
    ''' Shown by IsApplicationTrial just before it ends the process when no POS row is marked as the
    ''' server.
    ''' </summary>
    Friend ServerNotFoundMessage As String


    ''' <summary>
    ''' Set True by IsApplicationTrial when no voucher is stored or the server POS has no code;
    ''' nothing in this module sets it back to False. CheckTrialValidity, CheckRegistry and
    ''' CreateRegistry do their work only while it is True.
    ''' </summary>
    Public IsTrial As Boolean
    ''' <summary>
    ''' Set True by CheckTrialValidity when today is outside the trial window, or by CheckRegistry
    ''' when more than 20 days have passed since the stored start date.
    ''' </summary>
    Public TrialExpired As Boolean
    Public PiracyMessage As String
    ''' <summary>
    ''' Shown by OfflineLicenseReVerify whenever the offline check cannot pass and the application
    ''' is told to exit.
    ''' </summary>
    Public LicenseReverifyServer_Message As String
    Public LicenseReverifyTerminal_Message As String
    ''' <summary>
    ''' Last day of the trial window that CheckTrialValidity tests; the window is inclusive, so the
    ''' trial still runs on this date.
    ''' </summary>
    Friend VersionExpDt As Date

    ''' <summary>
    ''' Set True when Download4PAYUpgradeEXE starts a download.
    ''' </summary>
    Public UpdateCheck As Boolean

#Region "Checking Suite Version"

    ''' <summary>
    ''' Registration kind constants; compare against the values, not the names, because
    ''' ExistingCustomerCompanyFoundOnCloud holds the text "ExistingCustomerFoundOnCloud".
    ''' </summary>
    Public Class RegistrationTypeIdentigier
        Public Shared ReadOnly NewCustomer As String = "NewCustomer"
        Public Shared ReadOnly ExistingCustomerCompanyFoundOnCloud As String = "ExistingCustomerFoundOnCloud"
        Public Shared ReadOnly ExistingCustomerCompanyNotFoundOnCloud As String = "ExistingCustomerCompanyNotFoundOnCloud"
    End Class

    ''' <summary>
    ''' Reads the encrypted trial start date from HDT, decrypts it with EncKey and shows it in the
    ''' title of the expiry notice; when the decrypted text does not parse as a date, no message is
    ''' shown at all.
    ''' </summary>
    Friend Sub TrialExpiryMessage()
        Dim RegDate As String
        Dim VersionExpDt2 As Date

        Dim HDT As String = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "HDT", "")
        RegDate = System.Text.Encoding.ASCII.GetString(encryptObj.Decrypt(HDT, EncKey))
        UpdateProgress("Trial Expiry Message display...")
        ' TryParse overwrites this default in every case, so the message only ever uses a
        ' successfully parsed date.
        VersionExpDt2 = Date.Today
        If (Date.TryParse(RegDate, VersionExpDt2)) Then
            MsgBox("Your trial period has expired, register your software now!", MsgBoxStyle.Information, "Trial Expired: " & VersionExpDt2.ToString("dd-MMM-yyyy"))
        End If
    End Sub

#Region "Sync actions with PAY Cloud Server (new)"

    ''' <summary>
    ''' Creates the WCF client over BasicHttpBinding with TransportCredentialOnly, meaning plain
    ''' HTTP with Windows authentication at the transport level, pointed at the LicenseServiceUrl
    ''' setting.
    ''' </summary>
    Public Sub ConfigureLicenseClient()
        Dim binding = New BasicHttpBinding(BasicHttpSecurityMode.TransportCredentialOnly)
        binding.Security.Transport.ClientCredentialType = HttpClientCredentialType.Windows
        Dim endpoint As New EndpointAddress(My.Settings.LicenseServiceUrl)
        ' Saved separately so CheckInternetConnection can resolve and ping the same host the
        ' service calls go to.
        serviceHostAddress = endpoint.Uri.Host

        licenseClient = New LicensingServicereference.LicensingClient(binding, endpoint)
        licenseClient.ClientCredentials.UserName.UserName = Environment.UserName ' the Windows user, named as Mono needs it

        ' The test is a case-insensitive substring match over the whole endpoint text, so "dev"
        ' anywhere in the URL triggers the notice.
        If (endpoint.ToString.ToLower.Contains("dev")) Then
            MsgBox("Development Environment!")
        End If
    End Sub
#End Region

    Public ReadOnly Property GetApplicationVersion As String
        Get
            Dim str As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
            Return str
        End Get

    End Property


    Public ReadOnly Property GetDataBaseVersion() As String

        Get

            Dim rsSuite As New Recordset

            Dim strVersion As String = "0.0.0.0"
            Dim StrMRD As String
            Try
                rsSuite = getRS("Select * from CompanyExt", False)
                Dim _frmRegister As frmRegister
                ' RecordCount is used as a Boolean, so any non-zero value, including the -1 that
                ' some ADO cursor types report, enters this branch.
                If rsSuite.RecordCount Then


                    Dim encryptionObj As New EncodingByteArray


                    _frmRegister = New frmRegister

                    StrMRD = rsSuite.Fields("VerCompanyExt").Value.ToString

                    If Not String.IsNullOrWhiteSpace(StrMRD) Then
                        Dim strSuiteVersion As String = Encoding.ASCII.GetString(encryptionObj.Decrypt(StrMRD, EncKey))
                        Dim Values = strSuiteVersion.Split(".")
                        If Values.Length = 4 Then
                            strVersion = StrMRD
                        End If
                    End If
                Else
                End If
            Catch ex As Exception
                strVersion = "0.0.0.0"
            End Try
            Return strVersion
        End Get

    End Property

#End Region

#Region "Check Application Updates Available On Cloud"
    ''' <summary>
    ''' Module-wide connection state shared by GetApplicationVersionOnCloud and
    ''' GetApplicationFeaturesOnCloud; each query opens cn through GetConnection and closes it and
    ''' sets it to Nothing in its Finally block.
    ''' </summary>
    Dim connectionString As String
    Dim cmd As SqlCommand
    Dim cn As SqlConnection

    ''' <summary>
    ''' Replaces cn with a new connection on every call, so the state is Closed and the Open branch
    ''' is taken; any failure to open returns False instead of throwing.
    ''' </summary>
    Private Function GetConnection() As Boolean
        cn = New SqlConnection(connectionString)
        Try
            If cn.State = ConnectionState.Open Then
                Return True
            ElseIf cn.State = ConnectionState.Closed Then
                cn.Open()
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetApplicationVersionOnCloud(AppType As String) As String
        Dim dt As New DataTable
        Try
            If GetConnection() Then
                Dim qry As String = " Select Version + '.' + CAST(isnull(Critical,0) AS VARCHAR) as Version from SQLApplicationVersion1 where id= (select MAX(id) from SQLApplicationVersion1 Where ApplicationType=@AppType)"

                cmd = New SqlCommand(qry, cn)
                ' AppType is passed as a parameter, so the text is never spliced into the SQL.
                cmd.Parameters.AddWithValue("@AppType", AppType)
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Return dt.Rows(0)("Version")
                Else
                    Return ""
                End If
            End If


        Catch ex As Exception

            Return ""
        Finally
            ' The Finally block runs after the Returns above as well. Close errors, such as cn
            ' already being Nothing, are swallowed so they cannot replace the result.
            Try
                cn.Close()
                cn = Nothing
            Catch ex As Exception

            End Try
        End Try


    End Function

    ''' <summary>
    ''' Puts the raw percentage on the bar, then rescales it against the bar's Maximum for the text;
    ''' with Maximum 200 and 50 percent downloaded, the text becomes 25.
    ''' </summary>
    Private Sub objWebClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles objWebClient.DownloadProgressChanged
        frmShowDownloadProgress.ProgressBar1.Value = e.ProgressPercentage
        Dim _percent As Integer = CInt((CDbl(e.ProgressPercentage) / CDbl(frmShowDownloadProgress.ProgressBar1.Maximum)) * 100)
        frmShowDownloadProgress.ProgressBar1.Text = _percent

    End Sub

    ''' <summary>
    ''' Runs when the asynchronous upgrade download ends. It removes the 4PAY.ug marker written by
    ''' Write4PAYUGFile, closes the progress form, asks the application to exit and starts the
    ''' downloaded upgrader.
    ''' </summary>
    Private Sub objWebClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs) Handles objWebClient.DownloadFileCompleted
        Try
            Dim filepath As String = "C:\4PAY\4PAY.ug"

            If File.Exists(filepath) = True Then
                'delete file
                Dim fs As FileStream = Nothing
                Dim sw As StreamWriter = Nothing
                File.Delete(filepath)
            End If

            frmShowDownloadProgress.Dispose()
            ' Application.Exit only tells the message loops to close and then returns, so the
            ' Shell call below still runs.
            Application.Exit()

            Shell("C:\4PAYUpgrade\4PAYSQLEXEUpgrades.exe", AppWinStyle.NormalFocus, False)


        Catch ex As Exception
            ' The failure path repeats the same cleanup and launch, and also starts the backup
            ' executable when it exists.
            Dim filepath As String = "C:\4PAY\4PAY.ug"

            If File.Exists(filepath) = True Then
                'delete file
                Dim fs As FileStream = Nothing
                Dim sw As StreamWriter = Nothing
                File.Delete(filepath)
            End If

            Application.Exit()
            Shell("C:\4PAYUpgrade\4PAYSQLEXEUpgrades.exe", AppWinStyle.NormalFocus, False)

            If File.Exists("C:\4PAY\4PAYBackup.exe") = True Then

                Shell("C:\4PAY\4PAYBackup.exe", AppWinStyle.NormalFocus, False)

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Prepares C:\4PAYUpgrade, deletes any earlier upgrader so the completed file is the fresh
    ''' download, shows the progress form and starts the download. It returns at once; the
    ''' DownloadFileCompleted handler carries the flow on.
    ''' </summary>
    Public Function Download4PAYUpgradeEXE() As Boolean
        Dim UpdateFileDirectory As String = "C:\4PAYUpgrade\"

        If Not Directory.Exists(UpdateFileDirectory) Then
            Directory.CreateDirectory(UpdateFileDirectory)
        End If

        If File.Exists(UpdateFileDirectory & "4PAYSQLEXEUpgrades.exe") Then
            File.Delete(UpdateFileDirectory & "4PAYSQLEXEUpgrades.exe")
        End If

        UpdateCheck = True

        frmShowDownloadProgress.Show()

        ' Plain string concatenation, so the UpdateServerUrl setting must end with "/" for the
        ' path to join correctly.
        objWebClient.DownloadFileAsync(New Uri(My.Settings.UpdateServerUrl & "4POSUpdate/4PAYSQLEXEUpgrades.exe"), UpdateFileDirectory & "4PAYSQLEXEUpgrades.exe")

    End Function

    ''' <summary>
    ''' Creates C:\4PAY\4PAY.ug as an empty file, deleting and recreating it when it already exists;
    ''' nothing is written before the streams close. Any error, for example a missing C:\4PAY
    ''' folder, is ignored.
    ''' </summary>
    Public Sub Write4PAYUGFile()
        Dim filepath As String = "C:\4PAY\4PAY.ug"
        Dim fs As FileStream = Nothing
        Dim sw As StreamWriter = Nothing
        Try
            If File.Exists(filepath) = False Then
                fs = File.Create(filepath)
                sw = New StreamWriter(fs)
            Else
                'delete file
                File.Delete(filepath)
                fs = File.Create(filepath)
                sw = New StreamWriter(fs)
            End If

        Catch ex As Exception
        Finally
            If sw IsNot Nothing Then sw.Close()
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same latest-row-by-id query as GetApplicationVersionOnCloud but returns
    ''' VersionDescription, turning a null into ""; no row or any error also gives "".
    ''' </summary>
    Public Function GetApplicationFeaturesOnCloud(AppType As String) As String
        Dim dt As New DataTable
        Try
            If GetConnection() Then
                Dim qry As String = " Select IsNull(VersionDescription, '') As VersionDescription from SQLApplicationVersion1 where id= (select MAX(id) from SQLApplicationVersion1 Where ApplicationType=@AppType)"
                cmd = New SqlCommand(qry, cn)
                cmd.Parameters.AddWithValue("@AppType", AppType)
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Return dt.Rows(0)("VersionDescription")
                Else
                    Return ""
                End If
            End If


        Catch ex As Exception

            Return ""
        Finally
            Try
                cn.Close()
                cn = Nothing
            Catch ex As Exception

            End Try
        End Try


    End Function
#End Region


#Region "Check Voucher Validity Online to enter registraion"

    ''' <summary>
    ''' Sends a VoucherInfo carrying only the number to the license service and returns the
    ''' service's reply. If the call throws, the local object comes back with just VoucherNumber
    ''' filled in, so callers must read the other fields to tell the two outcomes apart.
    ''' </summary>
    Public Function VerifyVoucherNumber(VoucherNumber As String) As LicensingServicereference.VoucherInfo


        Dim voucher As New LicensingServicereference.VoucherInfo
        voucher.VoucherNumber = VoucherNumber

        Try

            voucher = licenseClient.VerifyVoucherNumber(voucher)

        Catch ex As Exception
        End Try


        Return voucher
    End Function
#End Region

    ''' <summary>
    ''' For VersionNumber "5.2.1", this downloads UpdateServerUrl + "4PayUpdate/5.2.1.zip" to
    ''' C:\4PaySupport\5.2.1\5.2.1.zip, extracts it into the same folder, starts 4PayUpgrade.exe
    ''' from there, waits five seconds and exits.
    ''' </summary>
    Public Function DownloadNewVersion(VersionNumber As String) As Boolean


        Dim UpdateFileDirectory As String = "C:\4PaySupport\" & VersionNumber & "\"

        ' CreateDirectory does nothing when the folder already exists, so a repeated attempt
        ' reuses it.
        Directory.CreateDirectory(UpdateFileDirectory)
        frmShowDownloadProgress.Show()
        ' DownloadFile blocks until the file is complete and throws on failure; nothing here
        ' catches that, so the error reaches the caller before any extraction or launch.
        objWebClient.DownloadFile(New Uri(My.Settings.UpdateServerUrl & "4PayUpdate/" & VersionNumber & ".zip"), UpdateFileDirectory & VersionNumber & ".zip")

        If File.Exists(UpdateFileDirectory & "\" & VersionNumber & ".zip") Then

            Try
                ' 4Pay zip file path
                Dim zipFilePath As String = UpdateFileDirectory & VersionNumber & ".zip"
                ' 4Pay zip file extract directory path
                Dim extractDirectoryPath As String = "C:\4PaySupport\" & VersionNumber & "\"

                ' Extract the repository
                Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(zipFilePath)
                    For Each z As Ionic.Zip.ZipEntry In zip
                        ' OverwriteSilently lets a repeated run replace files left by an earlier
                        ' extraction instead of failing on them.
                        z.Extract(extractDirectoryPath, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                    Next
                End Using
            Catch ex As Exception
                MsgBox("There occured some error while extracting upgrade files downloaded from cloud!")
            End Try

        End If
        frmShowDownloadProgress.Close()
        ' The upgrader is launched whether or not extraction reported an error; the sleep gives it
        ' time to start before this process exits.
        Shell("C:\4PaySupport\" & VersionNumber & "\4PayUpgrade.exe", AppWinStyle.NormalFocus, False)
        Thread.Sleep(5000)
        Application.Exit()

    End Function

#Region "Check Applicatin Integrity"

    Public Function CheckSecurity4PayWinPath() As Boolean
        Dim blnResult As Boolean = True


        Return blnResult
    End Function
#End Region

#Region "Trial Validity"

    ''' <summary>
    ''' Does nothing and returns False unless IsTrial is True. It first asks the license service for
    ''' its UTC date and stops the process if the calendar day differs from local time. It returns
    ''' True only when today falls inside the fixed start date to VersionExpDt window and
    ''' CheckRegistry passes; outside the window it shows the expiry notice and sets TrialExpired.
    ''' </summary>
    Public Function CheckTrialValidity() As Boolean
        Dim rtn As Boolean
        Dim ServerUtcDate As DateTime

        If IsTrial Then

#Region "Server Date verification"

            Dim blnServerDateVerified As Boolean = False
            Try
                ' A failed service call shows a message but does not stop the process; the date
                ' comparison below is simply skipped.
                ServerUtcDate = licenseClient.GetUTCDate()
                blnServerDateVerified = True
            Catch ex As System.ServiceModel.EndpointNotFoundException
                MsgBox("4Pay is unable to establish connection to 4Pay license cloud, seems there is internet connectivity issue or some firewall is blocking it!")
                blnServerDateVerified = False
            Catch ex As Exception
                MsgBox("There occured some error while establishing 4Pay license cloud, please contact with 4Pay support!")
                blnServerDateVerified = False
            End Try

#End Region

            ' Both the internet flag on frmRegister and a successful service call are required
            ' before local time is compared.
            If frmRegister.ConInternet = True And blnServerDateVerified = True Then

#Region "Time offset adjustment"
                Dim LocalDt As DateTime = DateTime.Now
                ' The whole-minute difference between local time and the server's UTC time is
                ' added to the server value before only the calendar dates are compared.
                Dim objDateDiff As TimeSpan = LocalDt.Subtract(ServerUtcDate)
                Dim intTimeDiff As Integer = objDateDiff.TotalMinutes
                'Time Equlisation
                ServerUtcDate = ServerUtcDate.AddMinutes(intTimeDiff)

                Dim blnTimeGap = Not (ServerUtcDate.Year = LocalDt.Year And ServerUtcDate.Month = LocalDt.Month And ServerUtcDate.Day = LocalDt.Day)
                If blnTimeGap Then
                    Dim gapMsg As String = "Local System Date: " & Format(LocalDt.Date, "dd-MMM-yyyy") & vbNewLine & "Server Date: " & Format(ServerUtcDate, "dd-MMM-yyyy") & vbNewLine & "Please correct your system date and continue again!"
                    MsgBox(gapMsg)
                    LoginSucceeded = False
                    ' Environment.Exit ends the process immediately, so nothing after it in this
                    ' method runs.
                    Environment.Exit(0)
                End If


#End Region

            End If

            Dim dtStrStartDate As Date = #9/22/2016#
            Dim dtVersionExp As Date = VersionExpDt

            ' Both bounds are inclusive: with VersionExpDt set to 31 Dec, the trial runs on 31 Dec
            ' and fails from 1 Jan.
            If dtStrStartDate <= DateTime.Now.Date And DateTime.Now.Date <= dtVersionExp Then


                Try

                    If CheckRegistry() = True Then


                        rtn = True
                        Return rtn
                    End If

                Catch ex As Exception
                    MsgBox("There occured some error." & vbNewLine & ex.Message)
                End Try

            Else
                TrialExpiryMessage()
                TrialExpired = True

            End If
        End If
        Return rtn


    End Function

    ''' <summary>
    ''' Makes sure HDT holds a start date through CreateRegistry, then decrypts it and allows up to
    ''' 20 elapsed days. A start of 1 Mar passes on 21 Mar (20 days) and expires on 22 Mar (21
    ''' days). Any path without the explicit Return yields False.
    ''' </summary>
    Private Function CheckRegistry() As Boolean
        Dim rtn As Boolean
        If IsTrial Then
            If CreateRegistry() = True Then


                Try
                    Dim RegDateRaw As String
                    Dim RegDate As Date

                    Dim HDT As String = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "HDT", "")

                    RegDateRaw = System.Text.Encoding.ASCII.GetString(encryptObj.Decrypt(HDT, EncKey))
                    'Preparing Dates
                    RegDate = Date.Today
                    If (Date.TryParse(RegDateRaw, RegDate)) Then
                        ' DateDiff counts calendar-day boundaries from the stored date to today,
                        ' so the value is days elapsed even though the name suggests days left.
                        Dim RemainingDays As Long = DateDiff(DateInterval.Day, RegDate, Date.Today)

                        If RemainingDays > 20 Then

                            TrialExpired = True
                        Else
                            rtn = True
                            Return rtn
                        End If

                    Else
                    End If
                Catch ex As Exception

                    ' A decryption or registry failure here ends the process rather than letting
                    ' the trial continue.
                    MsgBox("There occured some error while preparing trial version, please contact 4Pay support!" & vbNewLine & ex.Message)
                    LoginSucceeded = False
                    Environment.Exit(0)

                End Try
            Else
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Writes today's encrypted date to HDT when the value is missing or blank. It also rewrites
    ''' HDT to today whenever the stored date is later than today, so the stored start never lies in
    ''' the future. It returns True on success, ends the process on error and returns False when not
    ''' in trial.
    ''' </summary>
    Private Function CreateRegistry() As Boolean
        If IsTrial Then
            Try
                Dim HDT As String = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "HDT", "")
                Dim ExistingDate As Date = GetMinDate()

                ' Registry.GetValue returns Nothing when the key does not exist, so both a missing
                ' key and an empty value lead to a fresh start date.
                If (IsNothing(HDT) Or String.IsNullOrWhiteSpace(HDT)) Then
                    Dim StrEncExistingDate As String = encryptObj.Encrypt(ExistingDate.ToString, EncKey)
                    ' Writing under HKEY_LOCAL_MACHINE needs administrative rights; if access is
                    ' refused, the Catch below ends the process.
                    Dim regKey As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\PAY")
                    Call regKey.SetValue("HDT", StrEncExistingDate)
                    ' The value is read back so the decryption below works from what was actually
                    ' stored.
                    HDT = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "HDT", "")
                End If

                Dim OldRegDate = System.Text.Encoding.ASCII.GetString(encryptObj.Decrypt(HDT, EncKey))

                Dim OldDate As Date

                If Date.TryParse(OldRegDate, OldDate) Then
                    If OldDate.Date > ExistingDate.Date Then
                        ' For example, a stored 10 May read on 5 May is replaced with 5 May.
                        Dim StrEncExistingDate As String = encryptObj.Encrypt(ExistingDate.ToString, EncKey)
                        Dim regKey As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\PAY")
                        Call regKey.SetValue("HDT", StrEncExistingDate)


                    End If
                End If

                Return True
            Catch ex As Exception
                MsgBox("There occured some error while preparing demo version, please contact 4Pay support!" & vbNewLine & ex.Message)
                LoginSucceeded = False
                Environment.Exit(0)
                Return False
            End Try
        End If

    End Function

    ''' <summary>
    ''' Supplies today's date as the trial start that CreateRegistry writes and compares against.
    ''' </summary>
    Private Function GetMinDate() As Date
        Dim retDate As Date = Date.Today
        Try
            Return retDate
        Catch ex As Exception
            MsgBox("There occured some error while preparing demo version, please contact 4Pay support!" & vbNewLine & ex.Message)
            LoginSucceeded = False
            Environment.Exit(0)
        End Try
        Return retDate


    End Function

#End Region

#Region "POS code change"
    ''' <summary>
    ''' Runs UpdatePOStoServer so a server POS exists, then treats the installation as trial when
    ''' CompanyExt has no voucher number or the server POS has no code. In trial, more than one POS
    ''' row shows PiracyMessage and ends the process. It returns the module-wide IsTrial, so a True
    ''' from an earlier call stays True.
    ''' </summary>
    Public Function IsApplicationTrial() As Boolean

        Dim platForm As String = "Trial Start"

        Try
            UpdatePOStoServer()
            Dim rsPOS As Recordset = getRS("Select * from POS where POS_Name ='server' or POS_IPAddress='localhost'", False)

            Dim rsVoucherCount As Recordset = getRS("Select count(*) as VoucherCount from CompanyExt where Company_VNO is not null", False)

            If rsVoucherCount.Fields("VoucherCount").Value = 0 Then

                IsTrial = True
            End If


            If Not IsNothing(rsPOS) Then
                ' An empty recordset (EOF or BOF) means no POS is marked as server, and the
                ' process ends.
                If rsPOS.EOF Or rsPOS.BOF Then

                    MsgBox(ServerNotFoundMessage)

                    LoginSucceeded = False
                    Environment.Exit(0)


                End If

                If rsPOS.RecordCount Then
                    If IsDBNull(rsPOS.Fields("POS_Code").Value) Then
                        IsTrial = True
                    End If

                    If IsTrial Then
                        ' rsPOS is reused to hold the total POS count; a trial allows only the
                        ' single server row.
                        rsPOS = getRS("Select count(*) as POSCount from POS", False)
                        If Convert.ToInt32(rsPOS.Fields("POSCount").Value) > 1 Then
                            MsgBox(PiracyMessage)
                            Environment.Exit(0)
                            Exit Function
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox("There occured some error while preparing demo version, please contact 4Pay support!" & vbNewLine & "Identify server from POS decleration!" & vbNewLine & ex.Message)
            LoginSucceeded = False
            Environment.Exit(0)
        End Try
        Return IsTrial
    End Function

    ''' <summary>
    ''' Encrypts the POS code into the PosCode registry value, then stamps a new verification date
    ''' in both the database and the registry through UpdateVerificationDate; any error ends the
    ''' process.
    ''' </summary>
    Friend Function CreateRegistryForPosCode(Pos_Code As String) As Boolean
        Try
            Dim StrEncPosCode As String = encryptObj.Encrypt(Pos_Code, EncKey)
            Dim regKey As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\PAY")

            Call regKey.SetValue("PosCode", StrEncPosCode)
            UpdateVerificationDate()
            Return True
        Catch ex As Exception
            MsgBox("There occured some error, please contact 4Pay support!" & vbNewLine & ex.Message)
            LoginSucceeded = False
            Environment.Exit(0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' When a network is present, this resolves serviceHostAddress and pings the first address with
    ''' a 2000 ms timeout. If the ping fails, the frmPingCheck dialog decides through its PingTest
    ''' result. A name with no addresses falls through with no Return and yields False, and any
    ''' exception is logged and gives False.
    ''' </summary>
    Public Function CheckInternetConnection() As Boolean

        'For checking internet conectivity
        frmRegister.WriteLog("Checking Internet Connection!")

        If My.Computer.Network.IsAvailable Then
            Try
                frmRegister.WriteLog("Computer network available!")

                ' serviceHostAddress is empty until ConfigureLicenseClient has run, and the lookup
                ' then throws into the general Catch.
                Dim resolveDNS As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(serviceHostAddress)


                If resolveDNS.AddressList.Length > 0 Then
                    If (My.Computer.Network.Ping(resolveDNS.AddressList(0).ToString, 2000)) Then
                        frmRegister.WriteLog("DNS ping successfull !")
                        Return True
                    Else
                        frmPingCheck.ShowDialog()
                        If frmPingCheck.PingTest Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                End If


            Catch ex As System.Net.Sockets.SocketException
                frmRegister.WriteLog("Ping Test Failed Socket.." & ex.Message)
                Return False
            Catch ex As Exception
                frmRegister.WriteLog("Ping Test Failed Other.." & ex.Message)
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' For UTC Datetime
    ''' </summary>
    ''' <remarks></remarks>
    Friend Function UpdateVerificationDate()
        ' Stores today's UTC date, encrypted with Encryption64, in CompanyExt row 1 and in the
        ' VerificationDate registry value. OfflineLicenseReVerify requires these two copies to
        ' match, so both must be written together; either failure asks the application to exit.
        Try
            ' Date.ToString uses the current culture and includes a midnight time part;
            ' OfflineLicenseReVerify turns the text back into a date, so both sides depend on the
            ' same regional settings.
            Dim VeriDt As String = Date.UtcNow.Date.ToString
            Dim VeriDtEncrypted As String = Encryption64.encryptString(VeriDt)
            cnnDB.Execute("UPDATE CompanyExt SET VeriDt = '" & VeriDtEncrypted & "' WHERE COMPANYID=1")
            If Not CreateRegistryForVerificationDate(VeriDtEncrypted) Then
                MsgBox("There occured some error, please contact 4Pay support!")
                WriteLog("There occured some error while updating verification Date in Registry")
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox("There occured some error in Verification Date, please contact 4Pay support!")
            WriteLog("There occured some error while updating verification Date in DB " & ex.Message)
            Application.Exit()
        End Try
    End Function

    ''' <summary>
    ''' Decrypts the verification date from CompanyExt row 1 and from the registry. It passes only
    ''' when the two are the same date and fewer than 30 days have gone by: a date of 1 Jun passes
    ''' on 30 Jun and fails from 1 Jul, because 1 Jun plus 30 days is then no longer after today.
    ''' </summary>
    Friend Function OfflineLicenseReVerify() As Boolean
        Dim rs As Recordset
        Dim VeriDt As String = ""
        Dim Reg_VeriDt As String = ""
        UpdateProgress("Internet connectivity not found, offline verification in progress..")
        Try
            rs = getRS("select * from CompanyExt where CompanyID=1 ", False)
            WriteLog("Detecting VerificationDate in DB")
            If rs.RecordCount > 0 Then
                VeriDt = rs.Fields("VeriDt").Value
            Else
                WriteLog("No record found in CompanyEXt Table..")
                MsgBox(LicenseReverifyServer_Message)
                Application.Exit()
            End If
            Reg_VeriDt = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "VerificationDate", "")
            WriteLog("Fetching Veri-dt from reg...")
            VeriDt = Encryption64.decryptString(VeriDt)
            Reg_VeriDt = Encryption64.decryptString(Reg_VeriDt)
            ' A registry value that decrypts to Nothing is replaced with Date.MinValue, so the
            ' comparison below fails unless the database copy matches it.
            If IsNothing(Reg_VeriDt) Then
                WriteLog("Veri-dt. in registry is nothing..")
                Reg_VeriDt = Date.MinValue
            End If
            ' Both strings are implicitly converted to DateTime before the comparison.
            If DateTime.Compare(VeriDt, Reg_VeriDt) = 0 Then
                WriteLog("veri-dt is verified..")
                If DateTime.Compare(DateAdd(DateInterval.Day, 30, CDate(VeriDt)), Date.UtcNow.Date) <= 0 Then
                    WriteLog("re veri is required..")
                    MsgBox(LicenseReverifyServer_Message)
                    Application.Exit()
                    Exit Function
                End If
            Else
                WriteLog("Veri-dt in Db and Reg found mismatch..")
                MsgBox(LicenseReverifyServer_Message)
                Application.Exit()
                Exit Function
            End If
            Return True
        Catch ex As Exception
            MsgBox("There occured an error!" & vbNewLine & ex.Message)
            Application.Exit()
        End Try

    End Function


    ''' <summary>
    ''' Stores the text already encrypted by UpdateVerificationDate; on failure it logs and returns
    ''' False so the caller decides what happens next.
    ''' </summary>
    Friend Function CreateRegistryForVerificationDate(VerificationDate As String) As Boolean

        Try

            Dim regKey As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\PAY")
            Call regKey.SetValue("VerificationDate", VerificationDate)
            Return True

        Catch ex As Exception
            WriteLog("CreateRegForVeridt()" & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Makes sure exactly one POS acts as server. When none has the address localhost or the name
    ''' server, it renames POSID 12, or else the first row returned, to Server, but only if that row
    ''' has no POS_Code. More than one server row shows a message and asks the application to exit.
    ''' </summary>
    Public Sub UpdatePOStoServer()
        Dim Data As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New DataSet

        Try
            Dim rs As Recordset = getRS("SELECT count(*) as ServerPOSCount FROM POS WHERE POS_IPAddress='localhost' or POS_Name = 'server'", False)
            If rs.Fields("ServerPOSCount").Value = 0 Then
                rs = getRS("SELECT * FROM POS WHERE POSID=12", False)

                If Not (rs.EOF Or rs.BOF) Then
                    If IsDBNull(rs.Fields("POS_Code").Value) Then
                        cnnDB.Execute("Update POS set POS_Name='Server' where POSID=12")
                    End If
                Else
                    ' TOP 1 without ORDER BY takes whichever row the database returns first; an
                    ' empty POS table makes the field access throw into the Catch below.
                    rs = getRS("SELECT top 1 * FROM POS", False)
                    If IsDBNull(rs.Fields("POS_Code").Value) Then
                        cnnDB.Execute("Update POS set POS_Name='Server' where POSID=" & rs.Fields("POSID").Value)
                    End If
                End If
            ElseIf rs.Fields("ServerPOSCount").Value > 1 Then
                MsgBox("Only one of the declared POS must be configured as server, please correct!")
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox("An error occured while setting POS to server" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when serverPath does not contain c:\4payserver\, compared in lower case, and
    ''' False otherwise.
    ''' </summary>
    Friend Function IsClinet() As Boolean
        Try
            Dim strServerPath As String = serverPath
            If Not strServerPath.ToLower.Contains("c:\4payserver\") Then
                Return True
            End If
        Catch ex As Exception
            MsgBox("There occured an error!" & vbNewLine & ex.Message)
            Application.Exit()
        End Try
    End Function

    ''' <summary>
    ''' When the internet flag is set, this repeats the calendar-day check against the license
    ''' service's date used in CheckTrialValidity. It then clears IsBORegistered and shows
    ''' frmRegister modally. Any exception, including a failed service call, ends the process.
    ''' </summary>
    Friend Function CheckDateAndShowDialouge()
        Try


            Dim serverDate As Date
            If (frmRegister.ConInternet) Then


                serverDate = licenseClient.GetUTCDate()
                Dim LocalDt As Date = Date.Now
                Dim minute As Integer = LocalDt.Subtract(serverDate).TotalMinutes
                serverDate = serverDate.AddMinutes(minute)

                Dim BlnTimeGap As Boolean = Not (serverDate.Year = LocalDt.Year And serverDate.Month = LocalDt.Month And serverDate.Day = LocalDt.Day)
                If BlnTimeGap = True Then
                    Dim gapMsg As String = "Local System Date: " & Format(LocalDt.Date, "dd-MMM-yyyy") & vbNewLine & "Server Date: " & Format(serverDate, "dd-MMM-yyyy") & vbNewLine & "Please correct your system date and continue again!"
                    MsgBox(gapMsg)
                    LoginSucceeded = False
                    Environment.Exit(0)

                End If
            End If


            'registration
            IsBORegistered = False
            frmRegister.ShowDialog()

        Catch ex As Exception
            LoginSucceeded = False
            Environment.Exit(0)
        End Try
    End Function


    Friend Function CheckSuiteVersion()
    End Function

    ''' <summary>
    ''' DoEvents lets the splash form repaint before the label changes; the label is updated only
    ''' while FrmAbout.SplashScreen is True, and errors are ignored.
    ''' </summary>
    Public Sub UpdateProgress(ByVal message As String)

        Try
            ' display progress message on splash screen ...
            Application.DoEvents()
            If FrmAbout.SplashScreen Then
                FrmAbout.lblShowProgress.Text = message
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns the first address listed for the local host name; when the lookup fails, it shows
    ''' and logs the error and returns Nothing.
    ''' </summary>
    Friend Function GetIPAddress() As String
        Dim ip As String
        Try
            ip = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName()).AddressList(0).ToString()
        Catch ex As Exception
            MsgBox("Exception occured while fetching IP...")
            WriteLog("Exception occured while fetching IP..." & ex.Message)
        End Try
        Return ip
    End Function

    Friend Function GetHostName() As String
        Dim host As String
        Try
            host = System.Net.Dns.GetHostName()
        Catch ex As Exception
            MsgBox("Exception occured while fetching hostname...")
            WriteLog("Exception occured while fetching hostname..." & ex.Message)
        End Try
        Return host
    End Function

    ''' <summary>
    ''' Ends the process unless the POS table has a row whose POS_IPAddress equals this PC's first
    ''' IP address or its host name; a failed lookup also ends it.
    ''' </summary>
    Friend Function CheckBOTerminalPC()
        Dim rs As New ADODB.Recordset
        Try
            rs = getRS("SELECT * From POS where POS_IPAddress='" & GetIPAddress() & "' or POS_IPAddress='" & GetHostName() & "'", False)
            If rs.RecordCount = 0 Then
                MsgBox("4Pay has found that you are attempting to access the 4Pay database from a PC that is not registered with a valid 4Pay voucher. Please contact your 4Pay support team to obtain an additional licence.", MsgBoxStyle.Critical)
                Environment.Exit(0)
            End If
        Catch ex As Exception
            MsgBox("Exception at verifying PAY terminal!" & Environment.NewLine & ex.Message)
            WriteLog("Exception at verifying PAY terminal..." & ex.Message)
            Environment.Exit(0)
        End Try
    End Function
#End Region
End Module
