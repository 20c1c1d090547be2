Namespace My
    ' The start: the payroll database's connection (DSN 4PAY), the licence check on the splash (FrmAbout), then the company login.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            OpenConnection()
            DialogOwners.Watch()
            ThreadErrors.Watch()
            FrmAbout.SplashScreen = True
            FrmAbout.ShowDialog()
            Me.MainForm = Global.pay.frmCompanyLogin
        End Sub
    End Class
End Namespace
