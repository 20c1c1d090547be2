<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportIRP5
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents cmdName As System.Windows.Forms.Button
	Public WithEvents chkIndividual As System.Windows.Forms.CheckBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmdPreview As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents dtpto As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
	Public WithEvents chkShowPeriod As System.Windows.Forms.CheckBox
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportIRP5))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cboEmployee = New System.Windows.Forms.ComboBox()
        Me.cmdName = New System.Windows.Forms.Button()
        Me.chkIndividual = New System.Windows.Forms.CheckBox()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.chkShowPeriod = New System.Windows.Forms.CheckBox()
        Me.dtpto = New System.Windows.Forms.DateTimePicker()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.Transparent
        Me.Frame4.Controls.Add(Me.cboEmployee)
        Me.Frame4.Controls.Add(Me.cmdName)
        Me.Frame4.Controls.Add(Me.chkIndividual)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(20, 15)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(369, 44)
        Me.Frame4.TabIndex = 18
        Me.Frame4.TabStop = False
        '
        'cboEmployee
        '
        Me.cboEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployee.Enabled = False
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
        '
        'chkIndividual
        '
        Me.chkIndividual.BackColor = System.Drawing.Color.Transparent
        Me.chkIndividual.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIndividual.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIndividual.ForeColor = System.Drawing.Color.White
        Me.chkIndividual.Location = New System.Drawing.Point(6, 17)
        Me.chkIndividual.Name = "chkIndividual"
        Me.chkIndividual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkIndividual.Size = New System.Drawing.Size(95, 18)
        Me.chkIndividual.TabIndex = 19
        Me.chkIndividual.Text = "Per Employee"
        Me.chkIndividual.UseVisualStyleBackColor = False
        '
        'cmdPreview
        '
        Me.cmdPreview.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPreview.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPreview.Location = New System.Drawing.Point(136, 173)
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
        Me.Frame1.Controls.Add(Me.chkShowPeriod)
        Me.Frame1.Controls.Add(Me.dtpto)
        Me.Frame1.Controls.Add(Me.dtpFrom)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.White
        Me.Frame1.Location = New System.Drawing.Point(20, 80)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(369, 80)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Range of Period"
        '
        'chkShowPeriod
        '
        Me.chkShowPeriod.AutoSize = True
        Me.chkShowPeriod.BackColor = System.Drawing.Color.Transparent
        Me.chkShowPeriod.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowPeriod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowPeriod.ForeColor = System.Drawing.Color.White
        Me.chkShowPeriod.Location = New System.Drawing.Point(22, 54)
        Me.chkShowPeriod.Name = "chkShowPeriod"
        Me.chkShowPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowPeriod.Size = New System.Drawing.Size(225, 18)
        Me.chkShowPeriod.TabIndex = 20
        Me.chkShowPeriod.Text = "Show # of periods of dates selected"
        Me.chkShowPeriod.UseVisualStyleBackColor = False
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
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(194, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(23, 18)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "To"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(19, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(37, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "From"
        '
        'frmReportIRP5
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(398, 213)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportIRP5"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Show/Print Report"
        Me.Frame4.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
