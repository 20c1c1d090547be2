<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPermissions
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
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents chkPosSecurity As System.Windows.Forms.CheckBox
	Public WithEvents lstMenuItems As System.Windows.Forms.CheckedListBox
	Public WithEvents cboUserGroup As AxMSDataListLib.AxDataCombo
	Public WithEvents lblPerson As System.Windows.Forms.Label
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lstCompanyItems As System.Windows.Forms.CheckedListBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPermissions))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button
        Me.chkPosSecurity = New System.Windows.Forms.CheckBox
        Me.lstMenuItems = New System.Windows.Forms.CheckedListBox
        Me.cboUserGroup = New AxMSDataListLib.AxDataCombo
        Me.lblPerson = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstCompanyItems = New System.Windows.Forms.CheckedListBox
        CType(Me.cboUserGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(176, 429)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(105, 41)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Exit"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'chkPosSecurity
        '
        Me.chkPosSecurity.AutoSize = True
        Me.chkPosSecurity.BackColor = System.Drawing.Color.Transparent
        Me.chkPosSecurity.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPosSecurity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPosSecurity.ForeColor = System.Drawing.Color.White
        Me.chkPosSecurity.Location = New System.Drawing.Point(3, 429)
        Me.chkPosSecurity.Name = "chkPosSecurity"
        Me.chkPosSecurity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPosSecurity.Size = New System.Drawing.Size(77, 18)
        Me.chkPosSecurity.TabIndex = 3
        Me.chkPosSecurity.Text = "Select All"
        Me.chkPosSecurity.UseVisualStyleBackColor = False
        '
        'lstMenuItems
        '
        Me.lstMenuItems.BackColor = System.Drawing.SystemColors.Window
        Me.lstMenuItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMenuItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMenuItems.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMenuItems.Location = New System.Drawing.Point(3, 29)
        Me.lstMenuItems.Name = "lstMenuItems"
        Me.lstMenuItems.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMenuItems.Size = New System.Drawing.Size(278, 394)
        Me.lstMenuItems.TabIndex = 2
        '
        'cboUserGroup
        '
        Me.cboUserGroup.Location = New System.Drawing.Point(127, 518)
        Me.cboUserGroup.Name = "cboUserGroup"
        Me.cboUserGroup.OcxState = CType(resources.GetObject("cboUserGroup.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cboUserGroup.RowSource = Nothing
        Me.cboUserGroup.Size = New System.Drawing.Size(179, 21)
        Me.cboUserGroup.TabIndex = 0
        Me.cboUserGroup.Visible = False
        '
        'lblPerson
        '
        Me.lblPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblPerson.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerson.ForeColor = System.Drawing.Color.White
        Me.lblPerson.Location = New System.Drawing.Point(7, 8)
        Me.lblPerson.Name = "lblPerson"
        Me.lblPerson.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPerson.Size = New System.Drawing.Size(328, 19)
        Me.lblPerson.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label3.Location = New System.Drawing.Point(52, 514)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "User Group"
        Me.Label3.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(288, 429)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(77, 18)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Select All"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label5.Location = New System.Drawing.Point(3, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Menu Permission"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label1.Location = New System.Drawing.Point(285, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(134, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Company Permission"
        '
        'lstCompanyItems
        '
        Me.lstCompanyItems.BackColor = System.Drawing.SystemColors.Window
        Me.lstCompanyItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstCompanyItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCompanyItems.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstCompanyItems.Location = New System.Drawing.Point(288, 29)
        Me.lstCompanyItems.Name = "lstCompanyItems"
        Me.lstCompanyItems.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstCompanyItems.Size = New System.Drawing.Size(278, 394)
        Me.lstCompanyItems.TabIndex = 6
        '
        'frmPermissions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(283, 474)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.lstCompanyItems)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.chkPosSecurity)
        Me.Controls.Add(Me.lstMenuItems)
        Me.Controls.Add(Me.cboUserGroup)
        Me.Controls.Add(Me.lblPerson)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPermissions"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Permissions"
        CType(Me.cboUserGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
