<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm4PAYWarningList
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdExit = New System.Windows.Forms.Button
		Me.lblName = New System.Windows.Forms.Label
		Me.grdWarning = New System.Windows.Forms.DataGridView
		Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
		CType(Me.grdWarning, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(569, 398)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(149, 42)
		Me.cmdExit.TabIndex = 6
		Me.cmdExit.Text = "&Exit"
		Me.cmdExit.UseVisualStyleBackColor = False
		Me.lblName.AutoSize = True
		Me.lblName.BackColor = System.Drawing.Color.Transparent
		Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.lblName.Location = New System.Drawing.Point(1, 6)
		Me.lblName.Name = "lblName"
		Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblName.Size = New System.Drawing.Size(153, 19)
		Me.lblName.TabIndex = 13
		Me.lblName.Text = "Warning List For :"
		Me.grdWarning.AllowUserToAddRows = False
		Me.grdWarning.AllowUserToDeleteRows = False
		Me.grdWarning.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdWarning.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8})
		Me.grdWarning.Location = New System.Drawing.Point(5, 43)
		Me.grdWarning.Name = "grdWarning"
		Me.grdWarning.ReadOnly = True
		Me.grdWarning.RowHeadersVisible = False
		Me.grdWarning.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdWarning.Size = New System.Drawing.Size(713, 349)
		Me.grdWarning.TabIndex = 14
		Me.Column1.HeaderText = "WarningId"
		Me.Column1.Name = "Column1"
		Me.Column1.ReadOnly = True
		Me.Column1.Visible = False
		Me.Column2.HeaderText = "Person Id"
		Me.Column2.Name = "Column2"
		Me.Column2.ReadOnly = True
		Me.Column2.Visible = False
		Me.Column3.HeaderText = "Issued By"
		Me.Column3.Name = "Column3"
		Me.Column3.ReadOnly = True
		Me.Column4.HeaderText = "Designation"
		Me.Column4.Name = "Column4"
		Me.Column4.ReadOnly = True
		Me.Column5.HeaderText = "Offence"
		Me.Column5.Name = "Column5"
		Me.Column5.ReadOnly = True
		Me.Column5.Width = 150
		Me.Column6.HeaderText = "Issued Date"
		Me.Column6.Name = "Column6"
		Me.Column6.ReadOnly = True
		Me.Column7.HeaderText = "Expiry Date"
		Me.Column7.Name = "Column7"
		Me.Column7.ReadOnly = True
		Me.Column8.HeaderText = "Action to be taken"
		Me.Column8.Name = "Column8"
		Me.Column8.ReadOnly = True
		Me.Column8.Width = 150
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = My.Resources.Resources.BackgroundImage
		Me.ClientSize = New System.Drawing.Size(724, 452)
		Me.ControlBox = False
		Me.Controls.Add(Me.grdWarning)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.cmdExit)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm4PAYWarningList"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Warning List"
		CType(Me.grdWarning, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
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
	Public WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents grdWarning As System.Windows.Forms.DataGridView
	Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
	Public WithEvents cmdExit As System.Windows.Forms.Button
#End Region
End Class
