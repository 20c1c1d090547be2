<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmshow
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents txtother As System.Windows.Forms.TextBox
    Public WithEvents cmdback As System.Windows.Forms.Button
    Public WithEvents cmdshow As System.Windows.Forms.Button
    Public WithEvents cmbshow As System.Windows.Forms.ComboBox
	Public WithEvents lblname As System.Windows.Forms.Label
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Line7 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents lblother As System.Windows.Forms.Label
	Public WithEvents lblshow As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmshow))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command5 = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.txtother = New System.Windows.Forms.TextBox
		Me.cmdback = New System.Windows.Forms.Button
		Me.cmdshow = New System.Windows.Forms.Button
		Me.cmbshow = New System.Windows.Forms.ComboBox
		Me.lblname = New System.Windows.Forms.Label
		Me.Image3 = New System.Windows.Forms.PictureBox
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me.Line7 = New System.Windows.Forms.Label
		Me.Line6 = New System.Windows.Forms.Label
		Me.Line4 = New System.Windows.Forms.Label
		Me.lblother = New System.Windows.Forms.Label
		Me.lblshow = New System.Windows.Forms.Label
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Command5.BackColor = System.Drawing.Color.White
		Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command5.Image = My.Resources.Command5_Image
		Me.Command5.Location = New System.Drawing.Point(176, 128)
		Me.Command5.Name = "Command5"
		Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command5.Size = New System.Drawing.Size(97, 57)
		Me.Command5.TabIndex = 7
		Me.Command5.Text = "&Show"
		Me.Command5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.Command5.UseVisualStyleBackColor = False
		Me.Command1.BackColor = System.Drawing.Color.White
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Image = My.Resources.Command1_Image
		Me.Command1.Location = New System.Drawing.Point(72, 128)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(97, 57)
		Me.Command1.TabIndex = 6
		Me.Command1.Text = "&Back"
		Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.Command1.UseVisualStyleBackColor = False
		Me.txtother.AcceptsReturn = True
		Me.txtother.BackColor = System.Drawing.SystemColors.Window
		Me.txtother.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtother.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtother.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtother.Location = New System.Drawing.Point(296, 296)
		Me.txtother.MaxLength = 0
		Me.txtother.Name = "txtother"
		Me.txtother.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtother.Size = New System.Drawing.Size(105, 20)
		Me.txtother.TabIndex = 4
		Me.txtother.Visible = False
		Me.cmdback.BackColor = System.Drawing.SystemColors.Control
		Me.cmdback.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdback.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdback.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdback.Location = New System.Drawing.Point(216, 312)
		Me.cmdback.Name = "cmdback"
		Me.cmdback.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdback.Size = New System.Drawing.Size(81, 33)
		Me.cmdback.TabIndex = 3
		Me.cmdback.Text = "&Back"
		Me.cmdback.UseVisualStyleBackColor = False
		Me.cmdback.Visible = False
		Me.cmdshow.BackColor = System.Drawing.SystemColors.Control
		Me.cmdshow.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdshow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdshow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdshow.Location = New System.Drawing.Point(24, 320)
		Me.cmdshow.Name = "cmdshow"
		Me.cmdshow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdshow.Size = New System.Drawing.Size(81, 33)
		Me.cmdshow.TabIndex = 2
		Me.cmdshow.Text = "&Show"
		Me.cmdshow.UseVisualStyleBackColor = False
		Me.cmbshow.BackColor = System.Drawing.SystemColors.Window
		Me.cmbshow.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbshow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbshow.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbshow.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbshow.Location = New System.Drawing.Point(16, 80)
		Me.cmbshow.Name = "cmbshow"
		Me.cmbshow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbshow.Size = New System.Drawing.Size(257, 31)
		Me.cmbshow.TabIndex = 1
		Me.lblname.BackColor = System.Drawing.Color.Transparent
		Me.lblname.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblname.ForeColor = System.Drawing.Color.White
		Me.lblname.Location = New System.Drawing.Point(16, 8)
		Me.lblname.Name = "lblname"
		Me.lblname.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblname.Size = New System.Drawing.Size(273, 25)
		Me.lblname.TabIndex = 8
		Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image3.Image = My.Resources.Image3_Image
		Me.Image3.Location = New System.Drawing.Point(304, 24)
		Me.Image3.Name = "Image3"
		Me.Image3.Size = New System.Drawing.Size(38, 38)
		Me.Image3.TabIndex = 9
		Me.Image3.TabStop = False
		Me.Image2.BackColor = System.Drawing.Color.Transparent
		Me.Image2.BackgroundImage = My.Resources.Image2_Image
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Location = New System.Drawing.Point(288, 8)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(70, 70)
		Me.Image2.TabIndex = 10
		Me.Image2.TabStop = False
		Me.Line7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line7.Location = New System.Drawing.Point(320, 72)
		Me.Line7.Name = "Line7"
		Me.Line7.Size = New System.Drawing.Size(7, 134)
		Me.Line7.TabIndex = 11
		Me.Line6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line6.Location = New System.Drawing.Point(16, 199)
		Me.Line6.Name = "Line6"
		Me.Line6.Size = New System.Drawing.Size(304, 7)
		Me.Line6.TabIndex = 12
		Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line4.Location = New System.Drawing.Point(16, 40)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(288, 7)
		Me.Line4.TabIndex = 13
		Me.lblother.BackColor = System.Drawing.SystemColors.Control
		Me.lblother.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblother.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblother.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblother.Location = New System.Drawing.Point(120, 296)
		Me.lblother.Name = "lblother"
		Me.lblother.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblother.Size = New System.Drawing.Size(129, 25)
		Me.lblother.TabIndex = 5
		Me.lblother.Text = "Other:"
		Me.lblother.Visible = False
		Me.lblshow.BackColor = System.Drawing.Color.Transparent
		Me.lblshow.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblshow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblshow.ForeColor = System.Drawing.Color.White
		Me.lblshow.Location = New System.Drawing.Point(8, 56)
		Me.lblshow.Name = "lblshow"
		Me.lblshow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblshow.Size = New System.Drawing.Size(185, 41)
		Me.lblshow.TabIndex = 0
		Me.lblshow.Text = "Show employees that are?"
		Me.lblshow.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = My.Resources.Image1_image
		Me.ClientSize = New System.Drawing.Size(372, 224)
		Me.Controls.Add(Me.Command5)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.txtother)
		Me.Controls.Add(Me.cmdback)
		Me.Controls.Add(Me.cmdshow)
		Me.Controls.Add(Me.cmbshow)
		Me.Controls.Add(Me.lblname)
		Me.Controls.Add(Me.Image3)
		Me.Controls.Add(Me.Image2)
		Me.Controls.Add(Me.Line7)
		Me.Controls.Add(Me.Line6)
		Me.Controls.Add(Me.Line4)
		Me.Controls.Add(Me.lblother)
		Me.Controls.Add(Me.lblshow)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmshow"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Logout - 4CLOCK - Time and Attendance System"
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
