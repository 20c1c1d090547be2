Partial Class frmUserPasswordsAE
#Region "Windows Form Designer generated code "
	Public Sub New()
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
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents cmdPermissions As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdSaveUser As System.Windows.Forms.Button
	Public WithEvents cmdUndo As System.Windows.Forms.Button
	Public WithEvents cboUserGroup As AxMSDataListLib.AxDataCombo
	Public WithEvents txtconfirmPassword As System.Windows.Forms.TextBox
	Public WithEvents txtPassword As System.Windows.Forms.TextBox
	Public WithEvents txtLastName As System.Windows.Forms.TextBox
	Public WithEvents txtFirstName As System.Windows.Forms.TextBox
	Public WithEvents txtUserName As System.Windows.Forms.TextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label33 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserPasswordsAE))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.Check1 = New System.Windows.Forms.CheckBox()
Me.Frame1 = New System.Windows.Forms.GroupBox()
Me.cmdPermissions = New System.Windows.Forms.Button()
Me.cmdSaveUser = New System.Windows.Forms.Button()
Me.cmdUndo = New System.Windows.Forms.Button()
Me.cboUserGroup = New AxMSDataListLib.AxDataCombo()
Me.txtconfirmPassword = New System.Windows.Forms.TextBox()
Me.txtPassword = New System.Windows.Forms.TextBox()
Me.txtLastName = New System.Windows.Forms.TextBox()
Me.txtFirstName = New System.Windows.Forms.TextBox()
Me.txtUserName = New System.Windows.Forms.TextBox()
Me.Label6 = New System.Windows.Forms.Label()
Me.Label5 = New System.Windows.Forms.Label()
Me.Label4 = New System.Windows.Forms.Label()
Me.Label3 = New System.Windows.Forms.Label()
Me.Label2 = New System.Windows.Forms.Label()
Me.Label1 = New System.Windows.Forms.Label()
Me.Label33 = New System.Windows.Forms.Label()
Me.Frame1.SuspendLayout()
CType(Me.cboUserGroup, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'Check1
'
Me.Check1.BackColor = System.Drawing.Color.Transparent
Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
Me.Check1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Check1.Location = New System.Drawing.Point(104, 256)
Me.Check1.Name = "Check1"
Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Check1.Size = New System.Drawing.Size(12, 15)
Me.Check1.TabIndex = 16
Me.Check1.Text = "Check1"
Me.Check1.UseVisualStyleBackColor = False
'
'Frame1
'
Me.Frame1.BackColor = System.Drawing.Color.Transparent
Me.Frame1.Controls.Add(Me.cmdPermissions)
Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Frame1.ForeColor = System.Drawing.Color.White
Me.Frame1.Location = New System.Drawing.Point(8, 6)
Me.Frame1.Name = "Frame1"
Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame1.Size = New System.Drawing.Size(276, 67)
Me.Frame1.TabIndex = 14
Me.Frame1.TabStop = False
Me.Frame1.Text = "Permissions"
'
'cmdPermissions
'
Me.cmdPermissions.BackColor = System.Drawing.Color.White
Me.cmdPermissions.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdPermissions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdPermissions.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdPermissions.Location = New System.Drawing.Point(70, 19)
Me.cmdPermissions.Name = "cmdPermissions"
Me.cmdPermissions.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdPermissions.Size = New System.Drawing.Size(116, 39)
Me.cmdPermissions.TabIndex = 15
Me.cmdPermissions.Text = "Permissions"
Me.cmdPermissions.UseVisualStyleBackColor = False
'
'cmdSaveUser
'
Me.cmdSaveUser.BackColor = System.Drawing.Color.White
Me.cmdSaveUser.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSaveUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdSaveUser.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSaveUser.Location = New System.Drawing.Point(178, 296)
Me.cmdSaveUser.Name = "cmdSaveUser"
Me.cmdSaveUser.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdSaveUser.Size = New System.Drawing.Size(108, 45)
Me.cmdSaveUser.TabIndex = 13
Me.cmdSaveUser.Text = "&Exit"
Me.cmdSaveUser.UseVisualStyleBackColor = False
'
'cmdUndo
'
Me.cmdUndo.BackColor = System.Drawing.Color.White
Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdUndo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdUndo.Location = New System.Drawing.Point(11, 296)
Me.cmdUndo.Name = "cmdUndo"
Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdUndo.Size = New System.Drawing.Size(108, 45)
Me.cmdUndo.TabIndex = 6
Me.cmdUndo.Text = "Undo"
Me.cmdUndo.UseVisualStyleBackColor = False
'
'cboUserGroup
'
Me.cboUserGroup.Location = New System.Drawing.Point(107, 348)
Me.cboUserGroup.Name = "cboUserGroup"
Me.cboUserGroup.OcxState = CType(resources.GetObject("cboUserGroup.OcxState"), System.Windows.Forms.AxHost.State)
Me.cboUserGroup.RowSource = Nothing
Me.cboUserGroup.Size = New System.Drawing.Size(179, 21)
Me.cboUserGroup.TabIndex = 5
'
'txtconfirmPassword
'
Me.txtconfirmPassword.AcceptsReturn = True
Me.txtconfirmPassword.BackColor = System.Drawing.SystemColors.Window
Me.txtconfirmPassword.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtconfirmPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtconfirmPassword.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtconfirmPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
Me.txtconfirmPassword.Location = New System.Drawing.Point(105, 220)
Me.txtconfirmPassword.MaxLength = 0
Me.txtconfirmPassword.Name = "txtconfirmPassword"
Me.txtconfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
Me.txtconfirmPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtconfirmPassword.Size = New System.Drawing.Size(178, 20)
Me.txtconfirmPassword.TabIndex = 4
'
'txtPassword
'
Me.txtPassword.AcceptsReturn = True
Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
Me.txtPassword.Location = New System.Drawing.Point(105, 184)
Me.txtPassword.MaxLength = 0
Me.txtPassword.Name = "txtPassword"
Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtPassword.Size = New System.Drawing.Size(178, 20)
Me.txtPassword.TabIndex = 3
'
'txtLastName
'
Me.txtLastName.AcceptsReturn = True
Me.txtLastName.BackColor = System.Drawing.SystemColors.Window
Me.txtLastName.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtLastName.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtLastName.Location = New System.Drawing.Point(106, 148)
Me.txtLastName.MaxLength = 0
Me.txtLastName.Name = "txtLastName"
Me.txtLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtLastName.Size = New System.Drawing.Size(177, 20)
Me.txtLastName.TabIndex = 2
'
'txtFirstName
'
Me.txtFirstName.AcceptsReturn = True
Me.txtFirstName.BackColor = System.Drawing.SystemColors.Window
Me.txtFirstName.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtFirstName.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtFirstName.Location = New System.Drawing.Point(105, 111)
Me.txtFirstName.MaxLength = 0
Me.txtFirstName.Name = "txtFirstName"
Me.txtFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtFirstName.Size = New System.Drawing.Size(179, 20)
Me.txtFirstName.TabIndex = 1
'
'txtUserName
'
Me.txtUserName.AcceptsReturn = True
Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
Me.txtUserName.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtUserName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtUserName.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtUserName.Location = New System.Drawing.Point(105, 77)
Me.txtUserName.MaxLength = 0
Me.txtUserName.Name = "txtUserName"
Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtUserName.Size = New System.Drawing.Size(179, 20)
Me.txtUserName.TabIndex = 0
'
'Label6
'
Me.Label6.BackColor = System.Drawing.Color.Transparent
Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label6.ForeColor = System.Drawing.SystemColors.HighlightText
Me.Label6.Location = New System.Drawing.Point(121, 255)
Me.Label6.Name = "Label6"
Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label6.Size = New System.Drawing.Size(73, 17)
Me.Label6.TabIndex = 17
Me.Label6.Text = "Disable user"
'
'Label5
'
Me.Label5.BackColor = System.Drawing.Color.Transparent
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.HighlightText
Me.Label5.Location = New System.Drawing.Point(10, 187)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(80, 20)
Me.Label5.TabIndex = 12
Me.Label5.Text = "Password:"
'
'Label4
'
Me.Label4.BackColor = System.Drawing.Color.Transparent
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
Me.Label4.Location = New System.Drawing.Point(10, 218)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label4.Size = New System.Drawing.Size(91, 35)
Me.Label4.TabIndex = 11
Me.Label4.Text = "Confirm Password:"
'
'Label3
'
Me.Label3.BackColor = System.Drawing.Color.Transparent
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
Me.Label3.Location = New System.Drawing.Point(9, 350)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(79, 20)
Me.Label3.TabIndex = 10
Me.Label3.Text = "User Group"
'
'Label2
'
Me.Label2.BackColor = System.Drawing.Color.Transparent
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
Me.Label2.Location = New System.Drawing.Point(10, 147)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(95, 20)
Me.Label2.TabIndex = 9
Me.Label2.Text = "LastName:"
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
Me.Label1.Location = New System.Drawing.Point(10, 112)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(87, 20)
Me.Label1.TabIndex = 8
Me.Label1.Text = "FirstName:"
'
'Label33
'
Me.Label33.BackColor = System.Drawing.Color.Transparent
Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
Me.Label33.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label33.ForeColor = System.Drawing.SystemColors.HighlightText
Me.Label33.Location = New System.Drawing.Point(10, 80)
Me.Label33.Name = "Label33"
Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label33.Size = New System.Drawing.Size(86, 20)
Me.Label33.TabIndex = 7
Me.Label33.Text = "UserName:"
'
'frmUserPasswordsAE
'
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.BackColor = System.Drawing.SystemColors.Control
Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
Me.ClientSize = New System.Drawing.Size(290, 345)
Me.ControlBox = False
Me.Controls.Add(Me.Check1)
Me.Controls.Add(Me.Frame1)
Me.Controls.Add(Me.cmdSaveUser)
Me.Controls.Add(Me.cmdUndo)
Me.Controls.Add(Me.cboUserGroup)
Me.Controls.Add(Me.txtconfirmPassword)
Me.Controls.Add(Me.txtPassword)
Me.Controls.Add(Me.txtLastName)
Me.Controls.Add(Me.txtFirstName)
Me.Controls.Add(Me.txtUserName)
Me.Controls.Add(Me.Label6)
Me.Controls.Add(Me.Label5)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Label33)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmUserPasswordsAE"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowIcon = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "Create/Edit Entry"
Me.Frame1.ResumeLayout(False)
CType(Me.cboUserGroup, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region 
End Class
