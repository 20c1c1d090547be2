<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilter
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFilter))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.optSelectEmployee = New System.Windows.Forms.RadioButton
		Me.optAll = New System.Windows.Forms.RadioButton
		Me.cmdPreview = New System.Windows.Forms.Button
		Me.chkSelectAll = New System.Windows.Forms.CheckBox
		Me.lstFilter = New System.Windows.Forms.ListBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
		'
		'optSelectEmployee
		'
		Me.optSelectEmployee.BackColor = System.Drawing.Color.Transparent
		Me.optSelectEmployee.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSelectEmployee.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSelectEmployee.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSelectEmployee.Location = New System.Drawing.Point(149, 14)
		Me.optSelectEmployee.Name = "optSelectEmployee"
		Me.optSelectEmployee.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSelectEmployee.Size = New System.Drawing.Size(14, 12)
		Me.optSelectEmployee.TabIndex = 5
		Me.optSelectEmployee.TabStop = True
		Me.optSelectEmployee.Text = "Option2"
		Me.optSelectEmployee.UseVisualStyleBackColor = False
		'
		'optAll
		'
		Me.optAll.BackColor = System.Drawing.Color.Transparent
		Me.optAll.Checked = True
		Me.optAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAll.Location = New System.Drawing.Point(27, 13)
		Me.optAll.Name = "optAll"
		Me.optAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAll.Size = New System.Drawing.Size(14, 12)
		Me.optAll.TabIndex = 4
		Me.optAll.TabStop = True
		Me.optAll.Text = "Option1"
		Me.optAll.UseVisualStyleBackColor = False
		'
		'cmdPreview
		'
		Me.cmdPreview.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPreview.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPreview.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPreview.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPreview.Location = New System.Drawing.Point(184, 433)
		Me.cmdPreview.Name = "cmdPreview"
		Me.cmdPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPreview.Size = New System.Drawing.Size(95, 26)
		Me.cmdPreview.TabIndex = 3
		Me.cmdPreview.Text = "&Show/Print Report"
		Me.cmdPreview.UseVisualStyleBackColor = False
		'
		'chkSelectAll
		'
		Me.chkSelectAll.BackColor = System.Drawing.SystemColors.Control
		Me.chkSelectAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSelectAll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSelectAll.Location = New System.Drawing.Point(69, 480)
		Me.chkSelectAll.Name = "chkSelectAll"
		Me.chkSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSelectAll.Size = New System.Drawing.Size(14, 15)
		Me.chkSelectAll.TabIndex = 2
		Me.chkSelectAll.Text = "Check1"
		Me.chkSelectAll.UseVisualStyleBackColor = False
		Me.chkSelectAll.Visible = False
		'
		'lstFilter
		'
		Me.lstFilter.BackColor = System.Drawing.SystemColors.Window
		Me.lstFilter.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFilter.Enabled = False
		Me.lstFilter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFilter.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFilter.ItemHeight = 14
		Me.lstFilter.Location = New System.Drawing.Point(7, 31)
		Me.lstFilter.Name = "lstFilter"
		Me.lstFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFilter.Size = New System.Drawing.Size(274, 396)
		Me.lstFilter.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Location = New System.Drawing.Point(165, 13)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(102, 15)
		Me.Label1.TabIndex = 6
		Me.Label1.Text = "Select Employee"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label3.Location = New System.Drawing.Point(41, 12)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(64, 16)
		Me.Label3.TabIndex = 0
		Me.Label3.Text = "Select All"
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(7, 433)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(95, 26)
		Me.Button1.TabIndex = 7
		Me.Button1.Text = "&Edit Text File"
		Me.Button1.UseVisualStyleBackColor = False
		'
		'frmFilter
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(288, 463)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.optSelectEmployee)
		Me.Controls.Add(Me.optAll)
		Me.Controls.Add(Me.cmdPreview)
		Me.Controls.Add(Me.chkSelectAll)
		Me.Controls.Add(Me.lstFilter)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label3)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmFilter"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Filter Report"
        Me.ResumeLayout(False)

    End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents optSelectEmployee As System.Windows.Forms.RadioButton
	Public WithEvents optAll As System.Windows.Forms.RadioButton
	Public WithEvents cmdPreview As System.Windows.Forms.Button
	Public WithEvents chkSelectAll As System.Windows.Forms.CheckBox
	Public WithEvents lstFilter As System.Windows.Forms.ListBox
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents Label3 As System.Windows.Forms.Label
#End Region 
End Class
