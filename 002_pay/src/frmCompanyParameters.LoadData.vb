' Fills the company parameters form from the database and from global settings, and backs up and
' compacts the Jet database file in place. On load the form is reset and the pay frequency and
' weekday lists are bound. Only when CompanyID is nonzero does it then read company details,
' contributions, company data, workdays and leave types. ManageParameters runs last, because it
' reads the cboPayInterval text that GetDetailsFromCompanyData sets. backupDatabase cuts the
' shared serverPath down to its folder, snapshots the .mdb as .bk0, compacts it into a .bak and
' copies that back over the live file; once error handling is on, any failure copies the .bk0 back
' instead.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmCompanyParameters
	Inherits System.Windows.Forms.Form

	Public Function backupDatabase(ByRef lDatabase As String) As Boolean
		Dim fso As Object
		Dim db As JRO.JetEngine
		Dim lDestPath As String

		
		' Keeps only the text before "<name>.mdb", so "C:\Pay\Payroll.mdb" with lDatabase
		' "Payroll" becomes "C:\Pay\". The shared serverPath is overwritten, so later code sees
		' just the folder. If the name is not found, the path is left unchanged.
		serverPath = Split(serverPath, lDatabase & ".mdb")(0)
		fso = New Scripting.FileSystemObject
		
		If fso.FolderExists(serverPath & "dbbackup") = True Then
			
		Else
			fso.CreateFolder(serverPath & "dbbackup")
		End If
		' Errors raised before this point, such as failing to create the folder, are not routed to
		' errHandler.
		On Error GoTo errHandler
		'Get the backup in the 'dbbackup' folder
		fso.CopyFile(serverPath & lDatabase & ".mdb", serverPath & "dbbackup\" & lDatabase & ".bk0", True)

		'Delete old backup
		If fso.FileExists(serverPath & "dbbackup\" & lDatabase & ".bak") Then
			' The old .bak is removed first because CompactDatabase writes a new file at lDestPath
			' and the compacted copy is later read from that same name.
			fso.DeleteFile(serverPath & "dbbackup\" & lDatabase & ".bak", True)
		End If


        Dim loDB As New ADODB.Connection

        ' This string is never opened as a connection; it only serves as the source argument to
        ' CompactDatabase, with the workgroup file beside the database.
        loDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
             "Data Source=" & serverPath & "" & lDatabase & ".mdb;" & _
             "User Id=DB_USER;Password=DB_PASSWORD;" & _
            "Jet OLEDB:System Database=" & serverPath & "Secured.mdw"

        lDestPath = serverPath & "dbbackup\" & "" & lDatabase & ".bak"

		'Compact backup mdb and copy to backup

        Dim loDBBack As New ADODB.Connection

        ' The destination uses the same credentials and workgroup file, so the compacted copy is
        ' built under the same security settings as the source.
        loDBBack.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
             "Data Source=" & lDestPath & ";" & _
             "User Id=DB_USER;Password=DB_PASSWORD;" & _
            "Jet OLEDB:System Database=" & serverPath & "Secured.mdw"

		db = New JRO.JetEngine
        ' Compacts the live .mdb into the .bak path; the live file is not changed by this call.
        db.CompactDatabase(loDB.ConnectionString, loDBBack.ConnectionString)
		db = Nothing
		
		' The live file is deleted and then replaced by the compacted .bak. If the copy fails
		' after the delete, errHandler puts the .bk0 snapshot back at the .mdb path.
		fso.DeleteFile(serverPath & lDatabase & ".mdb")
        fso.CopyFile(serverPath & "dbbackup\" & lDatabase & ".bak", serverPath & lDatabase & ".mdb", True)
		
        backupDatabase = True
		Exit Function
errHandler: 
        Dim copyError As Integer
        ' Restores the .mdb from the .bk0 taken at the start; the result in copyError is not
        ' checked, and the function reports False either way.
        copyError = apiCopyFile(serverPath & "dbbackup\" & lDatabase & ".bk0", serverPath & "" & lDatabase & ".mdb", -1)
		backupDatabase = False
		
	End Function


	''' <summary>
	''' Both the Change and Click events copy the picker value into the text box, so the text
	''' follows the picker whichever event fires.
	''' </summary>
	Private Sub dtpYearFrom_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtpYearFrom.Change

		txtYearFrom.Text = dtpYearFrom.Value

	End Sub

	Private Sub dtpYearFrom_ClickEvent(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles dtpYearFrom.ClickEvent
		txtYearFrom.Text = dtpYearFrom.Value
	End Sub

	Private Sub dtpYearTo_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtpYearTo.Change

		txtYearTo.Text = dtpYearTo.Value

	End Sub

	Private Sub dtpYearTo_ClickEvent(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles dtpYearTo.ClickEvent
		txtYearTo.Text = dtpYearTo.Value
	End Sub

	Private Sub frmCompanyParameters_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		SSTab1.SelectedIndex = 0
		reset_Renamed()
		LoadPayFrequency()
		' Must follow LoadPayFrequency, because BoundText picks an item from the RowSource bound
		' there; "3" is the default frequency for every company.
		cboPayFrequency.BoundText = CStr(3)
		LoadPayDays()
		' A CompanyID of 0 leaves every field as reset_Renamed left it, so a new company starts
		' blank.
		If CompanyID = 0 Then
			
		Else
			GetCompanyDetails()
			GetCompanyContributions()
			GetDetailsFromCompanyData()
			LoadWordays()
			LoadCompanyData()
            LoadLeaveTypeListView()
			
			
		End If
		
		' Runs in both branches; for a new company the interval is usually empty, so the monthly
		' fields are shown.
		ManageParameters()
	End Sub
	
	
	''' <summary>
	''' Hides both the monthly and weekly sets, then shows exactly one of them based on
	''' cboPayInterval.
	''' </summary>
	Private Sub ManageParameters()
		
		LblMonthlyPeriodNo.Visible = False
		txtMonthlyPeriodNo.Visible = False
		lblMonthlyWorkingHours.Visible = False
		txtMonthlyWorkingHours.Visible = False
		LblMonthlyPeriodsInYear.Visible = False
		txtMonthlyPeriodsinYear.Visible = False
		
		LblWeeklyPeriodNo.Visible = False
		txtWeeklyPeriodNo.Visible = False
		lblWeeklyWorkingHours.Visible = False
		txtWeeklyWorkingHours.Visible = False
		LblWeeklyPeriodsInYear.Visible = False
		txtWeeklyPeriodsInAYear.Visible = False
		
		' An empty interval is written back into the combo as "Monthly", so the default is saved
		' as well as displayed.
		If cboPayInterval.Text.Trim = "" Then cboPayInterval.Text = "Monthly"
		
		' "Both" shows only the monthly set; any other non-monthly text, such as "Weekly", shows
		' the weekly set moved into the monthly positions.
		If cboPayInterval.Text = "Monthly" Or cboPayInterval.Text = "Both" Then
			LblMonthlyPeriodNo.Visible = True
			txtMonthlyPeriodNo.Visible = True
			lblMonthlyWorkingHours.Visible = True
			txtMonthlyWorkingHours.Visible = True
			LblMonthlyPeriodsInYear.Visible = True
			txtMonthlyPeriodsinYear.Visible = True
		Else
			LblWeeklyPeriodNo.Visible = True
			txtWeeklyPeriodNo.Visible = True
			lblWeeklyWorkingHours.Visible = True
			txtWeeklyWorkingHours.Visible = True
			LblWeeklyPeriodsInYear.Visible = True
			txtWeeklyPeriodsInAYear.Visible = True
			
			'Put them where the monthly ones were since we don't show both
			LblWeeklyPeriodNo.Top = LblMonthlyPeriodNo.Top
			txtWeeklyPeriodNo.Top = txtMonthlyPeriodNo.Top
			lblWeeklyWorkingHours.Top = lblMonthlyWorkingHours.Top
			txtWeeklyWorkingHours.Top = txtMonthlyWorkingHours.Top
			LblWeeklyPeriodsInYear.Top = LblMonthlyPeriodsInYear.Top
			txtWeeklyPeriodsInAYear.Top = txtMonthlyPeriodsinYear.Top
		End If
	End Sub
	
	
	Private Sub LoadCompanyData()
		Dim gID As Object
		Dim rscompanydata As ADODB.Recordset
		
		rscompanydata = getRS("select * from companydata " & "Where CompanyId=" & CompanyID & "", False)
		' With no companydata row, the monthly, weekly and clock fields all keep whatever values
		' they had.
		If rscompanydata.BOF Or rscompanydata.EOF Then
			
		Else
			txtMonthlyWorkingHours.Text = GetFieldValueString(rscompanydata, "CompanyData_NormalHours")
			txtMonthlyPeriodNo.Text = GetFieldValueString(rscompanydata, "CompanyData_Period")
			txtMonthlyPeriodsinYear.Text = GetFieldValueString(rscompanydata, "CompanyData_PeriodsinYear")
			txtSundayDelta.Text = GetFieldValueString(rscompanydata, "CompanyData_Start_of_week_from_sunday")
			txtUIFCeiling.Text = GetFieldValueString(rscompanydata, "Company_UIF_Ceiling")
			txtYear.Text = GetFieldValueString(rscompanydata, "CompanyData_Year")
			gID = CInt(GetFieldValueDouble(rscompanydata, "CompanyData_ID"))
			
			' The leave threshold and the weekly values below come from globals, not from this
			' recordset.
			txtAnnualLeaveDueAfter.Text = CStr(LeaveDaysAfter)
			
			' Runs before the two clock check boxes are set from Is4ClockInstalled and
			' blnUsePersonHours.
			CheckClockDetails()
			' True maps to 1 (checked) and anything else to 0 (unchecked).
			chk4ClockInstalled.CheckState = IIf(Is4ClockInstalled = True, 1, 0)
			chkUsePersonHours.CheckState = IIf(blnUsePersonHours = True, 1, 0)
			
			txtWeeklyPeriodNo.Text = gintWeeklyPeriod
			txtWeeklyWorkingHours.Text = gintWeeklyHours
			txtWeeklyPeriodsInAYear.Text = gintWeeklyPeriodsinYear
			
		End If
	End Sub
	
	
	
	
	''' <summary>
	''' Reloads the additions grid and then the subtractions grid, using the same layout for each.
	''' </summary>
	Public Sub LoadCompanyAddsSubs()
		
		LoadCompanyAdditions()
		
		LoadCompanySubtractions()
		
	End Sub
	
	
	''' <summary>
	''' Binds the WeekDays rows in first-column order, then shows strWeeklyPaydate as the current
	''' pay day.
	''' </summary>
	Private Sub LoadPayDays()
		Dim rsWeekDays As New ADODB.Recordset
		Dim lSQL As String
		
		lSQL = "SELECT * FROM WeekDays ORDER BY 1"
		
		
		
		rsWeekDays = getRS(lSQL, False)
		
		
		cboWeekPayDay.RowSource = rsWeekDays
		cboWeekPayDay.CtlText = strWeeklyPaydate
	End Sub
	
	Private Sub LoadWordays()
		
		' Any assignment that fails below is skipped without notice, leaving that box unchanged.
		On Error Resume Next
		
		' Negative flags become 1, so a stored VB True of -1 shows as a checked box rather than
		' being passed on as an invalid CheckState.
		If blnMonday < 0 Then blnMonday = 1
		If blnTuesday < 0 Then blnTuesday = 1
		If blnWednesday < 0 Then blnWednesday = 1
		If blnThursday < 0 Then blnThursday = 1
		If blnFriday < 0 Then blnFriday = 1
		If blnSaturday < 0 Then blnSaturday = 1
		If blnSunday < 0 Then blnSunday = 1
		If blnCarryOver < 0 Then blnCarryOver = 1
		
		chkMonday.checkState = blnMonday
		chkThursday.checkState = blnThursday
		chkTuesday.checkState = blnTuesday
		chkWednesday.checkState = blnWednesday
		chkFriday.checkState = blnFriday
		ChkSaturday.checkState = blnSaturday
		chkSunday.checkState = blnSunday
		chkCarryOver.checkState = blnCarryOver
		
	End Sub

	Public Sub LoadCompanyAdditions()
		
		Dim rsCompanyInfo As New ADODB.Recordset
		Dim lSQL As String
		
		' No CompanyId filter is applied, so every CompanyAdditions row that has a matching
		' Addition is listed.
		lSQL = "SELECT CompanyAdditions.CodeID, Addition.Addition_Code, Addition.Addition_Name, CompanyAdditions.Rate, CompanyAdditions.PercAmt FROM CompanyAdditions INNER JOIN Addition ON CompanyAdditions.CodeID = Addition.AdditionID "
		
		rsCompanyInfo = getRS(lSQL, False)
		
		grdAdd.Cols = 5
		grdAdd.Clear()
		grdAdd.set_TextMatrix(0, 0, "ID")
		grdAdd.set_TextMatrix(0, 1, "Code")
		grdAdd.set_TextMatrix(0, 2, "Addition Name")
		grdAdd.set_TextMatrix(0, 3, "Rate")
		grdAdd.set_TextMatrix(0, 4, "Perc/Amount")
		' Column 0 is 1 twip wide, which keeps the ID readable for the double-click handler
		' without showing it; column 4 (PercAmt) has width 0.
		grdAdd.set_ColWidth(0, 1)
		grdAdd.set_ColWidth(1, 500)
		grdAdd.set_ColWidth(2, 1500)
		grdAdd.set_ColWidth(3, 2000)
		grdAdd.set_ColWidth(4, 0)
		' The row counter `a` is not declared in this method, so it comes from the enclosing class
		' or module.
		a = 1
		' One header row plus one row per record, so 3 records give 4 rows and fill rows 1 to 3.
		' With 0 records, only the header row remains.
		grdAdd.Rows = rsCompanyInfo.RecordCount + 1
		If rsCompanyInfo.RecordCount = 0 Then Exit Sub
		rsCompanyInfo.MoveFirst()
		
		Do While rsCompanyInfo.EOF = False
			grdAdd.set_ColAlignment(0, 0)
			grdAdd.set_TextMatrix(a, 0, rsCompanyInfo.Fields("CodeID").Value)
			grdAdd.set_ColAlignment(1, 0)
			grdAdd.set_TextMatrix(a, 1, rsCompanyInfo.Fields("Addition_Code").Value)
			grdAdd.set_ColAlignment(2, 0)
			grdAdd.set_TextMatrix(a, 2, rsCompanyInfo.Fields("Addition_Name").Value)
			grdAdd.set_ColAlignment(3, 0)
			grdAdd.set_TextMatrix(a, 3, rsCompanyInfo.Fields("Rate").Value)
			grdAdd.set_ColAlignment(4, 0)
			grdAdd.set_TextMatrix(a, 4, rsCompanyInfo.Fields("PercAmt").Value)
			a = a + 1
			rsCompanyInfo.MoveNext()
		Loop 
	End Sub

	Public Sub LoadCompanySubtractions()
		
		Dim rsCompanyInfo As New ADODB.Recordset
		Dim lSQL As String
		Dim intcount As Short
		
		' Same layout as LoadCompanyAdditions but for subtractions, and it too loads every linked
		' row regardless of company.
		lSQL = " SELECT CompanySubtractions.CodeID, Subtraction.Subtraction_Code, Subtraction.Subtraction_Name, CompanySubtractions.Rate, CompanySubtractions.PercAmt " & " FROM CompanySubtractions INNER JOIN Subtraction ON CompanySubtractions.CodeID = Subtraction.SubtractionId"
		
		rsCompanyInfo = getRS(lSQL, False)
		' Unlike the additions grid, this one is cleared before the column count is set.
		grdSubtract.Clear()
		
		grdSubtract.Cols = 5
		grdSubtract.set_TextMatrix(0, 0, "ID")
		grdSubtract.set_TextMatrix(0, 1, "Code")
		grdSubtract.set_TextMatrix(0, 2, "Subtraction Name")
		grdSubtract.set_TextMatrix(0, 3, "Rate")
		grdSubtract.set_TextMatrix(0, 4, "Perc/Amount")
		grdSubtract.set_ColWidth(0, 1)
		grdSubtract.set_ColWidth(1, 500)
		grdSubtract.set_ColWidth(2, 1500)
		grdSubtract.set_ColWidth(3, 2000)
		grdSubtract.set_ColWidth(4, 0)
		grdSubtract.Rows = rsCompanyInfo.RecordCount + 1
		
		intcount = 1
		If rsCompanyInfo.RecordCount = 0 Then Exit Sub
		rsCompanyInfo.MoveFirst()
		
		Do While rsCompanyInfo.EOF = False
			grdSubtract.set_ColAlignment(0, 0)
			grdSubtract.set_TextMatrix(intcount, 0, rsCompanyInfo.Fields("CodeID").Value)
			grdSubtract.set_ColAlignment(1, 0)
			grdSubtract.set_TextMatrix(intcount, 1, rsCompanyInfo.Fields("Subtraction_Code").Value)
			grdSubtract.set_ColAlignment(2, 0)
			grdSubtract.set_TextMatrix(intcount, 2, rsCompanyInfo.Fields("Subtraction_Name").Value)
			grdSubtract.set_ColAlignment(3, 0)
			grdSubtract.set_TextMatrix(intcount, 3, rsCompanyInfo.Fields("Rate").Value)
			grdSubtract.set_ColAlignment(4, 0)
			grdSubtract.set_TextMatrix(intcount, 4, rsCompanyInfo.Fields("PercAmt").Value)
			intcount = intcount + 1
			rsCompanyInfo.MoveNext()
		Loop 
	End Sub
	
	Private Sub LoadPayFrequency()
		Dim rsFrequency As New ADODB.Recordset
		' Binds all PayFrequencies rows in first-column order as the list the load handler's
		' default BoundText selects from.
		rsFrequency = getRS("select * from PayFrequencies order by 1", False)
		
		cboPayFrequency.RowSource = rsFrequency
	End Sub
	
	
	Private Sub GetCompanyDetails()
		On Error GoTo errHandler
		
		Dim rsCompanyinfo As New ADODB.Recordset
		
		rsCompanyinfo = getRS("select * from Company " & "Where CompanyId=" & CompanyID & "", False)
		' Only the current (first) row is read, and each DBNull field becomes an empty string.
		If rsCompanyinfo.RecordCount <> 0 Then
			txtCompanyName.Text = IIf(IsDBNull(rsCompanyinfo.Fields("Company_Name").Value), "", rsCompanyinfo.Fields("Company_Name").Value)
			txtCompanyAddress.Text = IIf(IsDBNull(rsCompanyinfo.Fields("Company_PhysicalAddress").Value), "", rsCompanyinfo.Fields("Company_PhysicalAddress").Value)
			txtTelephone.Text = IIf(IsDBNull(rsCompanyinfo.Fields("company_telephone").Value), "", rsCompanyinfo.Fields("company_telephone").Value)
			txtFax.Text = IIf(IsDBNull(rsCompanyinfo.Fields("Company_Fax").Value), "", rsCompanyinfo.Fields("Company_Fax").Value)
			txtEmailAddress.Text = IIf(IsDBNull(rsCompanyinfo.Fields("Company_Email").Value), "", rsCompanyinfo.Fields("Company_Email").Value)
			txtTaxNumber.Text = IIf(IsDBNull(rsCompanyinfo.Fields("Company_TaxNumber").Value), "", rsCompanyinfo.Fields("Company_TaxNumber").Value)
			TxtBackupPath.Text = IIf(IsDBNull(rsCompanyinfo.Fields("Company_BackupPath").Value), "", rsCompanyinfo.Fields("Company_BackupPath").Value)
		End If
		
errExit: 
		Exit Sub
errHandler: 
		' Any error is shown once with its source, and the remaining fields are skipped.
		MsgBox(Err.Description & "-" & Err.Source, MsgBoxStyle.OkOnly)
		Resume errExit
	End Sub
	
	Private Sub GetDetailsFromCompanyData()
		
		chkCalculatetax.CheckState = IIf(CalculateTax = True, 1, 0)
		chkCalculateUIF.CheckState = IIf(CalculateUIF = True, 1, 0)
		
		' Sets the interval text that ManageParameters later uses to choose monthly or weekly
		' fields.
		cboPayInterval.Text = PayInterval
		
	End Sub
	
	
	
	Private Sub GetCompanyContributions()
		' A missing field or a null value makes that assignment fail silently, so one bad column
		' does not stop the rest.
		On Error Resume Next
		
		Dim rscompanypension As New ADODB.Recordset
		
		rscompanypension = getRS("select * from CompanyContributions " & "Where CompanyId=" & CompanyID & "", False)
		If rscompanypension.RecordCount <> 0 Then
			txtUIFEmployerRate.Text = rscompanypension.Fields("UIFRate").Value
			' A flag of 1 selects percentage; any other value, including 0, selects a fixed
			' amount.
			If rscompanypension.Fields("UIFPercAmount").Value = 1 Then
				optUIFPerc.Checked = True
			Else
				optUIFAmt.Checked = True
			End If
			
			txtUIFEmployeeRate.Text = rscompanypension.Fields("EmployeeUIFRate").Value
			If rscompanypension.Fields("EmployeeUIFPercAmount").Value = 1 Then
				optEmployeeUIFPerc.Checked = True
			Else
				optEmployeeUIFAmount.Checked = True
			End If
		End If
	End Sub
	
	Private Sub grdAdd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdAdd.DblClick
		Dim intRow As Integer
		
		intRow = grdAdd.Row
		frmCompanyEarnDeduct.CallInt = 1
		' Val of the hidden ID column; if the header row is current, Val("ID") gives 0.
		frmCompanyEarnDeduct.CodeID = Val(grdAdd.get_TextMatrix(intRow, 0))
		frmCompanyEarnDeduct.blnAdd = False
		StatusBar1.Panels.Item(4).Text = "R/Click to Remove this Addition"
		focusMdi()
		' The dialog is modal and opens in edit mode (blnAdd False); CallInt 1 marks an addition
		' and 2 a subtraction.
		frmCompanyEarnDeduct.ShowDialog()
		focusMdi()

	End Sub

	Private Sub grdSubtract_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdSubtract.DblClick
		Dim intRow As Integer
		frmCompanyEarnDeduct.CallInt = 2
		intRow = grdSubtract.Row
		' Unlike the additions handler, the ID text is assigned directly without Val.
		frmCompanyEarnDeduct.CodeID = grdSubtract.get_TextMatrix(intRow, 0)
		frmCompanyEarnDeduct.blnAdd = False
		StatusBar1.Panels.Item(4).Text = "R/Click to Remove this Subtraction"
		focusMdi()
		frmCompanyEarnDeduct.ShowDialog()
		focusMdi()
	End Sub

	Private Sub txtCompanyAddress_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCompanyAddress.Leave
		' Leaving the address box empty does not trigger the call; any non-empty text does, even
		' when it is unchanged.
		If txtCompanyAddress.Text <> "" Then Module1.DropWageUpdateTable()
	End Sub

	Private Sub txtCompanyName_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCompanyName.Leave
		If txtCompanyName.Text <> "" Then Module1.DropWageUpdateTable()
	End Sub

End Class
