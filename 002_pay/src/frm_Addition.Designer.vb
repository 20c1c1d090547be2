Option Strict Off
Option Explicit On
Partial Class frm_Addition
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents txtAmount As System.Windows.Forms.TextBox
	Public WithEvents txtAddName As System.Windows.Forms.TextBox
	Public WithEvents cboAddList As System.Windows.Forms.ComboBox
	Public WithEvents txtTmpPersonID As System.Windows.Forms.TextBox
	Public WithEvents txtTmpAddCode As System.Windows.Forms.TextBox
	Public WithEvents txtTmpAddID As System.Windows.Forms.TextBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents Text6 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_Addition))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.cmdSave = New System.Windows.Forms.Button
		Me.txtAmount = New System.Windows.Forms.TextBox
		Me.txtAddName = New System.Windows.Forms.TextBox
		Me.cboAddList = New System.Windows.Forms.ComboBox
		Me.txtTmpPersonID = New System.Windows.Forms.TextBox
		Me.txtTmpAddCode = New System.Windows.Forms.TextBox
		Me.txtTmpAddID = New System.Windows.Forms.TextBox
		Me.Text4 = New System.Windows.Forms.TextBox
		Me.Text5 = New System.Windows.Forms.TextBox
		Me.Text6 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Addition List"
		Me.ClientSize = New System.Drawing.Size(345, 290)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.Icon = CType(resources.GetObject("frm_Addition.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.BackgroundImage = CType(resources.GetObject("frm_Addition.BackgroundImage"), System.Drawing.Image)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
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
		Me.Name = "frm_Addition"
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdSave.BackColor = System.Drawing.Color.White
		Me.cmdSave.Text = "&Save"
		Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.Size = New System.Drawing.Size(53, 43)
		Me.cmdSave.Location = New System.Drawing.Point(107, 57)
		Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
		Me.cmdSave.TabIndex = 5
		Me.cmdSave.CausesValidation = True
		Me.cmdSave.Enabled = True
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.TabStop = True
		Me.cmdSave.Name = "cmdSave"
		Me.txtAmount.AutoSize = False
		Me.txtAmount.Size = New System.Drawing.Size(115, 19)
		Me.txtAmount.Location = New System.Drawing.Point(108, 35)
		Me.txtAmount.TabIndex = 2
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
		Me.txtAmount.MultiLine = False
		Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAmount.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtAmount.TabStop = True
		Me.txtAmount.Visible = True
		Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtAmount.Name = "txtAmount"
		Me.txtAddName.AutoSize = False
		Me.txtAddName.Size = New System.Drawing.Size(209, 18)
		Me.txtAddName.Location = New System.Drawing.Point(108, 12)
		Me.txtAddName.TabIndex = 0
		Me.txtAddName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddName.AcceptsReturn = True
		Me.txtAddName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtAddName.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddName.CausesValidation = True
		Me.txtAddName.Enabled = True
		Me.txtAddName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddName.HideSelection = True
		Me.txtAddName.ReadOnly = False
		Me.txtAddName.MaxLength = 0
		Me.txtAddName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddName.MultiLine = False
		Me.txtAddName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtAddName.TabStop = True
		Me.txtAddName.Visible = True
		Me.txtAddName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtAddName.Name = "txtAddName"
		Me.cboAddList.Size = New System.Drawing.Size(229, 21)
		Me.cboAddList.Location = New System.Drawing.Point(108, 10)
		Me.cboAddList.TabIndex = 1
		Me.cboAddList.Text = "Combo1"
		Me.cboAddList.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboAddList.BackColor = System.Drawing.SystemColors.Window
		Me.cboAddList.CausesValidation = True
		Me.cboAddList.Enabled = True
		Me.cboAddList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboAddList.IntegralHeight = True
		Me.cboAddList.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboAddList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboAddList.Sorted = False
		Me.cboAddList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
		Me.cboAddList.TabStop = True
		Me.cboAddList.Visible = True
		Me.cboAddList.Name = "cboAddList"
		Me.txtTmpPersonID.AutoSize = False
		Me.txtTmpPersonID.Size = New System.Drawing.Size(14, 16)
		Me.txtTmpPersonID.Location = New System.Drawing.Point(109, 73)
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
		Me.txtTmpPersonID.MultiLine = False
		Me.txtTmpPersonID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTmpPersonID.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTmpPersonID.TabStop = True
		Me.txtTmpPersonID.Visible = True
		Me.txtTmpPersonID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTmpPersonID.Name = "txtTmpPersonID"
		Me.txtTmpAddCode.AutoSize = False
		Me.txtTmpAddCode.Size = New System.Drawing.Size(14, 16)
		Me.txtTmpAddCode.Location = New System.Drawing.Point(135, 74)
		Me.txtTmpAddCode.TabIndex = 7
		Me.txtTmpAddCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTmpAddCode.AcceptsReturn = True
		Me.txtTmpAddCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTmpAddCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtTmpAddCode.CausesValidation = True
		Me.txtTmpAddCode.Enabled = True
		Me.txtTmpAddCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTmpAddCode.HideSelection = True
		Me.txtTmpAddCode.ReadOnly = False
		Me.txtTmpAddCode.MaxLength = 0
		Me.txtTmpAddCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTmpAddCode.MultiLine = False
		Me.txtTmpAddCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTmpAddCode.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTmpAddCode.TabStop = True
		Me.txtTmpAddCode.Visible = True
		Me.txtTmpAddCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTmpAddCode.Name = "txtTmpAddCode"
		Me.txtTmpAddID.AutoSize = False
		Me.txtTmpAddID.Size = New System.Drawing.Size(14, 16)
		Me.txtTmpAddID.Location = New System.Drawing.Point(133, 75)
		Me.txtTmpAddID.TabIndex = 8
		Me.txtTmpAddID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTmpAddID.AcceptsReturn = True
		Me.txtTmpAddID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTmpAddID.BackColor = System.Drawing.SystemColors.Window
		Me.txtTmpAddID.CausesValidation = True
		Me.txtTmpAddID.Enabled = True
		Me.txtTmpAddID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTmpAddID.HideSelection = True
		Me.txtTmpAddID.ReadOnly = False
		Me.txtTmpAddID.MaxLength = 0
		Me.txtTmpAddID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTmpAddID.MultiLine = False
		Me.txtTmpAddID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTmpAddID.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTmpAddID.TabStop = True
		Me.txtTmpAddID.Visible = True
		Me.txtTmpAddID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTmpAddID.Name = "txtTmpAddID"
		Me.Text4.AutoSize = False
		Me.Text4.Size = New System.Drawing.Size(14, 16)
		Me.Text4.Location = New System.Drawing.Point(122, 73)
		Me.Text4.TabIndex = 9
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
		Me.Text4.MultiLine = False
		Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text4.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text4.TabStop = True
		Me.Text4.Visible = True
		Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text4.Name = "Text4"
		Me.Text5.AutoSize = False
		Me.Text5.Size = New System.Drawing.Size(14, 16)
		Me.Text5.Location = New System.Drawing.Point(130, 70)
		Me.Text5.TabIndex = 10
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
		Me.Text5.MultiLine = False
		Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text5.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text5.TabStop = True
		Me.Text5.Visible = True
		Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text5.Name = "Text5"
		Me.Text6.AutoSize = False
		Me.Text6.Size = New System.Drawing.Size(14, 16)
		Me.Text6.Location = New System.Drawing.Point(141, 71)
		Me.Text6.TabIndex = 11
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
		Me.Text6.MultiLine = False
		Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text6.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text6.TabStop = True
		Me.Text6.Visible = True
		Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text6.Name = "Text6"
		Me.Label2.Text = "Amount"
		Me.Label2.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Size = New System.Drawing.Size(70, 20)
		Me.Label2.Location = New System.Drawing.Point(6, 35)
		Me.Label2.TabIndex = 4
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
		Me.Label1.Text = "Select Addition"
		Me.Label1.Font = New System.Drawing.Font("Arial Black", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Size = New System.Drawing.Size(114, 20)
		Me.Label1.Location = New System.Drawing.Point(5, 13)
		Me.Label1.TabIndex = 3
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
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(txtAmount)
		Me.Controls.Add(txtAddName)
		Me.Controls.Add(cboAddList)
		Me.Controls.Add(txtTmpPersonID)
		Me.Controls.Add(txtTmpAddCode)
		Me.Controls.Add(txtTmpAddID)
		Me.Controls.Add(Text4)
		Me.Controls.Add(Text5)
		Me.Controls.Add(Text6)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
	End Sub
#End Region 
End Class
