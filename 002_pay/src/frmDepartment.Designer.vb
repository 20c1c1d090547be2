Partial Class frmdepartment
#Region "Windows Form Designer generated code "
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
	Public WithEvents cmdUndo As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdUndo1 As System.Windows.Forms.Button
	Public WithEvents cmdSave12 As System.Windows.Forms.Button
	Public WithEvents txtDepartment As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmdepartment))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdUndo = New System.Windows.Forms.Button()
    Me.cmdSave = New System.Windows.Forms.Button()
    Me.cmdUndo1 = New System.Windows.Forms.Button()
    Me.cmdSave12 = New System.Windows.Forms.Button()
    Me.txtDepartment = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'cmdUndo
    '
    Me.cmdUndo.BackColor = System.Drawing.Color.White
    Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdUndo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdUndo.Location = New System.Drawing.Point(5, 97)
    Me.cmdUndo.Name = "cmdUndo"
    Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdUndo.Size = New System.Drawing.Size(112, 53)
    Me.cmdUndo.TabIndex = 5
    Me.cmdUndo.Text = "&Undo"
    Me.cmdUndo.UseVisualStyleBackColor = False
    '
    'cmdSave
    '
    Me.cmdSave.BackColor = System.Drawing.Color.White
    Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSave.Location = New System.Drawing.Point(181, 99)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdSave.Size = New System.Drawing.Size(112, 49)
    Me.cmdSave.TabIndex = 4
    Me.cmdSave.Text = "&Exit"
    Me.cmdSave.UseVisualStyleBackColor = False
    '
    'cmdUndo1
    '
    Me.cmdUndo1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
    Me.cmdUndo1.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdUndo1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdUndo1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdUndo1.Location = New System.Drawing.Point(46, 178)
    Me.cmdUndo1.Name = "cmdUndo1"
    Me.cmdUndo1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdUndo1.Size = New System.Drawing.Size(81, 31)
    Me.cmdUndo1.TabIndex = 3
    Me.cmdUndo1.Text = "&Undo"
    Me.cmdUndo1.UseVisualStyleBackColor = False
    '
    'cmdSave12
    '
    Me.cmdSave12.BackColor = System.Drawing.SystemColors.ActiveCaptionText
    Me.cmdSave12.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdSave12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSave12.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSave12.Location = New System.Drawing.Point(198, 176)
    Me.cmdSave12.Name = "cmdSave12"
    Me.cmdSave12.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdSave12.Size = New System.Drawing.Size(90, 31)
    Me.cmdSave12.TabIndex = 2
    Me.cmdSave12.Text = "&Exit"
    Me.cmdSave12.UseVisualStyleBackColor = False
    '
    'txtDepartment
    '
    Me.txtDepartment.AcceptsReturn = True
    Me.txtDepartment.BackColor = System.Drawing.SystemColors.Window
    Me.txtDepartment.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtDepartment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDepartment.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtDepartment.Location = New System.Drawing.Point(4, 51)
    Me.txtDepartment.MaxLength = 0
    Me.txtDepartment.Name = "txtDepartment"
    Me.txtDepartment.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtDepartment.Size = New System.Drawing.Size(288, 20)
    Me.txtDepartment.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
    Me.Label1.Location = New System.Drawing.Point(19, 25)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(272, 20)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Please enter the department below:"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'frmdepartment
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
    Me.ClientSize = New System.Drawing.Size(297, 166)
    Me.ControlBox = False
    Me.Controls.Add(Me.cmdUndo)
    Me.Controls.Add(Me.cmdSave)
    Me.Controls.Add(Me.cmdUndo1)
    Me.Controls.Add(Me.cmdSave12)
    Me.Controls.Add(Me.txtDepartment)
    Me.Controls.Add(Me.Label1)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Location = New System.Drawing.Point(3, 22)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmdepartment"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Department"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
#End Region 
End Class
