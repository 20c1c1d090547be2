Partial Class frmUIFSettings
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUIFSettings))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdSave = New System.Windows.Forms.Button
		Me.txtEmployerContr = New System.Windows.Forms.TextBox
		Me.txtEmployeeContr = New System.Windows.Forms.TextBox
		Me.cmdExit = New System.Windows.Forms.Button
		Me.optAmount = New System.Windows.Forms.RadioButton
		Me.optPercent = New System.Windows.Forms.RadioButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(137, 132)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(122, 34)
		Me.cmdSave.TabIndex = 9
		Me.cmdSave.Text = "&Save"
		Me.cmdSave.UseVisualStyleBackColor = False
		Me.txtEmployerContr.AcceptsReturn = True
		Me.txtEmployerContr.BackColor = System.Drawing.SystemColors.Window
		Me.txtEmployerContr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEmployerContr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEmployerContr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEmployerContr.Location = New System.Drawing.Point(166, 89)
		Me.txtEmployerContr.MaxLength = 0
		Me.txtEmployerContr.Name = "txtEmployerContr"
		Me.txtEmployerContr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEmployerContr.Size = New System.Drawing.Size(166, 19)
		Me.txtEmployerContr.TabIndex = 4
		Me.txtEmployeeContr.AcceptsReturn = True
		Me.txtEmployeeContr.BackColor = System.Drawing.SystemColors.Window
		Me.txtEmployeeContr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEmployeeContr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEmployeeContr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEmployeeContr.Location = New System.Drawing.Point(166, 64)
		Me.txtEmployeeContr.MaxLength = 0
		Me.txtEmployeeContr.Name = "txtEmployeeContr"
		Me.txtEmployeeContr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEmployeeContr.Size = New System.Drawing.Size(166, 19)
		Me.txtEmployeeContr.TabIndex = 3
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(283, 133)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(122, 35)
		Me.cmdExit.TabIndex = 2
		Me.cmdExit.Text = "&Exit"
		Me.cmdExit.UseVisualStyleBackColor = False
		Me.optAmount.BackColor = System.Drawing.SystemColors.Window
		Me.optAmount.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAmount.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAmount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.optAmount.Image = CType(resources.GetObject("optAmount.Image"), System.Drawing.Image)
		Me.optAmount.Location = New System.Drawing.Point(133, 36)
		Me.optAmount.Name = "optAmount"
		Me.optAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAmount.Size = New System.Drawing.Size(14, 12)
		Me.optAmount.TabIndex = 1
		Me.optAmount.TabStop = True
		Me.optAmount.Text = "Amount"
		Me.optAmount.UseVisualStyleBackColor = False
		Me.optPercent.BackColor = System.Drawing.Color.White
		Me.optPercent.Checked = True
		Me.optPercent.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPercent.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPercent.ForeColor = System.Drawing.SystemColors.WindowText
		Me.optPercent.Location = New System.Drawing.Point(134, 13)
		Me.optPercent.Name = "optPercent"
		Me.optPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPercent.Size = New System.Drawing.Size(13, 14)
		Me.optPercent.TabIndex = 0
		Me.optPercent.TabStop = True
		Me.optPercent.Text = "Percent"
		Me.optPercent.UseVisualStyleBackColor = False
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.White
		Me.Label2.Location = New System.Drawing.Point(152, 36)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(61, 18)
		Me.Label2.TabIndex = 8
		Me.Label2.Text = "Amount"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(153, 13)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(55, 18)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = "Percent"
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.White
		Me.Label4.Location = New System.Drawing.Point(47, 90)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(113, 18)
		Me.Label4.TabIndex = 6
		Me.Label4.Text = "Employer Contribution"
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Location = New System.Drawing.Point(48, 64)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(113, 18)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Employee Contribution"
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Location = New System.Drawing.Point(11, 57)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(422, 59)
		Me.Image1.TabIndex = 10
		Me.Image1.TabStop = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(439, 183)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.txtEmployerContr)
		Me.Controls.Add(Me.txtEmployeeContr)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.optAmount)
		Me.Controls.Add(Me.optPercent)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Image1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmUIFSettings"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "UIF Settings"
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtEmployerContr As System.Windows.Forms.TextBox
	Public WithEvents txtEmployeeContr As System.Windows.Forms.TextBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents optAmount As System.Windows.Forms.RadioButton
	Public WithEvents optPercent As System.Windows.Forms.RadioButton
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
#End Region 
End Class
