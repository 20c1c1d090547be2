Partial Class frmRemarksAE
#Region "Windows Form Designer generated code "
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
	Public WithEvents dtDateofremarks As AxMSComCtl2.AxDTPicker
	Public WithEvents cmdRemarks As System.Windows.Forms.Button
	Public WithEvents txtRemarks As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRemarksAE))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		ToolTip1.Active = True
		Me.dtDateofremarks = New AxMSComCtl2.AxDTPicker()
		Me.cmdRemarks = New System.Windows.Forms.Button()
		Me.txtRemarks = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		CType(Me.dtDateofremarks, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Add/ Edit [Notes/Remarks]"
		Me.ClientSize = New System.Drawing.Size(312, 214)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.BackgroundImage = CType(resources.GetObject("frmRemarksAE.BackgroundImage"), System.Drawing.Image)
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
		Me.Name = "frmRemarksAE"
		dtDateofremarks.OcxState = CType(resources.GetObject("dtDateofremarks.OcxState"), System.Windows.Forms.AxHost.State)
		Me.dtDateofremarks.Size = New System.Drawing.Size(134, 22)
		Me.dtDateofremarks.Location = New System.Drawing.Point(70, 31)
		Me.dtDateofremarks.TabIndex = 2
		Me.dtDateofremarks.Name = "dtDateofremarks"
		Me.cmdRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdRemarks.Text = "Save"
		Me.cmdRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemarks.Size = New System.Drawing.Size(105, 36)
		Me.cmdRemarks.Location = New System.Drawing.Point(110, 166)
		Me.cmdRemarks.TabIndex = 1
		Me.cmdRemarks.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemarks.CausesValidation = True
		Me.cmdRemarks.Enabled = True
		Me.cmdRemarks.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemarks.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemarks.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemarks.TabStop = True
		Me.cmdRemarks.Name = "cmdRemarks"
		Me.txtRemarks.AutoSize = False
		Me.txtRemarks.Size = New System.Drawing.Size(236, 98)
		Me.txtRemarks.Location = New System.Drawing.Point(70, 60)
		Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtRemarks.TabIndex = 0
		Me.txtRemarks.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemarks.AcceptsReturn = True
		Me.txtRemarks.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
		Me.txtRemarks.CausesValidation = True
		Me.txtRemarks.Enabled = True
		Me.txtRemarks.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRemarks.HideSelection = True
		Me.txtRemarks.ReadOnly = False
		Me.txtRemarks.Maxlength = 0
		Me.txtRemarks.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRemarks.MultiLine = True
		Me.txtRemarks.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRemarks.TabStop = True
		Me.txtRemarks.Visible = True
		Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtRemarks.Name = "txtRemarks"
		Me.Label2.Text = "Remarks"
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Size = New System.Drawing.Size(44, 16)
		Me.Label2.Location = New System.Drawing.Point(19, 62)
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
		Me.Label1.Text = "Date"
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label1.Size = New System.Drawing.Size(31, 16)
		Me.Label1.Location = New System.Drawing.Point(18, 33)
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
		Me.Controls.Add(dtDateofremarks)
		Me.Controls.Add(cmdRemarks)
		Me.Controls.Add(txtRemarks)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		CType(Me.dtDateofremarks, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
#End Region
End Class
