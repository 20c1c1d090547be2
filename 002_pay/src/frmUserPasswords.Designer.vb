Partial Class frmUserPasswords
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
	Public WithEvents chkActiveOnly As System.Windows.Forms.CheckBox
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents lvwUserPasswords As System.Windows.Forms.ListView
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents cmdEdit As System.Windows.Forms.Button
	Public WithEvents cmdRefresh As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents ID As System.Windows.Forms.ColumnHeader
	Friend WithEvents UserName As System.Windows.Forms.ColumnHeader
	Friend WithEvents FirstName As System.Windows.Forms.ColumnHeader
	Friend WithEvents LastName As System.Windows.Forms.ColumnHeader
	Public WithEvents Label1 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserPasswords))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.chkActiveOnly = New System.Windows.Forms.CheckBox
		Me.Command2 = New System.Windows.Forms.Button
		Me.lvwUserPasswords = New System.Windows.Forms.ListView
		Me.ID = New System.Windows.Forms.ColumnHeader
		Me.UserName = New System.Windows.Forms.ColumnHeader
		Me.FirstName = New System.Windows.Forms.ColumnHeader
		Me.LastName = New System.Windows.Forms.ColumnHeader
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmdAdd = New System.Windows.Forms.Button
		Me.cmdEdit = New System.Windows.Forms.Button
		Me.cmdRefresh = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.chkActiveOnly.BackColor = System.Drawing.Color.Transparent
		Me.chkActiveOnly.Checked = True
		Me.chkActiveOnly.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkActiveOnly.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkActiveOnly.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActiveOnly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkActiveOnly.Location = New System.Drawing.Point(7, 463)
		Me.chkActiveOnly.Name = "chkActiveOnly"
		Me.chkActiveOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkActiveOnly.Size = New System.Drawing.Size(14, 17)
		Me.chkActiveOnly.TabIndex = 3
		Me.chkActiveOnly.UseVisualStyleBackColor = False
		Me.Command2.BackColor = System.Drawing.Color.White
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(265, 458)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(105, 41)
		Me.Command2.TabIndex = 1
		Me.Command2.Text = "&Exit"
		Me.Command2.UseVisualStyleBackColor = False
		Me.lvwUserPasswords.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.UserName, Me.FirstName, Me.LastName})
		Me.lvwUserPasswords.FullRowSelect = True
		Me.lvwUserPasswords.GridLines = True
		Me.lvwUserPasswords.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.lvwUserPasswords.Location = New System.Drawing.Point(5, 34)
		Me.lvwUserPasswords.MultiSelect = False
		Me.lvwUserPasswords.Name = "lvwUserPasswords"
		Me.lvwUserPasswords.Size = New System.Drawing.Size(365, 423)
		Me.lvwUserPasswords.TabIndex = 0
		Me.lvwUserPasswords.UseCompatibleStateImageBehavior = False
		Me.lvwUserPasswords.View = System.Windows.Forms.View.Details
		Me.ID.Text = "ID"
		Me.ID.Width = 0
		Me.UserName.Text = "UserName"
		Me.UserName.Width = 120
		Me.FirstName.Text = "FirstName"
		Me.FirstName.Width = 120
		Me.LastName.Text = "LastName"
		Me.LastName.Width = 120
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Location = New System.Drawing.Point(22, 463)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(62, 16)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "Active Only"
		Me.cmdAdd.BackColor = System.Drawing.Color.White
		Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd.Location = New System.Drawing.Point(2, 1)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd.Size = New System.Drawing.Size(76, 27)
		Me.cmdAdd.TabIndex = 5
		Me.cmdAdd.Tag = "New"
		Me.cmdAdd.Text = "&Add User"
		Me.cmdAdd.UseVisualStyleBackColor = False
		Me.cmdEdit.BackColor = System.Drawing.Color.White
		Me.cmdEdit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEdit.Location = New System.Drawing.Point(81, 1)
		Me.cmdEdit.Name = "cmdEdit"
		Me.cmdEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEdit.Size = New System.Drawing.Size(76, 27)
		Me.cmdEdit.TabIndex = 5
		Me.cmdEdit.Tag = "Edit"
		Me.cmdEdit.Text = "&Edit"
		Me.cmdEdit.UseVisualStyleBackColor = False
		Me.cmdRefresh.BackColor = System.Drawing.Color.White
		Me.cmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRefresh.Location = New System.Drawing.Point(160, 1)
		Me.cmdRefresh.Name = "cmdRefresh"
		Me.cmdRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRefresh.Size = New System.Drawing.Size(76, 27)
		Me.cmdRefresh.TabIndex = 5
		Me.cmdRefresh.Tag = "Refresh"
		Me.cmdRefresh.Text = "&Refresh"
		Me.cmdRefresh.UseVisualStyleBackColor = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(374, 501)
		Me.Controls.Add(Me.cmdRefresh)
		Me.Controls.Add(Me.cmdEdit)
		Me.Controls.Add(Me.cmdAdd)
		Me.Controls.Add(Me.chkActiveOnly)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.lvwUserPasswords)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmUserPasswords"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "User Passwords"
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
