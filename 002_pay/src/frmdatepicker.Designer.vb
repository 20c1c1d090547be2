<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmdatepicker
#Region "Windows Form Designer generated code "
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmdatepicker))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.DTPicker2 = New AxMSComCtl2.AxDTPicker
		Me.DTPicker1 = New AxMSComCtl2.AxDTPicker
		Me.cmdok = New System.Windows.Forms.Button
		Me.cmdcancel = New System.Windows.Forms.Button
		Me.Image1 = New System.Windows.Forms.PictureBox
        CType(Me.DTPicker2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTPicker1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Text = "4CLOCK WAGES"
		Me.ClientSize = New System.Drawing.Size(321, 141)
		Me.Location = New System.Drawing.Point(3, 29)
        Me.Icon = CType(resources.GetObject("frmdatepicker.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmdatepicker"
		Frame1.Text = "Date and Time Selection"
		Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame1.Size = New System.Drawing.Size(233, 57)
		Frame1.Location = New System.Drawing.Point(48, 24)
		Frame1.TabIndex = 2
		Frame1.BackColor = System.Drawing.SystemColors.Control
		Frame1.Enabled = True
		Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame1.Visible = True
		Frame1.Name = "Frame1"
        DTPicker2.OcxState = CType(resources.GetObject("DTPicker2.OcxState"), System.Windows.Forms.AxHost.State)
		DTPicker2.Size = New System.Drawing.Size(105, 25)
		DTPicker2.Location = New System.Drawing.Point(120, 16)
		DTPicker2.TabIndex = 3
		DTPicker2.Name = "DTPicker2"
        DTPicker1.OcxState = CType(resources.GetObject("DTPicker1.OcxState"), System.Windows.Forms.AxHost.State)
		DTPicker1.Size = New System.Drawing.Size(105, 25)
		DTPicker1.Location = New System.Drawing.Point(8, 16)
		DTPicker1.TabIndex = 4
		DTPicker1.Name = "DTPicker1"
		cmdok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		cmdok.Text = "&OK"
		cmdok.Size = New System.Drawing.Size(81, 33)
		cmdok.Location = New System.Drawing.Point(112, 96)
		cmdok.TabIndex = 1
		cmdok.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdok.BackColor = System.Drawing.SystemColors.Control
		cmdok.CausesValidation = True
		cmdok.Enabled = True
		cmdok.ForeColor = System.Drawing.SystemColors.ControlText
		cmdok.Cursor = System.Windows.Forms.Cursors.Default
		cmdok.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdok.TabStop = True
		cmdok.Name = "cmdok"
		cmdcancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		cmdcancel.Text = "&Cancel"
		cmdcancel.Size = New System.Drawing.Size(81, 33)
		cmdcancel.Location = New System.Drawing.Point(200, 96)
		cmdcancel.TabIndex = 0
		cmdcancel.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdcancel.BackColor = System.Drawing.SystemColors.Control
		cmdcancel.CausesValidation = True
		cmdcancel.Enabled = True
		cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
		cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
		cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdcancel.TabStop = True
		cmdcancel.Name = "cmdcancel"
		Image1.Size = New System.Drawing.Size(1024, 872)
		Image1.Location = New System.Drawing.Point(0, 0)
        Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Image1.Enabled = True
		Image1.Cursor = System.Windows.Forms.Cursors.Default
		Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Image1.Visible = True
		Image1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Image1.Name = "Image1"
		Me.Controls.Add(Frame1)
		Me.Controls.Add(cmdok)
		Me.Controls.Add(cmdcancel)
		Me.Controls.Add(Image1)
		Frame1.Controls.Add(DTPicker2)
		Frame1.Controls.Add(DTPicker1)
        CType(Me.DTPicker1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTPicker2, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents DTPicker2 As AxMSComCtl2.AxDTPicker
	Public WithEvents DTPicker1 As AxMSComCtl2.AxDTPicker
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdok As System.Windows.Forms.Button
    Public WithEvents cmdcancel As System.Windows.Forms.Button
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
#End Region 
End Class
