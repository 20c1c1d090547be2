Partial Class frmConfigure
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigure))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtPeriod = New System.Windows.Forms.TextBox
        Me.txtNormalHours = New System.Windows.Forms.TextBox
        Me.txtUIFCeiling = New System.Windows.Forms.TextBox
        Me.txtSundayDelta = New System.Windows.Forms.TextBox
        Me.txtPeriodsinYear = New System.Windows.Forms.TextBox
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.txtWeeklyHours = New System.Windows.Forms.TextBox
        Me.txtWeeklyPeriodsInAYear = New System.Windows.Forms.TextBox
        Me.txtWeeklyPeriodNo = New System.Windows.Forms.TextBox
        Me.cmdUndo = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtEmployerContr = New System.Windows.Forms.TextBox
        Me.txtEmployeeContr = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPoleDisplayDelay = New System.Windows.Forms.TextBox
        Me.tmrUnload = New System.Windows.Forms.Timer(Me.components)
        Me.chkPolePlainText = New System.Windows.Forms.CheckBox
        Me.cmbCommPort = New System.Windows.Forms.ComboBox
        Me.cmbDataBits = New System.Windows.Forms.ComboBox
        Me.cmbStopBits = New System.Windows.Forms.ComboBox
        Me.cmbParity = New System.Windows.Forms.ComboBox
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.parameters_Default = New System.Windows.Forms.Button
        Me.cmdUndo1 = New System.Windows.Forms.Button
        Me.cmdExit1 = New System.Windows.Forms.Button
        Me.CommonDialog1 = New AxMSComDlg.AxCommonDialog
        Me.cboPayFrequency = New AxMSDataListLib.AxDataCombo
        Me._lbl_0 = New System.Windows.Forms.Label
        Me._lbl_1 = New System.Windows.Forms.Label
        Me._lbl_2 = New System.Windows.Forms.Label
        Me._lbl_3 = New System.Windows.Forms.Label
        Me._lbl_4 = New System.Windows.Forms.Label
        Me._lbl_5 = New System.Windows.Forms.Label
        Me._lbl_8 = New System.Windows.Forms.Label
        Me._lbl_9 = New System.Windows.Forms.Label
        Me._lbl_15 = New System.Windows.Forms.Label
        Me._lbl_7 = New System.Windows.Forms.Label
        Me._lbl_6 = New System.Windows.Forms.Label
        Me._Shape1_0 = New System.Windows.Forms.Label
        Me._lblHead_0 = New System.Windows.Forms.Label
        Me._lblHead_6 = New System.Windows.Forms.Label
        Me._lbl_10 = New System.Windows.Forms.Label
        Me._lbl_11 = New System.Windows.Forms.Label
        Me._lbl_12 = New System.Windows.Forms.Label
        Me._lbl_13 = New System.Windows.Forms.Label
        Me._lbl_14 = New System.Windows.Forms.Label
        Me._Shape1_6 = New System.Windows.Forms.Label
        Me.Shape1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblHead = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Frame1.SuspendLayout()
        CType(Me.CommonDialog1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPayFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPeriod
        '
        Me.txtPeriod.AcceptsReturn = True
        Me.txtPeriod.BackColor = System.Drawing.SystemColors.Window
        Me.txtPeriod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPeriod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeriod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPeriod.Location = New System.Drawing.Point(173, 124)
        Me.txtPeriod.MaxLength = 0
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPeriod.Size = New System.Drawing.Size(166, 20)
        Me.txtPeriod.TabIndex = 36
        '
        'txtNormalHours
        '
        Me.txtNormalHours.AcceptsReturn = True
        Me.txtNormalHours.BackColor = System.Drawing.SystemColors.Window
        Me.txtNormalHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNormalHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNormalHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNormalHours.Location = New System.Drawing.Point(173, 145)
        Me.txtNormalHours.MaxLength = 0
        Me.txtNormalHours.Name = "txtNormalHours"
        Me.txtNormalHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNormalHours.Size = New System.Drawing.Size(166, 20)
        Me.txtNormalHours.TabIndex = 35
        '
        'txtUIFCeiling
        '
        Me.txtUIFCeiling.AcceptsReturn = True
        Me.txtUIFCeiling.BackColor = System.Drawing.SystemColors.Window
        Me.txtUIFCeiling.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUIFCeiling.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUIFCeiling.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUIFCeiling.Location = New System.Drawing.Point(173, 167)
        Me.txtUIFCeiling.MaxLength = 0
        Me.txtUIFCeiling.Name = "txtUIFCeiling"
        Me.txtUIFCeiling.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUIFCeiling.Size = New System.Drawing.Size(166, 20)
        Me.txtUIFCeiling.TabIndex = 34
        '
        'txtSundayDelta
        '
        Me.txtSundayDelta.AcceptsReturn = True
        Me.txtSundayDelta.BackColor = System.Drawing.SystemColors.Window
        Me.txtSundayDelta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSundayDelta.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSundayDelta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSundayDelta.Location = New System.Drawing.Point(173, 190)
        Me.txtSundayDelta.MaxLength = 0
        Me.txtSundayDelta.Name = "txtSundayDelta"
        Me.txtSundayDelta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSundayDelta.Size = New System.Drawing.Size(166, 20)
        Me.txtSundayDelta.TabIndex = 33
        '
        'txtPeriodsinYear
        '
        Me.txtPeriodsinYear.AcceptsReturn = True
        Me.txtPeriodsinYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtPeriodsinYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPeriodsinYear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeriodsinYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPeriodsinYear.Location = New System.Drawing.Point(173, 212)
        Me.txtPeriodsinYear.MaxLength = 0
        Me.txtPeriodsinYear.Name = "txtPeriodsinYear"
        Me.txtPeriodsinYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPeriodsinYear.Size = New System.Drawing.Size(166, 20)
        Me.txtPeriodsinYear.TabIndex = 32
        '
        'txtYear
        '
        Me.txtYear.AcceptsReturn = True
        Me.txtYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYear.Location = New System.Drawing.Point(173, 236)
        Me.txtYear.MaxLength = 0
        Me.txtYear.Name = "txtYear"
        Me.txtYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYear.Size = New System.Drawing.Size(166, 20)
        Me.txtYear.TabIndex = 31
        '
        'txtWeeklyHours
        '
        Me.txtWeeklyHours.AcceptsReturn = True
        Me.txtWeeklyHours.BackColor = System.Drawing.SystemColors.Window
        Me.txtWeeklyHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWeeklyHours.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeklyHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWeeklyHours.Location = New System.Drawing.Point(173, 259)
        Me.txtWeeklyHours.MaxLength = 0
        Me.txtWeeklyHours.Name = "txtWeeklyHours"
        Me.txtWeeklyHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWeeklyHours.Size = New System.Drawing.Size(166, 20)
        Me.txtWeeklyHours.TabIndex = 30
        '
        'txtWeeklyPeriodsInAYear
        '
        Me.txtWeeklyPeriodsInAYear.AcceptsReturn = True
        Me.txtWeeklyPeriodsInAYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtWeeklyPeriodsInAYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWeeklyPeriodsInAYear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeklyPeriodsInAYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWeeklyPeriodsInAYear.Location = New System.Drawing.Point(173, 283)
        Me.txtWeeklyPeriodsInAYear.MaxLength = 0
        Me.txtWeeklyPeriodsInAYear.Name = "txtWeeklyPeriodsInAYear"
        Me.txtWeeklyPeriodsInAYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWeeklyPeriodsInAYear.Size = New System.Drawing.Size(166, 20)
        Me.txtWeeklyPeriodsInAYear.TabIndex = 29
        '
        'txtWeeklyPeriodNo
        '
        Me.txtWeeklyPeriodNo.AcceptsReturn = True
        Me.txtWeeklyPeriodNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtWeeklyPeriodNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWeeklyPeriodNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeklyPeriodNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWeeklyPeriodNo.Location = New System.Drawing.Point(173, 310)
        Me.txtWeeklyPeriodNo.MaxLength = 0
        Me.txtWeeklyPeriodNo.Name = "txtWeeklyPeriodNo"
        Me.txtWeeklyPeriodNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWeeklyPeriodNo.Size = New System.Drawing.Size(166, 20)
        Me.txtWeeklyPeriodNo.TabIndex = 28
        '
        'cmdUndo
        '
        Me.cmdUndo.BackColor = System.Drawing.Color.White
        Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo.Location = New System.Drawing.Point(10, 343)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo.Size = New System.Drawing.Size(112, 53)
        Me.cmdUndo.TabIndex = 27
        Me.cmdUndo.Text = "&Undo"
        Me.cmdUndo.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(288, 344)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(112, 51)
        Me.cmdExit.TabIndex = 26
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame1.Controls.Add(Me.txtEmployerContr)
        Me.Frame1.Controls.Add(Me.txtEmployeeContr)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(24, 448)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(377, 61)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "UIF Contribution"
        '
        'txtEmployerContr
        '
        Me.txtEmployerContr.AcceptsReturn = True
        Me.txtEmployerContr.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerContr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmployerContr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerContr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmployerContr.Location = New System.Drawing.Point(146, 37)
        Me.txtEmployerContr.MaxLength = 0
        Me.txtEmployerContr.Name = "txtEmployerContr"
        Me.txtEmployerContr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmployerContr.Size = New System.Drawing.Size(166, 20)
        Me.txtEmployerContr.TabIndex = 23
        '
        'txtEmployeeContr
        '
        Me.txtEmployeeContr.AcceptsReturn = True
        Me.txtEmployeeContr.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeContr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmployeeContr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeContr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmployeeContr.Location = New System.Drawing.Point(146, 15)
        Me.txtEmployeeContr.MaxLength = 0
        Me.txtEmployeeContr.Name = "txtEmployeeContr"
        Me.txtEmployeeContr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmployeeContr.Size = New System.Drawing.Size(166, 20)
        Me.txtEmployeeContr.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(125, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Employer Contribution (%)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(125, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Employee Contribution (%)"
        '
        'txtPoleDisplayDelay
        '
        Me.txtPoleDisplayDelay.AcceptsReturn = True
        Me.txtPoleDisplayDelay.BackColor = System.Drawing.SystemColors.Window
        Me.txtPoleDisplayDelay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPoleDisplayDelay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoleDisplayDelay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoleDisplayDelay.Location = New System.Drawing.Point(165, 72)
        Me.txtPoleDisplayDelay.MaxLength = 0
        Me.txtPoleDisplayDelay.Name = "txtPoleDisplayDelay"
        Me.txtPoleDisplayDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPoleDisplayDelay.Size = New System.Drawing.Size(166, 20)
        Me.txtPoleDisplayDelay.TabIndex = 17
        '
        'tmrUnload
        '
        Me.tmrUnload.Interval = 1
        '
        'chkPolePlainText
        '
        Me.chkPolePlainText.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkPolePlainText.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPolePlainText.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPolePlainText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPolePlainText.Location = New System.Drawing.Point(165, 50)
        Me.chkPolePlainText.Name = "chkPolePlainText"
        Me.chkPolePlainText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPolePlainText.Size = New System.Drawing.Size(217, 24)
        Me.chkPolePlainText.TabIndex = 15
        Me.chkPolePlainText.Text = "Pole supports plain text"
        Me.chkPolePlainText.UseVisualStyleBackColor = False
        '
        'cmbCommPort
        '
        Me.cmbCommPort.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCommPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCommPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCommPort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCommPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCommPort.Items.AddRange(New Object() {"[Not Installed]", "Serial Port 1", "Serial Port 2", "Serial Port 3"})
        Me.cmbCommPort.Location = New System.Drawing.Point(165, 28)
        Me.cmbCommPort.Name = "cmbCommPort"
        Me.cmbCommPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCommPort.Size = New System.Drawing.Size(233, 22)
        Me.cmbCommPort.TabIndex = 8
        '
        'cmbDataBits
        '
        Me.cmbDataBits.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDataBits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataBits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDataBits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDataBits.Items.AddRange(New Object() {"4", "5", "6", "7", "8"})
        Me.cmbDataBits.Location = New System.Drawing.Point(148, 646)
        Me.cmbDataBits.Name = "cmbDataBits"
        Me.cmbDataBits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDataBits.Size = New System.Drawing.Size(233, 22)
        Me.cmbDataBits.TabIndex = 7
        '
        'cmbStopBits
        '
        Me.cmbStopBits.BackColor = System.Drawing.SystemColors.Window
        Me.cmbStopBits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStopBits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cmbStopBits.Location = New System.Drawing.Point(148, 671)
        Me.cmbStopBits.Name = "cmbStopBits"
        Me.cmbStopBits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbStopBits.Size = New System.Drawing.Size(233, 22)
        Me.cmbStopBits.TabIndex = 6
        '
        'cmbParity
        '
        Me.cmbParity.BackColor = System.Drawing.SystemColors.Window
        Me.cmbParity.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbParity.Items.AddRange(New Object() {"N", "E", "O"})
        Me.cmbParity.Location = New System.Drawing.Point(148, 695)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbParity.Size = New System.Drawing.Size(233, 22)
        Me.cmbParity.TabIndex = 5
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBaudRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaudRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBaudRate.Items.AddRange(New Object() {"9600", "14400", "19200", "38400"})
        Me.cmbBaudRate.Location = New System.Drawing.Point(148, 719)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBaudRate.Size = New System.Drawing.Size(233, 22)
        Me.cmbBaudRate.TabIndex = 4
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(130, 785)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(81, 25)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save Settings"
        Me.cmdSave.UseVisualStyleBackColor = False
        Me.cmdSave.Visible = False
        '
        'parameters_Default
        '
        Me.parameters_Default.BackColor = System.Drawing.SystemColors.Control
        Me.parameters_Default.Cursor = System.Windows.Forms.Cursors.Default
        Me.parameters_Default.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.parameters_Default.ForeColor = System.Drawing.SystemColors.ControlText
        Me.parameters_Default.Location = New System.Drawing.Point(149, 722)
        Me.parameters_Default.Name = "parameters_Default"
        Me.parameters_Default.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.parameters_Default.Size = New System.Drawing.Size(89, 25)
        Me.parameters_Default.TabIndex = 2
        Me.parameters_Default.Text = "Default Settings"
        Me.parameters_Default.UseVisualStyleBackColor = False
        Me.parameters_Default.Visible = False
        '
        'cmdUndo1
        '
        Me.cmdUndo1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUndo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo1.Location = New System.Drawing.Point(40, 422)
        Me.cmdUndo1.Name = "cmdUndo1"
        Me.cmdUndo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo1.Size = New System.Drawing.Size(102, 31)
        Me.cmdUndo1.TabIndex = 0
        Me.cmdUndo1.TabStop = False
        Me.cmdUndo1.Text = "&Undo"
        Me.cmdUndo1.UseVisualStyleBackColor = False
        '
        'cmdExit1
        '
        Me.cmdExit1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit1.Location = New System.Drawing.Point(301, 419)
        Me.cmdExit1.Name = "cmdExit1"
        Me.cmdExit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit1.Size = New System.Drawing.Size(102, 31)
        Me.cmdExit1.TabIndex = 1
        Me.cmdExit1.Text = "E&xit"
        Me.cmdExit1.UseVisualStyleBackColor = False
        '
        'CommonDialog1
        '
        Me.CommonDialog1.Enabled = True
        Me.CommonDialog1.Location = New System.Drawing.Point(170, 745)
        Me.CommonDialog1.Name = "CommonDialog1"
        Me.CommonDialog1.OcxState = CType(resources.GetObject("CommonDialog1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CommonDialog1.Size = New System.Drawing.Size(32, 32)
        Me.CommonDialog1.TabIndex = 37
        '
        'cboPayFrequency
        '
        Me.cboPayFrequency.Location = New System.Drawing.Point(118, 405)
        Me.cboPayFrequency.Name = "cboPayFrequency"
        Me.cboPayFrequency.OcxState = CType(resources.GetObject("cboPayFrequency.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cboPayFrequency.RowSource = Nothing
        Me.cboPayFrequency.Size = New System.Drawing.Size(167, 21)
        Me.cboPayFrequency.TabIndex = 25
        Me.cboPayFrequency.Visible = False
        '
        '_lbl_0
        '
        Me._lbl_0.BackColor = System.Drawing.Color.Transparent
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
        Me._lbl_0.Location = New System.Drawing.Point(56, 126)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(102, 13)
        Me._lbl_0.TabIndex = 45
        Me._lbl_0.Text = "Monthly Period No."
        Me._lbl_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_1
        '
        Me._lbl_1.BackColor = System.Drawing.Color.Transparent
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
        Me._lbl_1.Location = New System.Drawing.Point(16, 148)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(142, 13)
        Me._lbl_1.TabIndex = 44
        Me._lbl_1.Text = "Monthly Working Hours"
        Me._lbl_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_2
        '
        Me._lbl_2.BackColor = System.Drawing.Color.Transparent
        Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
        Me._lbl_2.Location = New System.Drawing.Point(56, 169)
        Me._lbl_2.Name = "_lbl_2"
        Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_2.Size = New System.Drawing.Size(102, 13)
        Me._lbl_2.TabIndex = 43
        Me._lbl_2.Text = "UIF Ceiling"
        Me._lbl_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_3
        '
        Me._lbl_3.BackColor = System.Drawing.Color.Transparent
        Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
        Me._lbl_3.Location = New System.Drawing.Point(33, 192)
        Me._lbl_3.Name = "_lbl_3"
        Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_3.Size = New System.Drawing.Size(125, 13)
        Me._lbl_3.TabIndex = 42
        Me._lbl_3.Text = "start of week from sunday"
        Me._lbl_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_4
        '
        Me._lbl_4.BackColor = System.Drawing.Color.Transparent
        Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_4, CType(4, Short))
        Me._lbl_4.Location = New System.Drawing.Point(16, 214)
        Me._lbl_4.Name = "_lbl_4"
        Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_4.Size = New System.Drawing.Size(142, 13)
        Me._lbl_4.TabIndex = 41
        Me._lbl_4.Text = "Periods in Year (Monthly)"
        Me._lbl_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_5
        '
        Me._lbl_5.BackColor = System.Drawing.Color.Transparent
        Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_5, CType(5, Short))
        Me._lbl_5.Location = New System.Drawing.Point(122, 237)
        Me._lbl_5.Name = "_lbl_5"
        Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_5.Size = New System.Drawing.Size(36, 13)
        Me._lbl_5.TabIndex = 40
        Me._lbl_5.Text = "Year"
        Me._lbl_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_8
        '
        Me._lbl_8.BackColor = System.Drawing.Color.Transparent
        Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_8, CType(8, Short))
        Me._lbl_8.Location = New System.Drawing.Point(20, 259)
        Me._lbl_8.Name = "_lbl_8"
        Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_8.Size = New System.Drawing.Size(138, 15)
        Me._lbl_8.TabIndex = 39
        Me._lbl_8.Text = "Weekly Working Hours"
        Me._lbl_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_9
        '
        Me._lbl_9.BackColor = System.Drawing.Color.Transparent
        Me._lbl_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_9, CType(9, Short))
        Me._lbl_9.Location = New System.Drawing.Point(22, 283)
        Me._lbl_9.Name = "_lbl_9"
        Me._lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_9.Size = New System.Drawing.Size(136, 15)
        Me._lbl_9.TabIndex = 38
        Me._lbl_9.Text = "Periods in Year(Weekly)"
        Me._lbl_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_15
        '
        Me._lbl_15.BackColor = System.Drawing.Color.Transparent
        Me._lbl_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_15, CType(15, Short))
        Me._lbl_15.Location = New System.Drawing.Point(17, 309)
        Me._lbl_15.Name = "_lbl_15"
        Me._lbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_15.Size = New System.Drawing.Size(141, 15)
        Me._lbl_15.TabIndex = 37
        Me._lbl_15.Text = "Weekly Period No. "
        Me._lbl_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_7
        '
        Me._lbl_7.BackColor = System.Drawing.Color.Transparent
        Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_7, CType(7, Short))
        Me._lbl_7.Location = New System.Drawing.Point(24, 403)
        Me._lbl_7.Name = "_lbl_7"
        Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_7.Size = New System.Drawing.Size(74, 15)
        Me._lbl_7.TabIndex = 24
        Me._lbl_7.Text = "Pay Intervals"
        Me._lbl_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_7.Visible = False
        '
        '_lbl_6
        '
        Me._lbl_6.BackColor = System.Drawing.Color.Transparent
        Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_6, CType(6, Short))
        Me._lbl_6.Location = New System.Drawing.Point(48, 75)
        Me._lbl_6.Name = "_lbl_6"
        Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_6.Size = New System.Drawing.Size(102, 13)
        Me._lbl_6.TabIndex = 18
        Me._lbl_6.Text = "Delay (Seconds):"
        Me._lbl_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Shape1_0
        '
        Me._Shape1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Shape1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.SetIndex(Me._Shape1_0, CType(0, Short))
        Me._Shape1_0.Location = New System.Drawing.Point(6, 117)
        Me._Shape1_0.Name = "_Shape1_0"
        Me._Shape1_0.Size = New System.Drawing.Size(397, 220)
        Me._Shape1_0.TabIndex = 46
        '
        '_lblHead_0
        '
        Me._lblHead_0.AutoSize = True
        Me._lblHead_0.BackColor = System.Drawing.Color.Transparent
        Me._lblHead_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHead_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHead_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHead.SetIndex(Me._lblHead_0, CType(0, Short))
        Me._lblHead_0.Location = New System.Drawing.Point(8, 102)
        Me._lblHead_0.Name = "_lblHead_0"
        Me._lblHead_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHead_0.Size = New System.Drawing.Size(97, 14)
        Me._lblHead_0.TabIndex = 16
        Me._lblHead_0.Text = "&2. Company Data"
        '
        '_lblHead_6
        '
        Me._lblHead_6.AutoSize = True
        Me._lblHead_6.BackColor = System.Drawing.Color.Transparent
        Me._lblHead_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHead_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblHead_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHead.SetIndex(Me._lblHead_6, CType(6, Short))
        Me._lblHead_6.Location = New System.Drawing.Point(4, 2)
        Me._lblHead_6.Name = "_lblHead_6"
        Me._lblHead_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHead_6.Size = New System.Drawing.Size(178, 14)
        Me._lblHead_6.TabIndex = 14
        Me._lblHead_6.Text = "&1. POS Display Pole Parameters"
        '
        '_lbl_10
        '
        Me._lbl_10.BackColor = System.Drawing.Color.Transparent
        Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_10, CType(10, Short))
        Me._lbl_10.Location = New System.Drawing.Point(48, 31)
        Me._lbl_10.Name = "_lbl_10"
        Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_10.Size = New System.Drawing.Size(102, 13)
        Me._lbl_10.TabIndex = 13
        Me._lbl_10.Text = "Communication Port:"
        Me._lbl_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_11
        '
        Me._lbl_11.BackColor = System.Drawing.Color.Transparent
        Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_11, CType(11, Short))
        Me._lbl_11.Location = New System.Drawing.Point(52, 695)
        Me._lbl_11.Name = "_lbl_11"
        Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_11.Size = New System.Drawing.Size(70, 13)
        Me._lbl_11.TabIndex = 12
        Me._lbl_11.Text = "Parity:"
        '
        '_lbl_12
        '
        Me._lbl_12.BackColor = System.Drawing.Color.Transparent
        Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_12, CType(12, Short))
        Me._lbl_12.Location = New System.Drawing.Point(52, 647)
        Me._lbl_12.Name = "_lbl_12"
        Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_12.Size = New System.Drawing.Size(70, 13)
        Me._lbl_12.TabIndex = 11
        Me._lbl_12.Text = "Data Bits:"
        '
        '_lbl_13
        '
        Me._lbl_13.BackColor = System.Drawing.Color.Transparent
        Me._lbl_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_13, CType(13, Short))
        Me._lbl_13.Location = New System.Drawing.Point(52, 671)
        Me._lbl_13.Name = "_lbl_13"
        Me._lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_13.Size = New System.Drawing.Size(62, 13)
        Me._lbl_13.TabIndex = 10
        Me._lbl_13.Text = "Stop Bits:"
        '
        '_lbl_14
        '
        Me._lbl_14.BackColor = System.Drawing.Color.Transparent
        Me._lbl_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_14, CType(14, Short))
        Me._lbl_14.Location = New System.Drawing.Point(52, 719)
        Me._lbl_14.Name = "_lbl_14"
        Me._lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_14.Size = New System.Drawing.Size(70, 13)
        Me._lbl_14.TabIndex = 9
        Me._lbl_14.Text = "Baud Rate:"
        '
        '_Shape1_6
        '
        Me._Shape1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Shape1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.SetIndex(Me._Shape1_6, CType(6, Short))
        Me._Shape1_6.Location = New System.Drawing.Point(5, 18)
        Me._Shape1_6.Name = "_Shape1_6"
        Me._Shape1_6.Size = New System.Drawing.Size(397, 78)
        Me._Shape1_6.TabIndex = 47
        '
        'frmConfigure
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(404, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtPeriod)
        Me.Controls.Add(Me.txtNormalHours)
        Me.Controls.Add(Me.txtUIFCeiling)
        Me.Controls.Add(Me.txtSundayDelta)
        Me.Controls.Add(Me.txtPeriodsinYear)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.txtWeeklyHours)
        Me.Controls.Add(Me.txtWeeklyPeriodsInAYear)
        Me.Controls.Add(Me.txtWeeklyPeriodNo)
        Me.Controls.Add(Me.cmdUndo)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.txtPoleDisplayDelay)
        Me.Controls.Add(Me.chkPolePlainText)
        Me.Controls.Add(Me.cmbCommPort)
        Me.Controls.Add(Me.cmbDataBits)
        Me.Controls.Add(Me.cmbStopBits)
        Me.Controls.Add(Me.cmbParity)
        Me.Controls.Add(Me.cmbBaudRate)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.parameters_Default)
        Me.Controls.Add(Me.cmdUndo1)
        Me.Controls.Add(Me.cmdExit1)
        Me.Controls.Add(Me.CommonDialog1)
        Me.Controls.Add(Me.cboPayFrequency)
        Me.Controls.Add(Me._lbl_0)
        Me.Controls.Add(Me._lbl_1)
        Me.Controls.Add(Me._lbl_2)
        Me.Controls.Add(Me._lbl_3)
        Me.Controls.Add(Me._lbl_4)
        Me.Controls.Add(Me._lbl_5)
        Me.Controls.Add(Me._lbl_8)
        Me.Controls.Add(Me._lbl_9)
        Me.Controls.Add(Me._lbl_15)
        Me.Controls.Add(Me._lbl_7)
        Me.Controls.Add(Me._lbl_6)
        Me.Controls.Add(Me._Shape1_0)
        Me.Controls.Add(Me._lblHead_0)
        Me.Controls.Add(Me._lblHead_6)
        Me.Controls.Add(Me._lbl_10)
        Me.Controls.Add(Me._lbl_11)
        Me.Controls.Add(Me._lbl_12)
        Me.Controls.Add(Me._lbl_13)
        Me.Controls.Add(Me._lbl_14)
        Me.Controls.Add(Me._Shape1_6)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigure"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CommonDialog1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPayFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtPeriod As System.Windows.Forms.TextBox
	Public WithEvents txtNormalHours As System.Windows.Forms.TextBox
    Public WithEvents txtUIFCeiling As System.Windows.Forms.TextBox
    Public WithEvents txtSundayDelta As System.Windows.Forms.TextBox
	Public WithEvents txtPeriodsinYear As System.Windows.Forms.TextBox
    Public WithEvents txtYear As System.Windows.Forms.TextBox
	Public WithEvents txtWeeklyHours As System.Windows.Forms.TextBox
	Public WithEvents txtWeeklyPeriodsInAYear As System.Windows.Forms.TextBox
	Public WithEvents txtWeeklyPeriodNo As System.Windows.Forms.TextBox
	Public WithEvents cmdUndo As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents txtEmployerContr As System.Windows.Forms.TextBox
	Public WithEvents txtEmployeeContr As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtPoleDisplayDelay As System.Windows.Forms.TextBox
	Public WithEvents tmrUnload As System.Windows.Forms.Timer
	Public WithEvents chkPolePlainText As System.Windows.Forms.CheckBox
	Public WithEvents cmbCommPort As System.Windows.Forms.ComboBox
	Public WithEvents cmbDataBits As System.Windows.Forms.ComboBox
	Public WithEvents cmbStopBits As System.Windows.Forms.ComboBox
	Public WithEvents cmbParity As System.Windows.Forms.ComboBox
	Public WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents parameters_Default As System.Windows.Forms.Button
	Public WithEvents cmdUndo1 As System.Windows.Forms.Button
	Public WithEvents cmdExit1 As System.Windows.Forms.Button
	Public WithEvents CommonDialog1 As AxMSComDlg.AxCommonDialog
	Public WithEvents cboPayFrequency As AxMSDataListLib.AxDataCombo
	Public WithEvents _lbl_0 As System.Windows.Forms.Label
	Public WithEvents _lbl_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_5 As System.Windows.Forms.Label
	Public WithEvents _lbl_8 As System.Windows.Forms.Label
	Public WithEvents _lbl_9 As System.Windows.Forms.Label
	Public WithEvents _lbl_15 As System.Windows.Forms.Label
	Public WithEvents _lbl_7 As System.Windows.Forms.Label
	Public WithEvents _lbl_6 As System.Windows.Forms.Label
	Public WithEvents _Shape1_0 As System.Windows.Forms.Label
	Public WithEvents _lblHead_0 As System.Windows.Forms.Label
	Public WithEvents _lblHead_6 As System.Windows.Forms.Label
	Public WithEvents _lbl_10 As System.Windows.Forms.Label
	Public WithEvents _lbl_11 As System.Windows.Forms.Label
	Public WithEvents _lbl_12 As System.Windows.Forms.Label
	Public WithEvents _lbl_13 As System.Windows.Forms.Label
	Public WithEvents _lbl_14 As System.Windows.Forms.Label
	Public WithEvents _Shape1_6 As System.Windows.Forms.Label
	Public WithEvents Shape1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblHead As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region
End Class
