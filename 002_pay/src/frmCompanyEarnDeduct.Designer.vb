Partial Class frmCompanyEarnDeduct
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
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtCode As System.Windows.Forms.TextBox
	Public WithEvents cmdBrowseAddition As System.Windows.Forms.Button
	Public WithEvents optAmt As System.Windows.Forms.RadioButton
	Public WithEvents optPerc As System.Windows.Forms.RadioButton
	Public WithEvents txtRate As System.Windows.Forms.TextBox
	Public WithEvents cmdEarnDeduct As System.Windows.Forms.Button
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCompanyEarnDeduct))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.cmdBrowseAddition = New System.Windows.Forms.Button
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me.optAmt = New System.Windows.Forms.RadioButton
        Me.optPerc = New System.Windows.Forms.RadioButton
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.cmdEarnDeduct = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ClientSize = New System.Drawing.Size(378, 274)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Icon = CType(resources.GetObject("frmCompanyEarnDeduct.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackgroundImage = CType(resources.GetObject("frmCompanyEarnDeduct.BackgroundImage"), System.Drawing.Image)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmCompanyEarnDeduct"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.Size = New System.Drawing.Size(135, 27)
        Me.cmdSave.Location = New System.Drawing.Point(115, 172)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.CausesValidation = True
        Me.cmdSave.Enabled = True
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.TabStop = True
        Me.cmdSave.Name = "cmdSave"
        Me.txtCode.AutoSize = False
        Me.txtCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Size = New System.Drawing.Size(201, 24)
        Me.txtCode.Location = New System.Drawing.Point(67, 55)
        Me.txtCode.ReadOnly = True
        Me.txtCode.TabIndex = 6
        Me.txtCode.AcceptsReturn = True
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtCode.CausesValidation = True
        Me.txtCode.Enabled = True
        Me.txtCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCode.HideSelection = True
        Me.txtCode.MaxLength = 0
        Me.txtCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCode.MultiLine = False
        Me.txtCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCode.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtCode.TabStop = True
        Me.txtCode.Visible = True
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCode.Name = "txtCode"
        Me.cmdBrowseAddition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBrowseAddition.Text = "..."
        Me.cmdBrowseAddition.Size = New System.Drawing.Size(34, 23)
        Me.cmdBrowseAddition.Location = New System.Drawing.Point(274, 56)
        Me.cmdBrowseAddition.TabIndex = 5
        Me.cmdBrowseAddition.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowseAddition.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBrowseAddition.CausesValidation = True
        Me.cmdBrowseAddition.Enabled = True
        Me.cmdBrowseAddition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowseAddition.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowseAddition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBrowseAddition.TabStop = True
        Me.cmdBrowseAddition.Name = "cmdBrowseAddition"
        Me.Frame8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.Size = New System.Drawing.Size(244, 75)
        Me.Frame8.Location = New System.Drawing.Point(65, 89)
        Me.Frame8.TabIndex = 0
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Enabled = True
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Visible = True
        Me.Frame8.Name = "Frame8"
        Me.optAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optAmt.Text = "Amount"
        Me.optAmt.Size = New System.Drawing.Size(59, 19)
        Me.optAmt.Location = New System.Drawing.Point(111, 11)
        Me.optAmt.TabIndex = 4
        Me.optAmt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAmt.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optAmt.BackColor = System.Drawing.SystemColors.Control
        Me.optAmt.CausesValidation = True
        Me.optAmt.Enabled = True
        Me.optAmt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAmt.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optAmt.TabStop = True
        Me.optAmt.Checked = False
        Me.optAmt.Visible = True
        Me.optAmt.Name = "optAmt"
        Me.optPerc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPerc.Text = "Percentage"
        Me.optPerc.Size = New System.Drawing.Size(78, 19)
        Me.optPerc.Location = New System.Drawing.Point(17, 12)
        Me.optPerc.TabIndex = 3
        Me.optPerc.Checked = True
        Me.optPerc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPerc.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPerc.BackColor = System.Drawing.SystemColors.Control
        Me.optPerc.CausesValidation = True
        Me.optPerc.Enabled = True
        Me.optPerc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPerc.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPerc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPerc.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optPerc.TabStop = True
        Me.optPerc.Visible = True
        Me.optPerc.Name = "optPerc"
        Me.txtRate.AutoSize = False
        Me.txtRate.Size = New System.Drawing.Size(191, 19)
        Me.txtRate.Location = New System.Drawing.Point(5, 37)
        Me.txtRate.TabIndex = 2
        Me.txtRate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRate.AcceptsReturn = True
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtRate.CausesValidation = True
        Me.txtRate.Enabled = True
        Me.txtRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.HideSelection = True
        Me.txtRate.ReadOnly = False
        Me.txtRate.MaxLength = 0
        Me.txtRate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRate.MultiLine = False
        Me.txtRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRate.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRate.TabStop = True
        Me.txtRate.Visible = True
        Me.txtRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtRate.Name = "txtRate"
        Me.cmdEarnDeduct.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdEarnDeduct.Text = "..."
        Me.cmdEarnDeduct.Size = New System.Drawing.Size(34, 23)
        Me.cmdEarnDeduct.Location = New System.Drawing.Point(198, 32)
        Me.cmdEarnDeduct.TabIndex = 1
        Me.cmdEarnDeduct.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEarnDeduct.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEarnDeduct.CausesValidation = True
        Me.cmdEarnDeduct.Enabled = True
        Me.cmdEarnDeduct.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEarnDeduct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEarnDeduct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEarnDeduct.TabStop = True
        Me.cmdEarnDeduct.Name = "cmdEarnDeduct"
        Me.Label2.Text = "Code"
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label2.Size = New System.Drawing.Size(35, 20)
        Me.Label2.Location = New System.Drawing.Point(25, 55)
        Me.Label2.TabIndex = 7
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Enabled = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        Me.Controls.Add(cmdSave)
        Me.Controls.Add(txtCode)
        Me.Controls.Add(cmdBrowseAddition)
        Me.Controls.Add(Frame8)
        Me.Controls.Add(Label2)
        Me.Frame8.Controls.Add(optAmt)
        Me.Frame8.Controls.Add(optPerc)
        Me.Frame8.Controls.Add(txtRate)
        Me.Frame8.Controls.Add(cmdEarnDeduct)
    End Sub
#End Region
End Class
