Imports System.Drawing
Imports System.Windows.Forms
Partial Class frmformaintenaicenew
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmformaintenaicenew))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command1 = New System.Windows.Forms.Button()
		Me.Command5 = New System.Windows.Forms.Button()
		Me.cmddatetime = New System.Windows.Forms.Button()
		Me.txtlogout = New System.Windows.Forms.TextBox()
		Me.cmdlogout = New System.Windows.Forms.Button()
		Me.cmdcancel = New System.Windows.Forms.Button()
		Me.lblname = New System.Windows.Forms.Label()
		Me.lbllogout = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		Me.Command1.BackColor = System.Drawing.Color.White
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Image = CType(My.Resources.Resources.Command1_Image, System.Drawing.Image)
		Me.Command1.Location = New System.Drawing.Point(232, 120)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(97, 57)
		Me.Command1.TabIndex = 8
		Me.Command1.Text = "&Back"
		Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command1.UseVisualStyleBackColor = False
		Me.Command5.BackColor = System.Drawing.Color.White
		Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command5.Image = CType(My.Resources.Resources._1, System.Drawing.Image)
		Me.Command5.Location = New System.Drawing.Point(344, 120)
		Me.Command5.Name = "Command5"
		Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command5.Size = New System.Drawing.Size(97, 57)
		Me.Command5.TabIndex = 7
		Me.Command5.Text = "&Logout"
		Me.Command5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command5.UseVisualStyleBackColor = False
		Me.cmddatetime.BackColor = System.Drawing.SystemColors.Control
		Me.cmddatetime.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmddatetime.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmddatetime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmddatetime.Location = New System.Drawing.Point(408, 72)
		Me.cmddatetime.Name = "cmddatetime"
		Me.cmddatetime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmddatetime.Size = New System.Drawing.Size(33, 33)
		Me.cmddatetime.TabIndex = 6
		Me.cmddatetime.Text = "..."
		Me.cmddatetime.UseVisualStyleBackColor = False
		Me.txtlogout.AcceptsReturn = True
		Me.txtlogout.BackColor = System.Drawing.SystemColors.Window
		Me.txtlogout.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtlogout.Enabled = False
		Me.txtlogout.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtlogout.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtlogout.Location = New System.Drawing.Point(184, 72)
		Me.txtlogout.MaxLength = 0
		Me.txtlogout.Name = "txtlogout"
		Me.txtlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtlogout.Size = New System.Drawing.Size(225, 27)
		Me.txtlogout.TabIndex = 0
		Me.cmdlogout.BackColor = System.Drawing.SystemColors.Control
		Me.cmdlogout.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdlogout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdlogout.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdlogout.Location = New System.Drawing.Point(168, 344)
		Me.cmdlogout.Name = "cmdlogout"
		Me.cmdlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdlogout.Size = New System.Drawing.Size(81, 41)
		Me.cmdlogout.TabIndex = 1
		Me.cmdlogout.Text = "&Logout"
		Me.cmdlogout.UseVisualStyleBackColor = False
		Me.cmdcancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdcancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdcancel.Location = New System.Drawing.Point(272, 344)
		Me.cmdcancel.Name = "cmdcancel"
		Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdcancel.Size = New System.Drawing.Size(81, 41)
		Me.cmdcancel.TabIndex = 2
		Me.cmdcancel.Text = "&Back"
		Me.cmdcancel.UseVisualStyleBackColor = False
		Me.lblname.BackColor = System.Drawing.SystemColors.Window
		Me.lblname.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblname.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblname.Location = New System.Drawing.Point(24, 16)
		Me.lblname.Name = "lblname"
		Me.lblname.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblname.Size = New System.Drawing.Size(417, 25)
		Me.lblname.TabIndex = 5
		Me.lbllogout.BackColor = System.Drawing.Color.Transparent
		Me.lbllogout.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbllogout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbllogout.ForeColor = System.Drawing.Color.Transparent
		Me.lbllogout.Location = New System.Drawing.Point(24, 72)
		Me.lbllogout.Name = "lbllogout"
		Me.lbllogout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbllogout.Size = New System.Drawing.Size(154, 25)
		Me.lbllogout.TabIndex = 4
		Me.lbllogout.Text = "Logout Date and Time:"
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(My.Resources.Resources.Image1_image, System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(470, 205)
		Me.Controls.Add(Command1)
		Me.Controls.Add(Command5)
		Me.Controls.Add(cmddatetime)
		Me.Controls.Add(txtlogout)
		Me.Controls.Add(cmdlogout)
		Me.Controls.Add(cmdcancel)
		Me.Controls.Add(lblname)
		Me.Controls.Add(lbllogout)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmformaintenaicenew"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "4CLOCK - Logout - Time and Attendance System"
		Me.ResumeLayout(False)
		Me.PerformLayout()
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
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command5 As System.Windows.Forms.Button
	Public WithEvents cmddatetime As System.Windows.Forms.Button
	Public WithEvents txtlogout As System.Windows.Forms.TextBox
	Public WithEvents cmdlogout As System.Windows.Forms.Button
	Public WithEvents cmdcancel As System.Windows.Forms.Button
	Public WithEvents lblname As System.Windows.Forms.Label
	Public WithEvents lbllogout As System.Windows.Forms.Label
#End Region
End Class
