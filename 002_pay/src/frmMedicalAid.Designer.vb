<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMedicalAid
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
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
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents cmdUndo As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdUndo1 As System.Windows.Forms.Button
	Public WithEvents optPercent As System.Windows.Forms.RadioButton
	Public WithEvents optAmount As System.Windows.Forms.RadioButton
	Public WithEvents txtSubscriptionAmount As System.Windows.Forms.TextBox
	Public WithEvents txtMedicalAidScheme As System.Windows.Forms.TextBox
	Public WithEvents cmdExit1 As System.Windows.Forms.Button
	Public WithEvents txtEmployeeContr As System.Windows.Forms.TextBox
	Public WithEvents txtEmployerContr As System.Windows.Forms.TextBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cboBasedOn As AxMSDataListLib.AxDataCombo
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMedicalAid))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdUndo = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdUndo1 = New System.Windows.Forms.Button()
        Me.optPercent = New System.Windows.Forms.RadioButton()
        Me.optAmount = New System.Windows.Forms.RadioButton()
        Me.txtSubscriptionAmount = New System.Windows.Forms.TextBox()
        Me.txtMedicalAidScheme = New System.Windows.Forms.TextBox()
        Me.cmdExit1 = New System.Windows.Forms.Button()
        Me.txtEmployeeContr = New System.Windows.Forms.TextBox()
        Me.txtEmployerContr = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cboBasedOn = New AxMSDataListLib.AxDataCombo()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.cboBasedOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdUndo
        '
        Me.cmdUndo.BackColor = System.Drawing.Color.White
        Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo.Location = New System.Drawing.Point(14, 169)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo.Size = New System.Drawing.Size(157, 50)
        Me.cmdUndo.TabIndex = 18
        Me.cmdUndo.Text = "&Undo"
        Me.cmdUndo.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(258, 170)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(157, 50)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdUndo1
        '
        Me.cmdUndo1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUndo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo1.Location = New System.Drawing.Point(10, 269)
        Me.cmdUndo1.Name = "cmdUndo1"
        Me.cmdUndo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo1.Size = New System.Drawing.Size(99, 44)
        Me.cmdUndo1.TabIndex = 17
        Me.cmdUndo1.Text = "&Undo"
        Me.cmdUndo1.UseVisualStyleBackColor = False
        '
        'optPercent
        '
        Me.optPercent.BackColor = System.Drawing.Color.Transparent
        Me.optPercent.Checked = True
        Me.optPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPercent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPercent.ForeColor = System.Drawing.Color.Transparent
        Me.optPercent.Location = New System.Drawing.Point(44, 66)
        Me.optPercent.Name = "optPercent"
        Me.optPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPercent.Size = New System.Drawing.Size(13, 14)
        Me.optPercent.TabIndex = 16
        Me.optPercent.TabStop = True
        Me.optPercent.Text = "Percent"
        Me.optPercent.UseVisualStyleBackColor = False
        '
        'optAmount
        '
        Me.optAmount.BackColor = System.Drawing.Color.Transparent
        Me.optAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAmount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAmount.ForeColor = System.Drawing.Color.White
        Me.optAmount.Image = CType(resources.GetObject("optAmount.Image"), System.Drawing.Image)
        Me.optAmount.Location = New System.Drawing.Point(114, 67)
        Me.optAmount.Name = "optAmount"
        Me.optAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAmount.Size = New System.Drawing.Size(14, 12)
        Me.optAmount.TabIndex = 15
        Me.optAmount.TabStop = True
        Me.optAmount.Text = "Amount"
        Me.optAmount.UseVisualStyleBackColor = False
        '
        'txtSubscriptionAmount
        '
        Me.txtSubscriptionAmount.AcceptsReturn = True
        Me.txtSubscriptionAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubscriptionAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSubscriptionAmount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubscriptionAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSubscriptionAmount.Location = New System.Drawing.Point(191, 66)
        Me.txtSubscriptionAmount.MaxLength = 0
        Me.txtSubscriptionAmount.Name = "txtSubscriptionAmount"
        Me.txtSubscriptionAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSubscriptionAmount.Size = New System.Drawing.Size(216, 20)
        Me.txtSubscriptionAmount.TabIndex = 1
        '
        'txtMedicalAidScheme
        '
        Me.txtMedicalAidScheme.AcceptsReturn = True
        Me.txtMedicalAidScheme.BackColor = System.Drawing.SystemColors.Window
        Me.txtMedicalAidScheme.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMedicalAidScheme.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedicalAidScheme.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMedicalAidScheme.Location = New System.Drawing.Point(191, 42)
        Me.txtMedicalAidScheme.MaxLength = 0
        Me.txtMedicalAidScheme.Name = "txtMedicalAidScheme"
        Me.txtMedicalAidScheme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMedicalAidScheme.Size = New System.Drawing.Size(218, 20)
        Me.txtMedicalAidScheme.TabIndex = 0
        '
        'cmdExit1
        '
        Me.cmdExit1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit1.Location = New System.Drawing.Point(341, 272)
        Me.cmdExit1.Name = "cmdExit1"
        Me.cmdExit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit1.Size = New System.Drawing.Size(95, 27)
        Me.cmdExit1.TabIndex = 7
        Me.cmdExit1.Text = "&Exit"
        Me.cmdExit1.UseVisualStyleBackColor = False
        '
        'txtEmployeeContr
        '
        Me.txtEmployeeContr.AcceptsReturn = True
        Me.txtEmployeeContr.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeContr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmployeeContr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeContr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmployeeContr.Location = New System.Drawing.Point(191, 115)
        Me.txtEmployeeContr.MaxLength = 0
        Me.txtEmployeeContr.Name = "txtEmployeeContr"
        Me.txtEmployeeContr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmployeeContr.Size = New System.Drawing.Size(166, 20)
        Me.txtEmployeeContr.TabIndex = 3
        Me.txtEmployeeContr.Text = "0"
        '
        'txtEmployerContr
        '
        Me.txtEmployerContr.AcceptsReturn = True
        Me.txtEmployerContr.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerContr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmployerContr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerContr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmployerContr.Location = New System.Drawing.Point(191, 138)
        Me.txtEmployerContr.MaxLength = 0
        Me.txtEmployerContr.Name = "txtEmployerContr"
        Me.txtEmployerContr.ReadOnly = True
        Me.txtEmployerContr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmployerContr.Size = New System.Drawing.Size(166, 20)
        Me.txtEmployerContr.TabIndex = 6
        Me.txtEmployerContr.Text = "100"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(143, 270)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(95, 27)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cboBasedOn
        '
        Me.cboBasedOn.Location = New System.Drawing.Point(191, 89)
        Me.cboBasedOn.Name = "cboBasedOn"
        Me.cboBasedOn.OcxState = CType(resources.GetObject("cboBasedOn.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cboBasedOn.RowSource = Nothing
        Me.cboBasedOn.Size = New System.Drawing.Size(166, 21)
        Me.cboBasedOn.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(58, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(52, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Percent"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(132, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(52, 18)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Amount"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(162, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(20, 18)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "of:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(21, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(393, 19)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Medical Aid Scheme"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(80, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Medical Aid Scheme:"
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.Transparent
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(14, 28)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(400, 134)
        Me.Image1.TabIndex = 19
        Me.Image1.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(45, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(133, 18)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Employee Contribution %:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(44, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(141, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Employer Contribution %:"
        '
        'frmMedicalAid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(417, 224)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdUndo)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdUndo1)
        Me.Controls.Add(Me.optPercent)
        Me.Controls.Add(Me.optAmount)
        Me.Controls.Add(Me.txtSubscriptionAmount)
        Me.Controls.Add(Me.txtMedicalAidScheme)
        Me.Controls.Add(Me.cmdExit1)
        Me.Controls.Add(Me.txtEmployeeContr)
        Me.Controls.Add(Me.txtEmployerContr)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cboBasedOn)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Image1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmMedicalAid"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Medical Aid"
        CType(Me.cboBasedOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
