Partial Class frmLeaveTaken
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtEndDate As System.Windows.Forms.TextBox
	Public WithEvents txtStartDate As System.Windows.Forms.TextBox
	Public WithEvents DTPicker1 As AxMSComCtl2.AxDTPicker
	Public WithEvents txtDaysDue As System.Windows.Forms.TextBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cboLeaveTypes As AxMSDataListLib.AxDataCombo
	Public WithEvents txtDays As System.Windows.Forms.TextBox
	Public WithEvents DTPicker2 As AxMSComCtl2.AxDTPicker
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLeaveTaken))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.txtEndDate = New System.Windows.Forms.TextBox()
		Me.txtStartDate = New System.Windows.Forms.TextBox()
		Me.DTPicker1 = New AxMSComCtl2.AxDTPicker()
		Me.txtDaysDue = New System.Windows.Forms.TextBox()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cboLeaveTypes = New AxMSDataListLib.AxDataCombo()
		Me.txtDays = New System.Windows.Forms.TextBox()
		Me.DTPicker2 = New AxMSComCtl2.AxDTPicker()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		CType(Me.DTPicker1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboLeaveTypes, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DTPicker2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Leave Days"
		Me.ClientSize = New System.Drawing.Size(352, 222)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.Icon = CType(resources.GetObject("frmLeaveTaken.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.BackgroundImage = CType(resources.GetObject("frmLeaveTaken.BackgroundImage"), System.Drawing.Image)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmLeaveTaken"
		Me.txtEndDate.AutoSize = False
		Me.txtEndDate.Size = New System.Drawing.Size(118, 20)
		Me.txtEndDate.Location = New System.Drawing.Point(132, 161)
		Me.txtEndDate.ReadOnly = True
		Me.txtEndDate.TabIndex = 11
		Me.txtEndDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEndDate.AcceptsReturn = True
		Me.txtEndDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtEndDate.BackColor = System.Drawing.SystemColors.Window
		Me.txtEndDate.CausesValidation = True
		Me.txtEndDate.Enabled = True
		Me.txtEndDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEndDate.HideSelection = True
		Me.txtEndDate.MaxLength = 0
		Me.txtEndDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEndDate.MultiLine = False
		Me.txtEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEndDate.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtEndDate.TabStop = True
		Me.txtEndDate.Visible = True
		Me.txtEndDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtEndDate.Name = "txtEndDate"
		Me.txtStartDate.AutoSize = False
		Me.txtStartDate.Size = New System.Drawing.Size(118, 20)
		Me.txtStartDate.Location = New System.Drawing.Point(132, 135)
		Me.txtStartDate.ReadOnly = True
		Me.txtStartDate.TabIndex = 9
		Me.txtStartDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStartDate.AcceptsReturn = True
		Me.txtStartDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtStartDate.BackColor = System.Drawing.SystemColors.Window
		Me.txtStartDate.CausesValidation = True
		Me.txtStartDate.Enabled = True
		Me.txtStartDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStartDate.HideSelection = True
		Me.txtStartDate.MaxLength = 0
		Me.txtStartDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStartDate.MultiLine = False
		Me.txtStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStartDate.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtStartDate.TabStop = True
		Me.txtStartDate.Visible = True
		Me.txtStartDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtStartDate.Name = "txtStartDate"
		Me.DTPicker1.OcxState = CType(resources.GetObject("DTPicker1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DTPicker1.Size = New System.Drawing.Size(20, 20)
		Me.DTPicker1.Location = New System.Drawing.Point(250, 135)
		Me.DTPicker1.TabIndex = 3
		Me.DTPicker1.Name = "DTPicker1"
		Me.txtDaysDue.AutoSize = False
		Me.txtDaysDue.Size = New System.Drawing.Size(141, 21)
		Me.txtDaysDue.Location = New System.Drawing.Point(131, 85)
		Me.txtDaysDue.TabIndex = 1
		Me.txtDaysDue.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDaysDue.AcceptsReturn = True
		Me.txtDaysDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtDaysDue.BackColor = System.Drawing.SystemColors.Window
		Me.txtDaysDue.CausesValidation = True
		Me.txtDaysDue.Enabled = True
		Me.txtDaysDue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDaysDue.HideSelection = True
		Me.txtDaysDue.ReadOnly = False
		Me.txtDaysDue.MaxLength = 0
		Me.txtDaysDue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDaysDue.MultiLine = False
		Me.txtDaysDue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDaysDue.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtDaysDue.TabStop = True
		Me.txtDaysDue.Visible = True
		Me.txtDaysDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtDaysDue.Name = "txtDaysDue"
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSave.Text = "Save"
		Me.cmdSave.Size = New System.Drawing.Size(103, 28)
		Me.cmdSave.Location = New System.Drawing.Point(142, 189)
		Me.cmdSave.TabIndex = 5
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.CausesValidation = True
		Me.cmdSave.Enabled = True
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.TabStop = True
		Me.cmdSave.Name = "cmdSave"
		Me.cboLeaveTypes.OcxState = CType(resources.GetObject("cboLeaveTypes.OcxState"), System.Windows.Forms.AxHost.State)
		Me.cboLeaveTypes.Size = New System.Drawing.Size(211, 21)
		Me.cboLeaveTypes.Location = New System.Drawing.Point(131, 59)
		Me.cboLeaveTypes.TabIndex = 0
		Me.cboLeaveTypes.Name = "cboLeaveTypes"
		Me.txtDays.AutoSize = False
		Me.txtDays.Size = New System.Drawing.Size(141, 21)
		Me.txtDays.Location = New System.Drawing.Point(131, 109)
		Me.txtDays.TabIndex = 2
		Me.txtDays.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDays.AcceptsReturn = True
		Me.txtDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtDays.BackColor = System.Drawing.SystemColors.Window
		Me.txtDays.CausesValidation = True
		Me.txtDays.Enabled = True
		Me.txtDays.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDays.HideSelection = True
		Me.txtDays.ReadOnly = False
		Me.txtDays.MaxLength = 0
		Me.txtDays.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDays.MultiLine = False
		Me.txtDays.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDays.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtDays.TabStop = True
		Me.txtDays.Visible = True
		Me.txtDays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtDays.Name = "txtDays"
		Me.DTPicker2.OcxState = CType(resources.GetObject("DTPicker2.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DTPicker2.Size = New System.Drawing.Size(20, 20)
		Me.DTPicker2.Location = New System.Drawing.Point(250, 161)
		Me.DTPicker2.TabIndex = 4
		Me.DTPicker2.Name = "DTPicker2"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label5.Text = "End Date"
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label5.Size = New System.Drawing.Size(82, 20)
		Me.Label5.Location = New System.Drawing.Point(44, 163)
		Me.Label5.TabIndex = 12
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Enabled = True
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.UseMnemonic = True
		Me.Label5.Visible = True
		Me.Label5.AutoSize = False
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label5.Name = "Label5"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label4.Text = "Start Date"
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label4.Size = New System.Drawing.Size(82, 20)
		Me.Label4.Location = New System.Drawing.Point(45, 141)
		Me.Label4.TabIndex = 10
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Enabled = True
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.UseMnemonic = True
		Me.Label4.Visible = True
		Me.Label4.AutoSize = False
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label4.Name = "Label4"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label3.Text = "Days Due"
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label3.Size = New System.Drawing.Size(79, 20)
		Me.Label3.Location = New System.Drawing.Point(50, 86)
		Me.Label3.TabIndex = 8
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Enabled = True
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.UseMnemonic = True
		Me.Label3.Visible = True
		Me.Label3.AutoSize = False
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label3.Name = "Label3"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label2.Text = "Days Taken"
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Size = New System.Drawing.Size(82, 20)
		Me.Label2.Location = New System.Drawing.Point(48, 111)
		Me.Label2.TabIndex = 7
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Enabled = True
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label1.Text = "Leave Type"
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Size = New System.Drawing.Size(99, 20)
		Me.Label1.Location = New System.Drawing.Point(31, 61)
		Me.Label1.TabIndex = 6
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Enabled = True
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Controls.Add(txtEndDate)
		Me.Controls.Add(txtStartDate)
		Me.Controls.Add(DTPicker1)
		Me.Controls.Add(txtDaysDue)
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(cboLeaveTypes)
		Me.Controls.Add(txtDays)
		Me.Controls.Add(DTPicker2)
		Me.Controls.Add(Label5)
		Me.Controls.Add(Label4)
		Me.Controls.Add(Label3)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		CType(Me.DTPicker2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboLeaveTypes, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DTPicker1, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
#End Region 
End Class
