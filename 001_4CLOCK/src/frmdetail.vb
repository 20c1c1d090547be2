' Builds attendance reports from the Company, Person, Clock1, ClockSum and ClockForlogins tables
' and shows each one modally in the CRViewer1 Crystal viewer. Each public report method follows
' the same steps. It runs SQL strings through getRS, turns the ADO recordsets into DataTables with
' RsToDataSet, binds them to named tables of a typed report, and fills text objects through
' SetCrystalRepoObjectValue. It then assigns the report to CRViewer1 and calls ShowDialog. State
' is shared with the rest of the program through lIDc, MHoldShow, DeleteForLogin and LabelfForRep.
' The Load handler applies the server logon to whatever report is already assigned, so
' ReportSource must be set before ShowDialog.
Imports ADODB
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.BitConverter
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmdetail
	Inherits System.Windows.Forms.Form
	Dim cnnDB As ADODB.Connection
	Dim rs As ADODB.Recordset 'command
	Dim rsopen As ADODB.Recordset 'tbl
	Dim strsql As String


	''' <summary>
	''' Returns a new recordset opened from the given SQL, with a client-side cursor, a static
	''' cursor type and optimistic locking. The caller receives the open recordset.
	''' </summary>
	Public Function getRSReport(ByRef sql As Object) As Recordset
		' The brackets let the keyword Nothing serve as a local variable name; the variable is
		' never assigned before it is passed to Open.
		Dim [nothing] As Object
        getRSReport = New Recordset
		' The cursor location is set before Open because ADO fixes it when the recordset opens; a
		' client-side cursor makes RecordCount available.
		getRSReport.CursorLocation = CursorLocationEnum.adUseClient
        getRSReport.Open(sql, [nothing], CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
	End Function
    Function OpenConn()
    End Function
    ''' <summary>
    ''' Looks up ObjName among the report's objects and, when it exists, casts it to a TextObject
    ''' and replaces its text. It returns True when the object was found and False otherwise.
    ''' </summary>
    Function SetCrystalRepoObjectValue(ByVal Report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal ObjName As String, ByVal Val As String) As Boolean
        'This function will set up a value in a report text object
        If IsNothing(Report.ReportDefinition.ReportObjects(ObjName)) = False Then
            ' A Nothing value is written as an empty string. The cast assumes the named object is
            ' a text object.
            CType(Report.ReportDefinition.ReportObjects(ObjName), CrystalDecisions.CrystalReports.Engine.TextObject).Text = CStr(IIf(IsNothing(Val) = True, "", Val))
            Return True
        Else
            ' No caller in this form checks the result, so a name missing from the report template
            ' changes nothing and raises no error.
            Return False
        End If
    End Function
    ''' <summary>
    ''' Each report method passes its recordsets through here, so Crystal's SetDataSource always
    ''' receives a .NET DataTable rather than an ADO recordset.
    ''' </summary>
    Public Function RsToDataSet(ByVal rs As ADODB.Recordset) As DataSet
        Dim ds As New DataSet
        ' Copies the ADO rows into one DataTable named "Table1". Since the DataSet starts
        ' empty, callers can take it as Tables(0).
        ds.Tables.Add(RsToDataTable(rs, "Table1").Copy())
        Return ds
    End Function
    ''' <summary>
    ''' Detail report for one person: the one selected in frmLogin1.DataList1. It binds that
    ''' person's Person row, Clock1 rows and ClockSum rows to three tables of crydetailsreport. It
    ''' shows nothing when the person has no Clock1 rows.
    ''' </summary>
    Public Function DisplayOneRec()
        ' With On Error Resume Next, a failing statement is skipped and the next one runs. If no
        ' Person row matches, for example, the later Fields reads fail and execution carries on to
        ' the RecordCount check.
        On Error Resume Next
        Dim cryDetails As New crydetailsreport
        Dim rstr As ADODB.Recordset = New ADODB.Recordset
        Dim rsp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim sql As Object
        ' lIDc holds the selected quick-access value; the Person query below matches it against
        ' Person_QuickAccess.
        lIDc = frmLogin1.DataList1.SelectedValue
        If lIDc <> "" Then
            ' The wait cursor is set only when something is selected, but the cursor is reset to
            ' Default on every exit path below.
            Cursor.Current = Cursors.WaitCursor
        End If
        sql = "SELECT * FROM Company"
        rstr = getRS(sql)
        ' The company name is copied into the report now because rstr is reused for the ClockSum
        ' rows a few lines down.
        SetCrystalRepoObjectValue(cryDetails, "txtCompanyName", CStr(rstr.Fields("Company_Name").Value))
        ' Apostrophes are doubled before the value is placed between quotes: O'Neil becomes
        ' O''Neil. Only rows with Person_Disabled = 0 are matched.
        sql = "SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "' and Person.Person_Disabled=0"
        rsp = getRS(sql)
        ' PersonID is written without quotes, so it is compared as a number. The Clock1 and
        ' ClockSum queries both use the first Person row found.
        sql = "SELECT Clock1.* FROM Clock1 WHERE PersonID=" & rsp.Fields("PersonID").Value & ""
        rsd = getRS(sql)
        sql = "SELECT * FROM ClockSum WHERE PersonID=" & rsp.Fields("PersonID").Value & ""
        rstr = getRS(sql)
        ' Only the Clock1 rows decide whether the report is shown; the report still opens when the
        ' ClockSum rows are empty.
        If rsd.RecordCount < 1 Then
            MsgBox("The report you requested has no data to display!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        ' The report table named "ado" receives the Person row; the other two tables take their
        ' data from the matching query.
        cryDetails.Database.Tables("ado").SetDataSource(RsToDataSet(rsp).Tables(0))
        cryDetails.Database.Tables("Clock1").SetDataSource(RsToDataSet(rsd).Tables(0))
        cryDetails.Database.Tables("ClockSum").SetDataSource(RsToDataSet(rstr).Tables(0))
        SetCrystalRepoObjectValue(cryDetails, "Text3", "Total Duration:")
        SetCrystalRepoObjectValue(cryDetails, "txtrepname", "Detail Report")
        ' The source is assigned before ShowDialog, so frmdetail_Load finds a report to apply the
        ' logon to.
        Me.CRViewer1.ReportSource = cryDetails
        Me.CRViewer1.Refresh()
        Cursor.Current = Cursors.Default
        Me.ShowDialog()
    End Function
	Private Sub PicButtons_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picButtons.Resize
        ' Keeps the Close button 90 twips from the right edge of picButtons. At 15 twips per
        ' pixel, a 600-pixel strip (9000 twips) and a 75-pixel button (1125 twips) give 9000 -
        ' 1125 - 90 = 7785 twips, so Left is 519 pixels.
        cmdclose.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.picButtons.Width) - VB6.PixelsToTwipsX(cmdclose.Width) - 90)

    End Sub
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdclose.Click
        ' When MHoldShow is 2, the flag is cleared and frmshow's combo box is reset to its first
        ' entry before this form closes.
        If MHoldShow = 2 Then
            MHoldShow = 0
            frmshow.cmbshow.SelectedIndex = 0
        End If
        Me.Close()
    End Sub
    Private Sub cmdprint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdprint.Click
        On Error Resume Next
        ' Errors from printing are swallowed by On Error Resume Next.
        CRViewer1.PrintReport()
        ' DoEvents lets pending window messages run before focus is returned to the Print button.
        System.Windows.Forms.Application.DoEvents()
        cmdprint.Focus()
    End Sub
    Private Sub frmdetail_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape closes the form directly. The frmshow reset in cmdClose_Click runs only when
        ' the Close button is used; the ClockForlogins cleanup runs whenever the form closes.
        If KeyAscii = 27 Then Me.Close()
        ' A character code of 0 is marked handled so it does not reach the form's controls.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub frmdetail_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Applies the module-level SQL Server credentials to the report already assigned by the
        ' calling report method. If ReportSource were still Nothing here, this call would have no
        ' object to act on.
        CRViewer1.ReportSource.SetDatabaseLogon(PubSQLServerUserName, PubSQLServerPassword)
    End Sub


    Private Sub frmdetail_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' The viewer sits directly under the button strip and spans the full client width.
        CRViewer1.Top = picButtons.Height
        CRViewer1.Left = 0
        ' The height is the client height minus the viewer's top, worked in twips and converted
        ' back to pixels.
        CRViewer1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(CRViewer1.Top))
        CRViewer1.Width = Me.ClientRectangle.Width
    End Sub
    Private Sub frmdetail_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        Dim rsd As ADODB.Recordset
        Dim strsql As Object
        ' TheLogins sets DeleteForLogin to 2 after filling ClockForlogins. Values 2 and 3 both
        ' empty that staging table when the window closes, by Close or Escape, and the flag is
        ' cleared so a later close does not repeat the delete.
        If DeleteForLogin = 2 Or DeleteForLogin = 3 Then
            strsql = "Delete FROM ClockForlogins"
            rsd = getRS(strsql)
            DeleteForLogin = 0
        End If
    End Sub

    Private Sub tmrzoom_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrzoom.Tick
        On Error Resume Next
        ' The timer disables itself first, so the zoom to 120 percent happens once per enable;
        ' errors are ignored.
        tmrzoom.Enabled = False
        CRViewer1.Zoom(120)
    End Sub
    ''' <summary>
    ''' Builds the "Logged in Employees" report. Clock1 rows whose Tina_LogoutDate1 equals Datefor
    ''' are copied, with each person's first and last name, into ClockForlogins, and that table is
    ''' shown through crydetailsreportin. This method has no On Error, so a database error reaches
    ''' the caller.
    ''' </summary>
    Public Function TheLogins()
        Dim cryRepoLogin As New crydetailsreportin
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rstr As ADODB.Recordset = New ADODB.Recordset
        Dim rsp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim DateFoRT As Object
        Dim Datefor As Object
        Dim secondfield As String
        Dim strsql As Object


        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryRepoLogin, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))


        Datefor = ""
        ' This selection decides which Clock1 rows are copied; the UPDATE inside the loop and the
        ' UPDATE after it rewrite Tina_Reason1 on Clock1.
        strsql = "SELECT * FROM Clock1 WHERE Tina_LogoutDate1='" & Datefor & "'"
        rstr = getRS(strsql)
        If rstr.RecordCount > 0 Then
            secondfield = rstr.Fields("PersonID").Value 'Person ID

            ' The first PersonID read above moves the cursor nowhere; MoveFirst makes sure the
            ' loop starts at the first row.
            rstr.MoveFirst()
            Do While rstr.EOF = False 'Search for same ID
                strsql = "SELECT * FROM Clock1 WHERE Tina_LogoutDate1='" & Datefor & "'"
                rsp = getRS(strsql)
                secondfield = rstr.Fields("PersonID").Value
                ' The person row supplies the names for the copy; rsp is replaced here on every
                ' pass.
                strsql = "SELECT DISTINCT * FROM Person WHERE PersonID=" & secondfield & ""
                rsp = getRS(strsql)
                ' DateFoRT is a single space. It is written as Tina_Reason1 in each staged row and
                ' is used by the UPDATE after the loop.
                DateFoRT = " "
                ' One staged row per Clock1 row. The check columns become 1 for True and 0
                ' otherwise: a row logged in but not out gives ",1,0,". Names have apostrophes
                ' doubled, while the dates and hours are inserted as quoted text.
                strsql = "INSERT INTO ClockForlogins(Tina1_TinaID,PersonID,Name,Surname,Tina_LoginDate1,Tina_LogoutDate1,Tina_LoginCheck1,Tina_LogoutCheck1,Tina_Reason1,Tina_HrsWorked1,Tina_TotalHrsWorked1) VALUES (" & rstr.Fields("Tina1_TinaID").Value & "," & rstr.Fields("PersonID").Value & ",'" & Replace(rsp.Fields("Person_FirstName").Value & "", "'", "''") & "','" & Replace(rsp.Fields("Person_LastName").Value & "", "'", "''") & "','" & rstr.Fields("Tina_LoginDate1").Value & "','" & rstr.Fields("Tina_LogoutDate1").Value & "'," & IIf(rstr.Fields("Tina_LoginCheck1").Value = True, 1, 0) & "," & IIf(rstr.Fields("Tina_LogoutCheck1").Value = True, 1, 0) & ",'" & DateFoRT & "','" & rstr.Fields("Tina_HrsWorked1").Value & "','" & rstr.Fields("Tina_TotalHrsWorked1").Value & "')"
                rsd = getRS(strsql)
                ' Sets Tina_Reason1 to the current time of day for this person's rows whose reason
                ' equals Datefor. A person with several matching rows has the update run once per
                ' row.
                strsql = "UPDATE Clock1 SET Tina_Reason1='" & "" & TimeOfDay & "' WHERE ((Tina_Reason1='" & Datefor & "') and (PersonID=" & secondfield & "))"
                rsd = getRS(strsql)
                rstr.MoveNext()
            Loop
            ' Runs once after the loop, for every Clock1 row whose logout date holds the
            ' single-space value.
            strsql = "UPDATE Clock1 SET Tina_Reason1='" & DateFoRT & "' WHERE Tina_LogoutDate1='" & DateFoRT & "'"
            rsd = getRS(strsql)
            ' The report reads back every row now in ClockForlogins. The delete in
            ' frmdetail_Closed is what empties it between runs.
            strsql = "SELECT * FROM ClockForlogins"
            rstr = getRS(strsql)
            ' Setting the flag before ShowDialog makes the Closed handler clear the staging table
            ' when this window shuts.
            DeleteForLogin = 2
            cryRepoLogin.Database.Tables("ado").SetDataSource(RsToDataSet(rstr).Tables(0))
            SetCrystalRepoObjectValue(cryRepoLogin, "txtrepname", "Logged in Employees")
            Me.CRViewer1.ReportSource = cryRepoLogin
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rstr.RecordCount < 1 Then
            ' Nothing is staged or shown when no rows match; DeleteForLogin is left unchanged on
            ' this path.
            MsgBox("There are no employees logged in at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Summary report for the person selected in frmLogin1.DataList1. It binds the Person row and
    ''' that person's ClockSum rows to cryselSumary, or shows a message when there are none.
    ''' </summary>
    Public Function CSumary()
        On Error Resume Next
        Dim CryRepoSum As New cryselSumary
        Dim rsComp As ADODB.Recordset
        Dim rsp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object

        lIDc = frmLogin1.DataList1.SelectedValue
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(CryRepoSum, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Person WHERE Person_QuickAccess='" & Replace(lIDc, "'", "''") & "' and Person.Person_Disabled=0"
        rsp = getRS(strsql)

        ' The 0 is concatenated between quotes, so the SQL reads "Tina_TotalHrsWorkeds > '0'". How
        ' that compares depends on the column's type in the database.
        strsql = "SELECT * FROM ClockSum WHERE PersonID=" & rsp.Fields("PersonID").Value & " AND Tina_TotalHrsWorkeds > '" & 0 & "'"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            SetCrystalRepoObjectValue(CryRepoSum, "txtrepname", "Summary Report")
            CryRepoSum.Database.Tables("ado").SetDataSource(RsToDataSet(rsp).Tables(0))
            CryRepoSum.Database.Tables("ClockSum").SetDataSource(RsToDataSet(rsd).Tables(0))
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("The report you requested has no data to display!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
            Cursor.Current = Cursors.Default
            Exit Function
        End If
        Me.CRViewer1.ReportSource = CryRepoSum
        Me.CRViewer1.Refresh()
        Cursor.Current = Cursors.Default
        Me.ShowDialog()
    End Function
    ''' <summary>
    ''' Summary of all enabled staff with a ClockSum total above '0', shown through cryselSumaryall.
    ''' It sets the wait cursor while querying and resets it on both branches.
    ''' </summary>
    Public Function Csums()
        On Error Resume Next
        Dim CryRepoSum As New cryselSumaryall
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object

        lIDc = frmLogin1.DataList1.SelectedValue

        Cursor.Current = Cursors.WaitCursor
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(CryRepoSum, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        ' The WHERE test on a ClockSum column drops persons with no ClockSum row, because their
        ' joined columns are NULL. In practice the LEFT JOIN returns only matched pairs.
        strsql = "SELECT * FROM Person LEFT JOIN ClockSum ON Person.PersonID = ClockSum.PersonID WHERE ClockSum.Tina_TotalHrsWorkeds > '" & 0 & "'  and Person.Person_Disabled=0"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            ' This template's table is named "Clocksum"; the joined rows carry both the Person and
            ' ClockSum columns.
            CryRepoSum.Database.Tables("Clocksum").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(CryRepoSum, "txtrepname", "Summary Report")
            Me.CRViewer1.ReportSource = CryRepoSum
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
            Cursor.Current = Cursors.Default
        End If
    End Function
    ''' <summary>
    ''' Detail report for all staff, using the same join and filter as Csums. It binds the rows to
    ''' the "Person" table of crydetailsreportall and labels the duration column "Duration".
    ''' </summary>
    Public Function ForallStaff()
        On Error Resume Next
        Dim CryRepoSumAll As New crydetailsreportall
        Dim rsComp As ADODB.Recordset
        Dim rsp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object


        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(CryRepoSumAll, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Person LEFT JOIN ClockSum ON Person.PersonID = ClockSum.PersonID WHERE ClockSum.Tina_TotalHrsWorkeds > '" & 0 & "' and Person.Person_Disabled=0"
        rsp = getRS(strsql)
        If rsp.RecordCount > 0 Then
            CryRepoSumAll.Database.Tables("Person").SetDataSource(RsToDataSet(rsp).Tables(0))
            ' Text3 gets "Duration" here, while DisplayOneRec writes "Total Duration:" into the
            ' Text3 object of its own report.
            SetCrystalRepoObjectValue(CryRepoSumAll, "Text3", "Duration")
            SetCrystalRepoObjectValue(CryRepoSumAll, "txtrepname", "Detail Report")
            Me.CRViewer1.ReportSource = CryRepoSumAll
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        Else
            MsgBox("The Report you requested has no data to display.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
            Cursor.Current = Cursors.Default
        End If
    End Function
    ''' <summary>
    ''' Lists today's Clock1 rows for enabled persons that are logged out (Tina_LogoutCheck1 = 1)
    ''' with a reason containing "lunch". The report title comes from LabelfForRep.
    ''' </summary>
    Public Function ForLunches()
        Dim cryReportlunch As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportlunch, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        ' Today is concatenated in its default string form and compared as text with Tina_Date.
        ' The two string pieces join as ")and (", which is still valid SQL. The pattern '%lunch%'
        ' matches the word anywhere in the reason, as in "Lunch break".
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%lunch%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportlunch.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportlunch, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportlunch
            ' This method calls Show on the viewer, while the other reason reports call Refresh
            ' before ShowDialog.
            Me.CRViewer1.Show()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees on Lunch at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Same query shape as ForLunches, filtered on reasons containing "home" and bound to the
    ''' crydetailsreportHome template.
    ''' </summary>
    Public Function Goinghome()
        Dim cryReportGhome As New crydetailsreportHome
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportGhome, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0) " & "and (Clock1.Tina_Reason1 like '%home%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportGhome.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportGhome, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportGhome
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees Gone Home at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Uses the lunch report template with a "tea" filter. Every reason-based report from here down
    ''' binds to crydetailsreportlunch's "ado" table.
    ''' </summary>
    Public Function Fortea()
        Dim cryReportTea As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportTea, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%tea%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportTea.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportTea, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportTea
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees on tea time at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Rows for reasons containing "delivery", shown with the shared lunch template.
    ''' </summary>
    Public Function ForDelivery()
        Dim cryReportDel As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportDel, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%delivery%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportDel.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportDel, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportDel
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees that went to deliver at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Rows for reasons containing "smoking", shown with the shared lunch template.
    ''' </summary>
    Public Function Forsmoking()
        Dim cryReportSmoke As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportSmoke, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%smoking%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportSmoke.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportSmoke, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportSmoke
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees that went out to Smoke at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Rows for reasons containing "customer". Person is joined first here, so SELECT * puts the
    ''' Person columns before the Clock1 columns in the DataTable, unlike the sibling reports.
    ''' </summary>
    Public Function ForCustomer()
        Dim cryReportCust As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportCust, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Person INNER JOIN Clock1 ON Person.PersonID = Clock1.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%customer%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportCust.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportCust, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportCust
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees that went to a Customer at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Rows for reasons containing "meeting", shown with the shared lunch template.
    ''' </summary>
    Public Function Meeting()
        Dim cryReportMeet As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportMeet, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%meeting%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportMeet.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportMeet, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportMeet
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees gone to a meeting at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Rows for reasons containing "sick", shown with the shared lunch template.
    ''' </summary>
    Public Function ForSick()
        Dim cryReportSick As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportSick, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%sick%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportSick.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportSick, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportSick
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees that are out sick at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Rows for reasons containing "demo", shown with the shared lunch template.
    ''' </summary>
    Public Function ForDemo()
        Dim cryReportDemo As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportDemo, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%demo%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportDemo.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportDemo, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportDemo
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees that are out doing demo at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Rows for reasons containing "test", shown with the shared lunch template.
    ''' </summary>
    Public Function Fortest()
        Dim cryReportTest As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportTest, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%test%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportTest.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportTest, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportTest
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees on test at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Rows for reasons containing "support", shown with the shared lunch template.
    ''' </summary>
    Public Function ForSupport()
        Dim cryReportSupport As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportSupport, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%support%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportSupport.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportSupport, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportSupport
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees on support call at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' The "%col%" pattern matches any reason containing those three letters: "collection",
    ''' "collect parcel" or "protocol" all qualify.
    ''' </summary>
    Public Function Forcollection()
        Dim cryReportCol As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportCol, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1  like '%col%'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportCol.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportCol, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportCol
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees that went to collect at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function
    ''' <summary>
    ''' Same as the reason reports above, but matches Tina_Reason1 exactly against Res instead of by
    ''' substring. Apostrophes in Res are doubled, so "Doctor's" is sent as 'Doctor''s'. Res itself
    ''' is not changed.
    ''' </summary>
    Public Function ForReasons(ByRef Res As String)
        Dim cryReportAnyReason As New crydetailsreportlunch
        Dim rsComp As ADODB.Recordset = New ADODB.Recordset
        Dim rsd As ADODB.Recordset = New ADODB.Recordset
        Dim strsql As Object
        strsql = "SELECT * FROM Company"
        rsComp = getRS(strsql)
        SetCrystalRepoObjectValue(cryReportAnyReason, "txtCompanyName", CStr(rsComp.Fields("Company_Name").Value))
        strsql = "SELECT * FROM Clock1 INNER JOIN Person ON Clock1.PersonID = Person.PersonID WHERE ((Clock1.Tina_Date= '" & Today & "') and (Clock1.Tina_LogoutCheck1=1) and (Person.Person_Disabled=0)" & "and (Clock1.Tina_Reason1 = '" & Replace(Res, "'", "''") & "'))"
        rsd = getRS(strsql)
        If rsd.RecordCount > 0 Then
            cryReportAnyReason.Database.Tables("ado").SetDataSource(RsToDataSet(rsd).Tables(0))
            SetCrystalRepoObjectValue(cryReportAnyReason, "txtrepname", LabelfForRep)
            Me.CRViewer1.ReportSource = cryReportAnyReason
            Me.CRViewer1.Refresh()
            Cursor.Current = Cursors.Default
            Me.ShowDialog()
        ElseIf rsd.RecordCount < 1 Then
            MsgBox("There are no employees that went out to Smoke at the moment.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4CLOCK")
        End If
    End Function

End Class
