Option Strict Off
Option Explicit On
Partial Class frmLogin1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdExportCSV = New System.Windows.Forms.Button()
		Me.Command10 = New System.Windows.Forms.Button()
		Me.Command9 = New System.Windows.Forms.Button()
		Me.Command8 = New System.Windows.Forms.Button()
		Me.Command7 = New System.Windows.Forms.Button()
		Me.Command6 = New System.Windows.Forms.Button()
		Me.cmdWPU = New System.Windows.Forms.Button()
		Me.cmdmaintaindb = New System.Windows.Forms.Button()
		Me.cmdmonthend = New System.Windows.Forms.Button()
		Me.cmdexport = New System.Windows.Forms.Button()
		Me.cmdsel = New System.Windows.Forms.Button()
		Me.cmdall = New System.Windows.Forms.Button()
		Me.tmrrefresh = New System.Windows.Forms.Timer(components)
		Me.cmdSummaryReport = New System.Windows.Forms.Button()
		Me.cmddetail = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.lblLabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.MainMenu1 = New System.Windows.Forms.MainMenu(components)
		Me.mnuWagesMaintenance = New System.Windows.Forms.MenuItem()
		Me.mnuMaintainStaticInformation = New System.Windows.Forms.MenuItem()
		Me.mnuMaintainWeeklyInputs = New System.Windows.Forms.MenuItem()
		Me.mnuClockSummary = New System.Windows.Forms.MenuItem()
		Me.sep1 = New System.Windows.Forms.MenuItem()
		Me.mnuLeavemanagement = New System.Windows.Forms.MenuItem()
		Me.mnuBar25 = New System.Windows.Forms.MenuItem()
		Me.mnuEditAdditionList = New System.Windows.Forms.MenuItem()
		Me.mnuEditSubtractionList = New System.Windows.Forms.MenuItem()
		Me.mnuHolidaySetup = New System.Windows.Forms.MenuItem()
		Me.mnuDepartments = New System.Windows.Forms.MenuItem()
		Me.mnuPositions = New System.Windows.Forms.MenuItem()
		Me.mnuWageMaintenanceConfig = New System.Windows.Forms.MenuItem()
		Me.mnuBar2 = New System.Windows.Forms.MenuItem()
		Me.MenuItem2 = New System.Windows.Forms.MenuItem()
		Me.mnuUpdate = New System.Windows.Forms.MenuItem()
		Me.mnuWagePeriodUpdate = New System.Windows.Forms.MenuItem()
		Me.mnuBar1 = New System.Windows.Forms.MenuItem()
		Me.mnuEditreasons = New System.Windows.Forms.MenuItem()
		Me.mnuMonthendRun = New System.Windows.Forms.MenuItem()
		Me.mnuBackUpDB = New System.Windows.Forms.MenuItem()
		Me.mnuBar12 = New System.Windows.Forms.MenuItem()
		Me.mnuPermissions = New System.Windows.Forms.MenuItem()
		Me.mnuReport = New System.Windows.Forms.MenuItem()
		Me.mnuCheckStaffStatus = New System.Windows.Forms.MenuItem()
		Me.mnuSummaryReportforSelectedEmployee = New System.Windows.Forms.MenuItem()
		Me.mnuDetailReportforSelectedEmployee = New System.Windows.Forms.MenuItem()
		Me.mnuSummaryReportForAll = New System.Windows.Forms.MenuItem()
		Me.MenuItem4 = New System.Windows.Forms.MenuItem()
		Me.mnuDetailReportForAll = New System.Windows.Forms.MenuItem()
		Me.mnuBar = New System.Windows.Forms.MenuItem()
		Me.mnuLoanTranReport = New System.Windows.Forms.MenuItem()
		Me.mnuLeaverpt = New System.Windows.Forms.MenuItem()
		Me.mnuLeaverptforselectedemployee = New System.Windows.Forms.MenuItem()
		Me.mnuWeeklyReports = New System.Windows.Forms.MenuItem()
		Me.mnuPrintWageSlips = New System.Windows.Forms.MenuItem()
		Me.mnuPrintCoinage = New System.Windows.Forms.MenuItem()
		Me.mnuReportsPrintBanks = New System.Windows.Forms.MenuItem()
		Me.mnuReportWeeklyUif = New System.Windows.Forms.MenuItem()
		Me.mnuReportWeeklyTax = New System.Windows.Forms.MenuItem()
		Me.mnuReportWeeklyHours = New System.Windows.Forms.MenuItem()
		Me.mnuReportWeeklyTotals = New System.Windows.Forms.MenuItem()
		Me.mnuAdditionsReport = New System.Windows.Forms.MenuItem()
		Me.mnuDeductionsrpt = New System.Windows.Forms.MenuItem()
		Me.mnuContributionsRpt = New System.Windows.Forms.MenuItem()
		Me.mnuReportStockDeductions = New System.Windows.Forms.MenuItem()
		Me.mnuReportYearlyTotal = New System.Windows.Forms.MenuItem()
		Me.mnuIRP5 = New System.Windows.Forms.MenuItem()
		Me.mnuUIF = New System.Windows.Forms.MenuItem()
		Me.mnuTax = New System.Windows.Forms.MenuItem()
		Me.mnuHours = New System.Windows.Forms.MenuItem()
		Me.mnuTotals = New System.Windows.Forms.MenuItem()
		Me.mnuAdditions = New System.Windows.Forms.MenuItem()
		Me.mnuDeductions = New System.Windows.Forms.MenuItem()
		Me.BankTransfers = New System.Windows.Forms.MenuItem()
		Me.mnuContributions = New System.Windows.Forms.MenuItem()
		Me.mnuUtilities = New System.Windows.Forms.MenuItem()
		Me.mnuSettings = New System.Windows.Forms.MenuItem()
		Me.MenuItem1 = New System.Windows.Forms.MenuItem()
		Me.mnuCSVFile = New System.Windows.Forms.MenuItem()
		Me.mnuExportCSV = New System.Windows.Forms.MenuItem()
		Me.mnumaintainPasswords = New System.Windows.Forms.MenuItem()
		Me.mnu4PAYAgreement = New System.Windows.Forms.MenuItem()
		Me.mnu4PaySettlement = New System.Windows.Forms.MenuItem()
		Me.mnu4PAYWarning = New System.Windows.Forms.MenuItem()
		Me.mnu4PAYLeaveform = New System.Windows.Forms.MenuItem()
		Me.MenuItem3 = New System.Windows.Forms.MenuItem()
		Me.MenuItem5 = New System.Windows.Forms.MenuItem()
		Me.mnurestorebackup = New System.Windows.Forms.MenuItem()
		Me.MnuBackup = New System.Windows.Forms.MenuItem()
		Me.MenuItem7 = New System.Windows.Forms.MenuItem()
		Me.mnuPeriodEnd = New System.Windows.Forms.MenuItem()
		Me.mnuRunPeriodEnd = New System.Windows.Forms.MenuItem()
		Me.mnuHelp = New System.Windows.Forms.MenuItem()
		Me.MnuAbout4PAY = New System.Windows.Forms.MenuItem()
		Me.mnushowHelp = New System.Windows.Forms.MenuItem()
		Me.MenuItem6 = New System.Windows.Forms.MenuItem()
		Me.MenuItem8 = New System.Windows.Forms.MenuItem()
		Me.MenuItem9 = New System.Windows.Forms.MenuItem()
		Me.MenuItem10 = New System.Windows.Forms.MenuItem()
		Me.lblVersion = New System.Windows.Forms.Label()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.lblConnectedTo = New System.Windows.Forms.Label()
		Me.lblname = New System.Windows.Forms.Label()
		Me.lblToday = New System.Windows.Forms.Label()
		Me.PictureBox3 = New System.Windows.Forms.PictureBox()
		Me.lblCompany = New System.Windows.Forms.Label()
		Me.DataList1 = New AxMSDataListLib.AxDataList()
		Me.openFD = New System.Windows.Forms.OpenFileDialog()
		Me.LblMonth = New System.Windows.Forms.Label()
		CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DataList1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdExportCSV
		'
		Me.cmdExportCSV.BackColor = System.Drawing.Color.White
		Me.cmdExportCSV.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExportCSV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExportCSV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExportCSV.Image = CType(resources.GetObject("cmdExportCSV.Image"), System.Drawing.Image)
		Me.cmdExportCSV.Location = New System.Drawing.Point(1027, 530)
		Me.cmdExportCSV.Name = "cmdExportCSV"
		Me.cmdExportCSV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExportCSV.Size = New System.Drawing.Size(145, 57)
		Me.cmdExportCSV.TabIndex = 32
		Me.cmdExportCSV.Text = "&Export CSV"
		Me.cmdExportCSV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdExportCSV.UseVisualStyleBackColor = False
		Me.cmdExportCSV.Visible = False
		'
		'Command10
		'
		Me.Command10.BackColor = System.Drawing.SystemColors.Control
		Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command10.Location = New System.Drawing.Point(1026, 608)
		Me.Command10.Name = "Command10"
		Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command10.Size = New System.Drawing.Size(85, 30)
		Me.Command10.TabIndex = 31
		Me.Command10.Text = "Process Wages and Salary"
		Me.Command10.UseVisualStyleBackColor = False
		Me.Command10.Visible = False
		'
		'Command9
		'
		Me.Command9.BackColor = System.Drawing.Color.White
		Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command9.Image = CType(resources.GetObject("Command9.Image"), System.Drawing.Image)
		Me.Command9.Location = New System.Drawing.Point(1040, 249)
		Me.Command9.Name = "Command9"
		Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command9.Size = New System.Drawing.Size(89, 57)
		Me.Command9.TabIndex = 30
		Me.Command9.Text = "&Edit Subtraction List"
		Me.Command9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command9.UseVisualStyleBackColor = False
		Me.Command9.Visible = False
		'
		'Command8
		'
		Me.Command8.BackColor = System.Drawing.Color.White
		Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command8.Image = CType(resources.GetObject("Command8.Image"), System.Drawing.Image)
		Me.Command8.Location = New System.Drawing.Point(1023, 172)
		Me.Command8.Name = "Command8"
		Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command8.Size = New System.Drawing.Size(89, 57)
		Me.Command8.TabIndex = 29
		Me.Command8.Text = "&Edit Addition List"
		Me.Command8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command8.UseVisualStyleBackColor = False
		Me.Command8.Visible = False
		'
		'Command7
		'
		Me.Command7.BackColor = System.Drawing.Color.White
		Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command7.Image = CType(resources.GetObject("Command7.Image"), System.Drawing.Image)
		Me.Command7.Location = New System.Drawing.Point(1042, 449)
		Me.Command7.Name = "Command7"
		Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command7.Size = New System.Drawing.Size(88, 70)
		Me.Command7.TabIndex = 28
		Me.Command7.Text = "&Print Wage Coinage"
		Me.Command7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command7.UseVisualStyleBackColor = False
		Me.Command7.Visible = False
		'
		'Command6
		'
		Me.Command6.BackColor = System.Drawing.Color.White
		Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command6.Image = CType(resources.GetObject("Command6.Image"), System.Drawing.Image)
		Me.Command6.Location = New System.Drawing.Point(1040, 388)
		Me.Command6.Name = "Command6"
		Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command6.Size = New System.Drawing.Size(88, 72)
		Me.Command6.TabIndex = 27
		Me.Command6.Text = "&Print All Current Wage Slips"
		Me.Command6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command6.UseVisualStyleBackColor = False
		Me.Command6.Visible = False
		'
		'cmdWPU
		'
		Me.cmdWPU.BackColor = System.Drawing.Color.White
		Me.cmdWPU.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdWPU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdWPU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdWPU.Image = CType(resources.GetObject("cmdWPU.Image"), System.Drawing.Image)
		Me.cmdWPU.Location = New System.Drawing.Point(5256, 760)
		Me.cmdWPU.Name = "cmdWPU"
		Me.cmdWPU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdWPU.Size = New System.Drawing.Size(224, 2)
		Me.cmdWPU.TabIndex = 26
		Me.cmdWPU.Text = "&Wages Period Update"
		Me.cmdWPU.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdWPU.UseVisualStyleBackColor = False
		Me.cmdWPU.Visible = False
		'
		'cmdmaintaindb
		'
		Me.cmdmaintaindb.BackColor = System.Drawing.Color.White
		Me.cmdmaintaindb.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdmaintaindb.Enabled = False
		Me.cmdmaintaindb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdmaintaindb.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdmaintaindb.Location = New System.Drawing.Point(576, 1052)
		Me.cmdmaintaindb.Name = "cmdmaintaindb"
		Me.cmdmaintaindb.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdmaintaindb.Size = New System.Drawing.Size(81, 57)
		Me.cmdmaintaindb.TabIndex = 24
		Me.cmdmaintaindb.Text = "&Manual Clocking"
		Me.cmdmaintaindb.UseVisualStyleBackColor = False
		Me.cmdmaintaindb.Visible = False
		'
		'cmdmonthend
		'
		Me.cmdmonthend.BackColor = System.Drawing.Color.White
		Me.cmdmonthend.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdmonthend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdmonthend.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdmonthend.Image = CType(resources.GetObject("cmdmonthend.Image"), System.Drawing.Image)
		Me.cmdmonthend.Location = New System.Drawing.Point(1034, 488)
		Me.cmdmonthend.Name = "cmdmonthend"
		Me.cmdmonthend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdmonthend.Size = New System.Drawing.Size(145, 57)
		Me.cmdmonthend.TabIndex = 23
		Me.cmdmonthend.Text = "&Run Month End"
		Me.cmdmonthend.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdmonthend.UseVisualStyleBackColor = False
		Me.cmdmonthend.Visible = False
		'
		'cmdexport
		'
		Me.cmdexport.BackColor = System.Drawing.Color.White
		Me.cmdexport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdexport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdexport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdexport.Image = CType(resources.GetObject("cmdexport.Image"), System.Drawing.Image)
		Me.cmdexport.Location = New System.Drawing.Point(1034, 403)
		Me.cmdexport.Name = "cmdexport"
		Me.cmdexport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdexport.Size = New System.Drawing.Size(145, 57)
		Me.cmdexport.TabIndex = 7
		Me.cmdexport.Text = "&Edit Reasons"
		Me.cmdexport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdexport.UseVisualStyleBackColor = False
		Me.cmdexport.Visible = False
		'
		'cmdsel
		'
		Me.cmdsel.BackColor = System.Drawing.Color.White
		Me.cmdsel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdsel.Enabled = False
		Me.cmdsel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdsel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdsel.Image = CType(resources.GetObject("cmdsel.Image"), System.Drawing.Image)
		Me.cmdsel.Location = New System.Drawing.Point(1042, 169)
		Me.cmdsel.Name = "cmdsel"
		Me.cmdsel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdsel.Size = New System.Drawing.Size(145, 52)
		Me.cmdsel.TabIndex = 5
		Me.cmdsel.Text = "&Summary Report for Selected Employee"
		Me.cmdsel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdsel.UseVisualStyleBackColor = False
		Me.cmdsel.Visible = False
		'
		'cmdall
		'
		Me.cmdall.BackColor = System.Drawing.Color.White
		Me.cmdall.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdall.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdall.Image = CType(resources.GetObject("cmdall.Image"), System.Drawing.Image)
		Me.cmdall.Location = New System.Drawing.Point(1025, 339)
		Me.cmdall.Name = "cmdall"
		Me.cmdall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdall.Size = New System.Drawing.Size(145, 57)
		Me.cmdall.TabIndex = 4
		Me.cmdall.Text = "Detail Report for &All   "
		Me.cmdall.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdall.UseVisualStyleBackColor = False
		Me.cmdall.Visible = False
		'
		'tmrrefresh
		'
		Me.tmrrefresh.Enabled = True
		Me.tmrrefresh.Interval = 10000
		'
		'cmdSummaryReport
		'
		Me.cmdSummaryReport.BackColor = System.Drawing.Color.White
		Me.cmdSummaryReport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSummaryReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSummaryReport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSummaryReport.Image = CType(resources.GetObject("cmdSummaryReport.Image"), System.Drawing.Image)
		Me.cmdSummaryReport.Location = New System.Drawing.Point(1024, 302)
		Me.cmdSummaryReport.Name = "cmdSummaryReport"
		Me.cmdSummaryReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSummaryReport.Size = New System.Drawing.Size(145, 57)
		Me.cmdSummaryReport.TabIndex = 6
		Me.cmdSummaryReport.Text = "S&ummary Report for All"
		Me.cmdSummaryReport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdSummaryReport.UseVisualStyleBackColor = False
		Me.cmdSummaryReport.Visible = False
		'
		'cmddetail
		'
		Me.cmddetail.BackColor = System.Drawing.Color.White
		Me.cmddetail.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmddetail.Enabled = False
		Me.cmddetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmddetail.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmddetail.Image = CType(resources.GetObject("cmddetail.Image"), System.Drawing.Image)
		Me.cmddetail.Location = New System.Drawing.Point(1025, 217)
		Me.cmddetail.Name = "cmddetail"
		Me.cmddetail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmddetail.Size = New System.Drawing.Size(145, 54)
		Me.cmddetail.TabIndex = 3
		Me.cmddetail.Text = "          &Detail Report            for Selected Employee"
		Me.cmddetail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmddetail.UseVisualStyleBackColor = False
		Me.cmddetail.Visible = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(302, 6)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(337, 25)
		Me.Label1.TabIndex = 19
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWagesMaintenance, Me.mnuUpdate, Me.mnuReport, Me.mnuUtilities, Me.mnuPeriodEnd, Me.mnuHelp})
		'
		'mnuWagesMaintenance
		'
		Me.mnuWagesMaintenance.Index = 0
		Me.mnuWagesMaintenance.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMaintainStaticInformation, Me.mnuMaintainWeeklyInputs, Me.mnuClockSummary, Me.sep1, Me.mnuLeavemanagement, Me.mnuBar25, Me.mnuEditAdditionList, Me.mnuEditSubtractionList, Me.mnuHolidaySetup, Me.mnuDepartments, Me.mnuPositions, Me.mnuWageMaintenanceConfig, Me.mnuBar2, Me.MenuItem2})
		Me.mnuWagesMaintenance.Text = "&Wages Maintenance"
		'
		'mnuMaintainStaticInformation
		'
		Me.mnuMaintainStaticInformation.Index = 0
		Me.mnuMaintainStaticInformation.Text = "&Maintain Static Information"
		'
		'mnuMaintainWeeklyInputs
		'
		Me.mnuMaintainWeeklyInputs.Index = 1
		Me.mnuMaintainWeeklyInputs.Text = "Maintain Periodic &Inputs"
		'
		'mnuClockSummary
		'
		Me.mnuClockSummary.Index = 2
		Me.mnuClockSummary.Text = "C&lock Summary"
		'
		'sep1
		'
		Me.sep1.Index = 3
		Me.sep1.Text = "-"
		'
		'mnuLeavemanagement
		'
		Me.mnuLeavemanagement.Index = 4
		Me.mnuLeavemanagement.Text = "Lea&ve Inputs"
		'
		'mnuBar25
		'
		Me.mnuBar25.Index = 5
		Me.mnuBar25.Text = "-"
		'
		'mnuEditAdditionList
		'
		Me.mnuEditAdditionList.Index = 6
		Me.mnuEditAdditionList.Text = "Edit &Addition List"
		'
		'mnuEditSubtractionList
		'
		Me.mnuEditSubtractionList.Index = 7
		Me.mnuEditSubtractionList.Text = "Edit &Subtraction List"
		'
		'mnuHolidaySetup
		'
		Me.mnuHolidaySetup.Index = 8
		Me.mnuHolidaySetup.Text = "Edit &Holidays"
		'
		'mnuDepartments
		'
		Me.mnuDepartments.Index = 9
		Me.mnuDepartments.Text = "Edit &Departments"
		'
		'mnuPositions
		'
		Me.mnuPositions.Index = 10
		Me.mnuPositions.Text = "Edit &Positions"
		'
		'mnuWageMaintenanceConfig
		'
		Me.mnuWageMaintenanceConfig.Index = 11
		Me.mnuWageMaintenanceConfig.Text = "&Configuration"
		Me.mnuWageMaintenanceConfig.Visible = False
		'
		'mnuBar2
		'
		Me.mnuBar2.Index = 12
		Me.mnuBar2.Text = "-"
		'
		'MenuItem2
		'
		Me.MenuItem2.Index = 13
		Me.MenuItem2.Text = "Employee Detail List"
		'
		'mnuUpdate
		'
		Me.mnuUpdate.Index = 1
		Me.mnuUpdate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWagePeriodUpdate, Me.mnuBar1, Me.mnuEditreasons, Me.mnuMonthendRun, Me.mnuBackUpDB, Me.mnuBar12, Me.mnuPermissions})
		Me.mnuUpdate.Text = "Up&date"
		'
		'mnuWagePeriodUpdate
		'
		Me.mnuWagePeriodUpdate.Index = 0
		Me.mnuWagePeriodUpdate.Text = "Wage Period Update"
		'
		'mnuBar1
		'
		Me.mnuBar1.Index = 1
		Me.mnuBar1.Text = "-"
		Me.mnuBar1.Visible = False
		'
		'mnuEditreasons
		'
		Me.mnuEditreasons.Index = 2
		Me.mnuEditreasons.Text = "Edit &Reasons"
		Me.mnuEditreasons.Visible = False
		'
		'mnuMonthendRun
		'
		Me.mnuMonthendRun.Index = 3
		Me.mnuMonthendRun.Text = "Run &Month End"
		Me.mnuMonthendRun.Visible = False
		'
		'mnuBackUpDB
		'
		Me.mnuBackUpDB.Index = 4
		Me.mnuBackUpDB.Text = "Backup Database"
		Me.mnuBackUpDB.Visible = False
		'
		'mnuBar12
		'
		Me.mnuBar12.Index = 5
		Me.mnuBar12.Text = "-"
		'
		'mnuPermissions
		'
		Me.mnuPermissions.Index = 6
		Me.mnuPermissions.Text = "Permissions"
		Me.mnuPermissions.Visible = False
		'
		'mnuReport
		'
		Me.mnuReport.Index = 2
		Me.mnuReport.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCheckStaffStatus, Me.mnuSummaryReportforSelectedEmployee, Me.mnuDetailReportforSelectedEmployee, Me.mnuSummaryReportForAll, Me.MenuItem4, Me.mnuDetailReportForAll, Me.mnuBar, Me.mnuLoanTranReport, Me.mnuLeaverpt, Me.mnuLeaverptforselectedemployee, Me.mnuWeeklyReports, Me.mnuReportYearlyTotal})
		Me.mnuReport.Text = "&Reports"
		'
		'mnuCheckStaffStatus
		'
		Me.mnuCheckStaffStatus.Index = 0
		Me.mnuCheckStaffStatus.Text = "&Check Staff Status"
		'
		'mnuSummaryReportforSelectedEmployee
		'
		Me.mnuSummaryReportforSelectedEmployee.Index = 1
		Me.mnuSummaryReportforSelectedEmployee.Text = "&Summary Report for Selected Employee"
		Me.mnuSummaryReportforSelectedEmployee.Visible = False
		'
		'mnuDetailReportforSelectedEmployee
		'
		Me.mnuDetailReportforSelectedEmployee.Index = 2
		Me.mnuDetailReportforSelectedEmployee.Text = "&Detail Report For Selected Employee"
		Me.mnuDetailReportforSelectedEmployee.Visible = False
		'
		'mnuSummaryReportForAll
		'
		Me.mnuSummaryReportForAll.Index = 3
		Me.mnuSummaryReportForAll.Text = "S&ummary Report For All"
		Me.mnuSummaryReportForAll.Visible = False
		'
		'MenuItem4
		'
		Me.MenuItem4.Index = 4
		Me.MenuItem4.Text = "Employee Clock Report"
		'
		'mnuDetailReportForAll
		'
		Me.mnuDetailReportForAll.Index = 5
		Me.mnuDetailReportForAll.Text = "Detail Report For &All"
		Me.mnuDetailReportForAll.Visible = False
		'
		'mnuBar
		'
		Me.mnuBar.Index = 6
		Me.mnuBar.Text = "-"
		'
		'mnuLoanTranReport
		'
		Me.mnuLoanTranReport.Index = 7
		Me.mnuLoanTranReport.Text = "Loan Transaction Report"
		'
		'mnuLeaverpt
		'
		Me.mnuLeaverpt.Index = 8
		Me.mnuLeaverpt.Text = "Leave Report"
		'
		'mnuLeaverptforselectedemployee
		'
		Me.mnuLeaverptforselectedemployee.Index = 9
		Me.mnuLeaverptforselectedemployee.Text = "Leave Report for Selected employee"
		Me.mnuLeaverptforselectedemployee.Visible = False
		'
		'mnuWeeklyReports
		'
		Me.mnuWeeklyReports.Index = 10
		Me.mnuWeeklyReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrintWageSlips, Me.mnuPrintCoinage, Me.mnuReportsPrintBanks, Me.mnuReportWeeklyUif, Me.mnuReportWeeklyTax, Me.mnuReportWeeklyHours, Me.mnuReportWeeklyTotals, Me.mnuAdditionsReport, Me.mnuDeductionsrpt, Me.mnuContributionsRpt, Me.mnuReportStockDeductions})
		Me.mnuWeeklyReports.Text = "Periodic Reports"
		'
		'mnuPrintWageSlips
		'
		Me.mnuPrintWageSlips.Index = 0
		Me.mnuPrintWageSlips.Text = "Print Wage Slips"
		'
		'mnuPrintCoinage
		'
		Me.mnuPrintCoinage.Index = 1
		Me.mnuPrintCoinage.Text = "Print Coinage Analysis Report"
		'
		'mnuReportsPrintBanks
		'
		Me.mnuReportsPrintBanks.Index = 2
		Me.mnuReportsPrintBanks.Text = "Print Bank Transfers"
		'
		'mnuReportWeeklyUif
		'
		Me.mnuReportWeeklyUif.Index = 3
		Me.mnuReportWeeklyUif.Text = "UIF"
		'
		'mnuReportWeeklyTax
		'
		Me.mnuReportWeeklyTax.Index = 4
		Me.mnuReportWeeklyTax.Text = "Tax"
		'
		'mnuReportWeeklyHours
		'
		Me.mnuReportWeeklyHours.Index = 5
		Me.mnuReportWeeklyHours.Text = "Hours"
		'
		'mnuReportWeeklyTotals
		'
		Me.mnuReportWeeklyTotals.Index = 6
		Me.mnuReportWeeklyTotals.Text = "Totals"
		'
		'mnuAdditionsReport
		'
		Me.mnuAdditionsReport.Index = 7
		Me.mnuAdditionsReport.Text = "Additions Report"
		'
		'mnuDeductionsrpt
		'
		Me.mnuDeductionsrpt.Index = 8
		Me.mnuDeductionsrpt.Text = "Deductions Report"
		'
		'mnuContributionsRpt
		'
		Me.mnuContributionsRpt.Index = 9
		Me.mnuContributionsRpt.Text = "Contributions Report"
		'
		'mnuReportStockDeductions
		'
		Me.mnuReportStockDeductions.Index = 10
		Me.mnuReportStockDeductions.Text = "Stock Deductions"
		'
		'mnuReportYearlyTotal
		'
		Me.mnuReportYearlyTotal.Index = 11
		Me.mnuReportYearlyTotal.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuIRP5, Me.mnuUIF, Me.mnuTax, Me.mnuHours, Me.mnuTotals, Me.mnuAdditions, Me.mnuDeductions, Me.BankTransfers, Me.mnuContributions})
		Me.mnuReportYearlyTotal.Text = "Yearly Reports"
		'
		'mnuIRP5
		'
		Me.mnuIRP5.Index = 0
		Me.mnuIRP5.Text = "IRP 5 Report"
		'
		'mnuUIF
		'
		Me.mnuUIF.Index = 1
		Me.mnuUIF.Text = "UIF"
		Me.mnuUIF.Visible = False
		'
		'mnuTax
		'
		Me.mnuTax.Index = 2
		Me.mnuTax.Text = "Tax"
		Me.mnuTax.Visible = False
		'
		'mnuHours
		'
		Me.mnuHours.Index = 3
		Me.mnuHours.Text = "Hours"
		Me.mnuHours.Visible = False
		'
		'mnuTotals
		'
		Me.mnuTotals.Index = 4
		Me.mnuTotals.Text = "Totals"
		Me.mnuTotals.Visible = False
		'
		'mnuAdditions
		'
		Me.mnuAdditions.Index = 5
		Me.mnuAdditions.Text = "Additions"
		Me.mnuAdditions.Visible = False
		'
		'mnuDeductions
		'
		Me.mnuDeductions.Index = 6
		Me.mnuDeductions.Text = "Deductions"
		Me.mnuDeductions.Visible = False
		'
		'BankTransfers
		'
		Me.BankTransfers.Index = 7
		Me.BankTransfers.Text = "Bank Transfers"
		Me.BankTransfers.Visible = False
		'
		'mnuContributions
		'
		Me.mnuContributions.Index = 8
		Me.mnuContributions.Text = "Contributions"
		Me.mnuContributions.Visible = False
		'
		'mnuUtilities
		'
		Me.mnuUtilities.Index = 3
		Me.mnuUtilities.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSettings, Me.MenuItem1, Me.mnuCSVFile, Me.mnuExportCSV, Me.mnumaintainPasswords, Me.mnu4PAYAgreement, Me.mnu4PaySettlement, Me.mnu4PAYWarning, Me.mnu4PAYLeaveform, Me.MenuItem3, Me.MenuItem5, Me.mnurestorebackup, Me.MnuBackup, Me.MenuItem7})
		Me.mnuUtilities.Text = "&Utilities"
		'
		'mnuSettings
		'
		Me.mnuSettings.Index = 0
		Me.mnuSettings.Text = "Company &Parameters"
		'
		'MenuItem1
		'
		Me.MenuItem1.Index = 1
		Me.MenuItem1.Text = "Maintain Terminals"
		'
		'mnuCSVFile
		'
		Me.mnuCSVFile.Index = 2
		Me.mnuCSVFile.Text = "Create CSV file"
		Me.mnuCSVFile.Visible = False
		'
		'mnuExportCSV
		'
		Me.mnuExportCSV.Index = 3
		Me.mnuExportCSV.Text = "E&xport CSV"
		'
		'mnumaintainPasswords
		'
		Me.mnumaintainPasswords.Index = 4
		Me.mnumaintainPasswords.Text = "Mantain Pa&sswords"
		'
		'mnu4PAYAgreement
		'
		Me.mnu4PAYAgreement.Index = 5
		Me.mnu4PAYAgreement.Text = "4PAY Agreement"
		'
		'mnu4PaySettlement
		'
		Me.mnu4PaySettlement.Index = 6
		Me.mnu4PaySettlement.Text = "4PAY Settlement"
		'
		'mnu4PAYWarning
		'
		Me.mnu4PAYWarning.Index = 7
		Me.mnu4PAYWarning.Text = "4PAY Warning"
		'
		'mnu4PAYLeaveform
		'
		Me.mnu4PAYLeaveform.Index = 8
		Me.mnu4PAYLeaveform.Text = "4PAY Leave Form"
		'
		'MenuItem3
		'
		Me.MenuItem3.Index = 9
		Me.MenuItem3.Text = "Import Hours"
		'
		'MenuItem5
		'
		Me.MenuItem5.Index = 10
		Me.MenuItem5.Text = "Import Employee Details"
		'
		'mnurestorebackup
		'
		Me.mnurestorebackup.Index = 11
		Me.mnurestorebackup.Text = "Restore Database"
		'
		'MnuBackup
		'
		Me.MnuBackup.Index = 12
		Me.MnuBackup.Text = "Backup Database"
		'
		'MenuItem7
		'
		Me.MenuItem7.Index = 13
		Me.MenuItem7.Text = "Leave Types"
		'
		'mnuPeriodEnd
		'
		Me.mnuPeriodEnd.Index = 4
		Me.mnuPeriodEnd.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRunPeriodEnd})
		Me.mnuPeriodEnd.Text = "Period &End"
		'
		'mnuRunPeriodEnd
		'
		Me.mnuRunPeriodEnd.Index = 0
		Me.mnuRunPeriodEnd.Text = "Run Period End"
		'
		'mnuHelp
		'
		Me.mnuHelp.Index = 5
		Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuAbout4PAY, Me.mnushowHelp, Me.MenuItem6, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10})
		Me.mnuHelp.Text = "Help"
		'
		'MnuAbout4PAY
		'
		Me.MnuAbout4PAY.Index = 0
		Me.MnuAbout4PAY.Text = "About 4PAY"
		'
		'mnushowHelp
		'
		Me.mnushowHelp.Index = 1
		Me.mnushowHelp.Text = "Show Help"
		'
		'MenuItem6
		'
		Me.MenuItem6.Index = 2
		Me.MenuItem6.Text = "Check For Update"
		'
		'MenuItem8
		'
		Me.MenuItem8.Index = 3
		Me.MenuItem8.Text = "Download Latest 4PAY Upgrade"
		'
		'MenuItem9
		'
		Me.MenuItem9.Index = 4
		Me.MenuItem9.Text = "View EULA"
		'
		'MenuItem10
		'
		Me.MenuItem10.Index = 5
		Me.MenuItem10.Text = "Verify License"
		'
		'lblVersion
		'
		Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblVersion.BackColor = System.Drawing.Color.Transparent
		Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVersion.ForeColor = System.Drawing.Color.White
		Me.lblVersion.Location = New System.Drawing.Point(17, 594)
		Me.lblVersion.Name = "lblVersion"
		Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVersion.Size = New System.Drawing.Size(202, 23)
		Me.lblVersion.TabIndex = 38
		'
		'PictureBox1
		'
		Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
		Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.PictureBox1.Location = New System.Drawing.Point(24, 12)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(465, 75)
		Me.PictureBox1.TabIndex = 41
		Me.PictureBox1.TabStop = False
		'
		'lblConnectedTo
		'
		Me.lblConnectedTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblConnectedTo.AutoSize = True
		Me.lblConnectedTo.BackColor = System.Drawing.Color.Transparent
		Me.lblConnectedTo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblConnectedTo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblConnectedTo.ForeColor = System.Drawing.Color.White
		Me.lblConnectedTo.Location = New System.Drawing.Point(794, 63)
		Me.lblConnectedTo.Name = "lblConnectedTo"
		Me.lblConnectedTo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblConnectedTo.Size = New System.Drawing.Size(120, 14)
		Me.lblConnectedTo.TabIndex = 45
		Me.lblConnectedTo.Text = "ODBC Not Configured..."
		Me.lblConnectedTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblname
		'
		Me.lblname.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblname.BackColor = System.Drawing.Color.Transparent
		Me.lblname.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblname.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.lblname.Location = New System.Drawing.Point(646, 60)
		Me.lblname.Name = "lblname"
		Me.lblname.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblname.Size = New System.Drawing.Size(130, 21)
		Me.lblname.TabIndex = 46
		Me.lblname.Text = "Username"
		'
		'lblToday
		'
		Me.lblToday.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblToday.AutoSize = True
		Me.lblToday.BackColor = System.Drawing.Color.Transparent
		Me.lblToday.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblToday.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblToday.ForeColor = System.Drawing.Color.White
		Me.lblToday.Location = New System.Drawing.Point(1137, 64)
		Me.lblToday.Name = "lblToday"
		Me.lblToday.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblToday.Size = New System.Drawing.Size(116, 13)
		Me.lblToday.TabIndex = 44
		Me.lblToday.Text = "Friday 06 July 2018"
		'
		'PictureBox3
		'
		Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PictureBox3.Location = New System.Drawing.Point(803, 13)
		Me.PictureBox3.Name = "PictureBox3"
		Me.PictureBox3.Size = New System.Drawing.Size(459, 43)
		Me.PictureBox3.TabIndex = 48
		Me.PictureBox3.TabStop = False
		'
		'lblCompany
		'
		Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblCompany.AutoEllipsis = True
		Me.lblCompany.AutoSize = True
		Me.lblCompany.BackColor = System.Drawing.Color.Transparent
		Me.lblCompany.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCompany.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblCompany.ForeColor = System.Drawing.Color.White
		Me.lblCompany.Location = New System.Drawing.Point(816, 17)
		Me.lblCompany.Name = "lblCompany"
		Me.lblCompany.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblCompany.Size = New System.Drawing.Size(226, 32)
		Me.lblCompany.TabIndex = 49
		Me.lblCompany.Text = "Company Name"
		'
		'DataList1
		'
		Me.DataList1.Location = New System.Drawing.Point(588, 169)
		Me.DataList1.Name = "DataList1"
		Me.DataList1.OcxState = CType(resources.GetObject("DataList1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DataList1.RowSource = Nothing
		Me.DataList1.Size = New System.Drawing.Size(347, 404)
		Me.DataList1.TabIndex = 33
		Me.DataList1.Visible = False
		'
		'openFD
		'
		Me.openFD.FileName = "OpenFileDialog1"
		'
		'LblMonth
		'
		Me.LblMonth.AutoSize = True
		Me.LblMonth.BackColor = System.Drawing.Color.Transparent
		Me.LblMonth.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblMonth.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblMonth.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.LblMonth.Location = New System.Drawing.Point(21, 110)
		Me.LblMonth.Name = "LblMonth"
		Me.LblMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblMonth.Size = New System.Drawing.Size(80, 18)
		Me.LblMonth.TabIndex = 50
		Me.LblMonth.Text = "Username"
		'
		'frmLogin1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.BackgroundImage = Global.pay.My.Resources.Resources._4POSbg_1920_1080
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ClientSize = New System.Drawing.Size(1270, 628)
		Me.Controls.Add(Me.LblMonth)
		Me.Controls.Add(Me.lblCompany)
		Me.Controls.Add(Me.PictureBox3)
		Me.Controls.Add(Me.lblConnectedTo)
		Me.Controls.Add(Me.lblname)
		Me.Controls.Add(Me.lblToday)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.lblVersion)
		Me.Controls.Add(Me.DataList1)
		Me.Controls.Add(Me.cmdExportCSV)
		Me.Controls.Add(Me.Command10)
		Me.Controls.Add(Me.Command9)
		Me.Controls.Add(Me.Command8)
		Me.Controls.Add(Me.Command7)
		Me.Controls.Add(Me.Command6)
		Me.Controls.Add(Me.cmdWPU)
		Me.Controls.Add(Me.cmdmaintaindb)
		Me.Controls.Add(Me.cmdmonthend)
		Me.Controls.Add(Me.cmdexport)
		Me.Controls.Add(Me.cmdsel)
		Me.Controls.Add(Me.cmdall)
		Me.Controls.Add(Me.cmdSummaryReport)
		Me.Controls.Add(Me.cmddetail)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.DoubleBuffered = True
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(190, 180)
		Me.MaximizeBox = False
		Me.Menu = Me.MainMenu1
		Me.MinimizeBox = False
		Me.Name = "frmLogin1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "4PAY"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DataList1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
