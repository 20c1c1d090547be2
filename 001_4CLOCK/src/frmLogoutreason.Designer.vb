<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogoutreason
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogoutreason))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdexport = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.Image3 = New System.Windows.Forms.PictureBox
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me.lblshow = New System.Windows.Forms.Label
		Me.Line4 = New System.Windows.Forms.Label
		Me.Line6 = New System.Windows.Forms.Label
		Me.Line7 = New System.Windows.Forms.Label
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdexport.BackColor = System.Drawing.Color.White
		Me.cmdexport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdexport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdexport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdexport.Image = My.Resources.Resources.cmdmonthend_Image
        Me.cmdexport.Location = New System.Drawing.Point(304, 144)
		Me.cmdexport.Name = "cmdexport"
		Me.cmdexport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdexport.Size = New System.Drawing.Size(95, 57)
		Me.cmdexport.TabIndex = 5
		Me.cmdexport.Text = "&Save"
		Me.cmdexport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdexport.UseVisualStyleBackColor = False
		Me.Command1.BackColor = System.Drawing.Color.White
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Image = My.Resources.Resources.Command1_Image
		Me.Command1.Location = New System.Drawing.Point(192, 144)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(97, 57)
		Me.Command1.TabIndex = 3
		Me.Command1.Text = "&Back"
		Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command1.UseVisualStyleBackColor = False
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(16, 88)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(385, 46)
		Me.Text1.TabIndex = 2
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(184, 312)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(73, 29)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.TabStop = False
		Me.cmdCancel.Text = "&Undo"
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(264, 304)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(73, 29)
		Me.cmdClose.TabIndex = 0
		Me.cmdClose.TabStop = False
		Me.cmdClose.Text = "E&xit"
		Me.cmdClose.UseVisualStyleBackColor = False
		Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(416, 24)
		Me.Image3.Name = "Image3"
		Me.Image3.Size = New System.Drawing.Size(38, 38)
		Me.Image3.TabIndex = 6
		Me.Image3.TabStop = False
		Me.Image2.BackColor = System.Drawing.Color.Transparent
		Me.Image2.BackgroundImage = My.Resources.Resources.Image2_Image
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Location = New System.Drawing.Point(400, 8)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(70, 70)
		Me.Image2.TabIndex = 7
		Me.Image2.TabStop = False
		Me.lblshow.BackColor = System.Drawing.Color.Transparent
		Me.lblshow.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblshow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblshow.ForeColor = System.Drawing.Color.White
		Me.lblshow.Location = New System.Drawing.Point(- 16, 64)
		Me.lblshow.Name = "lblshow"
		Me.lblshow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblshow.Size = New System.Drawing.Size(169, 41)
		Me.lblshow.TabIndex = 4
		Me.lblshow.Text = "Add Logout Reason:"
		Me.lblshow.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Line4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line4.Location = New System.Drawing.Point(16, 48)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(392, 7)
		Me.Line4.TabIndex = 8
		Me.Line6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line6.Location = New System.Drawing.Point(16, 215)
		Me.Line6.Name = "Line6"
		Me.Line6.Size = New System.Drawing.Size(418, 7)
		Me.Line6.TabIndex = 9
		Me.Line7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line7.Location = New System.Drawing.Point(434, 64)
		Me.Line7.Name = "Line7"
		Me.Line7.Size = New System.Drawing.Size(7, 158)
		Me.Line7.TabIndex = 10
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = My.Resources.Resources.Image1_image
        Me.ClientSize = New System.Drawing.Size(489, 235)
		Me.Controls.Add(cmdexport)
		Me.Controls.Add(Command1)
		Me.Controls.Add(Text1)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdClose)
		Me.Controls.Add(Image3)
		Me.Controls.Add(Image2)
		Me.Controls.Add(lblshow)
		Me.Controls.Add(Line4)
		Me.Controls.Add(Line6)
		Me.Controls.Add(Line7)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLogoutreason"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Logout Reason(New Logout Reason)"
		CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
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
	Public WithEvents cmdexport As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents lblshow As System.Windows.Forms.Label
	Public WithEvents Line4 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents Line7 As System.Windows.Forms.Label
#End Region 
End Class
