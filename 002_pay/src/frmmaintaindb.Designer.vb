Partial Class frmmaintaindb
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
	Public WithEvents Command5 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdout As System.Windows.Forms.Button
	Public WithEvents cmdin As System.Windows.Forms.Button
	Public WithEvents txtlogin As System.Windows.Forms.TextBox
	Public WithEvents txtlogout As System.Windows.Forms.TextBox
	Public WithEvents cmdok As System.Windows.Forms.Button
	Public WithEvents cmdback As System.Windows.Forms.Button
	Public WithEvents lblname As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmmaintaindb))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdout = New System.Windows.Forms.Button()
        Me.cmdin = New System.Windows.Forms.Button()
        Me.txtlogin = New System.Windows.Forms.TextBox()
        Me.txtlogout = New System.Windows.Forms.TextBox()
        Me.cmdok = New System.Windows.Forms.Button()
        Me.cmdback = New System.Windows.Forms.Button()
        Me.lblname = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "4PAY - Maintain Database"
        Me.ClientSize = New System.Drawing.Size(477, 217)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Icon = CType(resources.GetObject("frmmaintaindb.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmmaintaindb"
        Me.Command5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command5.BackColor = System.Drawing.Color.White
        Me.Command5.Text = "&Logout"
        Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.Size = New System.Drawing.Size(97, 57)
        Me.Command5.Location = New System.Drawing.Point(344, 128)
        Me.Command5.Image = CType(resources.GetObject("Command5.Image"), System.Drawing.Image)
        Me.Command5.TabIndex = 10
        Me.Command5.CausesValidation = True
        Me.Command5.Enabled = True
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.TabStop = True
        Me.Command5.Name = "Command5"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Text = "&Exit"
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.Size = New System.Drawing.Size(97, 57)
        Me.Command1.Location = New System.Drawing.Point(232, 128)
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.TabIndex = 9
        Me.Command1.CausesValidation = True
        Me.Command1.Enabled = True
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.TabStop = True
        Me.Command1.Name = "Command1"
        Me.cmdout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdout.Text = "..."
        Me.cmdout.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdout.Size = New System.Drawing.Size(33, 25)
        Me.cmdout.Location = New System.Drawing.Point(408, 96)
        Me.cmdout.TabIndex = 8
        Me.cmdout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdout.CausesValidation = True
        Me.cmdout.Enabled = True
        Me.cmdout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdout.TabStop = True
        Me.cmdout.Name = "cmdout"
        Me.cmdin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdin.Text = "..."
        Me.cmdin.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdin.Size = New System.Drawing.Size(33, 25)
        Me.cmdin.Location = New System.Drawing.Point(408, 64)
        Me.cmdin.TabIndex = 7
        Me.cmdin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdin.CausesValidation = True
        Me.cmdin.Enabled = True
        Me.cmdin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdin.TabStop = True
        Me.cmdin.Name = "cmdin"
        Me.txtlogin.AutoSize = False
        Me.txtlogin.Enabled = False
        Me.txtlogin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlogin.Size = New System.Drawing.Size(217, 25)
        Me.txtlogin.Location = New System.Drawing.Point(192, 64)
        Me.txtlogin.TabIndex = 0
        Me.txtlogin.AcceptsReturn = True
        Me.txtlogin.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtlogin.BackColor = System.Drawing.SystemColors.Window
        Me.txtlogin.CausesValidation = True
        Me.txtlogin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtlogin.HideSelection = True
        Me.txtlogin.ReadOnly = False
        Me.txtlogin.MaxLength = 0
        Me.txtlogin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtlogin.Multiline = False
        Me.txtlogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtlogin.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtlogin.TabStop = True
        Me.txtlogin.Visible = True
        Me.txtlogin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlogin.Name = "txtlogin"
        Me.txtlogout.AutoSize = False
        Me.txtlogout.Enabled = False
        Me.txtlogout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlogout.Size = New System.Drawing.Size(217, 25)
        Me.txtlogout.Location = New System.Drawing.Point(192, 96)
        Me.txtlogout.TabIndex = 1
        Me.txtlogout.AcceptsReturn = True
        Me.txtlogout.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtlogout.BackColor = System.Drawing.SystemColors.Window
        Me.txtlogout.CausesValidation = True
        Me.txtlogout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtlogout.HideSelection = True
        Me.txtlogout.ReadOnly = False
        Me.txtlogout.MaxLength = 0
        Me.txtlogout.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtlogout.Multiline = False
        Me.txtlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtlogout.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtlogout.TabStop = True
        Me.txtlogout.Visible = True
        Me.txtlogout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlogout.Name = "txtlogout"
        Me.cmdok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdok.Text = "&OK"
        Me.cmdok.Size = New System.Drawing.Size(81, 33)
        Me.cmdok.Location = New System.Drawing.Point(256, 280)
        Me.cmdok.TabIndex = 2
        Me.cmdok.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdok.BackColor = System.Drawing.SystemColors.Control
        Me.cmdok.CausesValidation = True
        Me.cmdok.Enabled = True
        Me.cmdok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdok.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdok.TabStop = True
        Me.cmdok.Name = "cmdok"
        Me.cmdback.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdback.Text = "&Back"
        Me.cmdback.Size = New System.Drawing.Size(81, 33)
        Me.cmdback.Location = New System.Drawing.Point(456, 288)
        Me.cmdback.TabIndex = 3
        Me.cmdback.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.BackColor = System.Drawing.SystemColors.Control
        Me.cmdback.CausesValidation = True
        Me.cmdback.Enabled = True
        Me.cmdback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdback.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdback.TabStop = True
        Me.cmdback.Name = "cmdback"
        Me.lblname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname.ForeColor = System.Drawing.Color.White
        Me.lblname.Size = New System.Drawing.Size(513, 25)
        Me.lblname.Location = New System.Drawing.Point(16, 16)
        Me.lblname.TabIndex = 6
        Me.lblname.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblname.BackColor = System.Drawing.Color.Transparent
        Me.lblname.Enabled = True
        Me.lblname.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblname.UseMnemonic = True
        Me.lblname.Visible = True
        Me.lblname.AutoSize = False
        Me.lblname.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblname.Name = "lblname"
        Me.Label3.Text = "Login Date and Time:"
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Size = New System.Drawing.Size(169, 25)
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.TabIndex = 5
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Enabled = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.UseMnemonic = True
        Me.Label3.Visible = True
        Me.Label3.AutoSize = False
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label3.Name = "Label3"
        Me.Label4.Text = "Logout Date and Time:"
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Size = New System.Drawing.Size(169, 25)
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.TabIndex = 4
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Enabled = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.UseMnemonic = True
        Me.Label4.Visible = True
        Me.Label4.AutoSize = False
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label4.Name = "Label4"
        Me.Image1.Size = New System.Drawing.Size(1024, 872)
        Me.Image1.Location = New System.Drawing.Point(-64, 0)
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Enabled = True
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image1.Visible = True
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image1.Name = "Image1"
        Me.Controls.Add(Command5)
        Me.Controls.Add(Command1)
        Me.Controls.Add(cmdout)
        Me.Controls.Add(cmdin)
        Me.Controls.Add(txtlogin)
        Me.Controls.Add(txtlogout)
        Me.Controls.Add(cmdok)
        Me.Controls.Add(cmdback)
        Me.Controls.Add(lblname)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Image1)
    End Sub
#End Region
End Class
