Partial Class frmlogout
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmlogout))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmdmaintain = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.txtother = New System.Windows.Forms.TextBox()
        Me.cmdback = New System.Windows.Forms.Button()
        Me.cmdlogout = New System.Windows.Forms.Button()
        Me.cmblogout = New System.Windows.Forms.ComboBox()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.Line4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Line6 = New System.Windows.Forms.Label()
        Me.Line7 = New System.Windows.Forms.Label()
        Me.lblother = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblname = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        '
        'frmlogout
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "4CLOCK WAGES"
        Me.ClientSize = New System.Drawing.Size(482, 304)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Icon = CType(resources.GetObject("frmlogout.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmlogout"
        '
        'cmdmaintain
        '
        Me.cmdmaintain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdmaintain.Text = "..."
        Me.cmdmaintain.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdmaintain.Size = New System.Drawing.Size(41, 33)
        Me.cmdmaintain.Location = New System.Drawing.Point(352, 80)
        Me.cmdmaintain.TabIndex = 3
        Me.cmdmaintain.BackColor = System.Drawing.SystemColors.Control
        Me.cmdmaintain.CausesValidation = True
        Me.cmdmaintain.Enabled = True
        Me.cmdmaintain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdmaintain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdmaintain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdmaintain.TabStop = True
        Me.cmdmaintain.Name = "cmdmaintain"
        '
        'Command1
        '
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Text = "&Exit"
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.Size = New System.Drawing.Size(97, 57)
        Me.Command1.Location = New System.Drawing.Point(134, 196)
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.TabIndex = 2
        Me.Command1.CausesValidation = True
        Me.Command1.Enabled = True
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.TabStop = True
        Me.Command1.Name = "Command1"
        '
        'Command5
        '
        Me.Command5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command5.BackColor = System.Drawing.Color.White
        Me.Command5.Text = "&Logout"
        Me.Command5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.Size = New System.Drawing.Size(97, 57)
        Me.Command5.Location = New System.Drawing.Point(245, 196)
        Me.Command5.Image = CType(resources.GetObject("Command5.Image"), System.Drawing.Image)
        Me.Command5.TabIndex = 1
        Me.Command5.CausesValidation = True
        Me.Command5.Enabled = True
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.TabStop = True
        Me.Command5.Name = "Command5"
        '
        'txtother
        '
        Me.txtother.AutoSize = False
        Me.txtother.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtother.Size = New System.Drawing.Size(321, 44)
        Me.txtother.Location = New System.Drawing.Point(22, 147)
        Me.txtother.TabIndex = 8
        Me.txtother.Visible = False
        Me.txtother.AcceptsReturn = True
        Me.txtother.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtother.BackColor = System.Drawing.SystemColors.Window
        Me.txtother.CausesValidation = True
        Me.txtother.Enabled = True
        Me.txtother.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtother.HideSelection = True
        Me.txtother.ReadOnly = False
        Me.txtother.MaxLength = 0
        Me.txtother.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtother.MultiLine = False
        Me.txtother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtother.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtother.TabStop = True
        Me.txtother.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtother.Name = "txtother"
        '
        'cmdback
        '
        Me.cmdback.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdback.Text = "&Back"
        Me.cmdback.Size = New System.Drawing.Size(81, 33)
        Me.cmdback.Location = New System.Drawing.Point(104, 320)
        Me.cmdback.TabIndex = 7
        Me.cmdback.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.BackColor = System.Drawing.SystemColors.Control
        Me.cmdback.CausesValidation = True
        Me.cmdback.Enabled = True
        Me.cmdback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdback.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdback.TabStop = True
        Me.cmdback.Name = "cmdback"
        '
        'cmdlogout
        '
        Me.cmdlogout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdlogout.Text = "&Logout"
        Me.cmdlogout.Size = New System.Drawing.Size(81, 33)
        Me.cmdlogout.Location = New System.Drawing.Point(16, 320)
        Me.cmdlogout.TabIndex = 6
        Me.cmdlogout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlogout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlogout.CausesValidation = True
        Me.cmdlogout.Enabled = True
        Me.cmdlogout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlogout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdlogout.TabStop = True
        Me.cmdlogout.Name = "cmdlogout"
        '
        'cmblogout
        '
        Me.cmblogout.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmblogout.Size = New System.Drawing.Size(321, 31)
        Me.cmblogout.Location = New System.Drawing.Point(24, 80)
        Me.cmblogout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmblogout.TabIndex = 0
        Me.cmblogout.BackColor = System.Drawing.SystemColors.Window
        Me.cmblogout.CausesValidation = True
        Me.cmblogout.Enabled = True
        Me.cmblogout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmblogout.IntegralHeight = True
        Me.cmblogout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmblogout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmblogout.Sorted = False
        Me.cmblogout.TabStop = True
        Me.cmblogout.Visible = True
        Me.cmblogout.Name = "cmblogout"
        '
        'Image3
        '
        Me.Image3.Size = New System.Drawing.Size(38, 38)
        Me.Image3.Location = New System.Drawing.Point(416, 24)
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Enabled = True
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image3.Visible = True
        Me.Image3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image3.Name = "Image3"
        '
        'Image2
        '
        Me.Image2.Size = New System.Drawing.Size(70, 70)
        Me.Image2.Location = New System.Drawing.Point(400, 7)
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Enabled = True
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image2.Visible = True
        Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image2.Name = "Image2"
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line4.Visible = True
        Me.Line4.Location = New System.Drawing.Point(16, 40)
        Me.Line4.Width = 392
        Me.Line4.Height = 1
        Me.Line4.Name = "Line4"
        '
        'Label5
        '
        Me.Label5.Text = "Staff Login"
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Size = New System.Drawing.Size(145, 25)
        Me.Label5.Location = New System.Drawing.Point(208, 352)
        Me.Label5.TabIndex = 10
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Enabled = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.UseMnemonic = True
        Me.Label5.Visible = True
        Me.Label5.AutoSize = False
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label5.Name = "Label5"
        '
        'Line6
        '
        Me.Line6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line6.Visible = True
        Me.Line6.Location = New System.Drawing.Point(16, 280)
        Me.Line6.Width = 416
        Me.Line6.Height = 1
        Me.Line6.Name = "Line6"
        '
        'Line7
        '
        Me.Line7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line7.Visible = True
        Me.Line7.Location = New System.Drawing.Point(434, 72)
        Me.Line7.Width = 1
        Me.Line7.Height = 208
        Me.Line7.Name = "Line7"
        '
        'lblother
        '
        Me.lblother.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblother.Text = "Other:"
        Me.lblother.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblother.ForeColor = System.Drawing.Color.White
        Me.lblother.Size = New System.Drawing.Size(45, 18)
        Me.lblother.Location = New System.Drawing.Point(19, 128)
        Me.lblother.TabIndex = 9
        Me.lblother.Visible = False
        Me.lblother.BackColor = System.Drawing.Color.Transparent
        Me.lblother.Enabled = True
        Me.lblother.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblother.UseMnemonic = True
        Me.lblother.AutoSize = False
        Me.lblother.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblother.Name = "lblother"
        '
        'Label1
        '
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Text = "Logout reason:"
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Size = New System.Drawing.Size(102, 25)
        Me.Label1.Location = New System.Drawing.Point(17, 58)
        Me.Label1.TabIndex = 5
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Enabled = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        '
        'lblname
        '
        Me.lblname.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname.ForeColor = System.Drawing.Color.White
        Me.lblname.Size = New System.Drawing.Size(400, 25)
        Me.lblname.Location = New System.Drawing.Point(4, 8)
        Me.lblname.TabIndex = 4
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
        '
        'Image1
        '
        Me.Image1.Size = New System.Drawing.Size(1024, 872)
        Me.Image1.Location = New System.Drawing.Point(-328, -560)
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Enabled = True
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.Image1.Visible = True
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image1.Name = "Image1"
        Me.Controls.Add(cmdmaintain)
        Me.Controls.Add(Command1)
        Me.Controls.Add(Command5)
        Me.Controls.Add(txtother)
        Me.Controls.Add(cmdback)
        Me.Controls.Add(cmdlogout)
        Me.Controls.Add(cmblogout)
        Me.Controls.Add(Image3)
        Me.Controls.Add(Image2)
        Me.Controls.Add(Line4)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Line6)
        Me.Controls.Add(Line7)
        Me.Controls.Add(lblother)
        Me.Controls.Add(Label1)
        Me.Controls.Add(lblname)
        Me.Controls.Add(Image1)
    End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdmaintain As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command5 As System.Windows.Forms.Button
	Public WithEvents txtother As System.Windows.Forms.TextBox
	Public WithEvents cmdback As System.Windows.Forms.Button
	Public WithEvents cmdlogout As System.Windows.Forms.Button
	Public WithEvents cmblogout As System.Windows.Forms.ComboBox
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Line7 As System.Windows.Forms.Label
	Public WithEvents lblother As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblname As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
#End Region 
End Class
