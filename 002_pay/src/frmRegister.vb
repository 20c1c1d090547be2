Option Strict Off
Option Explicit On
Imports Microsoft.Win32

''' <summary>
''' Registration with the 4PAY licence server, and the licence checks the splash runs through it.
''' A voucher counts as confirmed only when the server calls it valid and the POS code it sends back,
''' sealed, opens to the server terminal's POS code. Nothing here can open a sealed value (see
''' LicenceCrypto.vb), so no voucher is confirmed: registration and the online check refuse, and a
''' trial goes on only while its sealed start date opens to a day within 20 days.
''' </summary>
Friend Class frmRegister
    Inherits System.Windows.Forms.Form
    Private txtVoucherNo As New TextBox
    Private WithEvents cmdRegister As New Button
    Private WithEvents cmdRegisterLater As New Button

    Public Sub New()
        Text = "4PAY Registration"
        ClientSize = New Size(380, 120)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False : MinimizeBox = False : ControlBox = False
        Place(Me, New Label, 12, 14, 356, 20, "Enter the server voucher number to register 4PAY:")
        Place(Me, txtVoucherNo, 12, 38, 356, 20)
        Place(Me, cmdRegister, 172, 78, 92, 28, "&Register")
        Place(Me, cmdRegisterLater, 270, 78, 98, 28, "Register &Later")
    End Sub

    Public Function ConInternet() As Boolean
        Return CheckInternetConnection()
    End Function

    Public Sub WriteLog(ByVal LogText As String)
        modRecordSet.WriteLog(LogText)
    End Sub

    Private Function ServerPosCode() As String
        Return GetFieldValueString(getRS("SELECT POS_Code FROM POS WHERE POS_IPAddress='localhost'", False), "POS_Code")
    End Function

    Private Function VoucherConfirmed(ByVal VoucherNo As String, ByRef PosCode As String) As Boolean
        Dim v As LicensingServicereference.VoucherInfo = VerifyVoucherNumber(VoucherNo)
        If v Is Nothing OrElse Not v.IsValid Then Return False
        Dim sealed As String = v.PosCode & ""
        PosCode = System.Text.Encoding.ASCII.GetString(New EncodingByteArray().Decrypt(sealed, EncKey))
        Return PosCode <> "" AndAlso PosCode = ServerPosCode()
    End Function

    ''' <summary>The registration the licence server holds for a voucher; False when it has none.</summary>
    Public Function GetVoucherEmailInfo(ByVal VoucherNo As String, ByRef CompanyName As String, ByRef RegisteredEmail As String, ByRef RegistrationDate As String, ByRef NoOfMoves As Integer) As Boolean
        Dim v As LicensingServicereference.VoucherInfo = VerifyVoucherNumber(VoucherNo)
        If v Is Nothing OrElse Not v.IsValid Then Return False
        CompanyName = v.CompanyName : RegisteredEmail = v.RegisteredEmail
        RegistrationDate = v.RegistrationDate : NoOfMoves = v.NoOfMoves
        Return True
    End Function

    ''' <summary>The registered server's voucher, confirmed online; otherwise 4PAY closes.</summary>
    Public Sub CheckSecurityOnline()
        Dim PosCode As String = ""
        Dim VoucherNo As String = GetFieldValueString(getRS("SELECT Company_VNO FROM CompanyExt WHERE CompanyID=1", False), "Company_VNO")
        If VoucherConfirmed(VoucherNo, PosCode) Then
            UpdateVerificationDate()
            Exit Sub
        End If
        WriteLog("Online license verification failed for voucher " & VoucherNo)
        MsgBox("4PAY could not verify your license with the 4PAY license server. 4PAY will close.", MsgBoxStyle.Critical)
        LoginSucceeded = False
        Environment.Exit(0)
    End Sub

    Public Sub UpdateVersionDetailOnCloud()
        WriteLog("Application version " & GetApplicationVersion & " in use")
    End Sub

    ''' <summary>A terminal needs the offline verification; otherwise 4PAY closes.</summary>
    Public Sub VerifyLicenseOfflineOnTerminal()
        If Not OfflineLicenseReVerify() Then
            LoginSucceeded = False
            Environment.Exit(0)
        End If
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRegister.Click
        Dim PosCode As String = ""
        If Not VoucherConfirmed(Trim(txtVoucherNo.Text), PosCode) Then
            MsgBox("The 4PAY license server did not confirm this voucher number.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        getRSP("UPDATE CompanyExt SET Company_VNO = ? WHERE CompanyID = 1", Trim(txtVoucherNo.Text))
        CreateRegistryForPosCode(PosCode)
        IsBORegistered = True
        Close()
    End Sub

    ''' <summary>Goes on in trial only while the trial's start date is within 20 days.</summary>
    Public Sub cmdRegisterLater_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRegisterLater.Click
        Dim started As Date
        Dim HDT As String = Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\PAY\", "HDT", "") & ""
        If Not TrialExpired AndAlso Date.TryParse(System.Text.Encoding.ASCII.GetString(New EncodingByteArray().Decrypt(HDT, EncKey)), started) AndAlso DateDiff(DateInterval.Day, started, Today) <= 20 Then
            Close()
            Exit Sub
        End If
        MsgBox("Your trial period has expired, register your software now!", MsgBoxStyle.Information)
        LoginSucceeded = False
        Environment.Exit(0)
    End Sub
End Class
