Option Strict Off
Option Explicit On
Partial Class frmOverRide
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
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOverRide))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.txtScanID = New System.Windows.Forms.TextBox
		Me.cmdBack = New System.Windows.Forms.Button
		Me.cmdApprove = New System.Windows.Forms.Button
		Me.cmddatetime = New System.Windows.Forms.Button
		Me.txtlogout = New System.Windows.Forms.TextBox
		Me.cmdlogout = New System.Windows.Forms.Button
		Me.cmdcancel = New System.Windows.Forms.Button
		Me.DataList1 = New AxMSDataListLib.AxDataList
		Me.lblScanID = New System.Windows.Forms.Label
		Me.lblDate = New System.Windows.Forms.Label
		Me.lbllogout = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		CType(Me.DataList1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Text = "4CLOCK WAGES- Logout"
		Me.ClientSize = New System.Drawing.Size(545, 205)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.Icon = CType(resources.GetObject("frmOverRide.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Name = "frmOverRide"
		Me.txtScanID.AutoSize = False
		Me.txtScanID.Size = New System.Drawing.Size(225, 33)
		Me.txtScanID.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtScanID.Location = New System.Drawing.Point(184, 31)
		Me.txtScanID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtScanID.TabIndex = 10
		Me.txtScanID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtScanID.AcceptsReturn = True
		Me.txtScanID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtScanID.BackColor = System.Drawing.SystemColors.Window
		Me.txtScanID.CausesValidation = True
		Me.txtScanID.Enabled = True
		Me.txtScanID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtScanID.HideSelection = True
		Me.txtScanID.ReadOnly = False
		Me.txtScanID.MaxLength = 0
		Me.txtScanID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtScanID.MultiLine = False
		Me.txtScanID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtScanID.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtScanID.TabStop = True
		Me.txtScanID.Visible = True
		Me.txtScanID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtScanID.Name = "txtScanID"
		Me.cmdBack.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdBack.BackColor = System.Drawing.Color.White
		Me.cmdBack.Text = "&Exit"
		Me.cmdBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBack.Size = New System.Drawing.Size(97, 57)
		Me.cmdBack.Location = New System.Drawing.Point(185, 120)
		Me.cmdBack.Image = CType(resources.GetObject("cmdBack.Image"), System.Drawing.Image)
		Me.cmdBack.TabIndex = 8
		Me.cmdBack.CausesValidation = True
		Me.cmdBack.Enabled = True
		Me.cmdBack.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBack.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBack.TabStop = True
		Me.cmdBack.Name = "cmdBack"
		Me.cmdApprove.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdApprove.BackColor = System.Drawing.Color.White
		Me.cmdApprove.Text = "Approve"
		Me.cmdApprove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdApprove.Size = New System.Drawing.Size(97, 57)
		Me.cmdApprove.Location = New System.Drawing.Point(318, 114)
		Me.cmdApprove.Image = CType(resources.GetObject("cmdApprove.Image"), System.Drawing.Image)
		Me.cmdApprove.TabIndex = 7
		Me.cmdApprove.CausesValidation = True
		Me.cmdApprove.Enabled = True
		Me.cmdApprove.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdApprove.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdApprove.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdApprove.TabStop = True
		Me.cmdApprove.Name = "cmdApprove"
		Me.cmddatetime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmddatetime.Text = "..."
		Me.cmddatetime.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmddatetime.Size = New System.Drawing.Size(33, 33)
		Me.cmddatetime.Location = New System.Drawing.Point(410, 72)
		Me.cmddatetime.TabIndex = 6
		Me.cmddatetime.BackColor = System.Drawing.SystemColors.Control
		Me.cmddatetime.CausesValidation = True
		Me.cmddatetime.Enabled = True
		Me.cmddatetime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmddatetime.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmddatetime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmddatetime.TabStop = True
		Me.cmddatetime.Name = "cmddatetime"
		Me.txtlogout.AutoSize = False
		Me.txtlogout.Enabled = False
		Me.txtlogout.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtlogout.Size = New System.Drawing.Size(225, 33)
		Me.txtlogout.Location = New System.Drawing.Point(184, 72)
		Me.txtlogout.TabIndex = 0
		Me.txtlogout.AcceptsReturn = True
		Me.txtlogout.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtlogout.BackColor = System.Drawing.SystemColors.Window
		Me.txtlogout.CausesValidation = True
		Me.txtlogout.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtlogout.HideSelection = True
		Me.txtlogout.ReadOnly = False
		Me.txtlogout.MaxLength = 0
		Me.txtlogout.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtlogout.MultiLine = False
		Me.txtlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtlogout.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtlogout.TabStop = True
		Me.txtlogout.Visible = True
		Me.txtlogout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtlogout.Name = "txtlogout"
		Me.cmdlogout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdlogout.Text = "&Logout"
		Me.cmdlogout.Size = New System.Drawing.Size(81, 41)
		Me.cmdlogout.Location = New System.Drawing.Point(168, 344)
		Me.cmdlogout.TabIndex = 1
		Me.cmdlogout.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdlogout.BackColor = System.Drawing.SystemColors.Control
		Me.cmdlogout.CausesValidation = True
		Me.cmdlogout.Enabled = True
		Me.cmdlogout.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdlogout.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdlogout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdlogout.TabStop = True
		Me.cmdlogout.Name = "cmdlogout"
		Me.cmdcancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdcancel.Text = "&Back"
		Me.cmdcancel.Size = New System.Drawing.Size(81, 41)
		Me.cmdcancel.Location = New System.Drawing.Point(272, 344)
		Me.cmdcancel.TabIndex = 2
		Me.cmdcancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdcancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdcancel.CausesValidation = True
		Me.cmdcancel.Enabled = True
		Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdcancel.TabStop = True
		Me.cmdcancel.Name = "cmdcancel"
		Me.DataList1.OcxState = CType(resources.GetObject("DataList1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DataList1.Size = New System.Drawing.Size(161, 238)
		Me.DataList1.Location = New System.Drawing.Point(-24, 320)
		Me.DataList1.TabIndex = 3
		Me.DataList1.Name = "DataList1"
		Me.lblScanID.Text = "Access Scan ID:"
		Me.lblScanID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblScanID.ForeColor = System.Drawing.Color.White
		Me.lblScanID.Size = New System.Drawing.Size(153, 25)
		Me.lblScanID.Location = New System.Drawing.Point(24, 35)
		Me.lblScanID.TabIndex = 9
		Me.lblScanID.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblScanID.BackColor = System.Drawing.Color.Transparent
		Me.lblScanID.Enabled = True
		Me.lblScanID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblScanID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblScanID.UseMnemonic = True
		Me.lblScanID.Visible = True
		Me.lblScanID.AutoSize = False
		Me.lblScanID.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblScanID.Name = "lblScanID"
		Me.lblDate.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDate.ForeColor = System.Drawing.Color.White
		Me.lblDate.Size = New System.Drawing.Size(507, 25)
		Me.lblDate.Location = New System.Drawing.Point(17, 3)
		Me.lblDate.TabIndex = 5
		Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblDate.BackColor = System.Drawing.Color.Transparent
		Me.lblDate.Enabled = True
		Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDate.UseMnemonic = True
		Me.lblDate.Visible = True
		Me.lblDate.AutoSize = False
		Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblDate.Name = "lblDate"
		Me.lbllogout.Text = "Logout Date and Time:"
		Me.lbllogout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbllogout.ForeColor = System.Drawing.Color.White
		Me.lbllogout.Size = New System.Drawing.Size(153, 25)
		Me.lbllogout.Location = New System.Drawing.Point(24, 72)
		Me.lbllogout.TabIndex = 4
		Me.lbllogout.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lbllogout.BackColor = System.Drawing.Color.Transparent
		Me.lbllogout.Enabled = True
		Me.lbllogout.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbllogout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbllogout.UseMnemonic = True
		Me.lbllogout.Visible = True
		Me.lbllogout.AutoSize = False
		Me.lbllogout.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lbllogout.Name = "lbllogout"
		Me.Image1.Size = New System.Drawing.Size(1024, 872)
		Me.Image1.Location = New System.Drawing.Point(0, 0)
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Enabled = True
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.Image1.Visible = True
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Image1.Name = "Image1"
		Me.Controls.Add(txtScanID)
		Me.Controls.Add(cmdBack)
		Me.Controls.Add(cmdApprove)
		Me.Controls.Add(cmddatetime)
		Me.Controls.Add(txtlogout)
		Me.Controls.Add(cmdlogout)
		Me.Controls.Add(cmdcancel)
		Me.Controls.Add(DataList1)
		Me.Controls.Add(lblScanID)
		Me.Controls.Add(lblDate)
		Me.Controls.Add(lbllogout)
		Me.Controls.Add(Image1)
		CType(Me.DataList1, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtScanID As System.Windows.Forms.TextBox
	Public WithEvents cmdBack As System.Windows.Forms.Button
	Public WithEvents cmdApprove As System.Windows.Forms.Button
	Public WithEvents cmddatetime As System.Windows.Forms.Button
	Public WithEvents txtlogout As System.Windows.Forms.TextBox
	Public WithEvents cmdlogout As System.Windows.Forms.Button
	Public WithEvents cmdcancel As System.Windows.Forms.Button
	Public WithEvents DataList1 As AxMSDataListLib.AxDataList
	Public WithEvents lblScanID As System.Windows.Forms.Label
	Public WithEvents lblDate As System.Windows.Forms.Label
	Public WithEvents lbllogout As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
#End Region 
End Class
