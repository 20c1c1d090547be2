Option Strict Off
Option Explicit On
Partial Friend Class frmCompanyParameters
	' The layout of the controls declared in frmCompanyParameters.vb and its two designer files that
	' the code uses, on the six tab pages of SSTab1: company, pay periods, tax tables and company
	' earnings/deductions, leave and working days, pole display, leave types.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
		Me.SuspendLayout()
		Me.SSTab1 = Place(Me, New TabControl, 8, 8, 744, 480)
		Dim pages() As String = {"Company", "Pay Periods", "Tax Tables / Earnings / Deductions", "Leave / Working Days", "Pole Display", "Leave Types"}
		Dim p(5) As TabPage
		For i As Integer = 0 To 5
			p(i) = New TabPage(pages(i))
			Me.SSTab1.TabPages.Add(p(i))
		Next
		Me._SSTab1_TabPage0 = p(0) : Me._SSTab1_TabPage1 = p(1) : Me._SSTab1_TabPage2 = p(2)
		Me._SSTab1_TabPage3 = p(3) : Me._SSTab1_TabPage4 = p(4) : Me._SSTab1_TabPage5 = p(5)

		' Company
		Me.Label2 = Place(p(0), New Label, 10, 14, 110, 20, "Company Name")
		Me.txtCompanyName = Place(p(0), New TextBox, 124, 12, 300, 20)
		Me.Label5 = Place(p(0), New Label, 10, 40, 110, 20, "Address")
		Me.txtCompanyAddress = Place(p(0), New TextBox With {.Multiline = True}, 124, 38, 300, 56)
		Me.Label6 = Place(p(0), New Label, 10, 102, 110, 20, "Telephone")
		Me.txtTelephone = Place(p(0), New TextBox, 124, 100, 150, 20)
		Me.Label7 = Place(p(0), New Label, 10, 128, 110, 20, "Fax")
		Me.txtFax = Place(p(0), New TextBox, 124, 126, 150, 20)
		Me.Label11 = Place(p(0), New Label, 10, 154, 110, 20, "E-mail")
		Me.txtEmailAddress = Place(p(0), New TextBox, 124, 152, 300, 20)
		Me.Label20 = Place(p(0), New Label, 10, 180, 110, 20, "Tax Number")
		Me.txtTaxNumber = Place(p(0), New TextBox, 124, 178, 150, 20)
		Me.Label12 = Place(p(0), New Label, 10, 206, 110, 20, "Backup Path")
		Me.TxtBackupPath = Place(p(0), New TextBox, 124, 204, 300, 20)
		Me.cmdLocate = Place(p(0), New Button, 428, 203, 30, 22, "...")
		Me.chkCalculatetax = Place(p(0), New CheckBox, 124, 232, 130, 20, "Calculate Tax")
		Me.chkCalculateUIF = Place(p(0), New CheckBox, 260, 232, 130, 20, "Calculate UIF")
		Me.cmdChangeCompanyName = Place(p(0), New Button, 470, 10, 180, 26, "Change Company Name")
		Me.Frame8 = Place(p(0), New GroupBox, 10, 262, 340, 64, "Employer UIF")
		Me.Label4 = Place(Me.Frame8, New Label, 10, 26, 40, 20, "Rate")
		Me.txtUIFEmployerRate = Place(Me.Frame8, New TextBox, 54, 24, 80, 20)
		Me.optUIFPerc = Place(Me.Frame8, New RadioButton, 150, 24, 90, 20, "Percentage")
		Me.optUIFAmt = Place(Me.Frame8, New RadioButton, 244, 24, 80, 20, "Amount")
		Me.Frame9 = Place(p(0), New GroupBox, 364, 262, 340, 64, "Employee UIF")
		Me.Label9 = Place(Me.Frame9, New Label, 10, 26, 40, 20, "Rate")
		Me.txtUIFEmployeeRate = Place(Me.Frame9, New TextBox, 54, 24, 80, 20)
		Me.optEmployeeUIFPerc = Place(Me.Frame9, New RadioButton, 150, 24, 90, 20, "Percentage")
		Me.optEmployeeUIFAmount = Place(Me.Frame9, New RadioButton, 244, 24, 80, 20, "Amount")

		' Pay periods (the weekly fields take the monthly ones' places when shown)
		Me.Label10 = Place(p(1), New Label, 10, 14, 160, 20, "Pay Interval")
		Me.cboPayInterval = Place(p(1), New ComboBox, 176, 12, 120, 21)
		Me.cboPayInterval.Items.AddRange(New Object() {"Monthly", "Weekly", "Both"})
		Me.Label16 = Place(p(1), New Label, 10, 40, 160, 20, "Year")
		Me.txtYear = Place(p(1), New TextBox, 176, 38, 80, 20)
		Me.LblMonthlyPeriodNo = Place(p(1), New Label, 10, 66, 160, 20, "Monthly Period No")
		Me.txtMonthlyPeriodNo = Place(p(1), New TextBox, 176, 64, 80, 20)
		Me.lblMonthlyWorkingHours = Place(p(1), New Label, 10, 92, 160, 20, "Monthly Working Hours")
		Me.txtMonthlyWorkingHours = Place(p(1), New TextBox, 176, 90, 80, 20)
		Me.LblMonthlyPeriodsInYear = Place(p(1), New Label, 10, 118, 160, 20, "Monthly Periods in Year")
		Me.txtMonthlyPeriodsinYear = Place(p(1), New TextBox, 176, 116, 80, 20)
		Me.LblWeeklyPeriodNo = Place(p(1), New Label, 10, 144, 160, 20, "Weekly Period No")
		Me.txtWeeklyPeriodNo = Place(p(1), New TextBox, 176, 142, 80, 20)
		Me.lblWeeklyWorkingHours = Place(p(1), New Label, 10, 170, 160, 20, "Weekly Working Hours")
		Me.txtWeeklyWorkingHours = Place(p(1), New TextBox, 176, 168, 80, 20)
		Me.LblWeeklyPeriodsInYear = Place(p(1), New Label, 10, 196, 160, 20, "Weeks in Year")
		Me.txtWeeklyPeriodsInAYear = Place(p(1), New TextBox, 176, 194, 80, 20)
		Me.Label19 = Place(p(1), New Label, 10, 228, 160, 20, "UIF Ceiling")
		Me.txtUIFCeiling = Place(p(1), New TextBox, 176, 226, 80, 20)
		Me._lbl_1 = Place(p(1), New Label, 10, 254, 160, 20, "Week Starts (from Sunday)")
		Me.txtSundayDelta = Place(p(1), New TextBox, 176, 252, 80, 20)
		Me.chkUsePersonHours = Place(p(1), New CheckBox, 10, 282, 200, 20, "Use each employee's hours")
		Me.chk4ClockInstalled = Place(p(1), New CheckBox, 10, 306, 200, 20, "4CLOCK installed")
		Me.Frame11 = Place(p(1), New GroupBox, 320, 10, 400, 90, "Financial Year")
		Me.Label14 = Place(Me.Frame11, New Label, 10, 26, 50, 20, "From")
		Me.txtYearFrom = Place(Me.Frame11, New TextBox, 64, 24, 100, 20)
		Me.dtpYearFrom = Place(Me.Frame11, New AxMSComCtl2.AxDTPicker, 170, 24, 120, 20)
		Me.Label15 = Place(Me.Frame11, New Label, 10, 56, 50, 20, "To")
		Me.txtYearTo = Place(Me.Frame11, New TextBox, 64, 54, 100, 20)
		Me.dtpYearTo = Place(Me.Frame11, New AxMSComCtl2.AxDTPicker, 170, 54, 120, 20)

		' Tax tables and the company's earnings and deductions
		Me.Label3 = Place(p(2), New Label, 10, 12, 100, 20, "Pay Frequency")
		Me.cboPayFrequency = Place(p(2), New AxMSDataListLib.AxDataCombo, 114, 10, 160, 21)
		Me.cmdImportTaxTable = Place(p(2), New Button, 290, 8, 140, 24, "Import Tax Table")
		Me.lvwTaxTables = Place(p(2), New DataGridView With {.AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False}, 10, 38, 716, 170)
		Me.Column1 = New DataGridViewTextBoxColumn With {.HeaderText = "TaxID", .Visible = False}
		Me.Column2 = New DataGridViewTextBoxColumn With {.HeaderText = "Min"}
		Me.Column3 = New DataGridViewTextBoxColumn With {.HeaderText = "Max"}
		Me.Column4 = New DataGridViewTextBoxColumn With {.HeaderText = "Annual"}
		Me.Column5 = New DataGridViewTextBoxColumn With {.HeaderText = "Under 65"}
		Me.Column6 = New DataGridViewTextBoxColumn With {.HeaderText = "Over 65"}
		Me.Column7 = New DataGridViewTextBoxColumn With {.HeaderText = "Over 75"}
		Me.lvwTaxTables.Columns.AddRange(New DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
		Me.Frame6 = Place(p(2), New GroupBox, 10, 214, 352, 230, "Company Additions")
		Me.grdAdd = Place(Me.Frame6, New AxMSFlexGridLib.AxMSFlexGrid, 8, 20, 336, 170)
		Me.cmdAdd = Place(Me.Frame6, New Button, 176, 196, 80, 26, "&Add")
		Me.cmdDelete = Place(Me.Frame6, New Button, 264, 196, 80, 26, "&Delete")
		Me.Frame7 = Place(p(2), New GroupBox, 374, 214, 352, 230, "Company Subtractions")
		Me.grdSubtract = Place(Me.Frame7, New AxMSFlexGridLib.AxMSFlexGrid, 8, 20, 336, 170)
		Me.cmdAddSubs = Place(Me.Frame7, New Button, 176, 196, 80, 26, "A&dd")
		Me.cmdDelSubs = Place(Me.Frame7, New Button, 264, 196, 80, 26, "D&elete")

		' Leave and working days
		Me.Frame10 = Place(p(3), New GroupBox, 10, 10, 300, 110, "Working Days")
		Me.chkMonday = Place(Me.Frame10, New CheckBox, 10, 22, 90, 20, "Monday")
		Me.chkTuesday = Place(Me.Frame10, New CheckBox, 10, 44, 90, 20, "Tuesday")
		Me.chkWednesday = Place(Me.Frame10, New CheckBox, 10, 66, 90, 20, "Wednesday")
		Me.chkThursday = Place(Me.Frame10, New CheckBox, 10, 88, 90, 20, "Thursday")
		Me.chkFriday = Place(Me.Frame10, New CheckBox, 110, 22, 90, 20, "Friday")
		Me.ChkSaturday = Place(Me.Frame10, New CheckBox, 110, 44, 90, 20, "Saturday")
		Me.chkSunday = Place(Me.Frame10, New CheckBox, 110, 66, 90, 20, "Sunday")
		Me.Label13 = Place(p(3), New Label, 10, 134, 160, 20, "Weekly Pay Day")
		Me.cboWeekPayDay = Place(p(3), New AxMSDataListLib.AxDataCombo, 176, 132, 134, 21)
		Me.Label17 = Place(p(3), New Label, 10, 162, 160, 20, "Annual Leave Due After")
		Me.txtAnnualLeaveDueAfter = Place(p(3), New TextBox, 176, 160, 60, 20)
		Me.chkCarryOver = Place(p(3), New CheckBox, 10, 190, 240, 20, "Carry over leave days")

		' Pole display
		Me._lbl_13 = Place(p(4), New Label, 10, 14, 130, 20, "Serial Port")
		Me.cmbCommPort = Place(p(4), New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 146, 12, 130, 21)
		Me.cmbCommPort.Items.AddRange(New Object() {"[Not Installed]", "Serial Port 1", "Serial Port 2", "Serial Port 3"})
		Me._lbl_16 = Place(p(4), New Label, 10, 40, 130, 20, "Data Bits")
		Me.cmbDataBits = Place(p(4), New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 146, 38, 80, 21)
		Me.cmbDataBits.Items.AddRange(New Object() {"4", "5", "6", "7", "8"})
		Me._lbl_17 = Place(p(4), New Label, 10, 66, 130, 20, "Stop Bits")
		Me.cmbStopBits = Place(p(4), New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 146, 64, 80, 21)
		Me.cmbStopBits.Items.AddRange(New Object() {"1", "2"})
		Me._lbl_18 = Place(p(4), New Label, 10, 92, 130, 20, "Parity")
		Me.cmbParity = Place(p(4), New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 146, 90, 80, 21)
		Me.cmbParity.Items.AddRange(New Object() {"N", "E", "O"})
		Me._lbl_19 = Place(p(4), New Label, 10, 118, 130, 20, "Baud Rate")
		Me.cmbBaudRate = Place(p(4), New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 146, 116, 80, 21)
		Me.cmbBaudRate.Items.AddRange(New Object() {"9600", "14400", "19200", "38400"})
		Me.chkPolePlainText = Place(p(4), New CheckBox, 10, 146, 200, 20, "Plain text on the pole")
		Me._lbl_14 = Place(p(4), New Label, 10, 174, 130, 20, "Display Delay")
		Me.txtPoleDisplayDelay = Place(p(4), New TextBox, 146, 172, 60, 20)

		' Leave types (only the duration column is edited)
		Me.lvwLeaveTypes = Place(p(5), New DataGridView With {.AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False}, 10, 10, 500, 300)
		Me.Column8 = New DataGridViewTextBoxColumn With {.HeaderText = "ID", .ReadOnly = True}
		Me.Column9 = New DataGridViewTextBoxColumn With {.HeaderText = "Leave Type", .ReadOnly = True, .Width = 240}
		Me.Column10 = New DataGridViewTextBoxColumn With {.HeaderText = "Duration"}
		Me.lvwLeaveTypes.Columns.AddRange(New DataGridViewColumn() {Me.Column8, Me.Column9, Me.Column10})

		Me.CommonDialogTax = Place(Me, New AxMSComDlg.AxCommonDialog, 0, 0, 0, 0)
		Me.CommonDialogTax.Visible = False
		Me.ProgressBar1 = Place(Me, New ProgressBar, 8, 498, 400, 24)
		Me.cmdExit = Place(Me, New Button, 580, 496, 80, 28, "&Save")
		Me.cmdUndo = Place(Me, New Button, 668, 496, 84, 28, "&Cancel")
		Me.StatusBar1 = New AxMSComctlLib.AxStatusBar
		Me.StatusBar1.Visible = False
		Me.Controls.Add(Me.StatusBar1)
		Me.ClientSize = New System.Drawing.Size(760, 556)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Company Parameters"
		Me.ResumeLayout(False)
	End Sub
End Class
