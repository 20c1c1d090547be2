Partial Class frmlogout
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmlogout))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdmaintain = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command5 = New System.Windows.Forms.Button
        Me.txtother = New System.Windows.Forms.TextBox
        Me.cmdback = New System.Windows.Forms.Button
        Me.cmdlogout = New System.Windows.Forms.Button
        Me.cmblogout = New System.Windows.Forms.ComboBox
        Me.Image3 = New System.Windows.Forms.PictureBox
        Me.Line4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Line6 = New System.Windows.Forms.Label
        Me.Line7 = New System.Windows.Forms.Label
        Me.lblother = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblname = New System.Windows.Forms.Label
        Me.Image2 = New System.Windows.Forms.PictureBox
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdmaintain
        '
        Me.cmdmaintain.BackColor = System.Drawing.SystemColors.Control
        Me.cmdmaintain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdmaintain.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmaintain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdmaintain.Location = New System.Drawing.Point(352, 80)
        Me.cmdmaintain.Name = "cmdmaintain"
        Me.cmdmaintain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdmaintain.Size = New System.Drawing.Size(41, 33)
        Me.cmdmaintain.TabIndex = 3
        Me.cmdmaintain.Text = "..."
        Me.cmdmaintain.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = My.Resources.Resources.Command1_Image
        Me.Command1.Location = New System.Drawing.Point(136, 208)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(97, 57)
        Me.Command1.TabIndex = 2
        Me.Command1.Text = "&Back"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.Color.White
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Image = My.Resources.Resources._1
        Me.Command5.Location = New System.Drawing.Point(248, 208)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(97, 57)
        Me.Command5.TabIndex = 1
        Me.Command5.Text = "&Logout"
        Me.Command5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command5.UseVisualStyleBackColor = False
        '
        'txtother
        '
        Me.txtother.AcceptsReturn = True
        Me.txtother.BackColor = System.Drawing.SystemColors.Window
        Me.txtother.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtother.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtother.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtother.Location = New System.Drawing.Point(24, 152)
        Me.txtother.MaxLength = 0
        Me.txtother.Name = "txtother"
        Me.txtother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtother.Size = New System.Drawing.Size(321, 46)
        Me.txtother.TabIndex = 8
        Me.txtother.Visible = False
        '
        'cmdback
        '
        Me.cmdback.BackColor = System.Drawing.SystemColors.Control
        Me.cmdback.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdback.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdback.Location = New System.Drawing.Point(104, 320)
        Me.cmdback.Name = "cmdback"
        Me.cmdback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdback.Size = New System.Drawing.Size(81, 33)
        Me.cmdback.TabIndex = 7
        Me.cmdback.Text = "&Back"
        Me.cmdback.UseVisualStyleBackColor = False
        '
        'cmdlogout
        '
        Me.cmdlogout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlogout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdlogout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlogout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlogout.Location = New System.Drawing.Point(16, 320)
        Me.cmdlogout.Name = "cmdlogout"
        Me.cmdlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdlogout.Size = New System.Drawing.Size(81, 33)
        Me.cmdlogout.TabIndex = 6
        Me.cmdlogout.Text = "&Logout"
        Me.cmdlogout.UseVisualStyleBackColor = False
        '
        'cmblogout
        '
        Me.cmblogout.BackColor = System.Drawing.SystemColors.Window
        Me.cmblogout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmblogout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmblogout.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmblogout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmblogout.Location = New System.Drawing.Point(24, 80)
        Me.cmblogout.Name = "cmblogout"
        Me.cmblogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmblogout.Size = New System.Drawing.Size(321, 31)
        Me.cmblogout.TabIndex = 0
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = My.Resources.Resources._4
        Me.Image3.Location = New System.Drawing.Point(416, 24)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(38, 38)
        Me.Image3.TabIndex = 9
        Me.Image3.TabStop = False
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line4.Location = New System.Drawing.Point(16, 40)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(392, 9)
        Me.Line4.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(208, 352)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(145, 25)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Staff Login"
        '
        'Line6
        '
        Me.Line6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line6.Location = New System.Drawing.Point(16, 277)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(416, 9)
        Me.Line6.TabIndex = 12
        '
        'Line7
        '
        Me.Line7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line7.Location = New System.Drawing.Point(429, 72)
        Me.Line7.Name = "Line7"
        Me.Line7.Size = New System.Drawing.Size(10, 214)
        Me.Line7.TabIndex = 13
        '
        'lblother
        '
        Me.lblother.BackColor = System.Drawing.Color.Transparent
        Me.lblother.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblother.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblother.ForeColor = System.Drawing.Color.White
        Me.lblother.Location = New System.Drawing.Point(-64, 128)
        Me.lblother.Name = "lblother"
        Me.lblother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblother.Size = New System.Drawing.Size(129, 25)
        Me.lblother.TabIndex = 9
        Me.lblother.Text = "Other:"
        Me.lblother.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblother.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(121, 25)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Logout reason:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblname
        '
        Me.lblname.BackColor = System.Drawing.Color.Transparent
        Me.lblname.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname.ForeColor = System.Drawing.Color.White
        Me.lblname.Location = New System.Drawing.Point(16, 8)
        Me.lblname.Name = "lblname"
        Me.lblname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblname.Size = New System.Drawing.Size(337, 25)
        Me.lblname.TabIndex = 4
        '
        'Image2
        '
        Me.Image2.BackColor = System.Drawing.Color.Transparent
        Me.Image2.BackgroundImage = My.Resources.Resources.Image2_Image
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Location = New System.Drawing.Point(400, 8)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(70, 70)
        Me.Image2.TabIndex = 10
        Me.Image2.TabStop = False
        '
        'frmlogout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.Image1_image
        Me.ClientSize = New System.Drawing.Size(482, 304)
        Me.Controls.Add(Me.cmdmaintain)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.txtother)
        Me.Controls.Add(Me.cmdback)
        Me.Controls.Add(Me.cmdlogout)
        Me.Controls.Add(Me.cmblogout)
        Me.Controls.Add(Me.Image3)
        Me.Controls.Add(Me.Image2)
        Me.Controls.Add(Me.Line4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Line6)
        Me.Controls.Add(Me.Line7)
        Me.Controls.Add(Me.lblother)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblname)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmlogout"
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
    Public WithEvents cmdmaintain As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents txtother As System.Windows.Forms.TextBox
    Public WithEvents cmdback As System.Windows.Forms.Button
    Public WithEvents cmdlogout As System.Windows.Forms.Button
    Public WithEvents cmblogout As System.Windows.Forms.ComboBox
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Line4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Line6 As System.Windows.Forms.Label
    Public WithEvents Line7 As System.Windows.Forms.Label
    Public WithEvents lblother As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents lblname As System.Windows.Forms.Label
    Public ToolTip1 As System.Windows.Forms.ToolTip
End Class
