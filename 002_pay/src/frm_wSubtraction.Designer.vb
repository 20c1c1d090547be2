<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_wSubtraction
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_wSubtraction))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.txtAmount = New System.Windows.Forms.TextBox()
		Me.txtSubName = New System.Windows.Forms.TextBox()
		Me.txtTmpPersonID = New System.Windows.Forms.TextBox()
		Me.txtTmpSubCode = New System.Windows.Forms.TextBox()
		Me.txtTmpSubID = New System.Windows.Forms.TextBox()
		Me.Text4 = New System.Windows.Forms.TextBox()
		Me.Text5 = New System.Windows.Forms.TextBox()
		Me.Text6 = New System.Windows.Forms.TextBox()
		Me.cboSubList = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Image1 = New System.Windows.Forms.PictureBox()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Deduction List"
		Me.ClientSize = New System.Drawing.Size(385, 314)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.Icon = CType(resources.GetObject("frm_wSubtraction.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frm_wSubtraction"
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdSave.BackColor = System.Drawing.Color.White
		Me.cmdSave.Text = "&Save"
		Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.Size = New System.Drawing.Size(53, 43)
		Me.cmdSave.Location = New System.Drawing.Point(121, 61)
		Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
		Me.cmdSave.TabIndex = 0
		Me.cmdSave.CausesValidation = True
		Me.cmdSave.Enabled = True
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.TabStop = True
		Me.cmdSave.Name = "cmdSave"
		Me.txtAmount.AutoSize = False
		Me.txtAmount.Size = New System.Drawing.Size(115, 19)
		Me.txtAmount.Location = New System.Drawing.Point(124, 40)
		Me.txtAmount.TabIndex = 8
		Me.txtAmount.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAmount.AcceptsReturn = True
		Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtAmount.BackColor = System.Drawing.SystemColors.Window
		Me.txtAmount.CausesValidation = True
		Me.txtAmount.Enabled = True
		Me.txtAmount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAmount.HideSelection = True
		Me.txtAmount.ReadOnly = False
		Me.txtAmount.MaxLength = 0
		Me.txtAmount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAmount.Multiline = False
		Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAmount.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtAmount.TabStop = True
		Me.txtAmount.Visible = True
		Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtAmount.Name = "txtAmount"
		Me.txtSubName.AutoSize = False
		Me.txtSubName.Size = New System.Drawing.Size(209, 18)
		Me.txtSubName.Location = New System.Drawing.Point(126, 15)
		Me.txtSubName.TabIndex = 7
		Me.txtSubName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSubName.AcceptsReturn = True
		Me.txtSubName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtSubName.BackColor = System.Drawing.SystemColors.Window
		Me.txtSubName.CausesValidation = True
		Me.txtSubName.Enabled = True
		Me.txtSubName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSubName.HideSelection = True
		Me.txtSubName.ReadOnly = False
		Me.txtSubName.MaxLength = 0
		Me.txtSubName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSubName.Multiline = False
		Me.txtSubName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSubName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtSubName.TabStop = True
		Me.txtSubName.Visible = True
		Me.txtSubName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtSubName.Name = "txtSubName"
		Me.txtTmpPersonID.AutoSize = False
		Me.txtTmpPersonID.Size = New System.Drawing.Size(14, 16)
		Me.txtTmpPersonID.Location = New System.Drawing.Point(134, 69)
		Me.txtTmpPersonID.TabIndex = 6
		Me.txtTmpPersonID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTmpPersonID.AcceptsReturn = True
		Me.txtTmpPersonID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTmpPersonID.BackColor = System.Drawing.SystemColors.Window
		Me.txtTmpPersonID.CausesValidation = True
		Me.txtTmpPersonID.Enabled = True
		Me.txtTmpPersonID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTmpPersonID.HideSelection = True
		Me.txtTmpPersonID.ReadOnly = False
		Me.txtTmpPersonID.MaxLength = 0
		Me.txtTmpPersonID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTmpPersonID.Multiline = False
		Me.txtTmpPersonID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTmpPersonID.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTmpPersonID.TabStop = True
		Me.txtTmpPersonID.Visible = True
		Me.txtTmpPersonID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTmpPersonID.Name = "txtTmpPersonID"
		Me.txtTmpSubCode.AutoSize = False
		Me.txtTmpSubCode.Size = New System.Drawing.Size(14, 16)
		Me.txtTmpSubCode.Location = New System.Drawing.Point(130, 67)
		Me.txtTmpSubCode.TabIndex = 5
		Me.txtTmpSubCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTmpSubCode.AcceptsReturn = True
		Me.txtTmpSubCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTmpSubCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtTmpSubCode.CausesValidation = True
		Me.txtTmpSubCode.Enabled = True
		Me.txtTmpSubCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTmpSubCode.HideSelection = True
		Me.txtTmpSubCode.ReadOnly = False
		Me.txtTmpSubCode.MaxLength = 0
		Me.txtTmpSubCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTmpSubCode.Multiline = False
		Me.txtTmpSubCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTmpSubCode.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTmpSubCode.TabStop = True
		Me.txtTmpSubCode.Visible = True
		Me.txtTmpSubCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTmpSubCode.Name = "txtTmpSubCode"
		Me.txtTmpSubID.AutoSize = False
		Me.txtTmpSubID.Size = New System.Drawing.Size(14, 16)
		Me.txtTmpSubID.Location = New System.Drawing.Point(129, 68)
		Me.txtTmpSubID.TabIndex = 4
		Me.txtTmpSubID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTmpSubID.AcceptsReturn = True
		Me.txtTmpSubID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTmpSubID.BackColor = System.Drawing.SystemColors.Window
		Me.txtTmpSubID.CausesValidation = True
		Me.txtTmpSubID.Enabled = True
		Me.txtTmpSubID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTmpSubID.HideSelection = True
		Me.txtTmpSubID.ReadOnly = False
		Me.txtTmpSubID.MaxLength = 0
		Me.txtTmpSubID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTmpSubID.Multiline = False
		Me.txtTmpSubID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTmpSubID.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTmpSubID.TabStop = True
		Me.txtTmpSubID.Visible = True
		Me.txtTmpSubID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTmpSubID.Name = "txtTmpSubID"
		Me.Text4.AutoSize = False
		Me.Text4.Size = New System.Drawing.Size(14, 16)
		Me.Text4.Location = New System.Drawing.Point(131, 65)
		Me.Text4.TabIndex = 3
		Me.Text4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text4.AcceptsReturn = True
		Me.Text4.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.Text4.BackColor = System.Drawing.SystemColors.Window
		Me.Text4.CausesValidation = True
		Me.Text4.Enabled = True
		Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text4.HideSelection = True
		Me.Text4.ReadOnly = False
		Me.Text4.MaxLength = 0
		Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text4.Multiline = False
		Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text4.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text4.TabStop = True
		Me.Text4.Visible = True
		Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text4.Name = "Text4"
		Me.Text5.AutoSize = False
		Me.Text5.Size = New System.Drawing.Size(14, 16)
		Me.Text5.Location = New System.Drawing.Point(130, 71)
		Me.Text5.TabIndex = 2
		Me.Text5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text5.AcceptsReturn = True
		Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.Text5.BackColor = System.Drawing.SystemColors.Window
		Me.Text5.CausesValidation = True
		Me.Text5.Enabled = True
		Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text5.HideSelection = True
		Me.Text5.ReadOnly = False
		Me.Text5.MaxLength = 0
		Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text5.Multiline = False
		Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text5.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text5.TabStop = True
		Me.Text5.Visible = True
		Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text5.Name = "Text5"
		Me.Text6.AutoSize = False
		Me.Text6.Size = New System.Drawing.Size(14, 16)
		Me.Text6.Location = New System.Drawing.Point(134, 68)
		Me.Text6.TabIndex = 1
		Me.Text6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text6.AcceptsReturn = True
		Me.Text6.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.Text6.BackColor = System.Drawing.SystemColors.Window
		Me.Text6.CausesValidation = True
		Me.Text6.Enabled = True
		Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.HideSelection = True
		Me.Text6.ReadOnly = False
		Me.Text6.MaxLength = 0
		Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text6.Multiline = False
		Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text6.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text6.TabStop = True
		Me.Text6.Visible = True
		Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text6.Name = "Text6"
		Me.cboSubList.Size = New System.Drawing.Size(229, 21)
		Me.cboSubList.Location = New System.Drawing.Point(126, 13)
		Me.cboSubList.TabIndex = 9
		Me.cboSubList.Text = "Combo1"
		Me.cboSubList.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSubList.BackColor = System.Drawing.SystemColors.Window
		Me.cboSubList.CausesValidation = True
		Me.cboSubList.Enabled = True
		Me.cboSubList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSubList.IntegralHeight = True
		Me.cboSubList.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSubList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSubList.Sorted = False
		Me.cboSubList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
		Me.cboSubList.TabStop = True
		Me.cboSubList.Visible = True
		Me.cboSubList.Name = "cboSubList"
		Me.Label2.Text = "Amount"
		Me.Label2.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Size = New System.Drawing.Size(70, 20)
		Me.Label2.Location = New System.Drawing.Point(10, 35)
		Me.Label2.TabIndex = 11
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
		Me.Label1.Text = "Select Deduction"
		Me.Label1.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Size = New System.Drawing.Size(114, 20)
		Me.Label1.Location = New System.Drawing.Point(9, 13)
		Me.Label1.TabIndex = 10
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Enabled = True
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Image1.Size = New System.Drawing.Size(1024, 872)
		Me.Image1.Location = New System.Drawing.Point(0, 0)
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Enabled = True
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.Image1.Visible = True
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Image1.Name = "Image1"
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(txtAmount)
		Me.Controls.Add(txtSubName)
		Me.Controls.Add(txtTmpPersonID)
		Me.Controls.Add(txtTmpSubCode)
		Me.Controls.Add(txtTmpSubID)
		Me.Controls.Add(Text4)
		Me.Controls.Add(Text5)
		Me.Controls.Add(Text6)
		Me.Controls.Add(cboSubList)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.Controls.Add(Image1)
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
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtAmount As System.Windows.Forms.TextBox
	Public WithEvents txtSubName As System.Windows.Forms.TextBox
	Public WithEvents txtTmpPersonID As System.Windows.Forms.TextBox
	Public WithEvents txtTmpSubCode As System.Windows.Forms.TextBox
	Public WithEvents txtTmpSubID As System.Windows.Forms.TextBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents Text6 As System.Windows.Forms.TextBox
	Public WithEvents cboSubList As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
#End Region 
End Class
