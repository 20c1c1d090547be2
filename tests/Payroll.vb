Imports System.Reflection
Imports pay

''' <summary>
''' Test helper for the payroll program (002_pay). Payroll jobs begin behind its licence check, where
''' the program joins them: OpenConnection (DSN 4PAY), frmCompanyLogin (search, pick, LOGIN), frmLogin1
''' with its menus. The helper opens that, clicks main-form menu items and hands over what they open.
''' Use: Payroll.Reset() in the test class's constructor, Payroll.Open(), …, Payroll.Close() in Dispose.
''' </summary>
Friend Module Payroll
    ''' <summary>The company that Reset adds (CompanyID 1), a monthly payroll.</summary>
    Public Const Company As String = "Acme Payroll"
    ''' <summary>All permission bits (SecurityBit: Wages Maintenance 1 … Help 32).</summary>
    Public Const AllBits As Integer = 63
    ''' <summary>The licence server stand-in's address (run.sh starts it; LICENCE_PORT).</summary>
    Public ReadOnly LicenceUrl As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("LICENCE_PORT"), "1435") & "/4POSLicense/Licensing.svc"
    ''' <summary>Its log, a line "… &lt;operation&gt;: refused" for each request (LICENCE_LOG).</summary>
    Public ReadOnly LicenceLog As String = Environment.GetEnvironmentVariable("LICENCE_LOG")

    ''' <summary>The main form (frmLogin1) while the program is open.</summary>
    Public Main As frmLogin1
    ''' <summary>The company login (frmCompanyLogin) that opened it.</summary>
    Public Login As frmCompanyLogin

    ''' <summary>Empties the companies and their users, then adds Company (CompanyID 1) with a user holding the bits.</summary>
    Public Sub Reset(Optional bits As Integer = AllBits)
        For Each t In {"Company", "CompanyData", "CompanyExt", "UserPasswords"}
            Db.Exec("4PAY", "DELETE FROM " & t)
        Next
        AddCompany(1, Company, bits)
    End Sub

    ''' <summary>Adds an active company with its CompanyData (monthly, 173 hours, period 1 of this year) and one user holding the bits.</summary>
    Public Sub AddCompany(id As Integer, name As String, Optional bits As Integer = AllBits)
        Db.Exec("4PAY", "INSERT INTO Company (CompanyID, Company_Name, Active, Company_BackupPath) VALUES (@p0, @p1, 1, 'C:\4PAY\')", id, name)
        Db.Exec("4PAY", "INSERT INTO CompanyData (CompanyData_ID, CompanyID, PayInterval, PayFrequencyID, CompanyData_NormalHours, CompanyData_Period, CompanyData_PeriodsinYear, CompanyData_Year, CompanyData_Start_of_week_from_Sunday, WeeklyHours, WeeklyPeriodsInAYear, WeeklyPeriodNo, Company_UIF_Ceiling, CalculateTax, CalculateUIF, CarryOverLeaveDays, Mon, Tues, Wed, Thurs, Fri, Sat, Sun, WeeklyPayDay, LeaveDueAfter, SystemMajor, SystemMinor, SystemRevision) " &
                "VALUES (@p0, @p0, 'Monthly', 3, 173, 1, 12, @p1, 0, 45, 52, 1, 17712, 1, 1, 0, 1, 1, 1, 1, 1, 0, 0, 'Friday', 0, 1, 0, 0)", id, Today.Year)
        Db.Exec("4PAY", "INSERT INTO UserPasswords (UserName, FirstName, LastName, User_Password, CompanyID, SecurityBit) VALUES (@p0, 'Pat', 'Clerk', 'pw', @p1, @p2)", "clerk" & id, id, bits)
    End Sub

    ''' <summary>
    ''' Opens the program behind the licence check: OpenConnection, frmCompanyLogin, the name typed
    ''' in its search (Return), the first row found picked, LOGIN; returns the main form, shown modally
    ''' by LOGIN as the program shows it. Later Ui.Run calls run inside that modal loop.
    ''' </summary>
    Public Function Open(Optional name As String = Company) As frmLogin1
        Global.pay.My.MySettings.Default("LicenseServiceUrl") = LicenceUrl
        Global.pay.My.MySettings.Default("UpdateServerUrl") = New Uri(LicenceUrl).GetLeftPart(UriPartial.Authority) & "/"
        LicenseMgmt.ConfigureLicenseClient() ' the licence check's first step, before its verdict
        Ui.Run(Sub()
                   modRecordSet.OpenConnection()
                   DialogOwners.Watch()
                   ThreadErrors.Watch()
                   Login = Global.pay.My.MyProject.Forms.frmCompanyLogin
                   Login.Show()
                   Search(name)
                   Login.gvCompanyList.CurrentCell = Login.gvCompanyList.Rows(0).Cells(1)
                   Login.BeginInvoke(New MethodInvoker(AddressOf Login.btnlogin.PerformClick))
               End Sub)
        Main = Wait(Function() Global.pay.My.MyProject.Forms.frmLogin1)
        Return Main
    End Function

    ''' <summary>Types the text into frmCompanyLogin's search box and presses Return; gives the names listed.</summary>
    Public Function Search(text As String) As List(Of String)
        Dim names As List(Of String) = Nothing
        Ui.Run(Sub()
                   Login.txtSearchh.Text = text
                   GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Login.txtSearchh, {New KeyPressEventArgs(ChrW(13))})
                   names = Login.gvCompanyList.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToList()
               End Sub)
        Return names
    End Function

    ''' <summary>The main-form menu item with these captions ("Help", "About 4PAY"), as shown without the &amp;.</summary>
    Public Function Menu(ParamArray captions() As String) As MenuItem
        Dim items As Menu = Main.Menu
        Dim item As MenuItem = Nothing
        For Each c In captions
            item = items.MenuItems.Cast(Of MenuItem).First(Function(m) m.Text.Replace("&", "") = c)
            items = item
        Next
        Return item
    End Function

    ''' <summary>
    ''' Clicks the menu item and waits until its click has run; the dialogs it opens meanwhile are
    ''' driven by Ui.OnForm handlers registered before, its messages answered by Ui.Answers.
    ''' </summary>
    Public Sub Click(ParamArray captions() As String)
        Ui.Run(Sub() Menu(captions).PerformClick())
    End Sub

    ''' <summary>
    ''' Clicks the menu item and returns the form that the click opens, left open (a modal dialog
    ''' stays in its loop) for the test to drive in Ui.Run; the test closes it.
    ''' </summary>
    Public Function Opens(ParamArray captions() As String) As Form
        Dim before As List(Of Form) = Nothing
        Ui.Run(Sub()
                   before = Application.OpenForms.Cast(Of Form).ToList()
                   Main.BeginInvoke(New MethodInvoker(AddressOf Menu(captions).PerformClick))
               End Sub)
        Return Wait(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f) AndAlso f.GetType().Name <> "MessageBoxForm"))
    End Function

    ''' <summary>
    ''' Closes what the test left open (dialogs, newest first), the main form and the company login. The
    ''' main form's own close (log off, backup offer, then Application.Exit) would end the test's UI
    ''' thread, so its close handlers are left out.
    ''' </summary>
    Public Sub Close()
        If Login Is Nothing Then Return
        Ui.Run(Sub()
                   For Each f In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                       If f IsNot Main AndAlso f IsNot Login Then f.Dispose()
                   Next
                   If Main Is Nothing Then Return
                   For Each h In {"frmLogin1_FormClosing", "frmLogin1_FormClosed"}
                       Dim m = GetType(frmLogin1).GetMethod(h, BindingFlags.NonPublic Or BindingFlags.Instance)
                       Dim ev = GetType(Form).GetEvent(h.Substring(10))
                       ev.RemoveEventHandler(Main, [Delegate].CreateDelegate(ev.EventHandlerType, Main, m))
                   Next
                   Main.Close()
                   Main.Dispose()
               End Sub)
        Ui.Run(Sub()
                   If Not Login.IsDisposed Then Login.Close()
                   Login.Dispose()
               End Sub)
        Main = Nothing : Login = Nothing
    End Sub

    ''' <summary>Waits (up to 30 s) on the UI thread's loop until the function gives a visible form.</summary>
    Private Function Wait(Of T As Form)(find As Func(Of T)) As T
        Dim found As T = Nothing
        For i = 1 To 300
            Ui.Run(Sub()
                       Dim f = find()
                       If f IsNot Nothing AndAlso f.Visible Then found = f
                   End Sub)
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(100)
        Next
        Throw New TimeoutException("no form opened")
    End Function
End Module
