Partial Class frmmaintainLreason
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmaintainLreason))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdexit = New System.Windows.Forms.Button
		Me.cmddelete = New System.Windows.Forms.Button
		Me.cmdnew = New System.Windows.Forms.Button
		Me.DataList1 = New System.Windows.Forms.DataGridView
		Me.Image3 = New System.Windows.Forms.PictureBox
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Line4 = New System.Windows.Forms.Label
		Me.Line6 = New System.Windows.Forms.Label
		Me.Line7 = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		CType(Me.DataList1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdexit
		'
		Me.cmdexit.BackColor = System.Drawing.Color.White
		Me.cmdexit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdexit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdexit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdexit.Image = CType(resources.GetObject("cmdexit.Image"), System.Drawing.Image)
		Me.cmdexit.Location = New System.Drawing.Point(16, 264)
		Me.cmdexit.Name = "cmdexit"
		Me.cmdexit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdexit.Size = New System.Drawing.Size(97, 57)
		Me.cmdexit.TabIndex = 3
		Me.cmdexit.Text = "&Exit"
		Me.cmdexit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdexit.UseVisualStyleBackColor = False
		'
		'cmddelete
		'
		Me.cmddelete.BackColor = System.Drawing.Color.White
		Me.cmddelete.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmddelete.Enabled = False
		Me.cmddelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmddelete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmddelete.Image = CType(resources.GetObject("cmddelete.Image"), System.Drawing.Image)
		Me.cmddelete.Location = New System.Drawing.Point(128, 264)
		Me.cmddelete.Name = "cmddelete"
		Me.cmddelete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmddelete.Size = New System.Drawing.Size(97, 57)
		Me.cmddelete.TabIndex = 1
		Me.cmddelete.Text = "&Delete Reason"
		Me.cmddelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmddelete.UseVisualStyleBackColor = False
		'
		'cmdnew
		'
		Me.cmdnew.BackColor = System.Drawing.Color.White
		Me.cmdnew.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdnew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdnew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdnew.Image = CType(resources.GetObject("cmdnew.Image"), System.Drawing.Image)
		Me.cmdnew.Location = New System.Drawing.Point(240, 264)
		Me.cmdnew.Name = "cmdnew"
		Me.cmdnew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdnew.Size = New System.Drawing.Size(97, 57)
		Me.cmdnew.TabIndex = 0
		Me.cmdnew.Text = "&New"
		Me.cmdnew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdnew.UseVisualStyleBackColor = False
		'
		'DataList1
		'
		Me.DataList1.Location = New System.Drawing.Point(16, 64)
		Me.DataList1.Name = "DataList1"
		Me.DataList1.Size = New System.Drawing.Size(321, 188)
		Me.DataList1.TabIndex = 2
		'
		'Image3
		'
		Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
		Me.Image3.Location = New System.Drawing.Point(342, 17)
		Me.Image3.Name = "Image3"
		Me.Image3.Size = New System.Drawing.Size(38, 38)
		Me.Image3.TabIndex = 4
		Me.Image3.TabStop = False
		'
		'Image2
		'
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(324, 6)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(70, 70)
		Me.Image2.TabIndex = 5
		Me.Image2.TabStop = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.White
		Me.Label5.Location = New System.Drawing.Point(16, 8)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(249, 25)
		Me.Label5.TabIndex = 4
		Me.Label5.Text = "Maintain Logout Reason"
		'
		'Line4
		'
		Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line4.Location = New System.Drawing.Point(16, 40)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(320, 1)
		Me.Line4.TabIndex = 6
		'
		'Line6
		'
		Me.Line6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line6.Location = New System.Drawing.Point(8, 336)
		Me.Line6.Name = "Line6"
		Me.Line6.Size = New System.Drawing.Size(352, 1)
		Me.Line6.TabIndex = 7
		'
		'Line7
		'
		Me.Line7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line7.Location = New System.Drawing.Point(360, 72)
		Me.Line7.Name = "Line7"
		Me.Line7.Size = New System.Drawing.Size(1, 264)
		Me.Line7.TabIndex = 8
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(1, -1)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(1024, 872)
		Me.Image1.TabIndex = 9
		Me.Image1.TabStop = False
		'
		'frmmaintainLreason
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(392, 346)
		Me.Controls.Add(cmdexit)
		Me.Controls.Add(cmddelete)
		Me.Controls.Add(cmdnew)
		Me.Controls.Add(DataList1)
		Me.Controls.Add(Image3)
		Me.Controls.Add(Image2)
		Me.Controls.Add(Label5)
		Me.Controls.Add(Line4)
		Me.Controls.Add(Line6)
		Me.Controls.Add(Line7)
		Me.Controls.Add(Image1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmmaintainLreason"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = " 4PAY"
		CType(Me.DataList1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdexit As System.Windows.Forms.Button
	Public WithEvents cmddelete As System.Windows.Forms.Button
	Public WithEvents cmdnew As System.Windows.Forms.Button
	Public WithEvents DataList1 As System.Windows.Forms.DataGridView
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Line7 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
#End Region 
End Class
