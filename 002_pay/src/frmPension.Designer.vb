<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPension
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
	Public WithEvents cmdDelete As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtAmount As System.Windows.Forms.TextBox
	Public WithEvents cboPensionType As AxMSDataListLib.AxDataCombo
	Public WithEvents cmdSave1 As System.Windows.Forms.Button
	Public WithEvents txtEmployerContr As System.Windows.Forms.TextBox
	Public WithEvents txtEmployeeContr As System.Windows.Forms.TextBox
	Public WithEvents cmdExit1 As System.Windows.Forms.Button
	Public WithEvents optAmount As System.Windows.Forms.RadioButton
	Public WithEvents optPercent As System.Windows.Forms.RadioButton
	Public WithEvents cboBasedOn As AxMSDataListLib.AxDataCombo
	Public WithEvents grdBenefitFunds As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPension))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdDelete = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.txtAmount = New System.Windows.Forms.TextBox
		Me.cboPensionType = New AxMSDataListLib.AxDataCombo
		Me.cmdSave1 = New System.Windows.Forms.Button
		Me.txtEmployerContr = New System.Windows.Forms.TextBox
		Me.txtEmployeeContr = New System.Windows.Forms.TextBox
		Me.cmdExit1 = New System.Windows.Forms.Button
		Me.optAmount = New System.Windows.Forms.RadioButton
		Me.optPercent = New System.Windows.Forms.RadioButton
		Me.cboBasedOn = New AxMSDataListLib.AxDataCombo
		Me.grdBenefitFunds = New AxMSFlexGridLib.AxMSFlexGrid
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		CType(Me.cboPensionType, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboBasedOn, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grdBenefitFunds, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdDelete.BackColor = System.Drawing.Color.White
		Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDelete.Location = New System.Drawing.Point(165, 284)
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDelete.Size = New System.Drawing.Size(103, 56)
		Me.cmdDelete.TabIndex = 19
		Me.cmdDelete.Text = "&Delete"
		Me.cmdDelete.UseVisualStyleBackColor = False
		Me.cmdExit.BackColor = System.Drawing.Color.White
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(9, 286)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(103, 56)
		Me.cmdExit.TabIndex = 18
		Me.cmdExit.Text = "&Undo"
		Me.cmdExit.UseVisualStyleBackColor = False
		Me.cmdSave.BackColor = System.Drawing.Color.White
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(309, 285)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(97, 57)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "&Exit"
		Me.cmdSave.UseVisualStyleBackColor = False
		Me.txtAmount.AcceptsReturn = True
		Me.txtAmount.BackColor = System.Drawing.SystemColors.Window
		Me.txtAmount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAmount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAmount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAmount.Location = New System.Drawing.Point(186, 57)
		Me.txtAmount.MaxLength = 0
		Me.txtAmount.Name = "txtAmount"
		Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAmount.Size = New System.Drawing.Size(173, 20)
		Me.txtAmount.TabIndex = 1
		Me.cboPensionType.Location = New System.Drawing.Point(187, 32)
		Me.cboPensionType.Name = "cboPensionType"
		Me.cboPensionType.OcxState = CType(resources.GetObject("cboPensionType.OcxState"), System.Windows.Forms.AxHost.State)
		Me.cboPensionType.RowSource = Nothing
		Me.cboPensionType.Size = New System.Drawing.Size(174, 21)
		Me.cboPensionType.TabIndex = 0
		Me.cmdSave1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave1.Location = New System.Drawing.Point(309, 406)
		Me.cmdSave1.Name = "cmdSave1"
		Me.cmdSave1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave1.Size = New System.Drawing.Size(73, 26)
		Me.cmdSave1.TabIndex = 9
		Me.cmdSave1.Text = "&Exit"
		Me.cmdSave1.UseVisualStyleBackColor = False
		Me.txtEmployerContr.AcceptsReturn = True
		Me.txtEmployerContr.BackColor = System.Drawing.SystemColors.Window
		Me.txtEmployerContr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEmployerContr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEmployerContr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEmployerContr.Location = New System.Drawing.Point(186, 139)
		Me.txtEmployerContr.MaxLength = 0
		Me.txtEmployerContr.Name = "txtEmployerContr"
		Me.txtEmployerContr.ReadOnly = True
		Me.txtEmployerContr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEmployerContr.Size = New System.Drawing.Size(173, 20)
		Me.txtEmployerContr.TabIndex = 8
		Me.txtEmployerContr.Text = "100"
		Me.txtEmployeeContr.AcceptsReturn = True
		Me.txtEmployeeContr.BackColor = System.Drawing.SystemColors.Window
		Me.txtEmployeeContr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEmployeeContr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEmployeeContr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEmployeeContr.Location = New System.Drawing.Point(186, 110)
		Me.txtEmployeeContr.MaxLength = 0
		Me.txtEmployeeContr.Name = "txtEmployeeContr"
		Me.txtEmployeeContr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEmployeeContr.Size = New System.Drawing.Size(172, 20)
		Me.txtEmployeeContr.TabIndex = 3
		Me.txtEmployeeContr.Text = "0"
		Me.cmdExit1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit1.Location = New System.Drawing.Point(-16, 405)
		Me.cmdExit1.Name = "cmdExit1"
		Me.cmdExit1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit1.Size = New System.Drawing.Size(78, 26)
		Me.cmdExit1.TabIndex = 7
		Me.cmdExit1.Text = "&Undo"
		Me.cmdExit1.UseVisualStyleBackColor = False
		Me.optAmount.BackColor = System.Drawing.Color.Transparent
		Me.optAmount.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAmount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAmount.ForeColor = System.Drawing.Color.White
		Me.optAmount.Image = CType(resources.GetObject("optAmount.Image"), System.Drawing.Image)
		Me.optAmount.Location = New System.Drawing.Point(116, 61)
		Me.optAmount.Name = "optAmount"
		Me.optAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAmount.Size = New System.Drawing.Size(14, 12)
		Me.optAmount.TabIndex = 6
		Me.optAmount.TabStop = True
		Me.optAmount.Text = "Amount"
		Me.optAmount.UseVisualStyleBackColor = False
		Me.optPercent.BackColor = System.Drawing.Color.Transparent
		Me.optPercent.Checked = True
		Me.optPercent.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPercent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPercent.ForeColor = System.Drawing.Color.White
		Me.optPercent.Location = New System.Drawing.Point(43, 60)
		Me.optPercent.Name = "optPercent"
		Me.optPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPercent.Size = New System.Drawing.Size(13, 14)
		Me.optPercent.TabIndex = 5
		Me.optPercent.TabStop = True
		Me.optPercent.Text = "Percent"
		Me.optPercent.UseVisualStyleBackColor = False
		Me.cboBasedOn.Location = New System.Drawing.Point(187, 83)
		Me.cboBasedOn.Name = "cboBasedOn"
		Me.cboBasedOn.OcxState = CType(resources.GetObject("cboBasedOn.OcxState"), System.Windows.Forms.AxHost.State)
		Me.cboBasedOn.RowSource = Nothing
		Me.cboBasedOn.Size = New System.Drawing.Size(172, 21)
		Me.cboBasedOn.TabIndex = 2
		Me.grdBenefitFunds.Location = New System.Drawing.Point(8, 174)
		Me.grdBenefitFunds.Name = "grdBenefitFunds"
		Me.grdBenefitFunds.OcxState = CType(resources.GetObject("grdBenefitFunds.OcxState"), System.Windows.Forms.AxHost.State)
		Me.grdBenefitFunds.Size = New System.Drawing.Size(399, 104)
		Me.grdBenefitFunds.TabIndex = 17
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.White
		Me.Label7.Location = New System.Drawing.Point(138, 84)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(44, 18)
		Me.Label7.TabIndex = 16
		Me.Label7.Text = "of:"
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.White
		Me.Label6.Location = New System.Drawing.Point(57, 33)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(84, 18)
		Me.Label6.TabIndex = 15
		Me.Label6.Text = "Fund Type:"
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(8, 4)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(396, 19)
		Me.Label5.TabIndex = 14
		Me.Label5.Text = "Pension Scheme"
		Me.Label5.Visible = False
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.White
		Me.Label2.Location = New System.Drawing.Point(133, 60)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(52, 18)
		Me.Label2.TabIndex = 13
		Me.Label2.Text = "Amount"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(57, 60)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(57, 18)
		Me.Label1.TabIndex = 12
		Me.Label1.Text = "Percent"
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.White
		Me.Label4.Location = New System.Drawing.Point(28, 140)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(151, 18)
		Me.Label4.TabIndex = 11
		Me.Label4.Text = "Employer Contribution%:"
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Location = New System.Drawing.Point(26, 111)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(153, 18)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = "Employee Contribution%:"
		Me.Image1.BackColor = System.Drawing.Color.Transparent
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Location = New System.Drawing.Point(7, 29)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(399, 137)
		Me.Image1.TabIndex = 20
		Me.Image1.TabStop = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(414, 345)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdDelete)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.txtAmount)
		Me.Controls.Add(Me.cboPensionType)
		Me.Controls.Add(Me.cmdSave1)
		Me.Controls.Add(Me.txtEmployerContr)
		Me.Controls.Add(Me.txtEmployeeContr)
		Me.Controls.Add(Me.cmdExit1)
		Me.Controls.Add(Me.optAmount)
		Me.Controls.Add(Me.optPercent)
		Me.Controls.Add(Me.cboBasedOn)
		Me.Controls.Add(Me.grdBenefitFunds)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Image1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmPension"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Benefit Fund"
		CType(Me.cboPensionType, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboBasedOn, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grdBenefitFunds, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
