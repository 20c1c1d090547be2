<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClockingReport
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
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
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClockingReport))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.cboEmployee = New System.Windows.Forms.ComboBox
		Me.cmdName = New System.Windows.Forms.Button
		Me.cmdPreview = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.dtpto = New System.Windows.Forms.DateTimePicker
		Me.dtpFrom = New System.Windows.Forms.DateTimePicker
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.chkSummary = New System.Windows.Forms.CheckBox
		Me.Frame4.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.Color.Transparent
		Me.Frame4.Controls.Add(Me.Label1)
		Me.Frame4.Controls.Add(Me.cboEmployee)
		Me.Frame4.Controls.Add(Me.cmdName)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(20, 15)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(369, 44)
		Me.Frame4.TabIndex = 18
		Me.Frame4.TabStop = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(30, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(67, 14)
		Me.Label1.TabIndex = 22
		Me.Label1.Text = "Employee :"
		'
		'cboEmployee
		'
		Me.cboEmployee.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cboEmployee.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboEmployee.FormattingEnabled = True
		Me.cboEmployee.Location = New System.Drawing.Point(100, 15)
		Me.cboEmployee.Name = "cboEmployee"
		Me.cboEmployee.Size = New System.Drawing.Size(202, 22)
		Me.cboEmployee.TabIndex = 12
		'
		'cmdName
		'
		Me.cmdName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cmdName.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdName.Image = CType(resources.GetObject("cmdName.Image"), System.Drawing.Image)
		Me.cmdName.Location = New System.Drawing.Point(306, 16)
		Me.cmdName.Name = "cmdName"
		Me.cmdName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdName.Size = New System.Drawing.Size(22, 22)
		Me.cmdName.TabIndex = 21
		Me.cmdName.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdName.UseVisualStyleBackColor = False
		Me.cmdName.Visible = False
		'
		'cmdPreview
		'
		Me.cmdPreview.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPreview.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPreview.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPreview.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPreview.Location = New System.Drawing.Point(136, 166)
		Me.cmdPreview.Name = "cmdPreview"
		Me.cmdPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPreview.Size = New System.Drawing.Size(140, 34)
		Me.cmdPreview.TabIndex = 10
		Me.cmdPreview.Text = "&Show/Print Report"
		Me.cmdPreview.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.dtpto)
		Me.Frame1.Controls.Add(Me.dtpFrom)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.Color.White
		Me.Frame1.Location = New System.Drawing.Point(20, 80)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(369, 57)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Range of Period"
		'
		'dtpto
		'
		Me.dtpto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpto.Location = New System.Drawing.Point(223, 22)
		Me.dtpto.Name = "dtpto"
		Me.dtpto.Size = New System.Drawing.Size(121, 20)
		Me.dtpto.TabIndex = 11
		'
		'dtpFrom
		'
		Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpFrom.Location = New System.Drawing.Point(63, 22)
		Me.dtpFrom.Name = "dtpFrom"
		Me.dtpFrom.Size = New System.Drawing.Size(106, 20)
		Me.dtpFrom.TabIndex = 10
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.White
		Me.Label4.Location = New System.Drawing.Point(194, 27)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(26, 14)
		Me.Label4.TabIndex = 9
		Me.Label4.Text = "To :"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.White
		Me.Label3.Location = New System.Drawing.Point(19, 26)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(42, 14)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "From :"
		'
		'chkSummary
		'
		Me.chkSummary.AutoSize = True
		Me.chkSummary.BackColor = System.Drawing.Color.Transparent
		Me.chkSummary.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSummary.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSummary.ForeColor = System.Drawing.Color.White
		Me.chkSummary.Location = New System.Drawing.Point(12, 176)
		Me.chkSummary.Name = "chkSummary"
		Me.chkSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSummary.Size = New System.Drawing.Size(106, 18)
		Me.chkSummary.TabIndex = 20
		Me.chkSummary.Text = "Show Summary "
		Me.chkSummary.UseVisualStyleBackColor = False
		'
		'frmClockingReport
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(398, 213)
		Me.Controls.Add(Me.chkSummary)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.cmdPreview)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmClockingReport"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Show/Print Report"
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdName As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmdPreview As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents dtpto As System.Windows.Forms.DateTimePicker
	Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents chkSummary As System.Windows.Forms.CheckBox
	Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
#End Region 
End Class
